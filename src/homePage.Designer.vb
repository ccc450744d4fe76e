<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class homePage
    Inherits enter_assets

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.nameBox = New System.Windows.Forms.TextBox()
        Me.birthYearBox = New System.Windows.Forms.TextBox()
        Me.marriedRadio = New System.Windows.Forms.RadioButton()
        Me.singleRadio = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'nameBox
        '
        Me.nameBox.Location = New System.Drawing.Point(12, 12)
        Me.nameBox.Name = "nameBox"
        Me.nameBox.Size = New System.Drawing.Size(200, 20)
        Me.nameBox.TabIndex = 0
        '
        'birthYearBox
        '
        Me.birthYearBox.Location = New System.Drawing.Point(12, 38)
        Me.birthYearBox.Name = "birthYearBox"
        Me.birthYearBox.Size = New System.Drawing.Size(200, 20)
        Me.birthYearBox.TabIndex = 1
        '
        'marriedRadio
        '
        Me.marriedRadio.Location = New System.Drawing.Point(12, 64)
        Me.marriedRadio.Name = "marriedRadio"
        Me.marriedRadio.Size = New System.Drawing.Size(200, 20)
        Me.marriedRadio.TabIndex = 2
        Me.marriedRadio.Text = "Married"
        '
        'singleRadio
        '
        Me.singleRadio.Checked = True
        Me.singleRadio.Location = New System.Drawing.Point(12, 90)
        Me.singleRadio.Name = "singleRadio"
        Me.singleRadio.Size = New System.Drawing.Size(200, 20)
        Me.singleRadio.TabIndex = 3
        Me.singleRadio.Text = "Single"
        '
        'homePage
        '
        Me.ClientSize = New System.Drawing.Size(440, 128)
        Me.Controls.Add(Me.nameBox)
        Me.Controls.Add(Me.birthYearBox)
        Me.Controls.Add(Me.marriedRadio)
        Me.Controls.Add(Me.singleRadio)
        Me.Name = "homePage"
        Me.Text = "Home"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nameBox As System.Windows.Forms.TextBox
    Friend WithEvents birthYearBox As System.Windows.Forms.TextBox
    Friend WithEvents marriedRadio As System.Windows.Forms.RadioButton
    Friend WithEvents singleRadio As System.Windows.Forms.RadioButton
End Class
