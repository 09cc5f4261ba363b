<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit builds a new instance for each test, so each test gets its own random temp root, file tree
''' and MainWindow. The assembly attribute above stops tests from running in parallel.
''' </summary>
Public Class ExportTests
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Window As New MainWindow()

    Public Sub New()
        ' CreateDirectory also creates missing parent folders, so the nested interiors path needs
        ' no separate step for the game folder.
        For Each folder As String In {"maps", "tex", "game/marble/data/interiors"}
            Directory.CreateDirectory(Path.Combine(Root, folder))
        Next
        ' Copies marbleblast.exe from the test output folder into Root/game, which is the path
        ' GameExecText is set to below.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "marbleblast.exe"), Path.Combine(Root, "game/marbleblast.exe"))
        ' One worldspawn entity holding one brush with one plane line textured stone. The first
        ' test expects "brushes 1" and the full tex/stone.png path in the exported .dif.
        File.WriteAllText(Path.Combine(Root, "maps/level.map"), "{" & vbLf & """classname"" ""worldspawn""" & vbLf & "{" & vbLf & "( 0 0 0 ) ( 0 1 0 ) ( 1 0 0 ) stone 0 0 0 1 1" & vbLf & "}" & vbLf & "}" & vbLf)
        File.WriteAllText(Path.Combine(Root, "maps/broken.map"), "not a map")
        ' Left empty, because the test only checks that this file's full path ends up in the .dif.
        File.WriteAllText(Path.Combine(Root, "tex/stone.png"), "")
        Window.Show()
        Window.CustomTexCheckBox.Checked = True
        Window.TextureDirText.Text = Path.Combine(Root, "tex")
        Window.MoveInteriorCheckBox.Checked = True
        Window.RunGameCheckBox.Checked = True
        ' With Halt on, a failed export stops before the game is started, which the second test
        ' checks.
        Window.HaltCheckBox.Checked = True
        Window.MapsDirText.Text = Path.Combine(Root, "maps")
        Window.MTDExecText.Text = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MarbleBlastMap2Dif.exe")
        Window.GameExecText.Text = Path.Combine(Root, "game/marbleblast.exe")
        Window.InteriorsDirText.Text = Path.Combine(Root, "game/marble/data/interiors")
        ' Refresh fills MapListBox from MapsDirText, and the tests need that before they can
        ' select level.map or broken.map.
        Window.RefreshButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Polls for the game's console.log up to 100 times, 100 ms apart, so for about 10 seconds. It
    ''' returns an empty string if the log never appears, so the Contains check then fails.
    ''' </summary>
    Private Function GameLog() As String
        Dim log As String = Path.Combine(Root, "game/console.log")
        For i As Integer = 1 To 100
            If File.Exists(log) Then Return File.ReadAllText(log)
            Thread.Sleep(100)
        Next
        Return ""
    End Function

    <Fact>
    Public Sub ExportWritesDifShowsLogAndStartsGame()
        Window.MapListBox.SelectedItem = "level.map"

        Window.CompileRunButton.PerformClick()

        ' Read straight after the click, so the export must be finished by the time PerformClick
        ' returns.
        Dim dif As String = File.ReadAllText(Path.Combine(Root, "game/marble/data/interiors/level.dif"))
        Assert.Contains("brushes 1", dif)
        Assert.Contains(Path.Combine(Root, "tex", "stone.png"), dif)
        Assert.Contains("Wrote ", Global.MBAutomaticInteriorExporter.My.MyProject.Forms.CommandLineLogWindow.CommandLineText.Text)
        Assert.Equal("Status: Running the game...", Window.StatusText.Text)
        Assert.Contains("Testing interior level.dif: found", GameLog())
    End Sub

    <Fact>
    Public Sub FailedExportWithHaltStartsNoGame()
        Window.MapListBox.SelectedItem = "broken.map"

        Window.CompileRunButton.PerformClick()

        Assert.Equal("Error: An error resulted from exporting the map - the operation has been cancelled.", Window.StatusText.Text)
        Assert.Contains("Error: not a map file", Global.MBAutomaticInteriorExporter.My.MyProject.Forms.CommandLineLogWindow.CommandLineText.Text)
        ' Gives a game that started anyway one second to write its log before checking that no log
        ' exists.
        Thread.Sleep(1000)
        Assert.False(File.Exists(Path.Combine(Root, "game/console.log")))
    End Sub

    <Fact>
    Public Sub ChecksComeInTheirOrder()
        ' The steps run in order on the same window, each fixing the previous error and breaking
        ' the next field, so each message shows which check fires first. For example, step two
        ' restores MapsDirText but clears the list, which gives the no .map files error.
        Dim steps As New List(Of KeyValuePair(Of Action, String)) From {
            New KeyValuePair(Of Action, String)(Sub() Window.MapsDirText.Text = "", "Choose a directory for where"),
            New KeyValuePair(Of Action, String)(Sub()
                                                    Window.MapsDirText.Text = Path.Combine(Root, "maps")
                                                    Window.MapListBox.Items.Clear()
                                                End Sub, "There are no .map files"),
            New KeyValuePair(Of Action, String)(Sub()
                                                    Window.RefreshButton.PerformClick()
                                                    Window.CustomTexCheckBox.Checked = True
                                                    Window.TextureDirText.Text = ""
                                                End Sub, "Choose a directory for your textures"),
            New KeyValuePair(Of Action, String)(Sub()
                                                    Window.TextureDirText.Text = Path.Combine(Root, "tex")
                                                    Window.MTDExecText.Text = ""
                                                End Sub, "Choose the location of the ""MarbleBlastMap2Dif.exe"""),
            New KeyValuePair(Of Action, String)(Sub()
                                                    ' This name gets past the empty check, but once a
                                                    ' map is selected it draws the converter message
                                                    ' again, as the eighth step expects.
                                                    Window.MTDExecText.Text = "converter.exe"
                                                    Window.GameExecText.Text = ""
                                                End Sub, "Choose the location of your game's"),
            New KeyValuePair(Of Action, String)(Sub()
                                                    Window.GameExecText.Text = "game.exe"
                                                    Window.InteriorsDirText.Text = ""
                                                End Sub, "Choose a directory for the location of your game's"),
            New KeyValuePair(Of Action, String)(Sub() Window.InteriorsDirText.Text = Path.Combine(Root, "game/marble/data/interiors"), "You need to select a .map file"),
            New KeyValuePair(Of Action, String)(Sub() Window.MapListBox.SelectedItem = "level.map", "Choose the location of the ""MarbleBlastMap2Dif.exe"""),
            New KeyValuePair(Of Action, String)(Sub() Window.MTDExecText.Text = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MarbleBlastMap2Dif.exe"), "Choose the location of your game's")
        }
        For Each stepAndMessage As KeyValuePair(Of Action, String) In steps
            stepAndMessage.Key.Invoke()
            Window.CompileRunButton.PerformClick()
            ' StartsWith is used because the messages carry more text after these prefixes.
            Assert.StartsWith("Error: " & stepAndMessage.Value, Window.StatusText.Text)
        Next
    End Sub
End Class
