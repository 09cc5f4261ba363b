<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me.CompileRunButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextureDirButton = New System.Windows.Forms.Button()
        Me.TextureDirText = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.InteriorsDirButton = New System.Windows.Forms.Button()
        Me.GameExecButton = New System.Windows.Forms.Button()
        Me.MTDExecButton = New System.Windows.Forms.Button()
        Me.MapsDirButton = New System.Windows.Forms.Button()
        Me.InteriorsDirText = New System.Windows.Forms.TextBox()
        Me.GameExecText = New System.Windows.Forms.TextBox()
        Me.MTDExecText = New System.Windows.Forms.TextBox()
        Me.MapsDirText = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FileBrowser = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.CommandLineButton = New System.Windows.Forms.Button()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CustomTexCheckBox = New System.Windows.Forms.CheckBox()
        Me.HaltCheckBox = New System.Windows.Forms.CheckBox()
        Me.RunGameCheckBox = New System.Windows.Forms.CheckBox()
        Me.MoveInteriorCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.MapListBox = New System.Windows.Forms.ListBox()
        Me.ResetStatusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CompileRunButton
        '
        Me.CompileRunButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CompileRunButton.AutoSize = True
        Me.CompileRunButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CompileRunButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompileRunButton.Location = New System.Drawing.Point(400, 554)
        Me.CompileRunButton.Name = "ExportRunButton"
        Me.CompileRunButton.Size = New System.Drawing.Size(113, 23)
        Me.CompileRunButton.TabIndex = 2
        Me.CompileRunButton.Text = "Export and Run"
        Me.CompileRunButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextureDirButton)
        Me.GroupBox1.Controls.Add(Me.TextureDirText)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.InteriorsDirButton)
        Me.GroupBox1.Controls.Add(Me.GameExecButton)
        Me.GroupBox1.Controls.Add(Me.MTDExecButton)
        Me.GroupBox1.Controls.Add(Me.MapsDirButton)
        Me.GroupBox1.Controls.Add(Me.InteriorsDirText)
        Me.GroupBox1.Controls.Add(Me.GameExecText)
        Me.GroupBox1.Controls.Add(Me.MTDExecText)
        Me.GroupBox1.Controls.Add(Me.MapsDirText)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 70)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(501, 153)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "File Locations"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Marble Blast Interiors directory:"
        '
        'TextureDirButton
        '
        Me.TextureDirButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextureDirButton.Enabled = False
        Me.TextureDirButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextureDirButton.Location = New System.Drawing.Point(429, 49)
        Me.TextureDirButton.Name = "TextureDirButton"
        Me.TextureDirButton.Size = New System.Drawing.Size(66, 20)
        Me.TextureDirButton.TabIndex = 11
        Me.TextureDirButton.Text = "Browse..."
        Me.TextureDirButton.UseVisualStyleBackColor = True
        '
        'TextureDirText
        '
        Me.TextureDirText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextureDirText.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "TexturesDir", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextureDirText.Enabled = False
        Me.TextureDirText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextureDirText.Location = New System.Drawing.Point(190, 49)
        Me.TextureDirText.Name = "TextureDirText"
        Me.TextureDirText.ReadOnly = True
        Me.TextureDirText.Size = New System.Drawing.Size(233, 20)
        Me.TextureDirText.TabIndex = 10
        Me.TextureDirText.Text = My.MySettings.Default.TexturesDir
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "User-defined Texture Files directory:"
        '
        'InteriorsDirButton
        '
        Me.InteriorsDirButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InteriorsDirButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InteriorsDirButton.Location = New System.Drawing.Point(429, 123)
        Me.InteriorsDirButton.Name = "InteriorsDirButton"
        Me.InteriorsDirButton.Size = New System.Drawing.Size(66, 20)
        Me.InteriorsDirButton.TabIndex = 8
        Me.InteriorsDirButton.Text = "Browse..."
        Me.InteriorsDirButton.UseVisualStyleBackColor = True
        '
        'GameExecButton
        '
        Me.GameExecButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GameExecButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GameExecButton.Location = New System.Drawing.Point(429, 99)
        Me.GameExecButton.Name = "GameExecButton"
        Me.GameExecButton.Size = New System.Drawing.Size(66, 20)
        Me.GameExecButton.TabIndex = 7
        Me.GameExecButton.Text = "Browse..."
        Me.GameExecButton.UseVisualStyleBackColor = True
        '
        'MTDExecButton
        '
        Me.MTDExecButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MTDExecButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MTDExecButton.Location = New System.Drawing.Point(429, 74)
        Me.MTDExecButton.Name = "MTDExecButton"
        Me.MTDExecButton.Size = New System.Drawing.Size(66, 20)
        Me.MTDExecButton.TabIndex = 7
        Me.MTDExecButton.Text = "Browse..."
        Me.MTDExecButton.UseVisualStyleBackColor = True
        '
        'MapsDirButton
        '
        Me.MapsDirButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MapsDirButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MapsDirButton.Location = New System.Drawing.Point(429, 23)
        Me.MapsDirButton.Name = "MapsDirButton"
        Me.MapsDirButton.Size = New System.Drawing.Size(66, 20)
        Me.MapsDirButton.TabIndex = 6
        Me.MapsDirButton.Text = "Browse..."
        Me.MapsDirButton.UseVisualStyleBackColor = True
        '
        'InteriorsDirText
        '
        Me.InteriorsDirText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InteriorsDirText.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "InteriorsDir", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.InteriorsDirText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InteriorsDirText.Location = New System.Drawing.Point(163, 124)
        Me.InteriorsDirText.Name = "InteriorsDirText"
        Me.InteriorsDirText.ReadOnly = True
        Me.InteriorsDirText.Size = New System.Drawing.Size(260, 20)
        Me.InteriorsDirText.TabIndex = 5
        Me.InteriorsDirText.Text = My.MySettings.Default.InteriorsDir
        '
        'GameExecText
        '
        Me.GameExecText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GameExecText.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "GameExecLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GameExecText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GameExecText.Location = New System.Drawing.Point(163, 99)
        Me.GameExecText.Name = "GameExecText"
        Me.GameExecText.ReadOnly = True
        Me.GameExecText.Size = New System.Drawing.Size(260, 20)
        Me.GameExecText.TabIndex = 4
        Me.GameExecText.Text = My.MySettings.Default.GameExecLocation
        '
        'MTDExecText
        '
        Me.MTDExecText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MTDExecText.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MTDExecLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MTDExecText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MTDExecText.Location = New System.Drawing.Point(190, 74)
        Me.MTDExecText.Name = "MTDExecText"
        Me.MTDExecText.ReadOnly = True
        Me.MTDExecText.Size = New System.Drawing.Size(233, 20)
        Me.MTDExecText.TabIndex = 4
        Me.MTDExecText.Text = My.MySettings.Default.MTDExecLocation
        '
        'MapsDirText
        '
        Me.MapsDirText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MapsDirText.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MapFilesDir", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MapsDirText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MapsDirText.Location = New System.Drawing.Point(110, 23)
        Me.MapsDirText.Name = "MapsDirText"
        Me.MapsDirText.ReadOnly = True
        Me.MapsDirText.Size = New System.Drawing.Size(313, 20)
        Me.MapsDirText.TabIndex = 3
        Me.MapsDirText.Text = My.MySettings.Default.MapFilesDir
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Location of game executable:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Location of MarbleBlastMap2Dif.exe:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Map Files directory:"
        '
        'FileBrowser
        '
        Me.FileBrowser.Filter = ".exe files|*.exe"
        '
        'CommandLineButton
        '
        Me.CommandLineButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommandLineButton.AutoSize = True
        Me.CommandLineButton.Location = New System.Drawing.Point(12, 554)
        Me.CommandLineButton.Name = "CommandLineButton"
        Me.CommandLineButton.Size = New System.Drawing.Size(122, 23)
        Me.CommandLineButton.TabIndex = 7
        Me.CommandLineButton.Text = "Command Line Output"
        Me.CommandLineButton.UseVisualStyleBackColor = True
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusText})
        Me.StatusBar.Location = New System.Drawing.Point(0, 582)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(525, 22)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 8
        Me.StatusBar.Text = "StatusBar"
        '
        'StatusText
        '
        Me.StatusText.Name = "StatusText"
        Me.StatusText.Size = New System.Drawing.Size(67, 17)
        Me.StatusText.Text = "Status: Idle."
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.CustomTexCheckBox)
        Me.GroupBox2.Controls.Add(Me.HaltCheckBox)
        Me.GroupBox2.Controls.Add(Me.RunGameCheckBox)
        Me.GroupBox2.Controls.Add(Me.MoveInteriorCheckBox)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 229)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(501, 114)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Compilation Options"
        '
        'CustomTexCheckBox
        '
        Me.CustomTexCheckBox.AutoSize = True
        Me.CustomTexCheckBox.Checked = My.MySettings.Default.OwnTexturesChecked
        Me.CustomTexCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "OwnTexturesChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CustomTexCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomTexCheckBox.Location = New System.Drawing.Point(9, 19)
        Me.CustomTexCheckBox.Name = "CustomTexCheckBox"
        Me.CustomTexCheckBox.Size = New System.Drawing.Size(201, 17)
        Me.CustomTexCheckBox.TabIndex = 12
        Me.CustomTexCheckBox.Text = "I have my own Texture Files directory"
        Me.CustomTexCheckBox.UseVisualStyleBackColor = True
        '
        'HaltCheckBox
        '
        Me.HaltCheckBox.AutoSize = True
        Me.HaltCheckBox.Checked = My.MySettings.Default.HaltProcessChecked
        Me.HaltCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HaltCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "HaltProcessChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HaltCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HaltCheckBox.Location = New System.Drawing.Point(9, 88)
        Me.HaltCheckBox.Name = "HaltCheckBox"
        Me.HaltCheckBox.Size = New System.Drawing.Size(362, 17)
        Me.HaltCheckBox.TabIndex = 11
        Me.HaltCheckBox.Text = "Halt batch process if something fails (disable only in odd circumstances)"
        Me.HaltCheckBox.UseVisualStyleBackColor = True
        '
        'RunGameCheckBox
        '
        Me.RunGameCheckBox.AutoSize = True
        Me.RunGameCheckBox.Checked = My.MySettings.Default.RunGameChecked
        Me.RunGameCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RunGameCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "RunGameChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RunGameCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RunGameCheckBox.Location = New System.Drawing.Point(9, 65)
        Me.RunGameCheckBox.Name = "RunGameCheckBox"
        Me.RunGameCheckBox.Size = New System.Drawing.Size(206, 17)
        Me.RunGameCheckBox.TabIndex = 10
        Me.RunGameCheckBox.Text = "Run the game to test your new Interior"
        Me.RunGameCheckBox.UseVisualStyleBackColor = True
        '
        'MoveInteriorCheckBox
        '
        Me.MoveInteriorCheckBox.AutoSize = True
        Me.MoveInteriorCheckBox.Checked = My.MySettings.Default.ExportGameDirChecked
        Me.MoveInteriorCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MoveInteriorCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ExportGameDirChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MoveInteriorCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveInteriorCheckBox.Location = New System.Drawing.Point(9, 42)
        Me.MoveInteriorCheckBox.Name = "MoveInteriorCheckBox"
        Me.MoveInteriorCheckBox.Size = New System.Drawing.Size(307, 17)
        Me.MoveInteriorCheckBox.TabIndex = 9
        Me.MoveInteriorCheckBox.Text = "Export newly created .dif file to the game's Interiors directory"
        Me.MoveInteriorCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.RefreshButton)
        Me.GroupBox3.Controls.Add(Me.MapListBox)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 349)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(501, 199)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Map Selection"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(402, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "All files with a .map extension in the specified Map Files directory will be list" & _
            "ed below:"
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.AutoSize = True
        Me.RefreshButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Location = New System.Drawing.Point(398, 170)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(97, 23)
        Me.RefreshButton.TabIndex = 1
        Me.RefreshButton.Text = "Refresh Map List"
        Me.RefreshButton.UseVisualStyleBackColor = True
        '
        'MapListBox
        '
        Me.MapListBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MapListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MapListBox.FormattingEnabled = True
        Me.MapListBox.Location = New System.Drawing.Point(9, 51)
        Me.MapListBox.Name = "MapListBox"
        Me.MapListBox.Size = New System.Drawing.Size(486, 108)
        Me.MapListBox.TabIndex = 0
        '
        'ResetStatusTimer
        '
        Me.ResetStatusTimer.Interval = 3000
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.HeaderBarContinued
        Me.PictureBox2.Location = New System.Drawing.Point(473, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(111, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.HeaderBar
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(476, 64)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'MainWindow
        '
        Me.AcceptButton = Me.CompileRunButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(525, 604)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.CommandLineButton)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CompileRunButton)
        Me.Controls.Add(Me.PictureBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(488, 599)
        Me.Name = "MainWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MarbleBlast Automatic Interior Exporter"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CompileRunButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents InteriorsDirButton As System.Windows.Forms.Button
    Friend WithEvents MTDExecButton As System.Windows.Forms.Button
    Friend WithEvents MapsDirButton As System.Windows.Forms.Button
    Friend WithEvents InteriorsDirText As System.Windows.Forms.TextBox
    Friend WithEvents MTDExecText As System.Windows.Forms.TextBox
    Friend WithEvents MapsDirText As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FileBrowser As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CommandLineButton As System.Windows.Forms.Button
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents TextureDirText As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MoveInteriorCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RunGameCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HaltCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TextureDirButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents MapListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ResetStatusTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CustomTexCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GameExecText As System.Windows.Forms.TextBox
    Friend WithEvents GameExecButton As System.Windows.Forms.Button

End Class
