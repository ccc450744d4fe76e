<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lifeSpan
    Inherits enter_assets

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lifespanBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lifespanBox
        '
        Me.lifespanBox.Location = New System.Drawing.Point(12, 12)
        Me.lifespanBox.Name = "lifespanBox"
        Me.lifespanBox.Size = New System.Drawing.Size(200, 20)
        Me.lifespanBox.TabIndex = 0
        Me.lifespanBox.Text = "90"
        '
        'lifeSpan
        '
        Me.ClientSize = New System.Drawing.Size(440, 50)
        Me.Controls.Add(Me.lifespanBox)
        Me.Name = "lifeSpan"
        Me.Text = "Life Span"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lifespanBox As System.Windows.Forms.TextBox
End Class
