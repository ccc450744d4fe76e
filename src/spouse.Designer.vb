<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class spouse
    Inherits enter_assets

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.spouseBenefitBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'spouseBenefitBox
        '
        Me.spouseBenefitBox.Location = New System.Drawing.Point(12, 12)
        Me.spouseBenefitBox.Name = "spouseBenefitBox"
        Me.spouseBenefitBox.Size = New System.Drawing.Size(200, 20)
        Me.spouseBenefitBox.TabIndex = 0
        Me.spouseBenefitBox.Text = "0"
        '
        'spouse
        '
        Me.ClientSize = New System.Drawing.Size(440, 50)
        Me.Controls.Add(Me.spouseBenefitBox)
        Me.Name = "spouse"
        Me.Text = "Spouse"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents spouseBenefitBox As System.Windows.Forms.TextBox
End Class
