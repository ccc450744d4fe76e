<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class keyWindow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.keyBox = New System.Windows.Forms.TextBox()
        Me.enterKeyButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(360, 60)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Status Message"
        '
        'keyBox
        '
        Me.keyBox.Location = New System.Drawing.Point(12, 75)
        Me.keyBox.Name = "keyBox"
        Me.keyBox.Size = New System.Drawing.Size(360, 20)
        Me.keyBox.TabIndex = 0
        '
        'enterKeyButton
        '
        Me.enterKeyButton.Location = New System.Drawing.Point(252, 105)
        Me.enterKeyButton.Name = "enterKeyButton"
        Me.enterKeyButton.Size = New System.Drawing.Size(120, 30)
        Me.enterKeyButton.TabIndex = 1
        Me.enterKeyButton.Text = "Enter Key"
        '
        'keyWindow
        '
        Me.AcceptButton = Me.enterKeyButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 147)
        Me.Controls.Add(Me.enterKeyButton)
        Me.Controls.Add(Me.keyBox)
        Me.Controls.Add(Me.Label2)
        Me.Name = "keyWindow"
        Me.Text = "Full Version Key"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents keyBox As System.Windows.Forms.TextBox
    Friend WithEvents enterKeyButton As System.Windows.Forms.Button
End Class
