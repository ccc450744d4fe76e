''' <summary>
''' The wizard, opened from the planner and driven through its own buttons.
''' </summary>
Public Class WizardTests

    <Fact>
    Public Sub opensOnTheFirstPageOfTheFirstScreen()
        ' On the first open helpEntries is empty, so the planner's button runs indexControls and
        ' processHelpFile before loading page (0, 0).
        Dim wizard = openWizard()
        Assert.True(wizard.Visible)
        Assert.False(Forms.frmRetire.Visible)
        Assert.Equal({0, 0}, {wizard.formNumber, wizard.currentPage})
        Assert.Same(wizard.WizardPanel, Forms.homePage.nameBox.Parent)
        Assert.Same(wizard.WizardPanel, Forms.homePage.birthYearBox.Parent)
        ' Only the current page's boxes move onto WizardPanel. marriedRadio belongs to page 1 and
        ' stays on homePage.
        Assert.Same(Forms.homePage, Forms.homePage.marriedRadio.Parent)
        ' labelList is indexed by screen number and then row.
        Assert.Equal("    Your name", wizard.labelList(0, 0).Text)
    End Sub

    <Fact>
    Public Sub forwardRefusesAWrongBoxAndNamesIt()
        Dim wizard = openWizard()
        Forms.homePage.nameBox.Text = "Ann"
        ' "19x0" fails TryParse. The message gives 1900 as the minimum and this year as the
        ' maximum, so only its start is fixed.
        Forms.homePage.birthYearBox.Text = "19x0"
        Using closer As New ModalCloser()
            wizard.ForwardButton.PerformClick()
            Assert.StartsWith("Year of birth must be a number from 1900", Assert.Single(closer.Messages))
        End Using
        ' A failed save keeps the wizard on the same page.
        Assert.Equal({0, 0}, {wizard.formNumber, wizard.currentPage})
    End Sub

    <Fact>
    Public Sub forwardAndBackMovePageByPageAndScreenByScreen()
        Dim wizard = openWizard()
        fillHomePage()
        wizard.ForwardButton.PerformClick()
        ' The home page has two pages. Moving on puts page 0's boxes back on homePage and page 1's
        ' onto the panel.
        Assert.Equal({0, 1}, {wizard.formNumber, wizard.currentPage})
        Assert.Same(wizard.WizardPanel, Forms.homePage.marriedRadio.Parent)
        Assert.Same(Forms.homePage, Forms.homePage.nameBox.Parent)
        wizard.ForwardButton.PerformClick()
        Assert.Equal({1, 0}, {wizard.formNumber, wizard.currentPage})
        Assert.Same(wizard.WizardPanel, Forms.personal.entryModeBox.Parent)
        wizard.BackButton.PerformClick()
        ' Back from a screen's first page goes to the previous screen's last page, (0, 1), not (0,
        ' 0).
        Assert.Equal({0, 1}, {wizard.formNumber, wizard.currentPage})
    End Sub

    <Fact>
    Public Sub forwardSavesAndClearsTheChangeHighlights()
        Dim wizard = openWizard()
        fillHomePage()
        ' Typing fires TextChanged, and boxChanged marks the box LightYellow until the next save.
        Assert.Equal(Color.LightYellow, Forms.homePage.nameBox.BackColor)
        wizard.ForwardButton.PerformClick()
        ' Forward saved the screen, which read userName, and reset the box to SystemColors.Window.
        Assert.Equal(SystemColors.Window, Forms.homePage.nameBox.BackColor)
        Assert.Equal("Ann", Forms.homePage.userName)
    End Sub

    <Fact>
    Public Sub verboseModeAddsTheLongDescriptionsOnTheirOwnLines()
        Dim wizard = openWizard()
        Assert.Equal("Your name heads your results.", wizard.richTextBoxList(0, 0).Text)
        ' Index 1 appends the long description after a vbLf; index 0 shows the short one alone.
        wizard.VerboseSwitchBox.SelectedIndex = 1
        Assert.Equal("Your name heads your results." + vbLf + "It is printed at the top of the results and used nowhere else.", wizard.richTextBoxList(0, 0).Text)
        wizard.VerboseSwitchBox.SelectedIndex = 0
        Assert.Equal("Your name heads your results.", wizard.richTextBoxList(0, 0).Text)
    End Sub

    <Fact>
    Public Sub aSingleUserPassesTheSpousePageAndAMarriedOneFillsIt()
        Dim wizard = openWizard()
        fillHomePage()
        ' The four clicks go (0, 0), (0, 1), (1, 0), (1, 1), then straight to (3, 0): for a single
        ' user the spouse screen is passed.
        clickForward(wizard, 4)
        Assert.Equal({3, 0}, {wizard.formNumber, wizard.currentPage})
        wizard.BackButton.PerformClick()
        ' Back passes the spouse screen too.
        Assert.Equal({1, 1}, {wizard.formNumber, wizard.currentPage})

        wizard.BackButton.PerformClick()
        wizard.BackButton.PerformClick()
        Forms.homePage.marriedRadio.Checked = True
        ' With marriedRadio checked on (0, 1), three clicks stop at (2, 0) instead of passing it.
        clickForward(wizard, 3)
        Assert.Equal({2, 0}, {wizard.formNumber, wizard.currentPage})
        Assert.True(Forms.spouse.spouseBenefitBox.Enabled)
        Assert.Same(wizard.WizardPanel, Forms.spouse.spouseBenefitBox.Parent)
    End Sub

    <Fact>
    Public Sub yearModeTitlesTheBenefitsWithYears()
        Dim wizard = openWizard()
        fillHomePage()
        ' Two clicks reach (1, 0), where entryModeBox sits.
        clickForward(wizard, 2)
        Forms.personal.entryModeBox.SelectedIndex = 1
        ' Saving with index 1 sets annual. Birth year (this year - 60) + 62 gives this year + 2,
        ' and + 70 gives this year + 10.
        wizard.ForwardButton.PerformClick()
        Assert.Equal("    in the year " + CStr(Today.Year + 2) + ", ", wizard.labelList(1, 1).Text)
        Assert.Equal("    in the year " + CStr(Today.Year + 10) + ", ", wizard.labelList(1, 3).Text)
    End Sub

    <Fact>
    Public Sub aClickOnAFilledProgressBarGoesToItsScreen()
        Dim wizard = openWizard()
        fillHomePage()
        clickForward(wizard, 2)
        ' Refresh paints the progress bars so that the click below lands on one.
        wizard.ProgressPanel.Refresh()
        ' The first bar's top left corner, pressed and released as a mouse does.
        Dim click As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        For Each handler In {"OnMouseDown", "OnMouseUp"}
            ' OnMouseDown and OnMouseUp are protected on Control, so reflection calls them on the
            ' panel.
            GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(wizard.ProgressPanel, {click})
        Next
        ' The first bar stands for screen 0, which opens at its first page.
        Assert.Equal({0, 0}, {wizard.formNumber, wizard.currentPage})
        Assert.Same(wizard.WizardPanel, Forms.homePage.nameBox.Parent)
    End Sub

    <Fact>
    Public Sub returnGoesBackToThePlannerAndTheWizardReopensWhereItWas()
        Dim wizard = openWizard()
        fillHomePage()
        wizard.ForwardButton.PerformClick()
        wizard.ReturnButton.PerformClick()
        Assert.False(wizard.Visible)
        Assert.True(Forms.frmRetire.Visible)
        ' Returning hands the shown page's boxes back to their own screen.
        Assert.Same(Forms.homePage, Forms.homePage.marriedRadio.Parent)

        Forms.frmRetire.wizardButton.PerformClick()
        ' helpEntries is no longer empty, so reopening skips the help processing and loads the
        ' saved formNumber and currentPage.
        Assert.Equal({0, 1}, {wizard.formNumber, wizard.currentPage})
        Assert.Same(wizard.WizardPanel, Forms.homePage.marriedRadio.Parent)
        ' breakList still holds 8 entries, one per screen, because the help file was processed on
        ' the first open only.
        Assert.Equal(8, wizard.breakList.Count)
    End Sub

    <Fact>
    Public Sub unknownScreenNumbersAndNamesWarnAndGiveScreenZero()
        freshForms()
        Dim dM As New dataManager
        Using closer As New ModalCloser()
            ' 8 is outside 0 to 7, so numberToForm warns and gives screen 0.
            Assert.Same(Forms.homePage, dM.numberToForm(8))
            ' The planner isn't one of the eight screens, so formToNumber warns and gives 0.
            Assert.Equal(0, dM.formToNumber(Forms.frmRetire))
            ' One warning for each unknown lookup makes two.
            Assert.Equal(2, closer.Messages.Count)
        End Using
    End Sub

End Class
