Imports System.Drawing

Public Class Maze
    Public Property Grid As MazeCell(,)
    Public Property ShareWalls As Boolean = True


#Region "Constructors"
    ''' <summary>
    ''' Initializes a new instance of the <see cref="Maze"/> class.
    ''' </summary>
    ''' <param name="Grid">The cell grid.</param>
    Public Sub New(Grid As MazeCell(,))
        Me.Grid = Grid
    End Sub
    ''' <summary>
    ''' Initializes a new instance of the <see cref="Maze"/> class.
    ''' </summary>
    ''' <param name="Columns">The number of columns.</param>
    ''' <param name="Rows">The number of rows.</param>
    Public Sub New(Columns As Integer, Rows As Integer)
        SetSize(Columns, Rows)
    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property Dimensions As Size
        Get
            Return New Size(Columns, Rows)
        End Get
    End Property
    ''' <summary>
    ''' Gets the columns.
    ''' </summary>
    ''' <value>
    ''' The columns.
    ''' </value>
    Public ReadOnly Property Columns As Integer
        Get
            Return Grid.GetLength(0)
        End Get
    End Property
    ''' <summary>
    ''' Gets the rows.
    ''' </summary>
    ''' <value>
    ''' The rows.
    ''' </value>
    Public ReadOnly Property Rows As Integer
        Get
            Return Grid.GetLength(1)
        End Get
    End Property
    ''' <summary>
    ''' Gets the <see cref="MazeCell"/> with the specified coordinates.
    ''' </summary>
    ''' <value>
    ''' The <see cref="MazeCell"/>.
    ''' </value>
    ''' <param name="Coordinates">The coordinates.</param>
    Default Public ReadOnly Property Cell(Coordinates As Point) As MazeCell
        Get
            Return Grid(Coordinates.X, Coordinates.Y)
        End Get
    End Property
    ''' <summary>
    ''' Gets the <see cref="MazeCell"/> with the specified coordinates.
    ''' </summary>
    ''' <value>
    ''' The <see cref="MazeCell"/>.
    ''' </value>
    ''' <param name="X">The x-coordinate.</param>
    ''' <param name="Y">The y-coordinate.</param>
    Default Public ReadOnly Property Cell(X As Integer, Y As Integer) As MazeCell
        Get
            Return Grid(X, Y)
        End Get
    End Property
    Public ReadOnly Property CellOrDefault(Coordinates As Point) As MazeCell
        Get
            ' Out-of-range points get this one stored instance instead of an exception.
            Static [Default] As New MazeCell
            If IsCell(Coordinates) Then
                Return Me(Coordinates)
            Else
                Return [Default]
            End If
        End Get
    End Property
#End Region

#Region "Methods"
    Public Sub SetSize(newColumns As Integer, newRows As Integer)
        ReDim Grid(newColumns - 1, newRows - 1)

        For x = 0 To newColumns - 1
            For y = 0 To newRows - 1
                Grid(x, y) = New MazeCell With {
                    .Parent = Me,
                    .X = x,
                    .Y = y
                }
            Next
        Next
    End Sub
    ''' <summary>
    ''' Generates a maze using the Randomized Depth-First Search algorithm.
    ''' </summary>
    ''' <param name="Start">The starting location.</param>
    ''' <seealso cref="https://en.wikipedia.org/wiki/Maze_generation_algorithm#Randomized_depth-first_search"/>
    Public Sub Generate(Start As Point)
        Dim RND As New Random
        Dim Visited As New Stack(Of Point)
        Dim Location As Point = Start
        Dim Neighbors() As Adjacent = Nothing

        ' Neighbors starts as Nothing, so the loop body runs once even though the stack is empty
        ' at the start.
        While Not (Visited.Count = 0 AndAlso Neighbors IsNot Nothing)
            Me.Cell(Location).Visited = True

            Neighbors = GetNeighbors(Location).Where(Function(x) Not Me.Cell(x.Coords).Visited).ToArray

            If Neighbors.Count > 0 Then
                Dim Index = RND.Next(0, Neighbors.Count)
                Visited.Push(Location)

                ' Only the wall on the current cell's side in that direction is cleared here. The
                ' cell it moves into is marked visited on the next pass.
                Me.Cell(Location)(Neighbors(Index).Direction) = False
                Location = Neighbors(Index).Coords
            ElseIf Visited.Count > 0 Then
                Location = Visited.Pop
            End If
        End While

        ' Generate and FindPath both use the Visited flags, so they are reset for the next call.
        ClearVisited()
    End Sub
    Public Function FindPath(Start As Point, Goal As Point, ByRef Solution As List(Of Point)) As Boolean
        Dim Visited As New Stack(Of Point)
        Dim Location As Point = Start


        Dim Current As Adjacent

        ' Ends at the goal, or back at the start with an empty stack and nothing left to try.
        While True
            If Location = Goal Then
                Solution.Add(Goal)
                ' A stack enumerates from top to bottom, so the path runs from goal back to start.
                ' For example, (0,0) → (1,0) → (1,1) yields [(1,1), (1,0), (0,0)]. Solution must
                ' already exist, because items are only added to it.
                Solution.AddRange(Visited.ToArray)
                FindPath = True
                Exit While
            End If

            Me(Location).Visited = True


            ' A side value of True is treated as a wall. The first open, unvisited neighbor in
            ' Directions order is taken, so the search is deterministic.
            Current = GetNeighbors(Location).Where(Function(x) Not Me(x.Coords).Visited AndAlso Not Me(Location)(x.Direction)).FirstOrDefault

            If Current IsNot Nothing Then
                Visited.Push(Location)
                Location = Current.Coords
            ElseIf Visited.Count > 0 Then
                Location = Visited.Pop
            Else
                Exit While
            End If
        End While

        ' This also runs after Exit While, so a found path leaves no flags set.
        ClearVisited()
    End Function

    ''' <summary>
    ''' Changes the size of the Grid.
    ''' </summary>
    ''' <param name="newColumns">The number of columns in the new grid.</param>
    ''' <param name="newRows">The number of rows in the new grid.</param>
    Public Sub Resize(newColumns As Integer, newRows As Integer)
        ' The wrapper must be built before SetSize, because ReDim gives Grid a new array and the
        ' wrapper keeps the old one.
        Dim Clone As New Maze(Grid)

        SetSize(newColumns, newRows)

        ' Only the overlapping top-left region is kept. For example, going from 3x3 to 5x4 keeps
        ' the old 3x3 cells, and the rest are new.
        Clone.CopyTo(Me)
    End Sub
    Public Function GetNeighbors(Cell As Point) As IEnumerable(Of Adjacent)
        ' The index i becomes the Sides value, so Sides must follow the order of Directions:
        ' right, up, left, down.
        Return Directions.Select(Function(d, i) New Adjacent With {.Direction = i, .Coords = Cell + d}).Where(Function(x) IsCell(x.Coords))
    End Function

    Public Shared Property Directions As New List(Of Point) From {
            {1, 0},
            {0, -1},
            {-1, 0},
            {0, 1}
    }
    
    Public Function IsCell(Cell As Point) As Boolean
        Return Not (Cell.X < 0 OrElse Cell.Y < 0 OrElse Cell.X >= Columns OrElse Cell.Y >= Rows)
    End Function
    
    Public Sub CopyTo(Destination As Maze, SourceOffset As Point, DestOffset As Point, MaximumSize As Size)
        Dim SourceColumns = Columns - SourceOffset.X
        Dim DestinationColumns = Destination.Columns - DestOffset.X
        ' The copy size is the smallest of the source remainder, the destination remainder and the
        ' limit. For example, a 5-wide source at offset 1 into a 3-wide destination copies min(4,
        ' 3, max) = 3 columns.
        Dim MaxColumn = {SourceColumns, DestinationColumns, MaximumSize.Width}.Min - 1
        Dim SourceRows = Rows - SourceOffset.Y
        Dim DestinationRows = Destination.Rows - DestOffset.Y
        Dim MaxRows = {SourceRows, DestinationRows, MaximumSize.Height}.Min - 1

        For x = 0 To MaxColumn
            For y = 0 To MaxRows
                ' Copied cells keep their own Parent, X and Y, because this method does not update
                ' them.
                Destination.Grid(DestOffset.X + x, DestOffset.Y + y) = Me.Grid(SourceOffset.X + x, SourceOffset.Y + y)
            Next
        Next
    End Sub

    Private Sub ClearVisited()
        For x = 0 To Columns - 1
            For y = 0 To Rows - 1
                Me.Grid(x, y).Visited = False
            Next
        Next
    End Sub
#End Region
#Region "Overloads"
    Public Sub CopyTo(Destination As Maze, SourceOffset As Point, DestOffset As Point)
        CopyTo(Destination, SourceOffset, DestOffset, New Size(Integer.MaxValue, Integer.MaxValue))
    End Sub
    Public Sub CopyTo(Destination As Maze, MaximumSize As Size)
        ' Size.Empty gives zero offsets on both sides.
        CopyTo(Destination, Size.Empty, Size.Empty, MaximumSize)
    End Sub
    Public Sub CopyTo(Destination As Maze)
        CopyTo(Destination, Size.Empty, Size.Empty)
    End Sub
#End Region
End Class
Public Class Adjacent
    Public Property Direction As Sides
    Public Property Coords As Point
End Class
