''' <summary>
''' Checks the dialog's validation: a box holding an empty or non-numeric value turns light pink,
''' turns white again once it holds a number, and OK stays disabled until no box is pink.
''' </summary>
Public Class NewMazeDialogTests
    <Fact>
    Public Sub OKStaysDisabledWhileAnyBoxHoldsABadValue()
        Using Dialog As New NewMazeDialog
            Dialog.ColumnsTextBox.Text = ""
            Dialog.CellWidthTextBox.Text = "x"
            Assert.False(Dialog.OK_Button.Enabled)
            Assert.Equal(Color.LightPink, Dialog.CellWidthTextBox.BackColor)

            ' Fixing one box is not enough while the emptied Columns box is still bad.
            Dialog.CellWidthTextBox.Text = "16"
            Assert.Equal(Color.White, Dialog.CellWidthTextBox.BackColor)
            Assert.Equal(Color.LightPink, Dialog.ColumnsTextBox.BackColor)
            Assert.False(Dialog.OK_Button.Enabled)

            Dialog.ColumnsTextBox.Text = "30"
            Assert.Equal(Color.White, Dialog.ColumnsTextBox.BackColor)
            Assert.True(Dialog.OK_Button.Enabled)
        End Using
    End Sub
End Class
