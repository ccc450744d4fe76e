''' <summary>
''' Reads the legacy goal, from 0 to maxMoney, that calculation's balances must reach.
''' </summary>
Public Class final

    Public legacy As Double

    Public Overrides Sub save_data()
        MyBase.save_data()
        legacy = readNumber(legacyBox, "Legacy", 0, maxMoney)
    End Sub

End Class
