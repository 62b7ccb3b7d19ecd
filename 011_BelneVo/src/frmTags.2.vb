''' <summary>
''' The command line under the drawing: CAD1_NewCommandLine writes the engine's prompts here, and
''' the tag tools (through modControlArrays.lblCmd) the point being tagged.
''' </summary>
Partial Class frmTags

    Friend lblCmd As New Label With {.Name = "lblCmd", .Dock = DockStyle.Bottom, .Height = 24, .Font = New Font("Verdana", 12.0!)}

    Public Sub New()
        InitializeComponent()
        ' Docked after the bars and before the drawing's panel, so it lies between them
        Controls.Add(lblCmd)
        Controls.SetChildIndex(lblCmd, 1)
    End Sub

End Class
