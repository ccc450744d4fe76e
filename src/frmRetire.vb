''' <summary>
''' The planner, the wizard's main menu: it opens the wizard, calculates and prints the results.
''' </summary>
Public Class frmRetire

    Private dM As New dataManager

    Public Sub New()
        InitializeComponent()
        ' The results grid is ReportPrinter's, so what the planner shows is what it prints.
        ReportGrid.Location = New Point(12, 59)
        ReportGrid.Size = New Size(ClientSize.Width - 24, ClientSize.Height - 71)
        ReportGrid.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        ReportGrid.ReadOnly = True
        ReportGrid.AllowUserToAddRows = False
        ReportGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        ReportGrid.ColumnCount = 4
        ReportGrid.Columns(0).HeaderText = "Social Security starts"
        ReportGrid.Columns(1).HeaderText = "Yearly benefit"
        ReportGrid.Columns(2).HeaderText = "Left at life span"
        ReportGrid.Columns(3).HeaderText = "Legacy goal met"
        Controls.Add(ReportGrid)
    End Sub

    ''' <summary>
    ''' The file's path in the program's own per-user data folder, which is created when missing.
    ''' </summary>
    Public Function dataDir(ByVal fileName As String) As String
        Dim folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), GetType(frmRetire).Assembly.GetName().Name)
        IO.Directory.CreateDirectory(folder)
        Return IO.Path.Combine(folder, fileName)
    End Function

    ''' <summary>
    ''' Saves every screen in turn and clears its change highlights. True when all their inputs
    ''' hold.
    ''' </summary>
    Public Function saveAll() As Boolean
        saveAll = True
        For screenNumber = 0 To 7
            Dim screen As enter_assets = dM.numberToForm(screenNumber)
            screen.save_data()
            dM.save(screen)
            saveAll = saveAll And screen.inputs_OK
        Next
    End Function

    ''' <summary>
    ''' Compares starting Social Security at each start age: the balance left at the life span
    ''' age, and whether it meets the legacy goal. The earliest start age that does is the
    ''' recommendation.
    ''' </summary>
    Public Sub calculation()
        Dim home As homePage = AppForms.getWizard.getHomePage
        Dim benefits As personal = AppForms.getWizard.getPersonal
        Dim money As savedMoney = AppForms.getWizard.getSavedMoney
        Dim yearly As Double = AppForms.getWizard.getSpouse.spouseBenefit + AppForms.getWizard.getAnnuity.pension + AppForms.getWizard.getOther.otherIncome - AppForms.getWizard.getOther.expenses
        Dim recommended As Boolean = False
        ReportGrid.Rows.Clear()
        For i = 0 To 2
            Dim startAge As Integer = personal.startAges(i)
            Dim balance As Double = money.savings
            For age = Today.Year - home.birthYear To AppForms.getWizard.getLifeSpan.lifespan - 1
                balance = balance * (1 + money.growth / 100)
                If age >= startAge Then balance = balance + benefits.benefit(i) + yearly
            Next
            Dim meetsGoal As Boolean = balance >= AppForms.getWizard.getFinal.legacy
            Dim row As DataGridViewRow = ReportGrid.Rows(ReportGrid.Rows.Add(If(benefits.annual, home.birthYear + startAge, startAge), benefits.benefit(i), Math.Round(balance), If(meetsGoal, "Yes", "No")))
            If meetsGoal And Not recommended Then
                row.DefaultCellStyle.BackColor = Color.LightGreen
                recommended = True
            End If
        Next
        calculateButton.BackColor = Color.LightGreen
    End Sub

    Private Sub wizardButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wizardButton.Click
        Dim wizard As wizard = My.Forms.wizard
        Visible = False
        wizard.Visible = True
        ' processHelpFile fills the wizard's tables by form number, so it runs the first time only.
        If wizard.helpEntries.Count = 0 Then
            wizard.indexControls()
            wizard.processHelpFile()
        End If
        wizard.loadWizardPage(wizard.formNumber, wizard.currentPage)
    End Sub

    Private Sub calculateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calculateButton.Click
        If saveAll() Then calculation()
    End Sub

    Private Sub printButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printButton.Click
        Dim preview As New EnhancedPrintPreviewDialog
        DocToPrint.DefaultPageSettings = PageSetup
        preview.Document = DocToPrint
        preview.ShowDialog()
    End Sub

    ''' <summary>
    ''' The hidden front page is the application's main form, so closing it ends the program.
    ''' </summary>
    Private Sub frmRetire_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        My.Forms.frontPage.Close()
    End Sub

End Class
