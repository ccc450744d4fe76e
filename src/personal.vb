Public Class personal

    Public Shared ReadOnly startAges() As Integer = {62, 67, 70}

    ''' <summary>
    ''' True when the benefits' start is shown as a year rather than an age.
    ''' </summary>
    Public annual As Boolean
    ''' <summary>
    ''' The yearly Social Security benefit when it starts at each of startAges.
    ''' </summary>
    Public benefit(2) As Double

    Public Sub New()
        InitializeComponent()
        entryModeBox.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reads year of birth from the home page, so that screen must be saved first.
    ''' </summary>
    Public Overrides Sub save_data()
        MyBase.save_data()
        annual = entryModeBox.SelectedIndex = 1
        Dim boxes() As TextBox = {benefitBox0, benefitBox1, benefitBox2}
        Dim labels() As Label = {ageForYearDisplayBox0, ageForYearDisplayBox1, ageForYearDisplayBox2}
        For i = 0 To 2
            benefit(i) = readNumber(boxes(i), "Social Security at " + CStr(startAges(i)), 0, maxMoney)
            labels(i).Text = If(annual, AppForms.getWizard.getHomePage.birthYear + startAges(i), startAges(i))
        Next
    End Sub

End Class
