''' <summary>
''' Takes focus away from the command-line text box as soon as it gets it.
''' </summary>
Friend Class CommandLineLogWindow
    
    Private Sub CommandLineText_GotFocus() Handles CommandLineText.GotFocus
        ' Setting ActiveControl to Nothing leaves no child control focused.
        Me.ActiveControl = Nothing
    End Sub
End Class
