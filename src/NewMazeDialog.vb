Public Class NewMazeDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The setting applied to the maze will be designed after the values in the tables
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' The maze will not be affected at all
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColumnsTextBox.TextChanged, RowsTextBox.TextChanged, CellWidthTextBox.TextChanged, CellHeightTextBox.TextChanged
        ' Checks if the text can be converted to a usable integer
        Dim textBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim value As Integer

        ' Empty, non-numeric or out-of-range text fails TryParse, and zero or negatives fail the >
        ' 0 test.
        Dim IsUsable As Func(Of System.Windows.Forms.TextBox, Boolean) = Function(box) Integer.TryParse(box.Text, value) AndAlso value > 0

        ' OK needs all four boxes to be usable, while each box shows only its own state.
        OK_Button.Enabled = {ColumnsTextBox, RowsTextBox, CellWidthTextBox, CellHeightTextBox}.All(IsUsable)
        textBox.BackColor = If(IsUsable(textBox), Drawing.Color.White, Drawing.Color.LightPink)
    End Sub

    Private Sub UsePrintSizeCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsePrintSizeCheck.CheckedChanged
        ' Disable the table size textboxes
        ColumnsTextBox.Enabled = Not UsePrintSizeCheck.Checked
        ' Copies the columns box state, so both boxes always switch together.
        RowsTextBox.Enabled = ColumnsTextBox.Enabled
    End Sub

End Class
