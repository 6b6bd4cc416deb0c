Public Class EditionAvanceMail
    Inherits Form
    Friend TextMessage As New TextBox
    Friend contentchange As Boolean
    Sub New(f As SendMailForm)
    End Sub
End Class
Public Class Form_NL
    Inherits Form
    Sub New(f As FormP)
    End Sub
    Sub ListeThemes()
    End Sub
End Class
