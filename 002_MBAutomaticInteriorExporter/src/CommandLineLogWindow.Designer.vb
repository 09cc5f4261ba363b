<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CommandLineLogWindow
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
        Me.CommandLineText = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CommandLineText
        '
        Me.CommandLineText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CommandLineText.HideSelection = False
        Me.CommandLineText.Location = New System.Drawing.Point(0, 0)
        Me.CommandLineText.Multiline = True
        Me.CommandLineText.Name = "CommandLineText"
        Me.CommandLineText.ReadOnly = True
        Me.CommandLineText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CommandLineText.Size = New System.Drawing.Size(448, 307)
        Me.CommandLineText.TabIndex = 0
        '
        'CommandLineLogWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 307)
        Me.ControlBox = False
        Me.Controls.Add(Me.CommandLineText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "CommandLineLogWindow"
        Me.ShowIcon = False
        Me.Text = "Command Line Log"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CommandLineText As System.Windows.Forms.TextBox
End Class
