<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class final
    Inherits enter_assets

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.legacyBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'legacyBox
        '
        Me.legacyBox.Location = New System.Drawing.Point(12, 12)
        Me.legacyBox.Name = "legacyBox"
        Me.legacyBox.Size = New System.Drawing.Size(200, 20)
        Me.legacyBox.TabIndex = 0
        Me.legacyBox.Text = "0"
        '
        'final
        '
        Me.ClientSize = New System.Drawing.Size(440, 50)
        Me.Controls.Add(Me.legacyBox)
        Me.Name = "final"
        Me.Text = "Legacy"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents legacyBox As System.Windows.Forms.TextBox
End Class
