<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class personal
    Inherits enter_assets

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.entryModeBox = New System.Windows.Forms.ComboBox()
        Me.benefitBox0 = New System.Windows.Forms.TextBox()
        Me.benefitBox1 = New System.Windows.Forms.TextBox()
        Me.benefitBox2 = New System.Windows.Forms.TextBox()
        Me.ageForYearDisplayBox0 = New System.Windows.Forms.Label()
        Me.ageForYearDisplayBox1 = New System.Windows.Forms.Label()
        Me.ageForYearDisplayBox2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'entryModeBox
        '
        Me.entryModeBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.entryModeBox.Items.AddRange(New Object() {"at an age", "in a year"})
        Me.entryModeBox.Location = New System.Drawing.Point(12, 12)
        Me.entryModeBox.Name = "entryModeBox"
        Me.entryModeBox.Size = New System.Drawing.Size(200, 20)
        Me.entryModeBox.TabIndex = 0
        '
        'benefitBox0
        '
        Me.benefitBox0.Location = New System.Drawing.Point(12, 38)
        Me.benefitBox0.Name = "benefitBox0"
        Me.benefitBox0.Size = New System.Drawing.Size(200, 20)
        Me.benefitBox0.TabIndex = 1
        Me.benefitBox0.Text = "0"
        '
        'benefitBox1
        '
        Me.benefitBox1.Location = New System.Drawing.Point(12, 64)
        Me.benefitBox1.Name = "benefitBox1"
        Me.benefitBox1.Size = New System.Drawing.Size(200, 20)
        Me.benefitBox1.TabIndex = 2
        Me.benefitBox1.Text = "0"
        '
        'benefitBox2
        '
        Me.benefitBox2.Location = New System.Drawing.Point(12, 90)
        Me.benefitBox2.Name = "benefitBox2"
        Me.benefitBox2.Size = New System.Drawing.Size(200, 20)
        Me.benefitBox2.TabIndex = 3
        Me.benefitBox2.Text = "0"
        '
        'ageForYearDisplayBox0
        '
        Me.ageForYearDisplayBox0.Location = New System.Drawing.Point(220, 12)
        Me.ageForYearDisplayBox0.Name = "ageForYearDisplayBox0"
        Me.ageForYearDisplayBox0.Size = New System.Drawing.Size(200, 20)
        Me.ageForYearDisplayBox0.TabIndex = 4
        Me.ageForYearDisplayBox0.Text = "62"
        '
        'ageForYearDisplayBox1
        '
        Me.ageForYearDisplayBox1.Location = New System.Drawing.Point(220, 38)
        Me.ageForYearDisplayBox1.Name = "ageForYearDisplayBox1"
        Me.ageForYearDisplayBox1.Size = New System.Drawing.Size(200, 20)
        Me.ageForYearDisplayBox1.TabIndex = 5
        Me.ageForYearDisplayBox1.Text = "67"
        '
        'ageForYearDisplayBox2
        '
        Me.ageForYearDisplayBox2.Location = New System.Drawing.Point(220, 64)
        Me.ageForYearDisplayBox2.Name = "ageForYearDisplayBox2"
        Me.ageForYearDisplayBox2.Size = New System.Drawing.Size(200, 20)
        Me.ageForYearDisplayBox2.TabIndex = 6
        Me.ageForYearDisplayBox2.Text = "70"
        '
        'personal
        '
        Me.ClientSize = New System.Drawing.Size(440, 128)
        Me.Controls.Add(Me.entryModeBox)
        Me.Controls.Add(Me.benefitBox0)
        Me.Controls.Add(Me.benefitBox1)
        Me.Controls.Add(Me.benefitBox2)
        Me.Controls.Add(Me.ageForYearDisplayBox0)
        Me.Controls.Add(Me.ageForYearDisplayBox1)
        Me.Controls.Add(Me.ageForYearDisplayBox2)
        Me.Name = "personal"
        Me.Text = "Personal"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents entryModeBox As System.Windows.Forms.ComboBox
    Friend WithEvents benefitBox0 As System.Windows.Forms.TextBox
    Friend WithEvents benefitBox1 As System.Windows.Forms.TextBox
    Friend WithEvents benefitBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ageForYearDisplayBox0 As System.Windows.Forms.Label
    Friend WithEvents ageForYearDisplayBox1 As System.Windows.Forms.Label
    Friend WithEvents ageForYearDisplayBox2 As System.Windows.Forms.Label
End Class
