<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frontPage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LaunchTrialButton = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LaunchFullButton = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(363, 40)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Retirement Decision Software"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(154, 121)
        Me.Label3.MaximumSize = New System.Drawing.Size(350, 200)
        Me.Label3.MinimumSize = New System.Drawing.Size(0, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(324, 82)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Status Message"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaunchTrialButton
        '
        Me.LaunchTrialButton.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaunchTrialButton.Location = New System.Drawing.Point(226, 263)
        Me.LaunchTrialButton.Name = "launchTrialButton"
        Me.LaunchTrialButton.Size = New System.Drawing.Size(202, 30)
        Me.LaunchTrialButton.TabIndex = 0
        Me.LaunchTrialButton.Text = "Launch Trial Demonstration..."
        Me.LaunchTrialButton.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(552, 448)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "EXIT"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(115, 383)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(136, 57)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "PURCHASE RETIREMENT DECISION SOFTWARE ONLINE"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(257, 383)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(136, 57)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "BUY 99 DOLLAR DVD"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(132, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(372, 65)
        Me.Panel1.TabIndex = 12
        '
        'LaunchFullButton
        '
        Me.LaunchFullButton.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LaunchFullButton.Location = New System.Drawing.Point(213, 206)
        Me.LaunchFullButton.Name = "launchFullButton"
        Me.LaunchFullButton.Size = New System.Drawing.Size(230, 51)
        Me.LaunchFullButton.TabIndex = 13
        Me.LaunchFullButton.Text = "Launch Full Version..."
        Me.LaunchFullButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(399, 383)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 57)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "CALCULATE MY SSA RETIREMENT BENEFITS"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frontPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.retirement_calculator_jan_6_20131.My.Resources.Resources.blueMountainsPainting
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(639, 483)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LaunchFullButton)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.LaunchTrialButton)
        Me.Controls.Add(Me.Label3)
        Me.Name = "frontPage"
        Me.Text = "Front Page"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LaunchTrialButton As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LaunchFullButton As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
