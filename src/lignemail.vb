Public Class lignemail
    Inherits System.Windows.Forms.UserControl
    Friend ID_Nt As String = ""
    Dim S_Mail As SendMailForm

    Sub New(ByVal f As SendMailForm)

        S_Mail = f
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    Private Sub lignemail_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Label gets 82% of row width: 286 pixels gives CInt(234.52) = 235.
        LabelNote.Width = CInt(Me.Width * 0.82)
        LabelNote.Left = 20

    End Sub

    Private Sub BtnSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSupp.Click
        ' ID_Nt starts empty and must be set before clicking.
        S_Mail.MailsClient.Remove(ID_Nt)
        S_Mail.afficheContacts()
    End Sub

End Class
