' Creates, shows, solves, prints, saves and reopens mazes on a form. New Maze and Open both build
' a Painter and a Maze, then ShowMaze sets the start and end cells and calls UpdateBuffer, which
' draws the whole maze into an off-screen BufferedGraphics that OnPaint only copies to the screen.
' Solve draws the path on top of that buffer, and unchecking it redraws the buffer without the
' path. Saving writes a bitmap at 2x2-pixel cells, and LoadMaze rebuilds the walls by sampling
' that bitmap. When the maze size comes from the printer page, changing Page Setup can rebuild it.
Imports System.Drawing.Printing

Public Class MazeForm

    Dim Maze As Maze
    Dim Drawer As Painter
    ''' <summary>
    ''' Holds the drawn maze plus any solution path; stays Nothing until the first maze is shown.
    ''' </summary>
    Dim Buffer As BufferedGraphics
    Dim Origin As Point
    Dim Solution As New List(Of Point)
    ''' <summary>
    ''' True when the maze's dimensions came from the page settings; only then does Page Setup offer
    ''' to resize the maze.
    ''' </summary>
    Dim SizeBound As Boolean
    ''' <summary>
    ''' File that Save writes to; an empty string makes Save fall through to Save As.
    ''' </summary>
    Dim LastFile As String

    ''' <summary>
    ''' Location is the maze's top-left corner on the form, below the menu. Size is the Painter's
    ''' pixel size for the maze, which UpdateBuffer compares to decide whether to reallocate.
    ''' </summary>
    Public MazeBoundary As Rectangle

    ''' <summary>
    ''' ShowMaze resets these to the top-left and bottom-right cells for every new or opened maze.
    ''' </summary>
    Dim StartNode, EndNode As Point

    Private Sub NewMazeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewMazeToolStripMenuItem.Click

        If NewMazeDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Cleared so Save asks for a new name instead of overwriting the previous maze's file.
            LastFile = ""
            ' Unchecked so the next Solve click solves the new maze and printing draws no stale
            ' path.
            SolveToolStripMenuItem.Checked = False
            NewMaze()
        End If

    End Sub

    Private Sub NewMaze()

        ' Drawer comes first, because FitMazeToPrinter reads its cell size.
        Drawer = New Painter With {.CellSize = New Size(CInt(NewMazeDialog.CellWidthTextBox.Text), CInt(NewMazeDialog.CellHeightTextBox.Text))}

        SizeBound = NewMazeDialog.UsePrintSizeCheck.Checked

        If SizeBound Then

            Maze = FitMazeToPrinter()

        Else

            Maze = New Maze(CInt(NewMazeDialog.ColumnsTextBox.Text), CInt(NewMazeDialog.RowsTextBox.Text))

        End If

        Maze.Generate(Point.Empty)

        ShowMaze()

    End Sub

    Private Sub ShowMaze()

        StartNode = Point.Empty
        EndNode = New Point(Maze.Columns - 1, Maze.Rows - 1)

        ' Placed below the menu strip so the menu does not cover the maze's top rows.
        MazeBoundary.Location = New Point(0, MainMenu.Bottom)

        UpdateBuffer()
        Refresh()

    End Sub

    Private Sub SolveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SolveToolStripMenuItem.Click

        ' Emptied on every click, so a new search never appends to an old path.
        Solution.Clear()

        ' The check mark acts as a toggle: if unchecked, find and draw the path; if checked,
        ' redraw the plain maze.
        If MazeLoaded And Not SolveToolStripMenuItem.Checked Then

            If Maze.FindPath(StartNode, EndNode, Solution) Then

                SolveToolStripMenuItem.Checked = True

                ' The path is drawn over the buffer's existing contents, so removing it means
                ' redrawing the whole maze, as the Else branch does.
                Drawer.DrawPath(Buffer.Graphics, MazeBoundary.Location, Solution)

                Refresh()

            Else

                MessageBox.Show("Couldn't find exit node!", "Error")

            End If

        Else

            UpdateBuffer()
            Refresh()
            SolveToolStripMenuItem.Checked = False

        End If

    End Sub

    Private Sub UpdateBuffer()

        Dim Size As Size = Drawer.ScreenSize(Maze)

        ' The buffer is reused while the pixel size stays the same. A different size, or no buffer
        ' yet, frees it and allocates a new one.
        If Buffer Is Nothing OrElse MazeBoundary.Size <> Size Then

            CleanUp()

            MazeBoundary.Size = Size

            ' The buffer spans from the form origin to the maze's far corner, so the offset area
            ' is included.
            ' OnPaint renders into e.Graphics, so the form's Graphics is needed only here.
            Using Target As Graphics = CreateGraphics()
                Buffer = BufferedGraphicsManager.Current.Allocate(Target, New Rectangle(0, 0, MazeBoundary.Right, MazeBoundary.Bottom))
            End Using

        End If

        ' Every call clears and redraws the full maze, which also wipes any path drawn earlier.
        DrawMaze(Buffer.Graphics, Drawer, Maze, BackColor, MazeBoundary.Location)

    End Sub

    Private Sub DrawMaze(ByVal Surface As Graphics, ByVal Converter As Painter, ByVal Item As Maze, ByVal Background As Color, ByVal Offset As Point)

        ' Clearing first matters because the same buffer surface is reused between draws.
        Surface.Clear(Background)

        Converter.DrawMaze(Surface, Item, Offset)

    End Sub

    Private Sub CleanUp()

        If Buffer IsNot Nothing Then

            ' Set to Nothing after disposal so OnPaint skips rendering and the next UpdateBuffer
            ' allocates again.
            Buffer.Dispose()

            Buffer = Nothing

        End If

    End Sub

    Private Sub SaveMaze(ByVal Path As String, ByVal Converter As Painter)

        Dim Size As Size = Converter.ScreenSize(Maze)

        Using Image As New Bitmap(Size.Width, Size.Height)

            Using Surface As Graphics = Graphics.FromImage(Image)

                ' A white background at offset zero keeps wall pixels where LoadMaze samples them
                ' and lets its brightness test tell dark walls from the background.
                DrawMaze(Surface, Converter, Maze, Color.White, Point.Empty)

            End Using

            ' BMP is lossless, so the exact pixel colours LoadMaze relies on are kept.
            Image.Save(Path, Imaging.ImageFormat.Bmp)

        End Using

    End Sub

    Private Function LoadMaze(ByVal Path As String) As Maze

        Using Image As New Bitmap(Path)

            ' SaveMaze draws at 2x2-pixel cells, so a maze of C columns is 2C + 1 pixels wide.
            Dim Item As New Maze((Image.Width - 1) \ 2, (Image.Height - 1) \ 2)

            For Each Cell As MazeCell In Item.Grid

                ' Side pairs Corners(Side) with the next corner; Mod 4 wraps side 3 back to corner
                ' 0.
                For Side As Integer = 0 To 3

                    ' At that scale a side's middle pixel is the cell's corner plus both ends of the
                    ' side, e.g. the top of cell (c, r) is (2c + 1, 2r).
                    Dim Middle = Cell.Coordinates.Scale(New Size(2, 2)) + MazeCell.Corners(Side) + MazeCell.Corners((Side + 1) Mod 4)

                    ' The side is set True when the sampled pixel is dark, that is, drawn over the
                    ' white background.
                    Cell(Side) = Image.GetPixel(Middle.X, Middle.Y).GetBrightness < 0.5

                Next

            Next

            Return Item

        End Using

    End Function

    Private Function FitMazeToPrinter() As Maze

        Dim Settings As PageSettings = PageSetup.PageSettings
        ' Counts only whole cells that fit between the margins, e.g. (850 - 100 - 100) \ 5 = 130
        ' columns. The paper size is used, since Mono leaves PrintableArea empty.
        Dim Size As New Size((Settings.PaperSize.Width - Settings.Margins.Left - Settings.Margins.Right) \ _
                              Drawer.CellSize.Width, (Settings.PaperSize.Height - Settings.Margins.Top - _
                              Settings.Margins.Bottom) \ Drawer.CellSize.Height)
        ' PaperSize is given in portrait orientation, so for landscape the counts are swapped to
        ' give columns across the wider side.
        If Settings.Landscape Then

            Return New Maze(Size.Height, Size.Width)

        Else

            Return New Maze(Size.Width, Size.Height)

        End If

    End Function

    Private Sub PrintMaze_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintMaze.PrintPage

        ' Drawn with the display Painter's cell size, the same size FitMazeToPrinter used to count
        ' how many cells fit on the page.
        Drawer.DrawMaze(e.Graphics, Maze, Point.Empty)

        ' The path is printed only while Solve is checked, matching what the screen shows.
        If SolveToolStripMenuItem.Checked Then Drawer.DrawPath(e.Graphics, Point.Empty, Solution)

    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click

        ' The dialog needs a document whose settings it can edit, and FitMazeToPrinter reads those
        ' same settings afterwards.
        PageSetup.Document = PrintMaze

        If PageSetup.ShowDialog = Windows.Forms.DialogResult.OK AndAlso SizeBound Then

            ' A maze is built here only to compare its dimensions. On Yes, NewMaze generates a
            ' fresh layout from the New Maze dialog's values.
            If FitMazeToPrinter.Dimensions <> Maze.Dimensions Then

                If MessageBox.Show("Document size has changed. Do you want to change the size of the maze as well?", "Change", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    SolveToolStripMenuItem.Checked = False

                    NewMaze()

                End If

            End If

        End If

    End Sub

    Public ReadOnly Property MazeLoaded As Boolean

        Get

            Return Maze IsNot Nothing

        End Get

    End Property

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)

        ' Nothing is painted before the first maze exists, because Buffer is still Nothing.
        If Buffer IsNot Nothing Then Buffer.Render(e.Graphics)

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripMenuItem.Click

        If PrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            PrintMaze.Print()

        End If

    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        If LastFile.Length > 0 Then

            ' Always saves at 2x2-pixel cells, whatever the display cell size, because LoadMaze's
            ' pixel arithmetic assumes that scale.
            SaveMaze(LastFile, New Painter With {.CellSize = New Size(2, 2)})

        Else

            SaveAsToolStripMenuItem_Click(sender, e)

        End If

    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click

        If SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            SaveMaze(SaveDialog.FileName, New Painter With {.CellSize = New Size(2, 2)})

            LastFile = SaveDialog.FileName

        End If

    End Sub

    Private Sub OpenMazeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenMazeToolStripMenuItem.Click

        If OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Remembered so a later Save overwrites the opened file.
            LastFile = OpenDialog.FileName
            SolveToolStripMenuItem.Checked = False
            ' An opened maze keeps its own size, so Page Setup leaves it alone.
            SizeBound = False
            ' The display cell size comes from the values still held in the New Maze dialog,
            ' because the file itself stores only 2x2 cells.
            Drawer = New Painter With {.CellSize = New Size(CInt(NewMazeDialog.CellWidthTextBox.Text), CInt(NewMazeDialog.CellHeightTextBox.Text))}
            Maze = LoadMaze(LastFile)

            ShowMaze()

        End If

    End Sub

    Private Sub FileToolStripMenuItem_DropDownOpening(sender As System.Object, e As System.EventArgs) Handles FileToolStripMenuItem.DropDownOpening

        ' Save, Save As and Print need a maze, so all three follow whether one is loaded.
        SaveToolStripMenuItem.Enabled = Maze IsNot Nothing
        SaveAsToolStripMenuItem.Enabled = SaveToolStripMenuItem.Enabled
        PrintToolStripMenuItem.Enabled = SaveToolStripMenuItem.Enabled

    End Sub

    Private Sub MazeToolStripMenuItem_DropDownOpened(sender As System.Object, e As System.EventArgs) Handles MazeToolStripMenuItem.DropDownOpened

        ' Solve needs a maze, so it is enabled only when one is loaded.
        SolveToolStripMenuItem.Enabled = Maze IsNot Nothing

    End Sub

End Class
