''' <summary>
''' Saves the trimmed name and a birth year from 1900 to this year. An empty name clears inputs_OK,
''' so readNumber then shows no message of its own.
''' </summary>
Public Class homePage

    Public userName As String
    Public birthYear As Integer

    Public Overrides Sub save_data()
        MyBase.save_data()
        userName = nameBox.Text.Trim()
        If userName = String.Empty Then
            MsgBox("Please enter your name.")
            inputs_OK = False
        End If
        birthYear = readNumber(birthYearBox, "Year of birth", 1900, Today.Year)
    End Sub

End Class
