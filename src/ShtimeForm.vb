''' <summary>
''' Best-times dialog: SubShow builds three column labels, holding card counts 1 to 16, row 0 of
''' MagicNshtime under 順番 and row 1 under 範囲; it rebuilds them after the button runs
''' SubShortResDataMake.
''' </summary>
Public Class ShtimeForm

    Private Sub SubShow()
        Dim i, j As Integer
        Dim s() As String = {"枚数", "順番", "範囲"}

        For j = 1 To 16
            ' Every entry starts with a line break, so line j of each label is card count j and
            ' the columns stay aligned where a time is blank.
            s(0) = s(0) & vbCrLf & Format(j, "0枚")
            For i = 0 To 1
                ' A stored time of 0 means no record yet and is left blank.
                s(i + 1) = s(i + 1) & vbCrLf
                If My.Forms.Main.MagicNshtime(i, j) > 0 Then s(i + 1) = s(i + 1) & Format(My.Forms.Main.MagicNshtime(i, j), "0.0 秒")
            Next
        Next
        Label1.Text = s(0)
        Label2.Text = s(1)
        Label3.Text = s(2)
    End Sub

    Private Sub ShtimeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SubShow()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Forms.Main.SubShortResDataMake()
        SubShow()
    End Sub

End Class
