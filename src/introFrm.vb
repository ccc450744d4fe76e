''' <summary>
''' Declares the intro form, which has no members of its own here.
''' </summary>
Public Class introFrm

End Class
