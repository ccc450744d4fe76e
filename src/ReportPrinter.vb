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


End Module
