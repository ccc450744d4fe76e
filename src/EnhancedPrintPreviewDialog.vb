''' <summary>
''' Extends the print preview dialog so that its toolbar Print button asks for printer and page
''' options before printing. On the first Shown event, a new button with the old one's text and
''' image replaces the built-in Print item. The new button is wired to a handler that shows a
''' PrintDialog bound to the same Document.
''' </summary>
Public Class EnhancedPrintPreviewDialog
    Inherits PrintPreviewDialog

    Private firstShown As Boolean = True

    Public Sub New()
        MyBase.New()
    End Sub

    Private Sub EnhancedPrintPreviewDialog_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Me.firstShown Then

            ' The second control is cast to a ToolStrip; if it is anything else, CType throws
            ' InvalidCastException.
            Dim toolStrip As ToolStrip = CType(Me.Controls(1), ToolStrip)
            Dim oldPrint = toolStrip.Items("Print")
            Dim newPrint As ToolStripItem
            With oldPrint
                newPrint = toolStrip.Items.Add(.Text, .Image, AddressOf EnhancedPrintPreviewDialog_Print)
            End With
            newPrint.DisplayStyle = ToolStripItemDisplayStyle.Image
            toolStrip.Items.Insert(0, newPrint)
            toolStrip.Items.Remove(oldPrint)

            ' Clearing the flag stops later Shown events, when the dialog is reused, from adding
            ' another button.
            Me.firstShown = False

        End If
    End Sub

    Private Sub EnhancedPrintPreviewDialog_Print(ByVal sender As Object, ByVal e As EventArgs)
        Dim printDialog As System.Windows.Forms.PrintDialog = New System.Windows.Forms.PrintDialog

        With printDialog
            .Document = Me.Document
            .AllowSelection = False
            .ShowNetwork = False
            .AllowCurrentPage = True
            .AllowSomePages = True
        End With

        ' Nothing prints on Cancel; page-range choices reach the print through the document's
        ' PrinterSettings.
        If printDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Document.Print()
        End If

    End Sub
End Class
