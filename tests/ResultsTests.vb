Imports System.Drawing.Printing

''' <summary>
''' The calculation, its grid on the planner, and printing it.
''' </summary>
Public Class ResultsTests

    Public Sub New()
        freshForms()
        ' Using Forms.frmRetire builds a new planner, and its constructor adds the shared
        ' ReportGrid back after freshForms took it off.
        Forms.frmRetire.Visible = True
    End Sub

    ''' <summary>
    ''' A single user of 60 with 100,000 saved at 5% a year, who lives to 71, gets 3,000 a year
    ''' from a pension and other income and spends 20,000, and wants 100,000 left.
    ''' </summary>
    Private Sub fillScreens()
        ' Besides Social Security, each year nets 2,000 + 1,000 - 20,000 = -17,000. The spouse
        ' screen adds 0 because marriedRadio stays unchecked.
        fillHomePage()
        Forms.personal.benefitBox0.Text = "10000"
        Forms.personal.benefitBox1.Text = "15000"
        Forms.personal.benefitBox2.Text = "20000"
        Forms.lifeSpan.lifespanBox.Text = "71"
        Forms.other.otherIncomeBox.Text = "1000"
        Forms.other.expensesBox.Text = "20000"
        Forms.savedMoney.savingsBox.Text = "100000"
        Forms.savedMoney.growthBox.Text = "5"
        Forms.annuity.pensionBox.Text = "2000"
        Forms.final.legacyBox.Text = "100000"
    End Sub

    ''' <summary>
    ''' Cells hold the objects that calculation passed to Rows.Add: Integer start ages, Double
    ''' amounts and "Yes"/"No" strings.
    ''' </summary>
    Private Function cell(ByVal row As Integer, ByVal column As Integer) As Object
        Return ReportGrid.Rows(row).Cells(column).Value
    End Function

    <Fact>
    Public Sub calculateRecommendsTheEarliestStartAgeThatMeetsTheGoal()
        fillScreens()
        Forms.frmRetire.calculateButton.PerformClick()
        Assert.Equal(3, ReportGrid.Rows.Count)
        ' entryModeBox starts at index 0, so the first column shows ages, not years.
        Assert.Equal({62, 67, 70}, {cell(0, 0), cell(1, 0), cell(2, 0)})
        Assert.Equal({10000.0, 15000.0, 20000.0}, {cell(0, 1), cell(1, 1), cell(2, 1)})
        ' Ages 60 to 70 give 11 yearly steps. Row 0 nets 10,000 - 17,000 = -7,000 from 62 on, so
        ' the last step is 100,848 - 7,000 = 93,848. Row 1 nets -2,000 from 67 and reaches
        ' 162,414. Row 2 grows untouched to 171,034, then adds 3,000 at 70.
        Assert.Equal({93848.0, 162414.0, 174034.0}, {cell(0, 2), cell(1, 2), cell(2, 2)})
        Assert.Equal({"No", "Yes", "Yes"}, {cell(0, 3), cell(1, 3), cell(2, 3)})
        ' Row 2 also meets the goal, but recommended is already True, so only row 1 turns green.
        Assert.Equal({Color.Empty, Color.LightGreen, Color.Empty}, ReportGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(row) row.DefaultCellStyle.BackColor))
        Assert.Equal(Color.LightGreen, Forms.frmRetire.calculateButton.BackColor)

        ' When no start age leaves the legacy, none is recommended.
        Forms.final.legacyBox.Text = "1000000"
        ' Calculate runs saveAll again, so the new legacy is read, and Rows.Clear drops the old
        ' rows along with their green.
        Forms.frmRetire.calculateButton.PerformClick()
        Assert.Equal({"No", "No", "No"}, {cell(0, 3), cell(1, 3), cell(2, 3)})
        ' The largest balance, 174,034, falls short of 1,000,000, so no row is coloured.
        Assert.All(ReportGrid.Rows.Cast(Of DataGridViewRow)(), Sub(row) Assert.Equal(Color.Empty, row.DefaultCellStyle.BackColor))
    End Sub

    <Fact>
    Public Sub calculateRefusesWhileAScreenIsWrong()
        fillScreens()
        ' Only the name is wrong. saveAll still saves all eight screens but returns False, so
        ' calculation never runs.
        Forms.homePage.nameBox.Text = String.Empty
        Using closer As New ModalCloser()
            Forms.frmRetire.calculateButton.PerformClick()
            Assert.Equal({"Please enter your name."}, closer.Messages)
        End Using
        ' freshForms emptied the grid, and the skipped calculation leaves it empty and the button
        ' uncoloured.
        Assert.Equal(0, ReportGrid.Rows.Count)
        Assert.NotEqual(Color.LightGreen, Forms.frmRetire.calculateButton.BackColor)
    End Sub

    <Fact>
    Public Sub finishingTheWizardShowsTheResultsOnThePlanner()
        Dim wizard = openWizard()
        ' The wizard shows the screens' own boxes, so filling them after it opens is what the
        ' wizard reads.
        fillScreens()
        Using closer As New ModalCloser()
            ' Nine Forward clicks bring this single user to the wizard's end, as its one message
            ' and relabelled button show.
            clickForward(wizard, 9)
            Assert.Equal({"Calculating results..."}, closer.Messages)
            Assert.Equal("Click Here to Return", wizard.ForwardButton.Text)
            wizard.ForwardButton.PerformClick()
        End Using
        Assert.False(wizard.Visible)
        Assert.True(Forms.frmRetire.Visible)
        ' Returning shows the planner with the same result that the calculate button gives for row
        ' 1.
        Assert.Equal(162414.0, cell(1, 2))
    End Sub

    <Fact>
    Public Sub printsTheResultsThroughAPreviewController()
        fillScreens()
        Forms.frmRetire.calculateButton.PerformClick()
        Dim preview As New PreviewPrintController
        ' A PreviewPrintController draws the pages as images instead of sending them to a printer,
        ' so one page can be inspected.
        DocToPrint.PrintController = preview
        DocToPrint.Print()
        ' The three result rows fit on a single page.
        Dim page As Bitmap = Assert.Single(preview.GetPreviewPageInfo()).Image
        ' The recommended row is printed on a LightGreen band near the top of the page.
        Assert.Contains(Color.LightGreen.ToArgb(), From y In Enumerable.Range(0, page.Height \ 4) From x In Enumerable.Range(0, page.Width) Select page.GetPixel(x, y).ToArgb())
    End Sub

End Class
