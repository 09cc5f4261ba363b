Imports System.IO
Imports MBAutomaticInteriorExporter
Imports Xunit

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
    Public Sub RefreshListsOnlyLowerCaseMapFiles()
        Dim maps As String = NewFolder()
        For Each name As String In {"a.map", "B.MAP", "c.txt"}
            File.WriteAllText(Path.Combine(maps, name), "")
        Next
        Dim window As MainWindow = OpenWindow(maps)

        window.RefreshButton.PerformClick()

        Assert.Equal({"a.map"}, window.MapListBox.Items.Cast(Of String)().ToArray())
        Assert.Equal("Status: Success! There were 1 map files found!", window.StatusText.Text)
        window.Close()
    End Sub

    <Fact>
    Public Sub RefreshOnEmptyFolderGivesError()
        Dim window As MainWindow = OpenWindow(NewFolder())

        window.RefreshButton.PerformClick()

        Assert.Empty(window.MapListBox.Items)
        Assert.StartsWith("Error: No files exist at all in this directory.", window.StatusText.Text)
        window.Close()
    End Sub
End Class
