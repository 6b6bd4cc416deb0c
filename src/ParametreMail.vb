''' <summary>
''' Edits the mail settings held in shared AppConfig fields. On load it copies the configured
''' account or accounts, the sender address and the test address into text boxes, and on save it
''' copies them back. While the user types in either account's user or password box, a domain match
''' presets the server, port and SSL flag for that account directly in AppConfig, without waiting
''' for save. A checkbox enables the second account group, and second-account fields are written
''' back only while it is checked. Labels are translated after loading, and two buttons open
''' smtpOpts for account 1 or 2.
''' </summary>
Public Class ParametreMail
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub ParametreMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        t_smtpUser.Text = AppConfig.p_smtpuser
        t_smtpPassword.Text = AppConfig.p_smtpPassword

        ' A non-empty second user counts as a configured second account. Setting Checked to True
        ' here also raises CheckedChanged, which enables Compte2 before the explicit assignment
        ' below.
        If AppConfig.p_smtpuser2 <> "" Then
            CheckAssoc.Checked = True
            t_smtpUser2.Text = AppConfig.p_smtpuser2
            t_smtpPassword2.Text = AppConfig.p_smtpPassword2
            Compte2.Enabled = True
        Else
            CheckAssoc.Checked = False
        End If

        'Alimentation des champs issus du fichier config
        t_mail_from.Text = AppConfig.p_mail_from
        t_mail_test.Text = AppConfig.p_mail_test
        ' An empty SSL flag is normalised to "0" straight into AppConfig, so the change stays even
        ' if the form is closed without saving.
        If AppConfig.p_isSsl = "" Then
            AppConfig.p_isSsl = "0"
        End If
        traductionChamps()
    End Sub

    ''' <summary>
    ''' Server, port and SSL are not copied here because autocomplete and autocomplete2 already
    ''' wrote them into AppConfig as the user typed.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        AppConfig.p_smtpuser = t_smtpUser.Text
        AppConfig.p_smtpPassword = t_smtpPassword.Text

        AppConfig.p_mail_from = t_mail_from.Text
        AppConfig.p_mail_test = t_mail_test.Text
        ' When the box is unchecked, the stored second-account values are left as they were, not
        ' cleared. A second user saved earlier will therefore re-check the box the next time the
        ' form loads.
        If CheckAssoc.Checked = True Then
            AppConfig.p_smtpuser2 = t_smtpUser2.Text
            AppConfig.p_smtpPassword2 = t_smtpPassword2.Text
        End If
        Me.Close()
    End Sub
    Private Sub autocomplete()

        Dim tria As String = t_smtpUser.Text.ToLower()
        If tria.IndexOf("live.fr") <> -1 Or tria.IndexOf("live.com") <> -1 Or tria.IndexOf("hotmail.com") <> -1 Or tria.IndexOf("hotmail.fr") <> -1 Or tria.IndexOf("msn.fr") <> -1 Or tria.IndexOf("msn.com") <> -1 Then
            AppConfig.p_smtpUrl = "smtp.live.com"
            AppConfig.p_smtpPort = "587"
            AppConfig.p_isSsl = "1"

        End If
        If tria.IndexOf("orange.fr") <> -1 Or tria.IndexOf("orange.com") <> -1 Or tria.IndexOf("wanadoo.fr") <> -1 Or tria.IndexOf("wanadoo.com") <> -1 Then
            AppConfig.p_smtpUrl = "smtp.orange.fr"
            AppConfig.p_smtpPort = "25"
            AppConfig.p_isSsl = "0"

        End If
        If tria.IndexOf("gmail.com") <> -1 Then
            AppConfig.p_smtpUrl = "smtp.gmail.com"
            AppConfig.p_smtpPort = "587"
            AppConfig.p_isSsl = "1"

        End If
        If tria.IndexOf("laposte.net") <> -1 Or tria.IndexOf("laposte.fr") <> -1 Or tria.IndexOf("laposte.com") <> -1 Then
            AppConfig.p_smtpUrl = "smtp.laposte.net"
            AppConfig.p_smtpPort = "25"
            AppConfig.p_isSsl = ""

        End If
        If tria.IndexOf("yahoo.") <> -1 Or tria.IndexOf("ymail") <> -1 Then
            AppConfig.p_smtpUrl = " smtp.mail.yahoo.fr"
            AppConfig.p_smtpPort = "465"
            AppConfig.p_isSsl = "1"
        End If


    End Sub
    ''' <summary>
    ''' Uses the same domain table as autocomplete, but reads the second user box and writes the "2"
    ''' settings, so the two tables must be edited together to stay in step.
    ''' </summary>
    Private Sub autocomplete2()

        Dim tria As String = t_smtpUser2.Text.ToLower()
        If tria.IndexOf("live.fr") <> -1 Or tria.IndexOf("live.com") <> -1 Or tria.IndexOf("hotmail.com") <> -1 Or tria.IndexOf("hotmail.fr") <> -1 Or tria.IndexOf("msn.fr") <> -1 Or tria.IndexOf("msn.com") <> -1 Then
            AppConfig.p_smtpUrl2 = "smtp.live.com"
            AppConfig.p_smtpPort2 = "587"
            AppConfig.p_isSsl2 = "1"

        End If
        If tria.IndexOf("orange.fr") <> -1 Or tria.IndexOf("orange.com") <> -1 Or tria.IndexOf("wanadoo.fr") <> -1 Or tria.IndexOf("wanadoo.com") <> -1 Then
            AppConfig.p_smtpUrl2 = "smtp.orange.fr"
            AppConfig.p_smtpPort2 = "25"
            AppConfig.p_isSsl2 = "0"

        End If
        If tria.IndexOf("gmail.com") <> -1 Then
            AppConfig.p_smtpUrl2 = "smtp.gmail.com"
            AppConfig.p_smtpPort2 = "587"
            AppConfig.p_isSsl2 = "1"

        End If
        If tria.IndexOf("laposte.net") <> -1 Or tria.IndexOf("laposte.fr") <> -1 Or tria.IndexOf("laposte.com") <> -1 Then
            AppConfig.p_smtpUrl2 = "smtp.laposte.net"
            AppConfig.p_smtpPort2 = "25"
            AppConfig.p_isSsl2 = ""

        End If
        If tria.IndexOf("yahoo.") <> -1 Or tria.IndexOf("ymail") <> -1 Then
            AppConfig.p_smtpUrl2 = " smtp.mail.yahoo.fr"
            AppConfig.p_smtpPort2 = "465"
            AppConfig.p_isSsl2 = "1"
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            System.Diagnostics.Process.Start("http://www.editeur.example/devis_contact_web.php")
        Catch ex As Exception
            MsgBox("rendez vous sur http://www.editeur.example pour demander de l'aide de ce logiciel")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every key release, so the settings follow the address as it is typed and are
    ''' refreshed once the domain part becomes complete.
    ''' </summary>
    Private Sub t_smtpUser_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_smtpUser.KeyUp
        autocomplete()

    End Sub

    ''' <summary>
    ''' A keystroke in the password box also re-runs the match, which still reads the user box
    ''' rather than the password.
    ''' </summary>
    Private Sub t_smtpPassword_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_smtpPassword.KeyUp
        autocomplete()


    End Sub
    ''' <summary>
    ''' The example help line is set for every language. Any code containing "FR" then returns early
    ''' and keeps the designer texts. Otherwise the texts come from whichever of it-IT, de-DE, en-US
    ''' or Base matches, and any other code also keeps the designer texts.
    ''' </summary>
    Private Sub traductionChamps()
        LabelHelp.Text = "Exemples d'emails :" + AppConfig.sl + "prenom.nom@live.fr | prenom.nom@gmail.com "

        If AppConfig.LangageApplication.IndexOf("FR") <> -1 Then
            Return
        End If
        If AppConfig.LangageApplication = "it-IT" Then
            Options1.Text = "Invio di messaggi con il mio account di posta elettronica"
            Lb_email.Text = "La mia email:"
            pass.Text = "La mia password è:"

            Lb_emetteur.Text = "Posta trasmettitore"
            Lb_mail_test.Text = "Mail to testare"
            Options3.Text = "Parametrizzazione e test del mittente"

            LinkLabel1.Text = "Guida in linea"
            BtnClose.Text = "Chiudere"
            BtnSave.Text = "Record"

        End If

        If AppConfig.LangageApplication = "de-DE" Then
            Options1.Text = "Das Versenden von Nachrichten mit meiner E-Mail-Konto"
            Lb_email.Text = "Meine E-Mail:"
            pass.Text = "Mein Passwort ist:"

            Lb_emetteur.Text = "E-Mail Sender"
            Lb_mail_test.Text = "Mail für test"
            Options3.Text = "Entweder Tests und Absender"

            LinkLabel1.Text = "Online-Hilfe"
            BtnClose.Text = "schließen"
            BtnSave.Text = "Rekord"
        End If
        If AppConfig.LangageApplication = "en-US" Then
            Options1.Text = "Sending messages with my mail account"
            Lb_email.Text = "My email :"
            pass.Text = "My password :"

            Lb_emetteur.Text = "Sending mail"
            Lb_mail_test.Text = "Mail for test"
            Options3.Text = "Either tests and sender"

            LinkLabel1.Text = "Online help"
            BtnClose.Text = "Close"
            BtnSave.Text = "Save"
        End If
        If AppConfig.LangageApplication = "Base" Then
            Options1.Text = "Envoi des messages avec mon compte mail"
            Lb_email.Text = "Mon email :"
            pass.Text = "Mon mot de passe :"

            Lb_emetteur.Text = "Mail émetteur"
            Lb_mail_test.Text = "Mail pour test"
            Options3.Text = "Parametrages tests et expéditeur"

            LinkLabel1.Text = "Aide en ligne"
            BtnClose.Text = "Fermer"
            BtnSave.Text = "Enregistrer"
        End If

        'Mise à jour des labels en fonctions de la langue utilisée 
        Lb_email2.Text = Lb_email.Text
        ' Second-account labels are copied from the primary ones, so they follow whatever language
        ' was applied above. This step is skipped on the early "FR" return.
        pass2.Text = pass.Text
    End Sub


    ''' <summary>
    ''' Keeps the second-account group editable only while the box is checked. This also runs when
    ''' the load handler sets Checked.
    ''' </summary>
    Private Sub CheckAssoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAssoc.CheckedChanged

        If CheckAssoc.Checked = True Then
            Compte2.Enabled = True
        Else
            Compte2.Enabled = False

        End If
    End Sub


    ''' <summary>
    ''' Opens smtpOpts modally with account index 1, so this handler waits until that dialog closes.
    ''' </summary>
    Private Sub Params_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Params.Click
        Dim smtpOpt = New smtpOpts(1)
        smtpOpt.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as Params, but passes index 2 for the second account.
    ''' </summary>
    Private Sub Params2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Params2.Click
        Dim smtpOpt = New smtpOpts(2)
        smtpOpt.ShowDialog()
    End Sub

    ''' <summary>
    ''' If the help page cannot be opened, for example because no browser is available, a message
    ''' box tells the user where to find help instead.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.editeur.example/help_welrevel_crm.php")
        Catch ex As Exception
            MsgBox("rendez vous sur http://www.editeur.example pour l'aide de ce logiciel")
        End Try
    End Sub

    Private Sub t_smtpUser2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_smtpUser2.KeyUp
        autocomplete2()

    End Sub

    Private Sub t_smtpPassword2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_smtpPassword2.KeyUp
        autocomplete2()


    End Sub

    ''' <summary>
    ''' A mouse press clears the masking character, so the password becomes readable, and nothing in
    ''' this form masks it again.
    ''' </summary>
    Private Sub t_smtpPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles t_smtpPassword.MouseDown
        t_smtpPassword.PasswordChar = ""

    End Sub

    ''' <summary>
    ''' Does the same as the handler above, for the second account's password box.
    ''' </summary>
    Private Sub t_smtpPassword2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles t_smtpPassword2.MouseDown
        t_smtpPassword2.PasswordChar = ""

    End Sub
End Class
