''' <summary>
''' Checks solving through the form's menu and directly on Maze: the solution runs from the
''' bottom-right cell back to the origin through open sides and is drawn red, a 1-by-1 maze solves
''' to its single cell, and FindPath fails when the goal is walled in, leaving no cell marked
''' visited.
''' </summary>
Public Class SolveTests
    <Fact>
    Public Sub SolveDrawsAnOpenPathFromTheExitToTheStartAndSolveAgainRemovesIt()
        Using Form As New MazeForm
            Form.Show()
            Dim Maze = NewMaze(Form, 9, 6)
            Form.SolveToolStripMenuItem.PerformClick()

            Assert.True(Form.SolveToolStripMenuItem.Checked)
            Dim Path As List(Of Point) = Field(Form, "Solution")
            Assert.Equal(New Point(8, 5), Path.First)
            Assert.Equal(Point.Empty, Path.Last)
            ' Single fails unless each consecutive pair are neighbours, and the side between them
            ' must be open.
            For Index = 0 To Path.Count - 2
                Dim [Step] = Maze.GetNeighbors(Path(Index)).Single(Function(x) x.Coords = Path(Index + 1))
                Assert.False(Maze(Path(Index))([Step].Direction), $"wall between {Path(Index)} and {Path(Index + 1)}")
            Next

            ' The red path runs through the middle of the start cell.
            Using Image = Drawn(Form)
                Assert.Equal(Color.Red.ToArgb, Image.GetPixel(8, Form.MazeBoundary.Top + 8).ToArgb)
            End Using

            Form.SolveToolStripMenuItem.PerformClick()
            Assert.False(Form.SolveToolStripMenuItem.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub AOneCellMazeIsMadeAndSolved()
        Using Form As New MazeForm
            Form.Show()
            NewMaze(Form, 1, 1)
            Form.SolveToolStripMenuItem.PerformClick()

            Assert.True(Form.SolveToolStripMenuItem.Checked)
            Assert.Equal({Point.Empty}, Field(Form, "Solution"))
        End Using
    End Sub

    <Fact>
    Public Sub FindPathReturnsFalseWhenTheGoalIsWalledOffAndLeavesNoCellVisited()
        Dim Maze As New Maze(3, 3)
        Maze.Generate(Point.Empty)
        ' With its left and top sides closed, cell (2, 2) is expected to be unreachable from the
        ' origin.
        Maze(2, 2)(Sides.Left) = True
        Maze(2, 2)(Sides.Top) = True

        Assert.False(Maze.FindPath(Point.Empty, New Point(2, 2), New List(Of Point)))
        ' A failed search must clear its Visited marks, so a later search starts clean.
        Assert.All(Maze.Grid.Cast(Of MazeCell), Sub(Cell) Assert.False(Cell.Visited))
    End Sub
End Class
