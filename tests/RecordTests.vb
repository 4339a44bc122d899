''' <summary>
''' Opens the record and best-time dialogs from the menu and checks what they show. It also checks
''' that Button1 empties the stored values and Button2 closes the dialog.
''' </summary>
Public Class RecordTests
    Inherits FreshStart

    <Fact>
    Public Sub ResultFormShowsTheRecordsAndClearsThem()
        Play(Sub()
                 Game.FunRec(1)
                 Game.FunRec(-1)
                 Game.MenuItem3.PerformClick()
             End Sub,
             Sub()
                 ' One win and one loss give 1 and 1 both in this session and in the totals, with
                 ' the loss as the current streak.
                 Assert.Contains("今回：  成功 1 回  失敗 1 回", Forms.ResultForm.Label1.Text)
                 Assert.Contains("通算：  成功 1 回  失敗 1 回", Forms.ResultForm.Label1.Text)
                 Assert.Contains("現在： 1 回連続失敗", Forms.ResultForm.Label1.Text)
                 ' The win with the default 7 cards makes 7 the largest count won.
                 Assert.Contains("成功した最大枚数： 7枚", Forms.ResultForm.Label1.Text)
                 ' Button1 zeroes the totals and the largest count and redraws the label at once.
                 Forms.ResultForm.Button1.PerformClick()
                 Assert.Contains("通算：  成功 0 回  失敗 0 回", Forms.ResultForm.Label1.Text)
                 Assert.Contains("成功した最大枚数： 0枚", Forms.ResultForm.Label1.Text)
                 Forms.ResultForm.Button2.PerformClick()
             End Sub,
             Sub()
                 Game.FunRec(1)
                 Game.MenuItem3.PerformClick()
             End Sub,
             Sub()
                 ' Totals restart from the cleared 0, and the new win starts a winning streak of
                 ' 1.
                 Assert.Contains("通算：  成功 1 回  失敗 0 回", Forms.ResultForm.Label1.Text)
                 Assert.Contains("現在： 1 回連続成功", Forms.ResultForm.Label1.Text)
                 Forms.ResultForm.Button2.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub ShtimeFormShowsTheBestTimesByCardCountAndClearsThem()
        Play(Sub()
                 Game.MagicNshtime(0, 7) = 3.4!
                 Game.MagicNshtime(1, 16) = 12.3!
                 Game.MenuItem4.PerformClick()
             End Sub,
             Sub()
                 Assert.Equal({"7枚", "3.4 秒", ""}, {Split(Forms.ShtimeForm.Label1.Text, vbCrLf)(7), Split(Forms.ShtimeForm.Label2.Text, vbCrLf)(7), Split(Forms.ShtimeForm.Label3.Text, vbCrLf)(7)})
                 Assert.Equal("12.3 秒", Split(Forms.ShtimeForm.Label3.Text, vbCrLf)(16))
                 Forms.ShtimeForm.Button1.PerformClick()
                 ' Button1 clears both times, leaving those lines blank.
                 Assert.Equal({"", ""}, {Split(Forms.ShtimeForm.Label2.Text, vbCrLf)(7), Split(Forms.ShtimeForm.Label3.Text, vbCrLf)(16)})
                 Forms.ShtimeForm.Button2.PerformClick()
             End Sub,
             Sub()
                 Game.MagicNshtime(0, 3) = 1.5!
                 Game.MenuItem4.PerformClick()
             End Sub,
             Sub()
                 ' A reopened dialog reads the current table, so the newly set time shows.
                 Assert.Equal("1.5 秒", Split(Forms.ShtimeForm.Label2.Text, vbCrLf)(3))
                 Forms.ShtimeForm.Button2.PerformClick()
             End Sub)
    End Sub

End Class
