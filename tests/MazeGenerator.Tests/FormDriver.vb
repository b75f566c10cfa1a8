''' <summary>
''' Drives MazeForm as a user would: through its menu items, with its modal dialogs answered by a
''' button once they are up.
''' </summary>
Public Module FormDriver
    ''' <summary>
    ''' Runs Start, which shows a modal dialog, and clicks the button that Choose picks on it, as a
    ''' user would, once the dialog has been up a while (Mono's file dialogs hang when answered as they
    ''' open), and again until it closes.
    ''' </summary>
    Public Sub Answer(Start As Action, Choose As Func(Of Form, IButtonControl))
        Dim Seen As Form = Nothing
        Using Clicker As New Timer With {.Interval = 200}
            AddHandler Clicker.Tick, Sub()
                                         Dim Dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                         If Dialog IsNot Nothing AndAlso Dialog Is Seen Then Choose(Dialog).PerformClick()
                                         Seen = Dialog
                                     End Sub
            Clicker.Start()
            Start()
        End Using
    End Sub

    ''' <summary>
    ''' Reads one of the form's private fields, such as Maze or Buffer.
    ''' </summary>
    Public Function Field(Form As MazeForm, Name As String) As Object
        Return GetType(MazeForm).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Form)
    End Function

    ''' <summary>
    ''' Chooses File > New Maze with these sizes and OK.
    ''' </summary>
    Public Function NewMaze(Form As MazeForm, Columns As Integer, Rows As Integer) As Maze
        Dim Dialog = Global.MazeGenerator.My.MyProject.Forms.NewMazeDialog
        Dialog.ColumnsTextBox.Text = Columns.ToString
        Dialog.RowsTextBox.Text = Rows.ToString
        Answer(AddressOf Form.NewMazeToolStripMenuItem.PerformClick, Function(x) x.AcceptButton)
        Return Field(Form, "Maze")
    End Function

    ''' <summary>
    ''' Renders what the form shows, from its buffer.
    ''' </summary>
    Public Function Drawn(Form As MazeForm) As Bitmap
        Drawn = New Bitmap(Form.MazeBoundary.Right, Form.MazeBoundary.Bottom)
        Using Surface = Graphics.FromImage(Drawn)
            CType(Field(Form, "Buffer"), BufferedGraphics).Render(Surface)
        End Using
    End Function

    ''' <summary>
    ''' Asserts that the side middles of every cell in Image are dark exactly where the maze has walls.
    ''' </summary>
    Public Sub AssertWallsDrawn(Item As Maze, Image As Bitmap, Origin As Point, CellSize As Size)
        For Column = 0 To Item.Columns - 1
            For Row = 0 To Item.Rows - 1
                Dim Corner = Origin + New Point(Column, Row).Scale(CellSize)
                Dim Middles = {New Point(CellSize.Width, CellSize.Height \ 2), New Point(CellSize.Width \ 2, 0),
                               New Point(0, CellSize.Height \ 2), New Point(CellSize.Width \ 2, CellSize.Height)}
                For Side = 0 To 3
                    Dim Pixel = Corner + Middles(Side)
                    Assert.True(Item(Column, Row)(Side) = (Image.GetPixel(Pixel.X, Pixel.Y).GetBrightness < 0.5),
                                $"cell ({Column}, {Row}) side {Side}")
                Next
            Next
        Next
    End Sub
End Module
