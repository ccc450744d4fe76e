''' <summary>
''' What the tests share: the program's forms, made anew for each test, and the planner opened
''' behind the licence check as the front page opens it.
''' </summary>
Module Ui

    Public ReadOnly Property Forms As retirement_calculator_jan_6_20131.My.MyProject.MyForms
        Get
            Return retirement_calculator_jan_6_20131.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Disposes every form that an earlier test used. The results grid is ReportPrinter's and
    ''' outlives the planner, so it is taken off the planner first.
    ''' </summary>
    Public Sub freshForms()
        ReportGrid.Parent = Nothing
        ReportGrid.Rows.Clear()
        For Each formProperty In Forms.GetType().GetProperties()
            formProperty.SetValue(Forms, Nothing)
        Next
    End Sub

    ''' <summary>
    ''' Shows the planner, as a valid key does, and opens its wizard.
    ''' </summary>
    Public Function openWizard() As wizard
        freshForms()
        Forms.frmRetire.Visible = True
        Forms.frmRetire.wizardButton.PerformClick()
        Return Forms.wizard
    End Function

    ''' <summary>
    ''' Fills the home page's required boxes: a user aged 60 this year.
    ''' </summary>
    Public Sub fillHomePage()
        Forms.homePage.nameBox.Text = "Ann"
        Forms.homePage.birthYearBox.Text = CStr(Today.Year - 60)
    End Sub

    Public Sub clickForward(ByVal wizard As wizard, ByVal times As Integer)
        For click = 1 To times
            wizard.ForwardButton.PerformClick()
        Next
    End Sub

End Module

''' <summary>
''' Answers each modal form, such as a MsgBox, that opens while it lives: it clicks the button
''' with the answer's text, or else closes the form, and keeps each message box's text.
''' </summary>
Public Class ModalCloser
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answer As String
    Private WithEvents timer As New Timer With {.Interval = 50}

    Public Sub New(Optional ByVal answer As String = "OK")
        Me.answer = answer
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each form In Application.OpenForms.Cast(Of Form)().Where(Function(open) open.Modal).ToList()
            ' Mono's message box draws its text from this field.
            Dim text = form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messages.Add(If(text Is Nothing, form.Text, CStr(text.GetValue(form))))
            Dim button = form.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = answer)
            If button Is Nothing Then form.Close() Else button.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub

End Class
