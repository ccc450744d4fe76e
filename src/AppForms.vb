''' <summary>
''' Hands out the planner's screens. Every getter returns My.Forms' default instance, so a
''' screen's two getters give the same form.
''' </summary>
Public Class AppForms

    ''' <summary>
    ''' The one shared instance, returned by getWizard. The other getters read My.Forms, so this
    ''' class holds no state of its own.
    ''' </summary>
    Public Shared ReadOnly Instance As New AppForms

    ''' <summary>
    ''' Shared, so callers can write AppForms.getWizard.getHomePage and the like without keeping an
    ''' instance.
    ''' </summary>
    Public Shared Function getWizard() As AppForms
        Return Instance
    End Function

    Public Function getMainMenu() As frmRetire
        Return My.Forms.frmRetire
    End Function

    Public Function getHomePage() As homePage
        Return My.Forms.homePage
    End Function

    Public Function getPersonal() As personal
        Return My.Forms.personal
    End Function

    Public Function getSpouse() As spouse
        Return My.Forms.spouse
    End Function

    Public Function getLifeSpan() As lifeSpan
        Return My.Forms.lifeSpan
    End Function

    Public Function getOther() As other
        Return My.Forms.other
    End Function

    Public Function getSavedMoney() As savedMoney
        Return My.Forms.savedMoney
    End Function

    Public Function getAnnuity() As annuity
        Return My.Forms.annuity
    End Function

    Public Function getFinal() As final
        Return My.Forms.final
    End Function

    ''' <summary>
    ''' The numbered getters go 0 to 7 in this order: home page, personal, spouse, life span, other,
    ''' saved money, annuity, final. Each one calls the named getter, so both getters return the
    ''' same default form.
    ''' </summary>
    Public Function getForm0() As homePage
        Return getHomePage()
    End Function

    Public Function getForm1() As personal
        Return getPersonal()
    End Function

    Public Function getForm2() As spouse
        Return getSpouse()
    End Function

    Public Function getForm3() As lifeSpan
        Return getLifeSpan()
    End Function

    Public Function getForm4() As other
        Return getOther()
    End Function

    Public Function getForm5() As savedMoney
        Return getSavedMoney()
    End Function

    Public Function getForm6() As annuity
        Return getAnnuity()
    End Function

    Public Function getForm7() As final
        Return getFinal()
    End Function

End Class
