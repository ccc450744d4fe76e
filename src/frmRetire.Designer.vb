<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRetire
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.wizardButton = New System.Windows.Forms.Button()
        Me.calculateButton = New System.Windows.Forms.Button()
        Me.printButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'wizardButton
        '
        Me.wizardButton.Location = New System.Drawing.Point(12, 12)
        Me.wizardButton.Name = "wizardButton"
        Me.wizardButton.Size = New System.Drawing.Size(200, 35)
        Me.wizardButton.TabIndex = 0
        Me.wizardButton.Text = "Enter Your Information..."
        '
        'calculateButton
        '
        Me.calculateButton.Location = New System.Drawing.Point(224, 12)
        Me.calculateButton.Name = "calculateButton"
        Me.calculateButton.Size = New System.Drawing.Size(160, 35)
        Me.calculateButton.TabIndex = 1
        Me.calculateButton.Text = "Calculate"
        '
        'printButton
        '
        Me.printButton.Location = New System.Drawing.Point(396, 12)
        Me.printButton.Name = "printButton"
        Me.printButton.Size = New System.Drawing.Size(160, 35)
        Me.printButton.TabIndex = 2
        Me.printButton.Text = "Print Results..."
        '
        'frmRetire
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 261)
        Me.Controls.Add(Me.printButton)
        Me.Controls.Add(Me.calculateButton)
        Me.Controls.Add(Me.wizardButton)
        Me.Name = "frmRetire"
        Me.Text = "Retirement Planner"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizardButton As System.Windows.Forms.Button
    Friend WithEvents calculateButton As System.Windows.Forms.Button
    Friend WithEvents printButton As System.Windows.Forms.Button
End Class
