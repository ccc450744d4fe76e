Option Explicit On

Public Class wizard

    Public formHasLoaded As Boolean = False 'This is a boolean to check and see if the form has loaded.
    Public maxControlCount As Integer = 100 'The maximum number of items for any form.
    Public numberOfForms As Integer = 8
    ''' <summary>
    ''' VB array bounds are upper bounds, so each of these tables has 9 x 101 slots: form 0 to 8 and
    ''' slot 0 to 100.
    ''' </summary>
    Public originLocation(numberOfForms, maxControlCount) As Point 'Holds the origin location of each control.
    Public ctlList(numberOfForms, maxControlCount) As Control 'Holds all controls
    Public originParent(numberOfForms, maxControlCount) As Control 'Holds the origin parent of each control
    Public originTabIndex(numberOfForms, maxControlCount) As Integer 'Holds the original tab index of each control
    Public dM As New dataManager
    Public helpEntries As New List(Of List(Of String)) 'Holds all entries from the help file for access when creating the wizard pages
    Public titleList(numberOfForms, maxControlCount) As String
    Public descList(numberOfForms, maxControlCount) As String
    Public longDescList(numberOfForms, maxControlCount) As String
    Public infoList(numberOfForms, maxControlCount) As String
    Public breakList As New List(Of List(Of Integer))
    Public comboBoxContainerList(numberOfForms, maxControlCount) As Panel
    Public labelList(numberOfForms, maxControlCount) As Label
    Public spacerList(numberOfForms, maxControlCount) As Label
    Public infoSpacerList(numberOfForms, maxControlCount) As Label
    Public richTextBoxList(numberOfForms, maxControlCount) As RichTextBox
    Public infoBoxList(numberOfForms, maxControlCount) As RichTextBox
    Public titleFont As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte)) 'The font for the titles.
    Public verboseEnabled As Boolean = True
    Dim pageTextNeedsAnnual As String
    Public pageDirection As String = "forward"
    Public formNumber As Integer = 0
    Public currentPage As Integer = 0 'The first page shown is 0.
    Dim progressBarBorder As Integer 'Border for the progress rectangles.
    Dim progressBarWidthTotal As Integer 'The total allowable width of the progress bars.
    Dim progressBarHeight As Integer 'Height of the progress bars (only adjustable in code).
    Dim progressBarRectangle(numberOfForms - 1) As Rectangle
    Public progressBarWidth = {0, 0, 0, 0, 0, 0, 0, 0} 'Holds the size of each progress bar
    Public outlinePassiveColor As Pen = Pens.Gray
    Public outlineActiveColor As Pen = Pens.LightGreen
    Public progressBarOutlineColor = {outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor}
    Public progressBarOutlineDefault = {outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor, outlinePassiveColor}
    Dim progressBarFillDefaultColor = New SolidBrush(Color.Gray)
    Dim progressBarFillActiveColor = New SolidBrush(Color.LightGreen)
    Public progressBarFillColor = New SolidBrush() {progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor}
    Public progressBarFillDefault = New SolidBrush() {progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor, progressBarFillDefaultColor}
    Public mouseDownProgressPanel = False 'Is the mouse depressed?
    Public mouseLocation As Point 'Mouse at depressed location
    Public mouseLocationInt As Integer 'Mouse location of depression

    Public Sub New()
        InitializeComponent()
        AddHandler ProgressPanel.Paint, AddressOf progressPanelPaint
    End Sub

    Private Sub wizard_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Alpha is 0, so the panel background is transparent black.
        ProgressPanel.BackColor = Color.FromArgb(0)
        ' Setting the index here raises verboseSwitchChanged before formHasLoaded is True, so no
        ' redraw runs yet, and verboseEnabled becomes False (Quick Mode) despite its True
        ' initializer.
        VerboseSwitchBox.SelectedIndex = 0
        formHasLoaded = True
        'Calculate the progress bar drawing inputs
        progressBarBorder = 3
        ' Two rows of four bars, with a border on each side of each bar. At the designer size of
        ' 460 x 77 the width is (460 - 24) / 4 = 109, and the height (77 - 12) / 2 = 32.5 is
        ' rounded to 32 when stored as an Integer.
        progressBarWidthTotal = ((ProgressPanel.Width - (progressBarBorder * 8)) / 4)
        progressBarHeight = (ProgressPanel.Height - (progressBarBorder * 4)) / 2
    End Sub


    ''' <summary>
    ''' Slot numbers come from tab order, counting only TextBox, ListControl and RadioButton
    ''' controls. The help file's &lt;ss_multiVersion&gt; entries must advance in the same order, or
    ''' titles and descriptions land on the wrong control.
    ''' </summary>
    Sub indexControls()
        Dim currentForm As Form = AppForms.getWizard.getHomePage
        For tempFormIterator = 0 To numberOfForms - 1
            Dim formControlCounter = 0
            currentForm = dM.numberToForm(tempFormIterator)
            Dim ctl As Control
            ctl = currentForm.GetNextControl(currentForm, True)
            While ctl IsNot Nothing
                If TypeOf ctl Is TextBox Or TypeOf ctl Is ListControl Or TypeOf ctl Is RadioButton Then

                    'When a relevant control is located, collect its properties and
                    'store them in an array for later retrieval when exiting the form.

                    originLocation(tempFormIterator, formControlCounter) = ctl.Location
                    originParent(tempFormIterator, formControlCounter) = ctl.Parent
                    ctlList(tempFormIterator, formControlCounter) = ctl
                    originTabIndex(tempFormIterator, formControlCounter) = ctl.TabIndex
                    formControlCounter += 1

                End If
                ctl = currentForm.GetNextControl(ctl, True)
            End While
        Next
    End Sub

    Sub processHelpFile()
        For tempFormIterator = 0 To numberOfForms - 1
            Dim helpDataAll() As String
            Select Case tempFormIterator
                Case 0
                    ' Splitting on both CR and LF turns each CRLF into an empty entry between
                    ' lines. populateHelpData skips those empty entries.
                    helpDataAll = HelpText.p_start.Split(Environment.NewLine.ToCharArray())
                Case 1
                    helpDataAll = HelpText.p_personal.Split(Environment.NewLine.ToCharArray())
                Case 2
                    helpDataAll = HelpText.p_spouse.Split(Environment.NewLine.ToCharArray())
                Case 3
                    helpDataAll = HelpText.p_lifespan.Split(Environment.NewLine.ToCharArray())
                Case 4
                    helpDataAll = HelpText.p_other.Split(Environment.NewLine.ToCharArray())
                Case 5
                    helpDataAll = HelpText.p_saving.Split(Environment.NewLine.ToCharArray())
                Case 6
                    helpDataAll = HelpText.p_employer.Split(Environment.NewLine.ToCharArray())
                Case 7
                    helpDataAll = HelpText.p_final.Split(Environment.NewLine.ToCharArray())
                Case Else
                    helpDataAll = HelpText.p_start.Split(ControlChars.Cr)
                    MsgBox("Error: Form not found.")
            End Select
            ' The Add and then the write by index assume helpEntries and breakList start empty.
            ' This routine must run only once, or form N's data no longer sits at index N.
            helpEntries.Add(New List(Of String))
            Try
                helpEntries(tempFormIterator) = New List(Of String)(helpDataAll)
            Catch ex As Exception
                MsgBox("Error.  Cannot read help entries from form.")
            End Try
            populateHelpData(tempFormIterator)
        Next
    End Sub

    Sub populateHelpData(ByVal formNumber As Integer)
        Dim tempIterator As Integer = 0
        breakList.Add(New List(Of Integer))
        ' The leading -1 makes page 0 start at slot 0. Each <ss_break> records the last slot of a
        ' page. With breaks {-1, 3, 7}, page 0 is slots 0..3, page 1 is slots 4..7, and the last
        ' page index is Count - 2 = 1.
        breakList(formNumber).Add(-1)
        Dim lineEnd As String = vbLf
        For Each helpEntry In helpEntries(formNumber)
            If helpEntry.StartsWith("//") Then
                'Comment; do nothing.
            ElseIf helpEntry.Contains("<ss_multiVersion>") Then
                tempIterator += 1
            ElseIf helpEntry.Contains("<ss_info>") Then
                ' Text accumulates with +=, so several lines for one slot are joined. Every info,
                ' description and long-description line ends with a line break, but titles do not.
                ' loadWizardPage trims the last one.
                infoList(formNumber, tempIterator) += helpEntry.Replace("<ss_info>", String.Empty) + lineEnd
            ElseIf helpEntry.Contains("<ss_title>") Then
                titleList(formNumber, tempIterator) += helpEntry.Replace("<ss_title>", String.Empty)
            ElseIf helpEntry.Contains("<ss_longDesc>") Then
                longDescList(formNumber, tempIterator) += helpEntry.Replace("<ss_longDesc>", String.Empty) + lineEnd
            ElseIf helpEntry.Contains("<ss_break>") Then
                breakList(formNumber).Add(tempIterator)
            ElseIf helpEntry = String.Empty Then
                'Do not add shortDesc entry
            Else
                descList(formNumber, tempIterator) += helpEntry + lineEnd

            End If
        Next
        breakList(formNumber).Add(tempIterator)
    End Sub

    Sub loadWizardPage(ByVal formNumber As Integer, ByVal pageToLoad As Integer)
        WizardPanel.SuspendLayout()
        If formNumber = 1 And pageToLoad > 0 Then
            If AppForms.getWizard.getPersonal.annual Then
                pageTextNeedsAnnual = "in the year "
            Else
                pageTextNeedsAnnual = "at age "
            End If
        End If
        Dim ctr As Integer = breakList(formNumber).Item(pageToLoad) + 1
        Dim skipPage As Boolean = True
        ' The end bound reads currentPage, not pageToLoad. Every caller sets currentPage to the
        ' page being loaded before calling. The loop also stops at the first empty slot.
        Do Until ctlList(formNumber, ctr) Is Nothing Or ctr > breakList(formNumber).Item(currentPage + 1)
            'Does an info entry exist for this control?
            'Create the info-entry rich text box.
            If Not infoList(formNumber, ctr) Is Nothing Then
                infoBoxList(formNumber, ctr) = New RichTextBox
                AddHandler infoBoxList(formNumber, ctr).LinkClicked, AddressOf OpenLink
                WizardPanel.Controls.Add(infoBoxList(formNumber, ctr))
                infoBoxList(formNumber, ctr).Text = infoList(formNumber, ctr).TrimEnd()
                infoBoxList(formNumber, ctr).Width = WizardPanel.Width - 25

                ' GetLineFromCharIndex is zero-based, so a one-line box gets exactly 30 pixels and
                ' each further line adds 0.65 of the preferred height.
                infoBoxList(formNumber, ctr).Height = (((0.65) * infoBoxList(formNumber, ctr).PreferredHeight * infoBoxList(formNumber, ctr).GetLineFromCharIndex(infoBoxList(formNumber, ctr).Text.Length)) + 30)
                infoSpacerList(formNumber, ctr) = New Label

                WizardPanel.Controls.Add(infoSpacerList(formNumber, ctr))
            End If
            'Insert a label object
            labelList(formNumber, ctr) = New Label
            WizardPanel.Controls.Add(labelList(formNumber, ctr))

            labelList(formNumber, ctr).Text = "    " + titleList(formNumber, ctr)
            'If we are on part 2, we need to get the control text from part 1
            If formNumber = 1 And pageToLoad > 0 Then
                'We need to find the related page/text now from page 0.
                'ctr goes two in atm, so subtract one here:
                labelList(formNumber, ctr).Text = "    " + pageTextNeedsAnnual + AppForms.getWizard.getPersonal.Controls.Item("ageForYearDisplayBox" + (ctr - 1).ToString).Text + ", "
            End If
            labelList(formNumber, ctr).Font = titleFont
            labelList(formNumber, ctr).Width = Me.PreferredSize.Width
            WizardPanel.Controls.Add(ctlList(formNumber, ctr))
            ' While a control sits on the panel, its TabIndex must equal its slot index.
            ' returnControls uses TabIndex to find the original parent, location and tab index.
            ctlList(formNumber, ctr).TabIndex = ctr

            'Insert a richtext box object to contain our descriptive text.

            richTextBoxList(formNumber, ctr) = New RichTextBox
            richTextBoxList(formNumber, ctr).ReadOnly = True
            AddHandler richTextBoxList(formNumber, ctr).LinkClicked, AddressOf OpenLink

            WizardPanel.Controls.Add(richTextBoxList(formNumber, ctr))

            'Create the original description textbox:
            richTextBoxList(formNumber, ctr).Text = descList(formNumber, ctr)

            'If verbose is enabled, add verbose text to the descriptive section.
            If verboseEnabled = True Then
                richTextBoxList(formNumber, ctr).Text += longDescList(formNumber, ctr)
            End If
            richTextBoxList(formNumber, ctr).Text = richTextBoxList(formNumber, ctr).Text.TrimEnd()

            If ctlList(formNumber, ctr).Enabled = False Then
                richTextBoxList(formNumber, ctr).Text = "Not applicable."
            End If

            'Set the width of the richTextBox to nearly the width of the panel.
            richTextBoxList(formNumber, ctr).Width = WizardPanel.Width - 25

            'Set the height of the richTextBox from its line count.
            richTextBoxList(formNumber, ctr).Height = 30 + 0.65 * richTextBoxList(formNumber, ctr).PreferredHeight * richTextBoxList(formNumber, ctr).GetLineFromCharIndex(richTextBoxList(formNumber, ctr).Text.Length)

            spacerList(formNumber, ctr) = New Label
            WizardPanel.Controls.Add(spacerList(formNumber, ctr))
            spacerList(formNumber, ctr).Text = "    "

            'Make the text visible if the control is active.
            If infoBoxList(formNumber, ctr) IsNot Nothing Then infoBoxList(formNumber, ctr).Visible = ctlList(formNumber, ctr).Visible
            richTextBoxList(formNumber, ctr).Visible = ctlList(formNumber, ctr).Visible
            labelList(formNumber, ctr).Visible = ctlList(formNumber, ctr).Visible
            spacerList(formNumber, ctr).Visible = ctlList(formNumber, ctr).Visible

            ' In VB, comparing a String to Nothing is also True for an empty string, so boxes with
            ' no text are hidden.
            If richTextBoxList(formNumber, ctr).Text = Nothing Then
                richTextBoxList(formNumber, ctr).Visible = False
            Else
                richTextBoxList(formNumber, ctr).Visible = True
            End If

            'Set skipPage to false if the control is visible.  This will disable
            'the redirect to the next page at the end of the routine.

            If ctlList(formNumber, ctr).Visible = True And ctlList(formNumber, ctr).Enabled = True Then
                skipPage = False
            End If

            ' Only the last radio button in a run shows its description, so a group of options
            ' gets one block of text.
            If TypeOf ctlList(formNumber, ctr) Is RadioButton And TypeOf ctlList(formNumber, ctr + 1) Is RadioButton Then
                richTextBoxList(formNumber, ctr).Visible = False
                spacerList(formNumber, ctr).Visible = False
            End If
            If ctr > 0 Then
                'If we have two radiobuttons in a row we need to change the visibility setting so that only one set of text is displayed.  This is necessary because we allow verbose mode and we want it to display only the active descriptive text.
                If TypeOf ctlList(formNumber, ctr) Is RadioButton And TypeOf ctlList(formNumber, ctr - 1) Is RadioButton And ctlList(formNumber, ctr).Visible = True Then
                    ' Within a page, consecutive radio buttons alternate the visibility of their
                    ' label and text, so the details appear only once per pair.
                    If ctr > breakList(formNumber).Item(currentPage) + 1 Then
                        'If this is not the first entry on the page...
                        richTextBoxList(formNumber, ctr).Visible = Not richTextBoxList(formNumber, ctr - 1).Visible

                        spacerList(formNumber, ctr).Visible = Not spacerList(formNumber, ctr - 1).Visible

                        labelList(formNumber, ctr).Visible = Not labelList(formNumber, ctr - 1).Visible


                    End If
                End If
            End If

            ctr += 1
        Loop

        ' All bars are reset to the default colors first, so only the current form's bar stays
        ' highlighted. formNumber must be 0 to 7 for these eight-entry arrays.
        Array.Copy(progressBarFillDefault, progressBarFillColor, numberOfForms)
        Array.Copy(progressBarOutlineDefault, progressBarOutlineColor, numberOfForms)
        progressBarFillColor(formNumber) = progressBarFillActiveColor
        progressBarOutlineColor(formNumber) = outlineActiveColor
        ProgressPanel.Invalidate()

        WizardPanel.ResumeLayout()

        'If we are on the last page of the wizard, check and see if the finished flag is set.  If so then set this as the exit button.

        If formNumber = numberOfForms - 1 And currentPage = (breakList(formNumber).Count - 2) Then
            ForwardButton.Text = "View Your Results"
            ForwardButton.BackColor = AppForms.getWizard.getMainMenu.calculateButton.BackColor

        Else
            ForwardButton.Text = "Forward"
            ForwardButton.BackColor = SystemColors.Control

        End If

        If ForwardButton.BackColor = Color.LightGreen Then
            ForwardButton.Text = "Click Here to Return"
        End If

        'Check to see if we should disable the back button:
        BackButton.BackColor = SystemColors.Control
        If formNumber = 0 And currentPage = 0 Then
            BackButton.Enabled = False
        Else
            BackButton.Enabled = True
        End If

        ' This must be the final step, since it can load another page in place of this one.
        redirectCheck(skipPage)

    End Sub

    Sub redirectCheck(ByVal skipPage As Boolean)
        If skipPage Then
            If pageDirection = "forward" Then
                forwardAction()
            Else
                backAction()
            End If
        End If
    End Sub

    Sub returnControls(ByVal formNumber As Integer)
        WizardPanel.SuspendLayout()
        'Iterate through every control on the panel.
        Dim currentControl As Control
        ' Input controls go back to their original forms. Labels, spacers and rich text boxes
        ' created for the page are disposed, so any page loaded before this call would be wiped.
        currentControl = WizardPanel.GetNextControl(Me, True)
        While currentControl IsNot Nothing
            If TypeOf currentControl Is TextBox Or TypeOf currentControl Is ListControl Or TypeOf currentControl Is RadioButton Then
                originParent(formNumber, currentControl.TabIndex).Controls.Add(currentControl)
                currentControl.Location = originLocation(formNumber, currentControl.TabIndex)
                currentControl.TabIndex = originTabIndex(formNumber, currentControl.TabIndex)
                Me.TabIndex += 1
            Else
                currentControl.Dispose()
            End If
            currentControl = WizardPanel.GetNextControl(currentControl, True)
        End While
        WizardPanel.ResumeLayout()
    End Sub

    Sub clearArrays()
        ' Array.Clear walks a two-dimensional array in row-major order, so this clears the first
        ' 100 elements only, which are slots 0 to 99 of form 0.
        Array.Clear(originLocation, 0, maxControlCount)
        Array.Clear(originParent, 0, maxControlCount)
        Array.Clear(labelList, 0, maxControlCount)
        Array.Clear(richTextBoxList, 0, maxControlCount)
    End Sub

    Private Sub returnButtonAction(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReturnButton.Click
        returnAction()
    End Sub
    Private Sub returnAction()
        returnControls(formNumber)
        Me.Visible = False
        AppForms.getWizard.getMainMenu.Visible = True
    End Sub

    Private Sub wizard_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

    End Sub

    ''' <summary>
    ''' Only widths are refreshed on resize. Heights keep the values computed when the page was
    ''' loaded.
    ''' </summary>
    Private Sub wizard_resize(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        ProgressPanel.Invalidate()
        For Each descriptionBox In richTextBoxList
            If descriptionBox IsNot Nothing Then
                descriptionBox.Width = WizardPanel.Width - 25
            End If
        Next
        For Each infoBox In infoBoxList
            If infoBox IsNot Nothing Then
                infoBox.Width = WizardPanel.Width - 25
            End If
        Next
    End Sub

    Private Sub forwardAction()
        pageDirection = "forward" 'Change the direction flag so that when we reach a disabled control we can tell if we need to redirect forwards or backwards.
        'Collect the current progressBarLength.
        If currentPage < breakList(formNumber).Count - 2 Then
            'If the currentPage < the number of page breaks less 2 then add one to the currentPage (increment)
            'First we calculate the total pages in the form compared to the curent page and then use this to update the progress bar fraction.
            Dim pageCompletePercentage As Double = ((breakList(formNumber).Item(currentPage + 1) + 1) / breakList(formNumber).Max)
            ' Without the override flag, a bar only ever grows, so going back and forward again
            ' never shrinks it.
            setProgressBarSize(formNumber, pageCompletePercentage)
            currentPage = currentPage + 1
            ' The current controls are returned before the page index is used to build the next
            ' page. Form data is saved between these two steps.
            returnControls(formNumber)
            'Save all the form data before loading the next page.
            AppForms.getWizard.getMainMenu.saveAll()
            loadWizardPage(formNumber, currentPage)
        ElseIf formNumber < numberOfForms - 1 Then
            setProgressBarSize(formNumber, 1)
            currentPage = 0
            returnControls(formNumber)
            formNumber += 1
            AppForms.getWizard.getMainMenu.saveAll()
            loadWizardPage(formNumber, currentPage)
        ElseIf formNumber = numberOfForms - 1 And currentPage = breakList(formNumber).Count - 2 And Not ForwardButton.BackColor = Color.LightGreen Then
            'If the last output form has just been completed and we aren't already done, then run the calculation.
            setProgressBarSize(formNumber, 1)
            ProgressPanel.Invalidate()
            MsgBox("Calculating results...")
            returnControls(formNumber)
            AppForms.getWizard.getMainMenu.calculation()
            loadWizardPage(formNumber, currentPage)
        ElseIf ForwardButton.BackColor = Color.LightGreen Then
            'If it is the last page AND the done button is there, then escape the wizard (take you back to the home screen.)
            MsgBox("Click the green button again to view your results.")
            returnControls(formNumber)
            Me.Visible = False
            AppForms.getWizard.getMainMenu.Visible = True
        End If
    End Sub

    Private Sub forwardButtonReleased(sender As Object, e As EventArgs) Handles ForwardButton.Click
        'The check here prevents the user from moving forwards to a new page or window until ALL of the error prevention requirements have been met for the given form screen.

        Dim readyToProceed As Boolean = checkIfFinished()

        ' Forward does nothing until the current form's inputs pass its check.
        If readyToProceed = True Then
            forwardAction()
        End If
    End Sub

    Private Function checkIfFinished() As Boolean
        'Compile the go/no-go check to determine if the first set of error checks is passed before proceeding to another form.

        'First check to see that all the data boxes have appropriate data.
        Dim dataBoxesOK As Boolean = True
        Select Case formNumber
            Case 0
                ' inputs_OK is read only after save_data has run on the same form.
                AppForms.getWizard.getHomePage.save_data()
                dataBoxesOK = AppForms.getWizard.getHomePage.inputs_OK
            Case 1
                AppForms.getWizard.getPersonal.save_data()
                dataBoxesOK = AppForms.getWizard.getPersonal.inputs_OK
            Case 2
                AppForms.getWizard.getSpouse.save_data()
                dataBoxesOK = AppForms.getWizard.getSpouse.inputs_OK
            Case 3
                AppForms.getWizard.getLifeSpan.save_data()
                dataBoxesOK = AppForms.getWizard.getLifeSpan.inputs_OK
            Case 4
                AppForms.getWizard.getOther.save_data()
                dataBoxesOK = AppForms.getWizard.getOther.inputs_OK
            Case 5
                AppForms.getWizard.getSavedMoney.save_data()
                dataBoxesOK = AppForms.getWizard.getSavedMoney.inputs_OK
            Case 6
                AppForms.getWizard.getAnnuity.save_data()
                dataBoxesOK = AppForms.getWizard.getAnnuity.inputs_OK
            Case 7
                AppForms.getWizard.getFinal.save_data()
                dataBoxesOK = AppForms.getWizard.getFinal.inputs_OK
            ' With an unknown form number, dataBoxesOK stays True after the message.
            Case Else
                MsgBox("Error: Not A Form")

        End Select
        If dataBoxesOK = False Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub backAction()
        ' Forward presses "forward" and back presses "backwards". redirectCheck treats any value
        ' other than "forward" as back.
        pageDirection = "backwards" 'Change the pageDirection flag so that if redirected that we redirect in the same direction.
        If currentPage > 0 Then
            currentPage = currentPage - 1
            returnControls(formNumber)
            loadWizardPage(formNumber, currentPage)
        ElseIf formNumber > 0 Then
            formNumber -= 1
            ' Going back into the previous form lands on its last page.
            currentPage = breakList(formNumber).Count - 2
            ' formNumber has already been decremented, and the controls on the panel still belong
            ' to the form being left.
            returnControls(formNumber + 1)
            loadWizardPage(formNumber, currentPage)
        Else
            MsgBox("You are at the beginning of the wizard.  You can't go backwards anymore.")
        End If
    End Sub

    Private Sub backButtonReleased(sender As Object, e As EventArgs) Handles BackButton.Click
        'First check to see that all the data boxes have appropriate data.
        Dim readyToProceed As Boolean = checkIfFinished()
        ' Going back is also blocked while the current inputs fail validation.
        If readyToProceed = True Then
            backAction()
        End If

    End Sub

    Sub setProgressBarSize(ByVal formNumber As Integer, ByVal percentComplete As Double)
        If percentComplete > 1 Then percentComplete = 1
        If percentComplete < 0 Then percentComplete = 0
        If progressBarWidthTotal * percentComplete > progressBarWidth(formNumber) Then
            progressBarWidth(formNumber) = progressBarWidthTotal * percentComplete
        End If
    End Sub
    ''' <summary>
    ''' With override True, the bar is set to the exact fraction, even when that is smaller than its
    ''' current width.
    ''' </summary>
    Sub setProgressBarSize(ByVal formNumber As Integer, ByVal percentComplete As Double, ByVal override As Boolean)
        If percentComplete > 1 Then percentComplete = 1
        If percentComplete < 0 Then percentComplete = 0
        If override = True Then
            progressBarWidth(formNumber) = progressBarWidthTotal * percentComplete
        Else
            If progressBarWidthTotal * percentComplete > progressBarWidth(formNumber) Then
                progressBarWidth(formNumber) = progressBarWidthTotal * percentComplete
            End If
        End If

    End Sub

    Private Sub verboseSwitchChanged(sender As Object, e As EventArgs) Handles VerboseSwitchBox.SelectedIndexChanged
        If VerboseSwitchBox.SelectedIndex = 1 Then
            verboseEnabled = True
        Else
            verboseEnabled = False
        End If
        If formHasLoaded Then wizardPanelRedraw()

    End Sub

    Sub wizardPanelRedraw()
        returnControls(formNumber)
        loadWizardPage(formNumber, currentPage)
    End Sub

    ''' <summary>
    ''' Draws the eight bars, forms 0 to 3 on the top row and 4 to 7 below, each filled to its
    ''' progressBarWidth. The outline rectangles are kept for the mouse handlers.
    ''' </summary>
    Private Sub progressPanelPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        For tempIterator = 0 To numberOfForms - 1
            progressBarRectangle(tempIterator) = New Rectangle(progressBarBorder + (tempIterator Mod 4) * (progressBarWidthTotal + progressBarBorder * 2),
                                                               progressBarBorder + (tempIterator \ 4) * (progressBarHeight + progressBarBorder * 2),
                                                               progressBarWidthTotal, progressBarHeight)
            e.Graphics.FillRectangle(progressBarFillColor(tempIterator), progressBarRectangle(tempIterator).X, progressBarRectangle(tempIterator).Y, CInt(progressBarWidth(tempIterator)), progressBarHeight)
            e.Graphics.DrawRectangle(progressBarOutlineColor(tempIterator), progressBarRectangle(tempIterator))
        Next
    End Sub

    Private Sub progressPanelMouseDown(sender As Object, e As MouseEventArgs) Handles ProgressPanel.MouseDown
        'Check to see which progress bar was clicked
        Dim tempIterator As Integer = 0
        For Each item In progressBarRectangle
            ' Only the outline changes on press. The page switch waits for the release.
            If item.Contains(e.Location) Then progressBarOutlineColor(tempIterator) = outlineActiveColor
            tempIterator += 1
        Next
        mouseDownProgressPanel = True
        mouseLocation = e.Location
        ProgressPanel.Invalidate()
    End Sub

    Private Sub progressPanelMouseUp(sender As Object, e As MouseEventArgs) Handles ProgressPanel.MouseUp
        Dim tempIterator As Integer = 0
        For Each item In progressBarRectangle
            If tempIterator <> formNumber Then progressBarOutlineColor(tempIterator) = outlinePassiveColor
            'Was the mouse released over a progress bar that is at least partially filled and is not the current one?
            If item.Contains(e.Location) Then
                ' A bar can be selected only if it is an earlier form or already shows progress.
                ' Selecting it always opens that form's first page, with no input check.
                If (tempIterator < formNumber Or progressBarWidth(tempIterator) > 0) And tempIterator <> formNumber Then
                    returnControls(formNumber)
                    formNumber = tempIterator
                    currentPage = 0
                    loadWizardPage(formNumber, currentPage)
                End If

            End If
            tempIterator += 1
        Next

        mouseDownProgressPanel = False
        ProgressPanel.Invalidate()

    End Sub

    Private Sub progressPanelMouseMove(sender As Object, e As MouseEventArgs) Handles ProgressPanel.MouseMove
        If mouseDownProgressPanel Then
            ' A drag of more than 5 pixels across, or more than the border height up or down,
            ' replays release and press at the new point. Sliding over a bar therefore switches to
            ' it.
            If Math.Abs(mouseLocation.X - e.Location.X) > 5 Or Math.Abs(mouseLocation.Y - e.Location.Y) > progressBarBorder Then

                progressPanelMouseUp(sender, e)
                progressPanelMouseDown(sender, e)
            End If


        End If
    End Sub

    Private Sub wizard_formClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        'Override the X button.  Treat it just like the return button.  Other closes, such as a
        'shutdown or an application exit, go ahead.
        If e.CloseReason <> CloseReason.UserClosing Then Return
        e.Cancel = True
        returnAction()
    End Sub

    'Open address links on information sheets
    Private Sub OpenLink(sender As Object, e As LinkClickedEventArgs)
        ' The link text is passed to the shell, which opens it with its default handler.
        Process.Start(e.LinkText)
    End Sub

End Class
