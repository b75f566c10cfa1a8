' Draws a Maze onto a Graphics surface, turning grid coordinates into pixels through CellSize.
' DrawMaze strokes each cell's present walls with the Wall pen, and DrawPath joins consecutive
' cell centers with the Solution pen. ScreenSize adds one wall width so the last right and bottom
' lines fit.
Imports System.Drawing

''' <summary>
''' The values 0 to 3 index cell sides and MazeCell.Corners, and DrawMaze's side loop depends on
''' this order.
''' </summary>
Public Enum Sides
	Right
	Top
	Left
	Botttom
End Enum

Public Class Painter
	Public Property CellSize As Size = New Size(4, 4)
	Public Property Wall As Pen = Pens.Black
	Public Property Solution As Pen = New Pen(Color.Red, 2)

	Default Public ReadOnly Property Position(Coordinates As Point) As Point
		Get
			Return Coordinates.Scale(CellSize)
		End Get
	End Property

	Public ReadOnly Property Center(Coordinates As Point) As Point
		Get
			Dim Origin = Coordinates.Scale(CellSize)
			' Integer division: with 4x4 cells, cell (2,1) has origin (8,4) and center (10,6).
			Dim HalfDimension As New Point(CellSize.Width \ 2, CellSize.Height \ 2)
			Return Origin + HalfDimension
		End Get
	End Property

	Public ReadOnly Property ScreenSize(Item As Maze) As Size
		Get
			Return New Size(Item.Columns * CellSize.Width + Wall.Width,
			                Item.Rows * CellSize.Height + Wall.Width)
		End Get
	End Property

	Public Sub DrawMaze(Surface As Graphics, Item As Maze, Origin As Point)
		For Column As Integer = 0 To Item.Columns - 1
			For Row As Integer = 0 To Item.Rows - 1
				Dim Coordinates As New Point(Column, Row)
				Dim Location = Origin + Me(Coordinates)
				Dim Cell = Item(Coordinates)
				' Inner cells draw only Top and Left, so a wall shared with a neighbour is drawn
				' once; Right starts only in the last column and Bottom only in the last row.
				Dim Start = If(Column = Item.Columns - 1, Sides.Right, Sides.Top)
				Dim Ending = If(Row = Item.Rows - 1, Sides.Botttom, Sides.Left)

				' Side N runs from Corners(N) to the next corner, and Mod 4 wraps Botttom's end
				' back to Corners(0).
				For Side As Integer = Start To Ending
					If Cell(Side) Then _
						Surface.DrawLine(Wall, Location + MazeCell.Corners(Side).Scale(CellSize),
					                 Location + MazeCell.Corners((Side + 1) Mod 4).Scale(CellSize))
				Next
			Next
		Next
	End Sub

	Public Sub DrawPath(Surface As Graphics, Origin As Point, Path As List(Of Point))
		' Draws Count-1 segments, so an empty or one-point path draws nothing.
		For Index As Integer = 0 To Path.Count - 2
			Surface.DrawLine(Solution, Origin + Me.Center(Path(Index)),
			                 Origin + Me.Center(Path(Index + 1)))
		Next
	End Sub
End Class
