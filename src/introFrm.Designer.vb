<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class introFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 80)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "To begin, click ""Enter Your Information..."" on the planner. The wizard asks for " &
            "one thing at a time; then Calculate compares starting Social Security at 62, 67 and 70."
        '
        'introFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 98)
        Me.Controls.Add(Me.Label1)
        Me.Name = "introFrm"
        Me.Text = "Getting Started"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
