' Window that turns a chosen .map file into an interior with an external converter, then can
' launch the game to test it. The user picks a maps folder, the converter executable, and optional
' texture, interior-output and game paths; ListMapFiles fills the map list from the maps folder.
' CompileRunButton_Click checks those settings, runs the converter, copies its standard output
' into the log window, and may stop on a nonzero exit code. It then reuses the same Process object
' to start the game. SendStatusMessage shows each result, and ResetStatusTimer puts the status
' line back to idle afterwards.
Imports System.IO

Class MainWindow
    ''' <summary>
    ''' Runs the converter with fixed arguments and copies each line of its output into the log
    ''' window.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim RunFileOutput As String
        Dim MarbleBlastMapProcess As New Process()
        MarbleBlastMapProcess.StartInfo.RedirectStandardOutput = True
        MarbleBlastMapProcess.StartInfo.UseShellExecute = False
        MarbleBlastMapProcess.StartInfo.WorkingDirectory = "C:\Users\Sam\Development\"
        MarbleBlastMapProcess.StartInfo.FileName = "C:\Users\Sam\Development\MarbleBlastMap2Dif.exe"
        MarbleBlastMapProcess.StartInfo.Arguments = "-o ""C:\Users\Sam\Development\MarbleBlast Platinum SVN\marble\data\interiors_pq"" -t ""C:\Users\Sam\Development\Maps"" ""C:\Users\Sam\Desktop\New folder\PQ_Race02.map"""
        MarbleBlastMapProcess.Start()

        CommandLineLogWindow.CommandLineText.Text = Nothing
        ' Each line is appended with a CRLF after it, because ReadLine strips the line ending.
        Do Until MarbleBlastMapProcess.StandardOutput.EndOfStream
            RunFileOutput = MarbleBlastMapProcess.StandardOutput.ReadLine()
            CommandLineLogWindow.CommandLineText.Text = CommandLineLogWindow.CommandLineText.Text & RunFileOutput
            CommandLineLogWindow.CommandLineText.Text = CommandLineLogWindow.CommandLineText.Text & vbCrLf
        Loop
    End Sub

    ''' <summary>
    ''' Tracks whether the log window was last shown or hidden by CommandLineButton, so each click
    ''' flips it to the other state.
    ''' </summary>
    Private isActive As Boolean

    Private Sub CommandLineButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandLineButton.Click
        If isActive = True Then
            CommandLineLogWindow.Hide()
            isActive = False
        Else
            CommandLineLogWindow.Show()
            CommandLineLogWindow.Focus()
            isActive = True
        End If
    End Sub

    Private Sub MapsDirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapsDirButton.Click
        If FolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            MapsDirText.Text = FolderBrowser.SelectedPath
            ListMapFiles()
        End If
    End Sub

    Private Sub MTDExecButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTDExecButton.Click
        If FileBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            MTDExecText.Text = FileBrowser.FileName
        End If
    End Sub

    Private Sub InteriorsDirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InteriorsDirButton.Click
        If FolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            InteriorsDirText.Text = FolderBrowser.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the map list from the top-level files of the maps folder. The signature has no
    ''' parameters, yet VB still lets it handle the Refresh click.
    ''' </summary>
    Private Sub ListMapFiles() Handles RefreshButton.Click
        Dim MapDirList As Array, i As Integer, MapFileCount As Integer
        MapListBox.Items.Clear()
        ' In VB, comparing a String to Nothing is also true for an empty string, so a blank box
        ' counts as no folder.
        If MapsDirText.Text = Nothing Then
            SendStatusMessage("Choose a directory for where your Marble Blast .map files are stored.", True)
        Else
            Try
                MapDirList = Directory.GetFiles(MapsDirText.Text)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                ' If the folder can't be read, an empty array takes the same path as an empty
                ' folder and shows the "no files" error.
                MapDirList = New String() {}
            End Try

            If MapDirList.Length > 0 Then
                For i = 0 To MapDirList.Length - 1
                    ' StrComp with CompareMethod.Text ignores case, so both "Race.MAP" and
                    ' "Race.map" are listed. Only the file name is stored, so later code has to
                    ' join it back onto the folder path.
                    If StrComp(Path.GetExtension(MapDirList(i)), ".map", CompareMethod.Text) = 0 Then
                        MapListBox.Items.Add(Path.GetFileName(MapDirList(i)))
                        MapFileCount = MapFileCount + 1
                    End If
                Next

                If MapFileCount > 0 Then
                    SendStatusMessage("Success! There were " & MapFileCount & " map files found!", False)
                Else
                    If MapListBox.Items.Count = 0 Then
                        SendStatusMessage("No .map files in selected directory.", True)
                    End If
                End If
            Else
                SendStatusMessage("No files exist at all in this directory. It's possible you might not have access to this folder.", True)
            End If
        End If
    End Sub

    Private Sub ResetStatusTimer_Tick() Handles ResetStatusTimer.Tick
        StatusText.Text = "Status: Idle."
        StatusText.ForeColor = Color.Black
        ResetStatusTimer.Enabled = False

    End Sub
    ''' <summary>
    ''' Every message restarts the reset timer, so the newest message stays for a full interval
    ''' before the status returns to idle.
    ''' </summary>
    Private Sub SendStatusMessage(ByVal Message As String, ByVal IsError As Boolean)
        ' Turning a Forms timer off and back on restarts its countdown; without this, an earlier
        ' message's countdown could clear this one early.
        If ResetStatusTimer.Enabled = True Then
            ResetStatusTimer.Enabled = False
        End If
        ResetStatusTimer.Enabled = True
        If IsError = True Then
            StatusText.Text = "Error: " & Message
            StatusText.ForeColor = Color.Red
            Beep()
        Else
            StatusText.Text = "Status: " & Message
            StatusText.ForeColor = Color.Black
        End If
    End Sub

    Private Sub TextureDirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextureDirButton.Click
        If FolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextureDirText.Text = FolderBrowser.SelectedPath
        End If
    End Sub

    Private Sub CompileRunButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompileRunButton.Click

        ' TextureDir and InteriorDir both depend on checkboxes: textures come from the custom
        ' folder only when it is enabled and filled, and output goes to the interiors folder only
        ' when "move" is checked.
        Dim MapProcessParameters As String, TextureDir As String, InteriorDir As String

        Dim MTDProcess As Process, LastMousePos As Point

        ' The checks run in order and stop at the first failure, so the user sees one error at a
        ' time.
        If MapsDirText.Text = Nothing Then
            SendStatusMessage("Choose a directory for where your Marble Blast .map files are stored.", True)
            Exit Sub
        End If

        If MapListBox.Items.Count = 0 Then
            SendStatusMessage("There are no .map files in the specified Map Files directory.", True)
            Exit Sub
        End If

        ' TextureDirText.Enabled follows CustomTexCheckBox through its CheckedChanged handler, so
        ' both conditions normally agree.
        If (CustomTexCheckBox.Checked = True And TextureDirText.Text = Nothing And TextureDirText.Enabled = True) Then
            SendStatusMessage("Choose a directory for your textures - or uncheck ""I have my own Texture Files directory"".", True)
            Exit Sub
        End If

        If (CustomTexCheckBox.Checked = True And TextureDirText.Text <> Nothing And TextureDirText.Enabled = True) Then
            TextureDir = TextureDirText.Text
        Else
            ' Without a custom texture folder, the interiors folder text is used as the texture
            ' folder, even when "move" is unchecked.
            TextureDir = InteriorsDirText.Text
        End If

        If MTDExecText.Text = Nothing Then
            SendStatusMessage("Choose the location of the ""MarbleBlastMap2Dif.exe"" executable.", True)
            Exit Sub
        End If

        If GameExecText.Text = Nothing And RunGameCheckBox.Checked = True Then
            SendStatusMessage("Choose the location of your game's ""marbleblast.exe"" or ""MarbleBlastGold.exe"" executable.", True)
            Exit Sub
        End If

        If InteriorsDirText.Text = Nothing And MoveInteriorCheckBox.Checked = True Then
            SendStatusMessage("Choose a directory for the location of your game's ""/marble/data/interiors"" folder.", True)
            Exit Sub
        End If

        If MapListBox.SelectedIndex = -1 Then
            SendStatusMessage("You need to select a .map file from the Map List above.", True)
            Exit Sub
        End If

        If MoveInteriorCheckBox.Checked = True Then
            InteriorDir = InteriorsDirText.Text
        Else
            InteriorDir = MapsDirText.Text
        End If

        ' Example: output D:\out, textures D:\tex, maps folder D:\maps and selected item Race.map
        ' give: -o "D:\out" -t "D:\tex" "D:\maps\Race.map". The quotes keep paths that contain
        ' spaces as single arguments.
        MapProcessParameters = "-" & "o" & " " & """" & InteriorDir & """" & " " & "-t" & " " & """" & TextureDir & """" & " " & """" & MapsDirText.Text & "\" & MapListBox.GetItemText(MapListBox.SelectedItem) & """"

        MTDProcess = New Process()
        ' The cursor position is saved before the export and put back once it succeeds.
        LastMousePos = Cursor.Position

        MTDProcess.StartInfo.RedirectStandardOutput = True
        MTDProcess.StartInfo.UseShellExecute = False
        MTDProcess.StartInfo.FileName = MTDExecText.Text
        ' Output is redirected, so the converter's console window is hidden and its text appears
        ' only in the log window.
        MTDProcess.StartInfo.CreateNoWindow = True
        MTDProcess.StartInfo.Arguments = MapProcessParameters

        SendStatusMessage("Exporting the map...", False)

        Try
            MTDProcess.Start()
        Catch ex As System.ComponentModel.Win32Exception
            SendStatusMessage("Choose the location of the ""MarbleBlastMap2Dif.exe"" executable.", True)
            Exit Sub
        End Try

        CommandLineLogWindow.CommandLineText.Text = Nothing
        ' Standard output is read to the end before WaitForExit. This avoids a deadlock when the
        ' pipe buffer fills, but it blocks the UI thread until the converter finishes.
        Do Until MTDProcess.StandardOutput.EndOfStream
            CommandLineLogWindow.CommandLineText.Text = CommandLineLogWindow.CommandLineText.Text & MTDProcess.StandardOutput.ReadLine & vbCrLf
        Loop
        MTDProcess.WaitForExit()

        ' Only when HaltCheckBox is checked does a nonzero exit code stop the run. Otherwise the
        ' success message and the game launch still follow.
        If (HaltCheckBox.Checked = True And MTDProcess.ExitCode <> 0) Then
            SendStatusMessage("An error resulted from exporting the map - the operation has been cancelled.", True)
            MTDProcess.Close()
            Exit Sub
        End If

        SendStatusMessage("Exported .dif file to: " & InteriorDir & ".", False)
        Cursor.Position = LastMousePos

        If RunGameCheckBox.Checked = True Then
            ' The same Process object is reused for the game, so redirection is turned off. Shell
            ' execute is on, and the process is not allowed to redirect output while it is.
            MTDProcess.StartInfo.RedirectStandardOutput = False
            MTDProcess.StartInfo.UseShellExecute = True
            MTDProcess.StartInfo.FileName = GameExecText.Text
            ' Example: for the item Race.map, GetDirectoryName returns an empty string, so the
            ' arguments become "-test Race.dif".
            MTDProcess.StartInfo.Arguments = "-test" & " " & Path.GetDirectoryName(MapListBox.GetItemText(MapListBox.SelectedItem)) & Path.GetFileNameWithoutExtension(MapListBox.GetItemText(MapListBox.SelectedItem)) & ".dif"
            ' The game is started from its own folder, so relative paths inside the game resolve
            ' there.
            MTDProcess.StartInfo.WorkingDirectory = Path.GetDirectoryName(GameExecText.Text)


            SendStatusMessage("Running the game...", False)

            Try
                MTDProcess.Start()
            Catch ex As System.ComponentModel.Win32Exception
                SendStatusMessage("Choose the location of your game's ""marbleblast.exe"" or ""MarbleBlastGold.exe"" executable.", True)
            End Try
        End If
        ' Close frees this Process object's resources without ending the converter or the game it
        ' started.
        MTDProcess.Close()

    End Sub

    Private Sub CustomTexCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomTexCheckBox.CheckedChanged
        ' The label, text box and browse button are enabled together, so the texture path can be
        ' edited only while the option is on.
        If CustomTexCheckBox.Checked = True Then
            Label4.Enabled = True
            TextureDirText.Enabled = True
            TextureDirButton.Enabled = True
        Else
            Label4.Enabled = False
            TextureDirText.Enabled = False
            TextureDirButton.Enabled = False
        End If
    End Sub

    Private Sub MoveInteriorCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveInteriorCheckBox.CheckedChanged
        ' The interiors folder controls are enabled only while "move" is checked, matching the
        ' interiors-folder validation in CompileRunButton_Click.
        If MoveInteriorCheckBox.Checked = True Then
            Label6.Enabled = True
            InteriorsDirButton.Enabled = True
            InteriorsDirText.Enabled = True
        Else
            Label6.Enabled = False
            InteriorsDirButton.Enabled = False
            InteriorsDirText.Enabled = False
        End If
    End Sub

    Private Sub RunGameCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunGameCheckBox.CheckedChanged
        ' The game path controls follow RunGameCheckBox, which is also what decides whether the
        ' game path is required.
        If RunGameCheckBox.Checked = True Then
            Label3.Enabled = True
            GameExecButton.Enabled = True
            GameExecText.Enabled = True
        Else
            Label3.Enabled = False
            GameExecButton.Enabled = False
            GameExecText.Enabled = False
        End If
    End Sub

    Private Sub GameExecButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GameExecButton.Click
        If FileBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            GameExecText.Text = FileBrowser.FileName
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub MainWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The major and minor assembly version numbers are added to the title, so a window titled
        ' "Exporter" shows as "Exporter - version 1.2".
        Text = Text & " - version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

        ' If a maps path is already in the box at load, the list is filled at once without needing
        ' Refresh.
        If MapsDirText.Text <> Nothing Then
            ListMapFiles()
        End If
    End Sub

End Class
