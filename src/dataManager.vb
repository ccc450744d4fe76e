''' <summary>
''' Translates between eight data-entry forms and the indexes 0 to 7, and gives a save step that
''' resets a form's colors. numberToForm gets each form from the AppForms.Instance accessors.
''' formToNumber matches on the form's Name, so the two conversions are inverse only while each
''' accessor returns the form with the matching name. Bad input shows a message box and falls back
''' to index 0 instead of throwing.
''' </summary>
Public Class dataManager

    Public Sub save(ByVal formToSave As enter_assets)

        formToSave.resetColors()

    End Sub

    Public Function numberToForm(ByVal number As Integer) As System.Windows.Forms.Form
        Select Case number

            ' For example, 3 returns getForm3's form, while 8 or -1 reach Case Else.
            Case 0
                Return AppForms.Instance.getForm0()
            Case 1
                Return AppForms.Instance.getForm1()
            Case 2
                Return AppForms.Instance.getForm2()
            Case 3
                Return AppForms.Instance.getForm3()
            Case 4
                Return AppForms.Instance.getForm4()
            Case 5
                Return AppForms.Instance.getForm5()
            Case 6
                Return AppForms.Instance.getForm6()
            Case 7
                Return AppForms.Instance.getForm7()

            ' The caller still gets a usable form here, so the error is only visible through the
            ' message box.
            Case Else
                MsgBox("Error: There is a bug in the code in regard to the number to form conversion. (in dataManager.vb)")
                Return AppForms.Instance.getForm0()

        End Select

    End Function

    Public Function formToNumber(ByVal formToCheck As System.Windows.Forms.Form) As Integer
        ' Matching uses the Name string, so a renamed form falls to Case Else and returns 0, the
        ' same as Savings.
        Select Case formToCheck.Name

            Case "Savings"
                Return 0
            Case "CapitalGains"
                Return 1
            Case "Pensions"
                Return 2
            Case "RealEstate"
                Return 3
            Case "Equipment"
                Return 4
            Case "OtherAssets"
                Return 5
            Case "Goals"
                Return 6
            Case "otherDebts"
                Return 7

            Case Else
                MsgBox("Error: There is a bug in the code in regard to the number to form conversion. (in dataManager.vb)")
                Return 0

        End Select

    End Function

End Class
