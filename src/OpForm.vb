''' <summary>
''' Settings dialog: on load it copies the main form's game settings into its controls, and on OK it
''' checks the range and writes them back, then asks the main form to redisplay them. The check box
''' is the inverse of MagicNCjun, so both directions negate it.
''' </summary>
Public Class OpForm

    Private Sub OpForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Forms.Main
            NumericUpDown1.Value = .MagicNKosu
            NumericUpDown2.Value = .MagicNjikan
            ComboBox1.SelectedIndex = .MagicNGmode
            CheckBox1.Checked = Not .MagicNCjun
            NumericUpDown3.Value = .MagicNCsta
            NumericUpDown4.Value = .MagicNCend
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim k As Integer

        ' SubStart1 draws 枚数 distinct values from the range into a table of 100.
        k = NumericUpDown4.Value - NumericUpDown3.Value + 1
        ' The range is checked only when the box is ticked. With 5 cards, start 10 and end 13
        ' gives k = 4, too few. End 110 gives 101, too many. End 109 gives exactly 100 and passes.
        If CheckBox1.Checked And (k < NumericUpDown1.Value Or k > 100) Then
            MessageBox.Show("範囲には枚数以上、100 以下の数を入れてください。", "Magical Number", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        With My.Forms.Main
            .MagicNKosu = NumericUpDown1.Value
            .MagicNjikan = NumericUpDown2.Value
            .MagicNGmode = ComboBox1.SelectedIndex
            .MagicNCjun = Not CheckBox1.Checked
            .MagicNCsta = NumericUpDown3.Value
            .MagicNCend = NumericUpDown4.Value
            .SubInfoShow()
        End With
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
