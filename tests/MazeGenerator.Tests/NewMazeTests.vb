<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class NewMazeTests
    <Fact>
    Public Sub NewMazeMakesTheDialogsSizeConnectedAndDrawnAndCancelKeepsIt()
        Using Form As New MazeForm
            Form.Show()
            Dim Maze = NewMaze(Form, 7, 5)

            Assert.Equal(New Size(7, 5), Maze.Dimensions)

            ' Every cell is reachable from the top-left one through open sides.
            Dim Reached As New HashSet(Of Point) From {Point.Empty}
            ' Breadth-first search from the origin: a neighbour counts only when the side facing
            ' it is open, and HashSet.Add returning False keeps a cell from being queued twice, so
            ' 7 × 5 = 35 reached cells means the whole maze is connected.
            Dim Queue As New Queue(Of Point)(Reached)
            While Queue.Count > 0
                Dim Cell = Queue.Dequeue
                For Each Neighbor In Maze.GetNeighbors(Cell)
                    If Not Maze(Cell)(Neighbor.Direction) AndAlso Reached.Add(Neighbor.Coords) Then Queue.Enqueue(Neighbor.Coords)
                Next
            End While
            Assert.Equal(35, Reached.Count)

            ' Drawn below the menu at the dialog's 16-pixel cells.
            Assert.Equal(New Rectangle(0, Form.MainMenu.Bottom, 7 * 16 + 1, 5 * 16 + 1), Form.MazeBoundary)
            ' Every cell's side middles are sampled from the buffer, offset by the boundary's
            ' top-left corner, which sits just below the menu.
            Using Image = Drawn(Form)
                AssertWallsDrawn(Maze, Image, Form.MazeBoundary.Location, New Size(16, 16))
            End Using

            ' Cancel on the same dialog must leave the form holding the very same Maze object.
            Answer(AddressOf Form.NewMazeToolStripMenuItem.PerformClick, Function(x) CType(x, NewMazeDialog).Cancel_Button)
            Assert.Same(Maze, Field(Form, "Maze"))
        End Using
    End Sub
End Class
