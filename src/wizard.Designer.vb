<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wizard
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
        Me.components = New System.ComponentModel.Container()
        Me.WizardPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.ReturnButton = New System.Windows.Forms.Button()
        Me.VerboseSwitchBox = New System.Windows.Forms.ComboBox()
        Me.NavPanel = New System.Windows.Forms.Panel()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.ForwardButton = New System.Windows.Forms.Button()
        Me.ProgressPanel = New System.Windows.Forms.Panel()
        Me.HelpTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.NavPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardPanel
        '
        Me.WizardPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WizardPanel.AutoScroll = True
        Me.WizardPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WizardPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.WizardPanel.Location = New System.Drawing.Point(12, 96)
        Me.WizardPanel.Name = "wizardPanel"
        Me.WizardPanel.Size = New System.Drawing.Size(460, 372)
        Me.WizardPanel.TabIndex = 0
        Me.WizardPanel.WrapContents = False
        '
        'ReturnButton
        '
        Me.ReturnButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReturnButton.Location = New System.Drawing.Point(386, 516)
        Me.ReturnButton.Name = "returnButton"
        Me.ReturnButton.Size = New System.Drawing.Size(86, 37)
        Me.ReturnButton.TabIndex = 1
        Me.ReturnButton.Text = "Return to Main Menu"
        Me.ReturnButton.UseVisualStyleBackColor = True
        '
        'VerboseSwitchBox
        '
        Me.VerboseSwitchBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VerboseSwitchBox.FormattingEnabled = True
        Me.VerboseSwitchBox.Items.AddRange(New Object() {"Quick Mode", "Verbose Mode"})
        Me.VerboseSwitchBox.Location = New System.Drawing.Point(12, 516)
        Me.VerboseSwitchBox.Name = "verboseSwitchBox"
        Me.VerboseSwitchBox.Size = New System.Drawing.Size(220, 21)
        Me.VerboseSwitchBox.TabIndex = 3
        '
        'NavPanel
        '
        Me.NavPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NavPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NavPanel.Controls.Add(Me.BackButton)
        Me.NavPanel.Controls.Add(Me.ForwardButton)
        Me.NavPanel.Location = New System.Drawing.Point(12, 475)
        Me.NavPanel.Name = "navPanel"
        Me.NavPanel.Size = New System.Drawing.Size(460, 33)
        Me.NavPanel.TabIndex = 4
        '
        'BackButton
        '
        Me.BackButton.Location = New System.Drawing.Point(110, 5)
        Me.BackButton.Name = "backButton"
        Me.BackButton.Size = New System.Drawing.Size(93, 23)
        Me.BackButton.TabIndex = 0
        Me.BackButton.Text = "Back"
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'ForwardButton
        '
        Me.ForwardButton.Location = New System.Drawing.Point(275, 4)
        Me.ForwardButton.Name = "forwardButton"
        Me.ForwardButton.Size = New System.Drawing.Size(93, 23)
        Me.ForwardButton.TabIndex = 1
        Me.ForwardButton.Text = "Forward"
        Me.ForwardButton.UseVisualStyleBackColor = True
        '
        'ProgressPanel
        '
        Me.ProgressPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressPanel.Location = New System.Drawing.Point(12, 13)
        Me.ProgressPanel.Name = "progressPanel"
        Me.ProgressPanel.Size = New System.Drawing.Size(460, 77)
        Me.ProgressPanel.TabIndex = 5
        Me.HelpTooltip.SetToolTip(Me.ProgressPanel, "Press and drag a grey section of this bar to change pages.")
        '
        'wizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 562)
        Me.Controls.Add(Me.ProgressPanel)
        Me.Controls.Add(Me.NavPanel)
        Me.Controls.Add(Me.VerboseSwitchBox)
        Me.Controls.Add(Me.ReturnButton)
        Me.Controls.Add(Me.WizardPanel)
        Me.Name = "wizard"
        Me.Text = "wizard"
        Me.NavPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WizardPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ReturnButton As System.Windows.Forms.Button
    Friend WithEvents VerboseSwitchBox As System.Windows.Forms.ComboBox
    Friend WithEvents NavPanel As System.Windows.Forms.Panel
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents ForwardButton As System.Windows.Forms.Button
    Friend WithEvents ProgressPanel As System.Windows.Forms.Panel
    Friend WithEvents HelpTooltip As System.Windows.Forms.ToolTip
End Class
