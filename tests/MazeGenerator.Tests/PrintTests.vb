''' <summary>
''' Exercises printing: one test sizes a maze to fill the page between its margins and swaps its
''' sides when Page Setup turns to landscape, the other captures the printed page through a preview
''' controller and checks the walls and the solution path.
''' </summary>
Public Class PrintTests
    <Fact>
    Public Sub UsePrintSizeFitsWholeCellsBetweenTheMarginsAndPageSetupToLandscapeSwapsThem()
        ' The dialog is the shared default instance, so the checked box would carry into later
        ' tests; the Finally below unchecks it.
        Dim Dialog = Global.MazeGenerator.My.MyProject.Forms.NewMazeDialog
        Using Form As New MazeForm
            Form.Show()
            Dialog.UsePrintSizeCheck.Checked = True
            Try
                Dim Page = Form.PageSetup.PageSettings
                Dim Portrait = NewMaze(Form, 7, 5)
                ' Width left after the whole 16-pixel columns must be 0 to 15, so not one more
                ' column would fit.
                Assert.InRange(Page.PaperSize.Width - Page.Margins.Left - Page.Margins.Right - Portrait.Columns * 16, 0, 15)
                Assert.InRange(Page.PaperSize.Height - Page.Margins.Top - Page.Margins.Bottom - Portrait.Rows * 16, 0, 15)

                Page.Landscape = True
                ' OK on the page setup, then Yes to the question whether to change the maze's size.
                Answer(AddressOf Form.PageSetupToolStripMenuItem.PerformClick, Function(x) x.AcceptButton)

                ' Landscape swaps the paper's width and height, so the new column count equals the
                ' old row count and vice versa.
                Assert.Equal(New Size(Portrait.Rows, Portrait.Columns), CType(Field(Form, "Maze"), Maze).Dimensions)
            Finally
                Dialog.UsePrintSizeCheck.Checked = False
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ThePrintedPageHoldsTheWallsAndThePathOnlyWhenSolved()
        Using Form As New MazeForm
            Form.Show()
            Dim Maze = NewMaze(Form, 7, 5)
            For Each Solved In {False, True}
                If Solved Then Form.SolveToolStripMenuItem.PerformClick()
                Dim Preview As New Printing.PreviewPrintController
                Form.PrintMaze.PrintController = Preview
                Answer(AddressOf Form.PrintToolStripMenuItem.PerformClick, Function(x) x.AcceptButton)

                ' Mono's page starts at the paper's corner, in hundredths of an inch.
                Dim Page = CType(Preview.GetPreviewPageInfo.Single.Image, Bitmap)
                AssertWallsDrawn(Maze, Page, Point.Empty, New Size(16, 16))
                ' Pixel (8, 8) is the middle of the top-left cell, red only once the solution path
                ' is drawn.
                Assert.Equal(Solved, Page.GetPixel(8, 8).ToArgb = Color.Red.ToArgb)
            Next
        End Using
    End Sub
End Class
