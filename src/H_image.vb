Public Class H_image

    Dim sm As EditionAvanceMail

    Sub New(ByVal s As EditionAvanceMail)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.sm = s

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnValidMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValidMessage.Click
        ' Appends the tag at the end of the message, inserting the URL text unchanged between the
        ' src quotes.
        sm.TextMessage.Text &= "<img src=""" & TextUrl.Text & """ />" & AppConfig.sl
        sm.contentchange = True
        Me.Close()
    End Sub
End Class
