''' <summary>
''' Tests MainWindow's own behaviour without running an export: listing maps on Refresh, status
''' messages and their timed reset to idle, the title, the option checkboxes that enable their
''' fields, and the button that toggles the command line log. NewFolder makes a fresh random temp
''' directory, and OpenWindow shows a new window with MapsDirText set to a given path. Each test
''' therefore builds its own state, drives the form through PerformClick or control properties, then
''' reads the controls back. Map names are compared after an ordinal sort, so list order does not
''' affect the result, and B.MAP shows that the extension match ignores case. The log window is the
''' shared form reached through My.MyProject.Forms, so its visibility and a GotFocus counter are
''' checked on that one instance, while each test closes its own MainWindow.
''' </summary>
Public Class MainWindowTests
    Private Shared Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Private Shared Function OpenWindow(ByVal mapsDir As String) As MainWindow
        Dim window As New MainWindow()
        window.Show()
        window.MapsDirText.Text = mapsDir
        Return window
    End Function

    <Fact>
    Public Sub RefreshListsMapFilesOfAnyCase()
        Dim maps As String = NewFolder()
        For Each name As String In {"a.map", "B.MAP", "c.txt"}
            File.WriteAllText(Path.Combine(maps, name), "")
        Next
        Dim window As MainWindow = OpenWindow(maps)

        window.RefreshButton.PerformClick()

        Assert.Equal({"B.MAP", "a.map"}, window.MapListBox.Items.Cast(Of String)().OrderBy(Function(name) name, StringComparer.Ordinal).ToArray())
        Assert.Equal("Status: Success! There were 2 map files found!", window.StatusText.Text)
        window.Close()
    End Sub

    <Fact>
    Public Sub RefreshOnEmptyOrMissingFolderGivesError()
        For Each folder As String In {NewFolder(), Path.Combine(NewFolder(), "gone")}
            Dim window As MainWindow = OpenWindow(folder)

            window.RefreshButton.PerformClick()

            Assert.Empty(window.MapListBox.Items)
            Assert.StartsWith("Error: No files exist at all in this directory.", window.StatusText.Text)
            window.Close()
        Next
    End Sub

    <Fact>
    Public Sub StartShowsVersionAndCheckBoxesEnableTheirFields()
        Dim window As MainWindow = OpenWindow("")

        Assert.EndsWith(" - version 1.0", window.Text)
        For Each box As Boolean In {True, False}
            window.CustomTexCheckBox.Checked = box
            window.MoveInteriorCheckBox.Checked = box
            window.RunGameCheckBox.Checked = box
            Assert.Equal(box, window.TextureDirButton.Enabled)
            Assert.Equal(box, window.InteriorsDirText.Enabled)
            Assert.Equal(box, window.GameExecButton.Enabled)
        Next
        window.Close()
    End Sub

    <Fact>
    Public Sub CommandLineButtonShowsAndHidesTheLog()
        Dim window As MainWindow = OpenWindow("")
        Dim log As CommandLineLogWindow = Global.MBAutomaticInteriorExporter.My.MyProject.Forms.CommandLineLogWindow
        Dim logFocused As Integer = 0
        AddHandler log.CommandLineText.GotFocus, Sub() logFocused += 1

        window.CommandLineButton.PerformClick()
        Assert.True(log.Visible)
        ' Shown, then focused by the button: the log's own handler must not hand focus back again.
        Assert.InRange(logFocused, 1, 2)
        window.CommandLineButton.PerformClick()
        Assert.False(log.Visible)
        window.Close()
    End Sub

    <Fact>
    Public Sub StatusGoesBackToIdleAfterThreeSeconds()
        Dim window As MainWindow = OpenWindow(NewFolder())
        window.RefreshButton.PerformClick()
        Dim shown As DateTime = DateTime.Now

        Do While window.StatusText.Text <> "Status: Idle." And DateTime.Now < shown.AddSeconds(10)
            Application.DoEvents()
        Loop

        Assert.Equal("Status: Idle.", window.StatusText.Text)
        Assert.InRange((DateTime.Now - shown).TotalSeconds, 2.9, 5)
        window.Close()
    End Sub
End Class
