''' <summary>
''' Reads the life span, from 71 to 120, which ends calculation's yearly loop.
''' </summary>
Public Class lifeSpan

    Public lifespan As Integer

    Public Overrides Sub save_data()
        MyBase.save_data()
        lifespan = readNumber(lifespanBox, "Life span", 71, 120)
    End Sub

End Class
