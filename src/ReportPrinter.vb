Imports System.Drawing.Printing
Module ReportPrinter

    ''' <summary>
    ''' Module members are shared, so every form prints through this one grid and page setup.
    ''' </summary>
    Public ReportGrid As New DataGridView
    Public PageSetup As New PageSettings
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to its print events.
    ''' </summary>
    Friend WithEvents DocToPrint As New PrintDocument
    Private SectionName As String = String.Empty
    Private HeadingAndFooter As String = String.Empty
    Private MyStringFormat As StringFormat
    Private MyStringFormat1 As StringFormat
    Private GoBackButton As Button
    Private HasFooter As CheckBox
    Private FooterGiver As ComboBox
    Private START As Short
    Private FooterPosition As Short
    Private IsFromSavingToDatabase As Boolean
    Private FromWhere As Short
    Private HeadingForDisplay As String
    Private PassingFooters As String = String.Empty
    Private TitleThicknessFor As Short = 25

    ''' <summary>
    ''' Prints a heading and the grid's rows as a table. START is the next row to print: a full
    ''' page goes on to another, and the last page sets START back to 0 for the next printing.
    ''' </summary>
    Private Sub DocToPrint_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles DocToPrint.PrintPage
        Dim cellFont As New Font("Arial", 10)
        Dim lineHeight As Single = cellFont.GetHeight(e.Graphics) + 4
        Dim columnWidth As Single = e.MarginBounds.Width / ReportGrid.ColumnCount
        Dim y As Single = e.MarginBounds.Top
        HeadingForDisplay = "Retirement plan for " + AppForms.getWizard.getHomePage.userName
        e.Graphics.DrawString(HeadingForDisplay, New Font("Arial", 14, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left, y)
        y += TitleThicknessFor
        For column = 0 To ReportGrid.ColumnCount - 1
            e.Graphics.DrawString(ReportGrid.Columns(column).HeaderText, cellFont, Brushes.Black, e.MarginBounds.Left + column * columnWidth, y)
        Next
        y += lineHeight
        e.Graphics.DrawLine(Pens.Black, e.MarginBounds.Left, y - 2, e.MarginBounds.Right, y - 2)
        Do While START < ReportGrid.Rows.Count
            If y + lineHeight > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                Return
            End If
            ' The recommended row is LightGreen on the planner, and on paper too.
            If ReportGrid.Rows(START).DefaultCellStyle.BackColor = Color.LightGreen Then
                e.Graphics.FillRectangle(Brushes.LightGreen, e.MarginBounds.Left, y, e.MarginBounds.Width, lineHeight)
            End If
            For column = 0 To ReportGrid.ColumnCount - 1
                e.Graphics.DrawString(CStr(ReportGrid.Rows(START).Cells(column).Value), cellFont, Brushes.Black, e.MarginBounds.Left + column * columnWidth, y)
            Next
            y += lineHeight
            START += 1
        Loop
        START = 0
    End Sub


End Module
