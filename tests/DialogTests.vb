''' <summary>
''' Plays the settings and version dialogs through Play, one step per lambda, each acting on
''' whatever dialog or message box the step before left open.
''' </summary>
Public Class DialogTests
    Inherits FreshStart

    <Fact>
    Public Sub OpFormShowsTheSettingsAndOkStoresThem()
        Play(Sub() Game.MenuItem5.PerformClick(),
             Sub()
                 ' Fresh-start defaults: 7 cards, 3 seconds, range 0 to 16, mode 0 and the range
                 ' box clear.
                 Assert.Equal({7D, 3D, 0D, 16D}, {Forms.OpForm.NumericUpDown1.Value, Forms.OpForm.NumericUpDown2.Value, Forms.OpForm.NumericUpDown3.Value, Forms.OpForm.NumericUpDown4.Value})
                 Assert.Equal(0, Forms.OpForm.ComboBox1.SelectedIndex)
                 Assert.False(Forms.OpForm.CheckBox1.Checked)
                 Forms.OpForm.NumericUpDown1.Value = 5
                 Forms.OpForm.NumericUpDown2.Value = 2
                 Forms.OpForm.Button1.PerformClick()
             End Sub,
             Sub()
                 ' OK has already refreshed the main form's label with the new count and time.
                 Assert.Equal("枚数： 5枚  時間：2 秒", Game.Label1.Text)
                 Game.MenuItem5.PerformClick()
             End Sub,
             Sub()
                 Assert.Equal(5D, Forms.OpForm.NumericUpDown1.Value)
                 Forms.OpForm.ComboBox1.SelectedIndex = 1
                 Forms.OpForm.CheckBox1.Checked = True
                 Forms.OpForm.NumericUpDown3.Value = 10
                 Forms.OpForm.NumericUpDown4.Value = 30
                 Forms.OpForm.Button1.PerformClick()
             End Sub,
             Sub()
                 ' Mode 1 shows as 時間計測モード, and the ticked box stored MagicNCjun as False.
                 Assert.Equal("時間計測モード", Game.Label2.Text)
                 Assert.Equal({5, 2, 1, 10, 30}, {Game.MagicNKosu, Game.MagicNjikan, Game.MagicNGmode, Game.MagicNCsta, Game.MagicNCend})
                 Assert.False(Game.MagicNCjun)
                 Game.MenuItem5.PerformClick()
             End Sub,
             Sub()
                 Forms.OpForm.NumericUpDown1.Value = 9
                 ' Button2 closes without storing, so the 9 never reaches MagicNKosu.
                 Forms.OpForm.Button2.PerformClick()
             End Sub,
             Sub() Assert.Equal(5, Game.MagicNKosu))
    End Sub

    <Fact>
    Public Sub OpFormRefusesARangeOfFewerValuesThanCardsOrMoreThanOneHundred()
        Play(Sub() Game.MenuItem5.PerformClick(),
             Sub()
                 Forms.OpForm.NumericUpDown1.Value = 5
                 Forms.OpForm.CheckBox1.Checked = True
                 Forms.OpForm.NumericUpDown3.Value = 10
                 ' Start 10 to end 13 is only 4 values for 5 cards, so the warning box opens.
                 Forms.OpForm.NumericUpDown4.Value = 13
                 Forms.OpForm.Button1.PerformClick()
             End Sub,
             Answer(DialogResult.OK),
             Sub()
                 Assert.True(Forms.OpForm.Visible)
                 ' The dialog is still open and nothing was stored.
                 Assert.Equal(7, Game.MagicNKosu)
                 ' 10 to 110 is 101 values, one over the limit.
                 Forms.OpForm.NumericUpDown4.Value = 110
                 Forms.OpForm.Button1.PerformClick()
             End Sub,
             Answer(DialogResult.OK),
             Sub()
                 Assert.True(Forms.OpForm.Visible)
                 ' The refused click stored nothing, not even the ticked box.
                 Assert.True(Game.MagicNCjun)
                 ' 10 to 109 is exactly 100 values, the largest range accepted.
                 Forms.OpForm.NumericUpDown4.Value = 109
                 Forms.OpForm.Button1.PerformClick()
             End Sub,
             Sub() Assert.Equal({5, 10, 109}, {Game.MagicNKosu, Game.MagicNCsta, Game.MagicNCend}))
    End Sub

    <Fact>
    Public Sub VerFormShowsTheNameAndVersionAndClosesWithOk()
        Play(Sub() Game.MenuItem6.PerformClick(),
             Sub()
                 Assert.Equal("Magical Number Ver1.1", Forms.VerForm.Label1.Text)
                 Forms.VerForm.Button1.PerformClick()
             End Sub,
             Sub()
                 ' Button1 hides the dialog, and the menu item can show it again.
                 Assert.False(Forms.VerForm.Visible)
                 Game.MenuItem6.PerformClick()
             End Sub,
             Sub()
                 Assert.True(Forms.VerForm.Visible)
                 Forms.VerForm.Button1.PerformClick()
             End Sub)
    End Sub

End Class
