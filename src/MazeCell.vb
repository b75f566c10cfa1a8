' Holds one maze cell's four wall flags, all raised by default, and mirrors each wall change onto
' the neighbouring cell's facing wall.
Imports System.Drawing
Imports System.Collections.Generic

''' <summary>
''' Stores the walls of a cell in a Maze.
''' </summary>
Public Class MazeCell
    Protected Borders As New BitArray(4, True)
    Public Property X As Integer
    Public Property Y As Integer
    Public Property Parent As Maze
    Public Property Visited As Boolean
    Public Shared Property Corners() As List(Of Point) = New List(Of Point) _
        From {
            New Point(1, 1),
            New Point(1, 0),
            New Point(0, 0),
            New Point(0, 1)
        }

    Public Sub New()

    End Sub

    Public Sub New(Values As BitArray)
        If Values.Count <> 4 Then
            Throw New ArgumentException("Must have four elements.", "Values")
        End If
        ' The passed array becomes the wall store itself, not a copy.
        Borders = Values
    End Sub

    Public ReadOnly Property Coordinates As Point
        Get
            Return New Point(X, Y)
        End Get
    End Property

    Default Public Property Wall(Direction As Sides) As Boolean
        Get
            ' Mod 4 wraps any direction onto the four stored bits, so 5 reads bit 1.
            Return Borders(Direction Mod 4)
        End Get
        Set(value As Boolean)
            SetValue(Direction Mod 4, value)
        End Set
    End Property

    Private Sub SetValue(Direction As Integer, Value As Boolean)
        ' Only a real change propagates, so the neighbour's echo finds the bit already equal and
        ' stops.
        If Borders(Direction) <> Value Then
            Borders(Direction) = Value
            If Parent IsNot Nothing Then
                ' Direction + 2 names the opposite side, which the Wall setter wraps into range.
                Parent.CellOrDefault(Coordinates + Maze.Directions(Direction))(Direction + 2) = Value
            End If
        End If
    End Sub
End Class
