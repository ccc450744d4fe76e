<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class annuity
    Inherits enter_assets

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pensionBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'pensionBox
        '
        Me.pensionBox.Location = New System.Drawing.Point(12, 12)
        Me.pensionBox.Name = "pensionBox"
        Me.pensionBox.Size = New System.Drawing.Size(200, 20)
        Me.pensionBox.TabIndex = 0
        Me.pensionBox.Text = "0"
        '
        'annuity
        '
        Me.ClientSize = New System.Drawing.Size(440, 50)
        Me.Controls.Add(Me.pensionBox)
        Me.Name = "annuity"
        Me.Text = "Pension or Annuity"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pensionBox As System.Windows.Forms.TextBox
End Class
