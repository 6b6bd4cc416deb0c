Public Class H_link
    Private sm As EditionAvanceMail

    Public Sub New(ByVal s As EditionAvanceMail)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        sm = s
    End Sub

    ''' <summary>
    ''' Cancel closes without touching the message.
    ''' </summary>
    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnValidMessage_Click(sender As System.Object, e As System.EventArgs) Handles BtnValidMessage.Click
        ' The link is always appended at the end of the body, followed by AppConfig.sl, whatever
        ' the cursor position.
        sm.TextMessage.Text = sm.TextMessage.Text & "<a href=" & Chr(34) & TextUrl.Text & Chr(34) & " >" & TextLien.Text & "</a>" & AppConfig.sl
        sm.contentchange = True
        Me.Close()
    End Sub
End Class
