<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class savedMoney
    Inherits enter_assets

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.savingsBox = New System.Windows.Forms.TextBox()
        Me.growthBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'savingsBox
        '
        Me.savingsBox.Location = New System.Drawing.Point(12, 12)
        Me.savingsBox.Name = "savingsBox"
        Me.savingsBox.Size = New System.Drawing.Size(200, 20)
        Me.savingsBox.TabIndex = 0
        Me.savingsBox.Text = "0"
        '
        'growthBox
        '
        Me.growthBox.Location = New System.Drawing.Point(12, 38)
        Me.growthBox.Name = "growthBox"
        Me.growthBox.Size = New System.Drawing.Size(200, 20)
        Me.growthBox.TabIndex = 1
        Me.growthBox.Text = "4"
        '
        'savedMoney
        '
        Me.ClientSize = New System.Drawing.Size(440, 76)
        Me.Controls.Add(Me.savingsBox)
        Me.Controls.Add(Me.growthBox)
        Me.Name = "savedMoney"
        Me.Text = "Savings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents savingsBox As System.Windows.Forms.TextBox
    Friend WithEvents growthBox As System.Windows.Forms.TextBox
End Class
