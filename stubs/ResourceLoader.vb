' Stand-in for the program's hidden string table, which is not in these files. No plain text
' takes the hidden strings' place and nothing is decoded: each id comes back as its own number,
' so every caller still gets a distinct, stable text.
Public Module ResourceLoader

    Public Function LookupString(ByVal id As Integer) As String
        Return CStr(id)
    End Function

End Module
