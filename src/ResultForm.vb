''' <summary>
''' Record dialog: SubShow builds one multi-line label from the main form's counters, on load and
''' again after the button has the main form run SubResDataMake.
''' </summary>
Public Class ResultForm

    Private Sub SubShow()
        Dim Str1 As String

        With My.Forms.Main
            ' MagicNgenzai counts wins in a row when positive and losses in a row when negative.
            If .MagicNgenzai < 0 Then
                ' Negating turns a streak of -3 into the count 3.
                Str1 = Str(-.MagicNgenzai) & " 回連続失敗"
            Else
                Str1 = Str(.MagicNgenzai) & " 回連続成功"
            End If
            ' Str puts a leading space before a number that is not negative, which makes the gap
            ' in text such as 成功 1 回.
            Label1.Text = "今回：  成功" & Str(.MagicNkachi) & " 回  失敗" & Str(.MagicNmake) & " 回" & vbCrLf & _
                "通算：  成功" & Str(.MagicNtkachi) & " 回  失敗" & Str(.MagicNtmake) & " 回" & vbCrLf & _
                "最多連続成功：" & Str(.MagicNrkachi) & " 回" & vbCrLf & _
                "最多連続失敗：" & Str(.MagicNrmake) & " 回" & vbCrLf & _
                "現在：" & Str1 & vbCrLf & _
                "成功した最大枚数：" & Str(.MagicNmaxno) & "枚"
        End With
    End Sub

    Private Sub ResultForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SubShow()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Forms.Main.SubResDataMake()
        SubShow()
    End Sub

End Class
