Public Class Form_NL
    Inherits Form
    Sub New(f As FormP)
    End Sub
    Sub ListeThemes()
    End Sub
End Class
