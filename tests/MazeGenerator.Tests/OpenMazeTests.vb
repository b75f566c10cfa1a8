''' <summary>
''' Saves a 7-by-5 maze as a bitmap through Save As, replaces it with a solved 4-by-3 one, then
''' opens the file. The opened maze must match the saved one side by side and come back unsolved at
''' 16-pixel cells, and a plain Save must then rewrite the opened path without showing a dialog.
''' </summary>
Public Class OpenMazeTests
    <Fact>
    Public Sub ASavedMazeOpensWithTheSameWallsAndSaveThenWritesToTheOpenedFile()
        ' A folder of its own, where both file dialogs open.
        Dim Folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString)).FullName
        Dim Path = IO.Path.Combine(Folder, "maze.bmp")
        Try
            Using Form As New MazeForm
                Form.Show()
                Dim Saved = NewMaze(Form, 7, 5)
                Form.SaveDialog.InitialDirectory = Folder
                Form.SaveDialog.FileName = Path
                ' The accept button takes the file name set just above, so the bitmap lands in the
                ' test's own folder.
                Answer(AddressOf Form.SaveAsToolStripMenuItem.PerformClick, Function(x) x.AcceptButton)
                ' A different, solved maze lets the checks below show that Open replaced both the
                ' maze and the solve state.
                NewMaze(Form, 4, 3)
                Form.SolveToolStripMenuItem.PerformClick()

                Form.OpenDialog.InitialDirectory = Folder
                Form.OpenDialog.FileName = Path
                Answer(AddressOf Form.OpenMazeToolStripMenuItem.PerformClick, Function(x) x.AcceptButton)

                Dim Opened As Maze = Field(Form, "Maze")
                Assert.Equal(Saved.Dimensions, Opened.Dimensions)
                For Each Cell As MazeCell In Saved.Grid
                    For Side = 0 To 3
                        Assert.True(Cell(Side) = Opened(Cell.Coordinates)(Side), $"cell {Cell.Coordinates} side {Side}")
                    Next
                Next
                Assert.False(Form.SolveToolStripMenuItem.Checked)
                Assert.Equal(New Size(7 * 16 + 1, 5 * 16 + 1), Form.MazeBoundary.Size)

                ' Save asks nothing: a dialog would be cancelled and noted here.
                IO.File.Delete(Path)
                ' With the file deleted first, its existence afterwards proves Save wrote it;
                ' Asked turns true only if a modal dialog stayed up long enough to be clicked.
                Dim Asked = False
                Answer(AddressOf Form.SaveToolStripMenuItem.PerformClick, Function(x)
                                                                              Asked = True
                                                                              Return x.CancelButton
                                                                          End Function)
                Assert.False(Asked)
                Assert.True(IO.File.Exists(Path))
            End Using
        Finally
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub
End Class
