<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program through its own Sub Main and runs the steps from timers in its message
''' loop. A step that opens a modal dialog or message box waits in it, and the next steps work
''' on that box; otherwise each step starts once the one before has returned. When the steps
''' run out or one fails, every open window is closed.
''' </summary>
Friend Module Harness

    Friend ReadOnly Property Forms As Global.MagicNCE.My.MyProject.MyForms
        Get
            Return Global.MagicNCE.My.MyProject.Forms
        End Get
    End Property

    Friend ReadOnly Property Game As Global.MagicNCE.Main
        Get
            Return Forms.Main
        End Get
    End Property

    Friend Sub Play(ParamArray steps() As Action)
        Dim n, running As Integer
        Dim failure As Exception = Nothing
        Dim arm As Action = Nothing
        ' Windows Forms under Mono does not raise a timer's Tick again while its handler runs, so
        ' each tick arms a new timer before it runs its step.
        arm = Sub()
                  Dim timer As New Timer With {.Interval = 30}
                  AddHandler timer.Tick,
                      Sub()
                          timer.Dispose()
                          arm()
                          If running > 0 AndAlso Not TopForm().Modal Then Return
                          If n < steps.Length And failure Is Nothing Then
                              n += 1
                              running += 1
                              Try
                                  steps(n - 1)()
                              Catch ex As Exception
                                  failure = ex
                              End Try
                              running -= 1
                          Else
                              For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                                  If f.Modal Then f.DialogResult = DialogResult.Cancel Else f.Close()
                              Next
                          End If
                      End Sub
                  timer.Start()
              End Sub
        ' Each run gets a thread of its own: Mono keeps a thread's quit message once its main
        ' window has closed, and My.Forms keeps one set of forms a thread.
        Dim thread As New Threading.Thread(
            Sub()
                arm()
                Global.MagicNCE.Main.Main()
            End Sub) With {.IsBackground = True}
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        Assert.True(thread.Join(60000), "the program did not close")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.Equal(steps.Length, n)
    End Sub

    ''' <summary>The window on top: a dialog or a message box while one is open.</summary>
    Friend Function TopForm() As Form
        Return Application.OpenForms.Cast(Of Form)().Last()
    End Function

    ''' <summary>A step that answers the message box on top.</summary>
    Friend Function Answer(ByVal result As DialogResult) As Action
        Return Sub()
                   Assert.Equal("Magical Number", TopForm().Text)
                   TopForm().DialogResult = result
               End Sub
    End Function

    Friend Function Cell(ByVal i As Integer) As Button
        Return Game.Controls("Button" & (i + 1))
    End Function

    Friend Function CellOfRank(ByVal rank As Integer) As Button
        Return Cell(Array.IndexOf(Game.MagicNDataN, rank))
    End Function

End Module

''' <summary>Each test starts with no MagicNCE.ini, as a new user does.</summary>
Public MustInherit Class FreshStart
    Protected Sub New()
        IO.File.Delete("MagicNCE.ini")
    End Sub
End Class
