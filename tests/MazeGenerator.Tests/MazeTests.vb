''' <summary>
''' Checks that growing a generated 3-by-3 maze to 5-by-4 keeps the same cell objects in the
''' overlapping top-left block and gives each added cell all four walls.
''' </summary>
Public Class MazeTests
    <Fact>
    Public Sub ResizeKeepsTheOverlappingTopLeftCellsAndWallsInTheNewOnes()
        Dim Maze As New Maze(3, 3)
        Maze.Generate(Point.Empty)
        Dim Old = Maze.Grid

        Maze.Resize(5, 4)

        Assert.Equal(New Size(5, 4), Maze.Dimensions)
        For Each Cell As MazeCell In Maze.Grid
            If Cell.X < 3 AndAlso Cell.Y < 3 Then
                Assert.Same(Old(Cell.X, Cell.Y), Cell)
            Else
                Assert.All(Enumerable.Range(0, 4), Sub(Side) Assert.True(Cell(Side)))
            End If
        Next
    End Sub
End Class
