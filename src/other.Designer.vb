<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class other
    Inherits enter_assets

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.otherIncomeBox = New System.Windows.Forms.TextBox()
        Me.expensesBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'otherIncomeBox
        '
        Me.otherIncomeBox.Location = New System.Drawing.Point(12, 12)
        Me.otherIncomeBox.Name = "otherIncomeBox"
        Me.otherIncomeBox.Size = New System.Drawing.Size(200, 20)
        Me.otherIncomeBox.TabIndex = 0
        Me.otherIncomeBox.Text = "0"
        '
        'expensesBox
        '
        Me.expensesBox.Location = New System.Drawing.Point(12, 38)
        Me.expensesBox.Name = "expensesBox"
        Me.expensesBox.Size = New System.Drawing.Size(200, 20)
        Me.expensesBox.TabIndex = 1
        Me.expensesBox.Text = "0"
        '
        'other
        '
        Me.ClientSize = New System.Drawing.Size(440, 76)
        Me.Controls.Add(Me.otherIncomeBox)
        Me.Controls.Add(Me.expensesBox)
        Me.Name = "other"
        Me.Text = "Other Income and Spending"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents otherIncomeBox As System.Windows.Forms.TextBox
    Friend WithEvents expensesBox As System.Windows.Forms.TextBox
End Class
