''' <summary>
''' Reads savings, from 0 to maxMoney, and a yearly growth percent, from -100 to 100, which
''' calculation compounds.
''' </summary>
Public Class savedMoney

    Public savings, growth As Double

    Public Overrides Sub save_data()
        MyBase.save_data()
        savings = readNumber(savingsBox, "Savings", 0, maxMoney)
        growth = readNumber(growthBox, "Growth", -100, 100)
    End Sub

End Class
