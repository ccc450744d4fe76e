Public Class spouse

    Public spouseBenefit As Double

    ''' <summary>
    ''' The box is enabled only for a married user. Disabled, it counts as 0, and the wizard
    ''' passes its page by itself.
    ''' </summary>
    Public Overrides Sub save_data()
        MyBase.save_data()
        spouseBenefitBox.Enabled = AppForms.getWizard.getHomePage.marriedRadio.Checked
        spouseBenefit = If(spouseBenefitBox.Enabled, readNumber(spouseBenefitBox, "Spouse's benefit", 0, maxMoney), 0)
    End Sub

End Class
