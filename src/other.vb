''' <summary>
''' Reads other income and spending, each 0 to maxMoney. Calculation adds the first and subtracts
''' the second every year.
''' </summary>
Public Class other

    Public otherIncome, expenses As Double

    Public Overrides Sub save_data()
        MyBase.save_data()
        otherIncome = readNumber(otherIncomeBox, "Other income", 0, maxMoney)
        expenses = readNumber(expensesBox, "Spending", 0, maxMoney)
    End Sub

End Class
