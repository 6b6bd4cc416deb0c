''' <summary>
''' Edits the mailing window's message as HTML. H_image and H_link append their tags to
''' TextMessage; Valider writes the text back to the mailing window.
''' </summary>
Public Class EditionAvanceMail
    Private sm As SendMailForm
    Friend contentchange As Boolean = True

    Public Sub New(ByVal s As SendMailForm)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        sm = s
    End Sub

    Private Sub EditionAvanceMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextMessage.Text = sm.TextMail.Text
    End Sub

    Private Sub TextMessage_TextChanged(sender As Object, e As EventArgs) Handles TextMessage.TextChanged
        contentchange = True
    End Sub

    ''' <summary>
    ''' The preview, as the mailing window's: the images of dossH are read from ExportHtmlImg.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If contentchange Then
            WebBrowser1.DocumentText = AppConfig.MessageH(TextMessage.Text, "", "", "").Replace(AppConfig.dossH, "file:///" & WriteUserFolder.UserFolder & "\ExportHtmlImg\")
            contentchange = False
        End If
    End Sub

    Private Sub BtnImage_Click(sender As Object, e As EventArgs) Handles BtnImage.Click
        Dim f As New H_image(Me)
        f.Show()
    End Sub

    Private Sub BtnLien_Click(sender As Object, e As EventArgs) Handles BtnLien.Click
        Dim f As New H_link(Me)
        f.Show()
    End Sub

    Private Sub BtnValider_Click(sender As Object, e As EventArgs) Handles BtnValider.Click
        sm.TextMail.Text = TextMessage.Text
        Me.Close()
    End Sub

    Private Sub BtnFermer_Click(sender As Object, e As EventArgs) Handles BtnFermer.Click
        Me.Close()
    End Sub
End Class
