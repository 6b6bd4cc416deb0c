''' <summary>
''' A dialog that takes a test address, stores it in AppConfig and asks the SendMailForm passed to
''' the constructor to send a test message. On load it replaces its title and help text for some
''' language settings and keeps the designer's text when the language contains "FR".
''' </summary>
Public Class Mail_Test
    Dim fp As SendMailForm

    Public Sub New(ByVal f As SendMailForm)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        fp = f

    End Sub

    ''' <summary>
    ''' Closes without storing anything or sending.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' An empty box does nothing, and the dialog stays open.
        If Me.TextMail.Text <> "" Then
            'sauvegarde 
            AppConfig.p_mail_test = Me.TextMail.Text
            ' The test address is copied in only when no sender is set, so an existing sender is
            ' kept.
            If AppConfig.p_mail_from = "" Then
                AppConfig.p_mail_from = AppConfig.p_mail_test
            End If
            ' The settings are stored before the send is requested, and the dialog closes only
            ' after that call returns.
            fp.sendmailtest()
            Me.Close()
        End If
    End Sub

    Private Sub traductionChamps()
        'Traduction
        If AppConfig.LangageApplication.IndexOf("FR") <> -1 Then
            ' For example "fr-FR" contains "FR", so the designer texts stay as they are.
            Exit Sub
        End If
        '-----------
        If AppConfig.LangageApplication = "it-IT" Then
            Me.Text = "Mail to testare :"
            Me.LabelHelp.Text = "A quale indirizzo e-mail che si desidera inviare il messaggio TEST?"
        End If
        '------------ 
        If AppConfig.LangageApplication = "de-DE" Then
            Me.Text = "Email pour le test :"
            Me.LabelHelp.Text = "Vers quelle adresse email voulez vous envoyer le message de TEST ?"
        End If
        '------------ 
        If AppConfig.LangageApplication = "en-US" Then
            Me.Text = "Email for the test :"
            Me.LabelHelp.Text = "To address email do send you the TEST message?"
        End If
        '------------ 
        If AppConfig.LangageApplication = "Base" Then
            Me.Text = "Email pour le test :"
            Me.LabelHelp.Text = "Vers quelle adresse email voulez vous envoyer le message de TEST ?"
        End If
        '-------------------
    End Sub

    Private Sub Mail_Test_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Traduction
        Me.traductionChamps()
    End Sub
End Class
