''' <summary>
''' Runs the program's real entry point while a timer records the first MazeForm shown and its
''' top-level menu captions and then clicks Exit. The entry point returning shows the program ended
''' once that form closed, after which the form's title, menus and disposal are checked.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub TheProgramStartsOnTheMazeWindowAndExitEndsIt()
        Dim Shown As MazeForm = Nothing
        Dim Menus As String() = Nothing
        Using Clicker As New Timer With {.Interval = 200}
            AddHandler Clicker.Tick, Sub()
                                         Shown = Application.OpenForms.OfType(Of MazeForm).FirstOrDefault
                                         If Shown Is Nothing Then Return
                                         Menus = Shown.MainMenu.Items.Cast(Of ToolStripItem).Select(Function(x) x.Text).ToArray
                                         Shown.ExitToolStripMenuItem.PerformClick()
                                     End Sub
            Clicker.Start()
            ' Returns once the main form is closed, as the program then ends.
            GetType(MazeForm).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        End Using

        Assert.Equal("Maze Generator", Shown.Text)
        Assert.Equal({"&File", "Maze"}, Menus)
        Assert.True(Shown.IsDisposed)
    End Sub
End Class
