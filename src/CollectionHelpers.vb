' Extension methods that shorten System.Drawing chores: adding points from raw coordinates,
' scaling a point by a size, and building origin-anchored rectangles from a size.
Imports System.Runtime.CompilerServices
Imports System.Drawing

''' <summary>
''' Extends various objects to make the code cleaner.
''' </summary>
Public Module CollectionHelpers
    <Extension> _
    Public Sub Add(Source As List(Of Point), X As Integer, Y As Integer)
        Source.Add(New Point(X, Y))
    End Sub

    <Extension> _
    Public Function Scale(Source As Point, Dimensions As Size) As Point
        ' Multiplies each axis separately, so (2,3) scaled by 10x20 gives (20,60).
        Return New Point(Source.X * Dimensions.Width, Source.Y * Dimensions.Height)
    End Function

    <Extension> _
    Public Function ToRect(Source As Size) As Rectangle
        Return New Rectangle(Point.Empty, Source)
    End Function

    <Extension> _
    Public Function ToRect(Source As Size, Constant As Integer) As Rectangle
        ' Constant grows both sides, so 10x20 with 1 gives an 11x21 rectangle.
        Return New Rectangle(0, 0, Source.Width + Constant, Source.Height + Constant)
    End Function
End Module
