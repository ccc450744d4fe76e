''' <summary>
''' Reads the pension box as money, from 0 to maxMoney, on save.
''' </summary>
Public Class annuity

    Public pension As Double

    Public Overrides Sub save_data()
        MyBase.save_data()
        pension = readNumber(pensionBox, "Pension or annuity", 0, maxMoney)
    End Sub

End Class
