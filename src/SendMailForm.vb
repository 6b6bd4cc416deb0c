''' <summary>
''' Lets the user select contacts from FormO.BaseClients with text, transaction, group and amount
''' filters, write a message with placeholders, preview it, and send it either as one test mail or
''' to every matched contact. chargebyfiltres fills MailsClient and records the first match's name
''' and town. afficheContacts turns that list into rows in PanelResult. The preview and every send
''' pass the text through AppConfig.MessageH, with names reformatted by RedimName. The message lives
''' in AppConfig.active_message: it is loaded on open and stored on close unless the form runs in
''' newsletter mode. Bulk sending runs on TimerLaunchMail, one contact per tick, colouring each row
''' by result and stopping after repeated failures.
''' </summary>
Public Class SendMailForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Owning form whose BaseClients list is the source of every contact filtered here; both
    ''' constructors set it before InitializeComponent.
    ''' </summary>
    Dim FormO As FormP
    ''' <summary>
    ''' Contacts matched by the last chargebyfiltres call; afficheContacts, the bulk send and
    ''' BtnCopyMails all read this list, so it must be rebuilt before they run.
    ''' </summary>
    Friend MailsClient As Cclients
    Friend StringMails As String = ""
    ''' <summary>
    ''' Name, first name and town of the first matched contact, used to fill the placeholders in the
    ''' preview and in the test mail; emptied again at each filtering.
    ''' </summary>
    Dim NomClient As String = ""
    Dim PrenomClient As String = ""
    Dim CityClient As String = ""
    ''' <summary>
    ''' When True, loadMess leaves TextMail untouched and closing does not write it back into
    ''' AppConfig.active_message.
    ''' </summary>
    Friend isNewLetter As Boolean = False
    ''' <summary>
    ''' Failures counted during one bulk run; BtnLancer_Click resets it, and each timer tick checks
    ''' it.
    ''' </summary>
    Friend nberror As Integer = 0

    Public Sub New(ByVal fo As FormP)

        Me.FormO = fo
        InitializeComponent()
    End Sub

    Public Sub New(ByVal fo As FormP, ByVal NewLetter As Boolean)

        Me.FormO = fo
        Me.isNewLetter = NewLetter
        InitializeComponent()
    End Sub

    Private Sub SendMailForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' In newsletter mode the text is not written back, so the stored message survives; the
        ' configuration is saved in both cases.
        If Not isNewLetter Then
            AppConfig.active_message = TextMail.Text
        End If
        Cursor = Cursors.WaitCursor
        AppConfig.save_data_config()
    End Sub

    Private Sub SendMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AppConfig.VersionNumber = 0 Then BtnEditionAvance.Visible = False
        ' Order matters: labels are translated first, chargebyfiltres must fill MailsClient before
        ' afficheContacts reads it, and loadMess must set the text before overview renders it.
        traductionChamps()
        chargebyfiltres()
        afficheContacts()

        If AppConfig.VersionNumber = 0 Then
            ReInit.Visible = False
            CheckNoMail.Visible = False
            BtnEditionAvance.Enabled = False
        End If

        ' Test and bulk sends set extendmails themselves; opening the form starts from False.
        WriteUserFolder.extendmails = False
        loadMess()
        overview()
        ' overview has just cleared the flag; setting it again makes the next Timer1 tick render
        ' the preview once more.
        contentchange = True
    End Sub

    Private Sub loadMess()
        ' Only normal mode fills the box. If the stored message is empty, a language default with
        ' a {name} placeholder is written and also stored, so later opens reuse it.
        If (Not isNewLetter) Then
            TextMail.Text = AppConfig.active_message
            If TextMail.Text = "" Then
                Select Case AppConfig.LangageApplication 'textes par defauts selon les langues
                    Case "it-IT"
                        TextMail.Text = "Ciao M {name}" & AppConfig.sl & AppConfig.sl & "Godetevi le nostre ultime offerte sul nostro sito web: " & AppConfig.sl 'italien
                        TextMail.Text = TextMail.Text & "www.maboutique.example" & AppConfig.sl & AppConfig.sl
                        TextMail.Text = TextMail.Text & "buongiorno" & AppConfig.sl & AppConfig.sl
                        TextMail.Text = TextMail.Text & "L'intero team al vostro servizio"
                    Case "de-DE"
                        TextMail.Text = "Hallo M {name}" & AppConfig.sl & AppConfig.sl & "Genießen Sie unsere aktuellen Angebote auf unserer Website :" & AppConfig.sl 'allemand
                        TextMail.Text = TextMail.Text & "www.maboutique.example" & AppConfig.sl & AppConfig.sl
                        TextMail.Text = TextMail.Text & "guten Tag" & AppConfig.sl & AppConfig.sl
                        TextMail.Text = TextMail.Text & "Das gesamte Team zu Ihren Diensten"
                    ' Every language other than it-IT and de-DE, en-US included, gets the French
                    ' default.
                    Case Else
                        TextMail.Text = "Bonjour M {name}" & AppConfig.sl & AppConfig.sl & "Venez profiter de nos dernières offres sur notre site internet :" & AppConfig.sl 'Francais et tout le reste
                        TextMail.Text = TextMail.Text & "www.maboutique.example" & AppConfig.sl & AppConfig.sl
                        TextMail.Text = TextMail.Text & "Bonne journée" & AppConfig.sl & AppConfig.sl
                        TextMail.Text = TextMail.Text & "Toute l'équipe à votre service"
                End Select
                AppConfig.active_message = TextMail.Text
            End If
        End If
    End Sub


    Private Sub traductionChamps()
        ' The test is case-sensitive on "FR", so fr-FR exits with the labels as designed. A value
        ' such as fr-CA falls through and gets only the English warning and button text.
        If AppConfig.LangageApplication.IndexOf("FR") <> -1 Then Exit Sub  ' si le language est Francais en mode par default (donc pas de modif a apporter)

        LabelMessOptions.Text = "Warning: Your email is not set in options!"
        BtnNewMessage.Text = "New message"
        CheckNoMail.Text = ""

        If AppConfig.LangageApplication = "it-IT" Then 'italien
            Trad_itIT()
        End If

        If AppConfig.LangageApplication = "de-DE" Then 'allemand
            Trad_deDE()
        End If

        If AppConfig.LangageApplication = "en-US" Then 'anglais
            Trad_enUS()
        End If
    End Sub


    Private Sub Trad_itIT()
        'italien
        Me.Text = "Inviare e-mail"
        Lb_objet.Text = "Oggetto:"
        Lb_votremessage.Text = "Il vostro messaggio:"
        Lb_overview.Text = "Panoramica:"
        BtnTest.Text = "Prova questo messaggio"
        BtnEditionAvance.Text = "Advanced Edition messaggio"
        Lb_touslescontacts.Text = "Per contatti:"
        Lb_coordonnees.Text = "che hanno nelle informazioni di contatto:"
        Lb_transaction.Text = "con una transazione:"
        Lb_con_group.Text = "che sono sul gruppo:"
        Lb_transact.Text = "che una somma di transazioni sopra:"
        BtnClose.Text = "Chiudere questa finestra"
        BtnLancer.Text = "Inviare e-mails"

        EnvoyerNewsLetter.Text = "Nuovo NewsLetter"
    End Sub

    Private Sub Trad_deDE()
        'allemand
        Me.Text = "Senden Sie E-Mails"
        Lb_objet.Text = "Betreff:"
        Lb_votremessage.Text = "Ihre Nachricht:"
        Lb_overview.Text = "Übersicht:"
        BtnTest.Text = "Testen Sie die Nachricht"
        BtnEditionAvance.Text = "Advanced Edition"
        Lb_touslescontacts.Text = "Für Kontakte:"
        Lb_coordonnees.Text = "der gemachten Erfahrungen in ihre Kontakt-Informationen :"
        Lb_transaction.Text = "mit einer Transaktion :"
        Lb_con_group.Text = "wer sind auf die Gruppe :"
        Lb_transact.Text = "dass eine Summe von Transaktionen über:"
        BtnClose.Text = "Schließen"
        BtnLancer.Text = "E-Mail senden"

        EnvoyerNewsLetter.Text = "Erstellen und Versenden eines Magazins"
    End Sub

    Private Sub Trad_enUS()
        'anglais
        Me.Text = "Send emails"
        Lb_objet.Text = "Object:"
        Lb_votremessage.Text = "Your message:"
        Lb_overview.Text = "Overview:"
        BtnTest.Text = "Test message"
        BtnEditionAvance.Text = "Advanced Edition"
        Lb_touslescontacts.Text = "For all contacts  :"
        Lb_coordonnees.Text = "containing coordinates :"
        Lb_transaction.Text = "with a transaction on :"
        Lb_con_group.Text = "on the Group :"
        Lb_transact.Text = "that a sum of transactions of more than :"
        BtnClose.Text = "Close"
        BtnLancer.Text = "Send e-mails"

        EnvoyerNewsLetter.Text = "Create a newsletter"
    End Sub


    Private Sub Trad_Base()
        'Francais et tout le reste
        Me.Text = "Envoyer des emails"
        Lb_objet.Text = "Objet:"
        Lb_votremessage.Text = "Votre message:"
        Lb_overview.Text = "Apercu:"
        BtnTest.Text = "Tester le message"
        BtnEditionAvance.Text = "Edition avancé"
        Lb_touslescontacts.Text = "Pour tout les contacts  :"
        Lb_coordonnees.Text = "qui contiennent dans leurs coordonnées :"
        Lb_transaction.Text = "avec une une transaction sur :"
        Lb_con_group.Text = "qui sont sur le groupe :"
        Lb_transact.Text = "qui une somme de transactions supérieures à :"
        BtnClose.Text = "Fermer"
        BtnLancer.Text = "Envoyer les e-mails"
        EnvoyerNewsLetter.Text = "Créer un newsletter"
    End Sub

    ''' <summary>
    ''' Filters are alternatives: a contact is kept when any filled filter matches it, or when no
    ''' filter is filled at all. Deleted contacts and those at or below the index limit are skipped.
    ''' </summary>
    Friend Sub chargebyfiltres()
        MailsClient = New Cclients
        Dim ch As Cclient
        Dim i As Integer
        NomClient = ""
        PrenomClient = ""
        CityClient = ""
        StringMails = ""

        Dim searchtext As String = TextSearch.Text.ToLower
        Dim transac As String = TextTransaction.Text.ToLower
        Dim idlimit As Integer = -1
        ' An empty box keeps idlimit at -1, which disables the limit; otherwise the value from
        ' ModuleOuvrir.trouveval is compared with the list index, not with the contact ID.
        If TextIDlimit.Text <> "" Then idlimit = ModuleOuvrir.trouveval(TextIDlimit.Text)
        Dim Ssgroupe As String = Me.TextGroupe.Text.ToLower
        Dim somtransac As Single = ModuleOuvrir.trouveval(Me.TextSumTransac.Text)

        For i = 0 To FormO.BaseClients.Count - 1
            ch = FormO.BaseClients.Item(i)
            Dim cont As Boolean = False

            ' Example: with idlimit 10, indexes 0 to 10 are skipped and examination starts at
            ' index 11.
            If idlimit = -1 Or i > idlimit Then
                If ch.issupp = 0 Then
                    If searchtext <> "" Then
                        If Not (ch.nom.ToLower.IndexOf(searchtext) = -1) Or Not (ch.prenom.ToLower.IndexOf(searchtext) = -1) Or Not (ch.mail.ToLower.IndexOf(searchtext) = -1) Then cont = True
                    End If
                    If transac <> "" Then
                        If Not (ch.alltransac.ToLower.IndexOf(transac) = -1) Then cont = True
                    End If
                    If Ssgroupe <> "" Then
                        ' Tags are padded with spaces and their ";" separators turned into spaces,
                        ' so the group matches as a whole word at either end: tags "vip;paris"
                        ' become " vip paris ", and group "paris" is searched as " paris ".
                        If ch.tags Is Nothing Then ch.tags = ""
                        Dim tagcontact As String = " " & ch.tags.ToLower & " "
                        tagcontact = tagcontact.Replace(";", " ")

                        If tagcontact = Ssgroupe Then
                            cont = True
                        Else
                            ' Whole-word lookup with the trimmed group text, so "par" does not
                            ' match the tag "paris".
                            If Not (tagcontact.IndexOf(" " & Me.TextGroupe.Text.ToLower.Trim & " ") = -1) Then cont = True
                        End If
                    End If
                    ' A value of 0 turns this filter off; only totals strictly above the amount
                    ' match, so 100 excludes a total of exactly 100.
                    If somtransac > 0 Then
                        If ch.total_transac > somtransac Then cont = True
                    End If

                    ' With every filter empty, each non-deleted contact in range is kept.
                    If searchtext = "" And transac = "" And Me.TextGroupe.Text = "" And somtransac = 0 Then cont = True

                    ' Applied last so it overrides any match: contacts already marked as mailed
                    ' are dropped.
                    If Me.CheckNoMail.Checked Then
                        If ch.havemail Then cont = False
                    End If
                    If cont Then
                        ' Only the first matched contact feeds the preview and test placeholders.
                        If NomClient = "" Then NomClient = ch.nom
                        If PrenomClient = "" Then PrenomClient = ch.prenom
                        If CityClient = "" Then CityClient = ch.commune
                        MailsClient.Add(ch)
                    End If

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds PanelResult from MailsClient, drawing at most 100 rows while the label counts every
    ''' matched contact. Rows stack from top 3 with a 3-pixel gap, so 20-pixel rows start at 3, 26
    ''' and 49.
    ''' </summary>
    Friend Sub afficheContacts()
        PanelResult.Controls.Clear()
        Dim i As Integer
        Dim nbMail As Integer = 0
        Dim topligne As Integer = 3
        Dim contact As Cclient
        For i = 0 To MailsClient.Count - 1

            contact = MailsClient.Item(i)
            ' Contacts after the hundredth get no row, so eclaireControl has nothing to colour for
            ' them during a send.
            If nbMail < 100 Then
                Dim ctr As New lignemail(Me)
                ctr.Top = topligne
                ctr.ID_Nt = contact.ID
                ctr.Left = 5
                Dim nc As String = contact.nom & " " & contact.prenom
                ' A contact with neither name nor first name is shown by its address.
                If nc.Trim = "" Then nc = contact.mail
                ctr.LabelNote.Text = nc
                ctr.BringToFront()
                PanelResult.Controls.Add(ctr)
                topligne = topligne + ctr.Height + 3
            End If
            nbMail = nbMail + 1
        Next
        LabelNBMAIL.Text = nbMail & " emails"
    End Sub

    ''' <summary>
    ''' Set by edits in TextMail and cleared by overview, so the timer re-renders the preview only
    ''' after a change.
    ''' </summary>
    Dim contentchange As Boolean = True


    Private Sub TextMail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextMail.TextChanged
        contentchange = True
    End Sub
    Private Sub TextMail_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextMail.KeyUp
        contentchange = True
    End Sub
    Private Sub TextMail_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextMail.MouseUp
        ' Clicks store the current text at once, so the stored message follows the box even before
        ' the form closes.
        AppConfig.active_message = TextMail.Text
    End Sub
    Private Sub TextSubject_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextSubject.MouseDown
        ' Clears the pink highlight set when a send is refused for lack of a subject.
        TextSubject.BackColor = Color.White
    End Sub

    Private Sub overview()
        If contentchange Then
            Dim Tmsg As String = AppConfig.MessageH(TextMail.Text, RedimName(NomClient), RedimName(PrenomClient), RedimName(CityClient))
            Tmsg = Tmsg.Replace(AppConfig.dossH, "file:///" & WriteUserFolder.UserFolder & "\ExportHtmlImg\")

            Me.WebBrowser1.DocumentText = Tmsg
            contentchange = False
        End If
    End Sub

    ''' <summary>
    ''' Trims, then capitalises the first letter and lowercases the rest: " dUPONT " gives "Dupont"
    ''' and "a" gives "A". For an empty string the length passed to Mid is -1, which Mid rejects, so
    ''' the catch returns the empty string.
    ''' </summary>
    Private Function RedimName(ByVal n As String) As String
        If n Is Nothing Then n = ""
        n = n.Trim
        Dim NouvStr As String
        Try
            NouvStr = Mid(n, 1, 1).ToUpper
            NouvStr = NouvStr & Mid(n, 2, n.Length - 1).ToLower
        Catch ex As Exception
            Return n
        End Try
        Return NouvStr
    End Function

    ''' <summary>
    ''' Polled preview refresh; overview does nothing unless contentchange is set.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        overview()
    End Sub

    Private Sub BtnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOptions.Click
        ' The options window is modeless, so the warning is hidden at once, before any setting
        ' changes; a later failed send shows it again.
        Dim f As New ParametreMail
        f.Show()
        LabelMessOptions.Visible = False

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub


    Private Sub BtnTest_Click(sender As System.Object, e As System.EventArgs) Handles BtnTest.Click
        ' The subject is checked before the test address, so an empty subject never opens
        ' Mail_Test.
        If TextSubject.Text = "" Then
            MsgBox("Pas de sujet pour votre message!")
            TextSubject.BackColor = Color.Pink
            Exit Sub
        End If
        ' Without a stored test address, Mail_Test is shown with this form; otherwise the test
        ' mail goes out at once.
        If AppConfig.p_mail_test = "" Then
            Dim m As New Mail_Test(Me)
            m.Show()
        Else
            Call sendmailtest()
        End If
    End Sub

    ''' <summary>
    ''' Sends one mail to AppConfig.p_mail_test with placeholders filled from the first matched
    ''' contact, disabling both send buttons meanwhile. It is Friend, so it can be invoked from
    ''' outside this form.
    ''' </summary>
    Friend Sub sendmailtest()
        Me.BtnTest.Enabled = False
        Me.BtnLancer.Enabled = False

        Cursor = Cursors.WaitCursor
        ' extendmails is turned on for VersionNumber 0 and put back to False only after a
        ' successful send.
        If AppConfig.VersionNumber = 0 Then
            WriteUserFolder.extendmails = True
        Else
            WriteUserFolder.extendmails = False
        End If

        Dim C_mail As New SendEmail
        If C_mail.SendEmailMessage(AppConfig.p_mail_test, TextSubject.Text, AppConfig.MessageH(TextMail.Text, RedimName(NomClient), RedimName(PrenomClient), RedimName(CityClient))) Then
            MsgBox("Envoi mail de test réussi! Pour vérifier le resultat consulter le compte mail de destination !")
            WriteUserFolder.extendmails = False

        Else
            MsgBox("erreur")
        End If
        Cursor = Cursors.Arrow

        Me.BtnTest.Enabled = True
        Me.BtnLancer.Enabled = True
    End Sub


    Private Sub BtnLancer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLancer.Click
        ' Confirmation comes before the subject check, so an empty subject is reported only after
        ' the user has agreed to send.
        Dim rt As MsgBoxResult = MsgBox("Voulez vous vraiment envoyer ce message à tous les utilisateurs ?", MsgBoxStyle.YesNoCancel)
        If rt = MsgBoxResult.Cancel Or rt = MsgBoxResult.No Then Exit Sub

        If TextSubject.Text = "" Then
            MsgBox("Pas de sujet pour votre message!")
            TextSubject.BackColor = Color.Pink
            Exit Sub
        End If

        ' Launch and nberror restart for each run; the buttons stay disabled until the timer
        ' finishes or stops on errors.
        Launch = 0
        nberror = 0


        Me.BtnLancer.Enabled = False
        Me.BtnTest.Enabled = False
        Cursor = Cursors.WaitCursor

        ' extendmails is set from VersionNumber only for lists of fewer than 31 contacts; larger
        ' lists keep the value it already had.
        If MailsClient.Count < 31 Then
            If AppConfig.VersionNumber = 0 Then
                WriteUserFolder.extendmails = True
            Else
                WriteUserFolder.extendmails = False
            End If
        End If

        ' The sending itself happens one contact per tick in TimerLaunchMail_Tick.
        TimerLaunchMail.Enabled = True
    End Sub

    Dim Launch As Integer
    Private Sub TimerLaunchMail_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLaunchMail.Tick

        ' Each tick handles the contact at index Launch; once Launch reaches the list count, the
        ' buttons are enabled again and the timer stops.
        If Launch < MailsClient.Count Then

            Dim contact As Cclient = MailsClient.Item(Launch)
            ' Addresses that are empty or have no "@" are marked yellow and not sent.
            If contact.mail = "" Or contact.mail.IndexOf("@") = -1 Then
                eclaireControl(contact.ID, Color.Yellow)
            Else
                Try
                    Dim C_mail As New SendEmail

                    If C_mail.SendEmailMessage(contact.mail, TextSubject.Text, AppConfig.MessageH(TextMail.Text, RedimName(contact.nom), RedimName(contact.prenom), RedimName(contact.commune))) Then

                        eclaireControl(contact.ID, Color.SpringGreen)
                        ' Marking the contact lets the no-mail checkbox leave it out of a later
                        ' list.
                        contact.havemail = True

                    Else
                        eclaireControl(contact.ID, Color.Red)
                        ' A failure sets WriteUserFolder.errormail, which the error count below
                        ' reads and clears in the same tick.
                        WriteUserFolder.errormail = True
                        LabelMessOptions.Visible = True
                    End If

                Catch ex As Exception
                    eclaireControl(contact.ID, Color.Red)
                    WriteUserFolder.errormail = True
                    LabelMessOptions.Visible = True
                End Try

            End If
            ' The warning also shows whenever the SMTP user or password is empty, whatever the
            ' send result.
            If AppConfig.p_smtpPassword = "" Or AppConfig.p_smtpuser = "" Then LabelMessOptions.Visible = True


        Else
            Me.BtnLancer.Enabled = True
            Me.BtnTest.Enabled = True
            TimerLaunchMail.Enabled = False
            Cursor = Cursors.Arrow
        End If
        ' Each failed send adds one to nberror and is then cleared, so the run stops at the sixth
        ' failure.
        If WriteUserFolder.errormail Then
            nberror = nberror + 1
            WriteUserFolder.errormail = False
            If nberror > 5 Then
                Me.BtnLancer.Enabled = True
                Me.BtnTest.Enabled = True
                TimerLaunchMail.Enabled = False
                Cursor = Cursors.Arrow
                MsgBox("Erreur envoi mail! Regardez les options ou re-essayer plus tard")
                Exit Sub
            End If
        End If
        ' Sending slows down over the run: each tick adds 125 ms until the interval reaches 5000
        ' ms or more; from 1000 ms that takes 32 ticks.
        If TimerLaunchMail.Interval < 5000 Then
            TimerLaunchMail.Interval = TimerLaunchMail.Interval + 125
        End If
        ' Advanced after each handled contact, so a failed address is not retried in the same run.
        Launch += 1

    End Sub


    ''' <summary>
    ''' Colours the row whose ID_Nt equals the contact ID. Because of On Error Resume Next, any
    ''' error in the loop, such as a control that is not a lignemail, is skipped instead of raised.
    ''' </summary>
    Private Sub eclaireControl(ByVal id As String, ByVal co As Color)
        On Error Resume Next
        Dim c As lignemail
        For Each c In PanelResult.Controls
            If c.ID_Nt = id Then
                c.BackColor = co
            End If
        Next
    End Sub

    Private Sub BtnEditionAvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditionAvance.Click
        Dim f As New EditionAvanceMail(Me)
        f.Show()
    End Sub

    Private Sub ReInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReInit.Click
        ' Clears the mailed mark on every contact of FormO.BaseClients, not only the filtered
        ' ones, then rebuilds the list so the no-mail filter sees the change.
        Dim rt As MsgBoxResult = MsgBox("Passer tout les contacts à ""Email non reçu"" ?", MsgBoxStyle.YesNoCancel)
        If rt = MsgBoxResult.Cancel Or rt = MsgBoxResult.No Then Exit Sub
        Dim ch As Cclient
        Dim i As Integer

        For i = 0 To FormO.BaseClients.Count - 1
            ch = FormO.BaseClients.Item(i)
            ch.havemail = False
        Next
        chargebyfiltres()
        afficheContacts()
    End Sub

    Private Sub CheckNoMail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckNoMail.CheckedChanged
        ' Toggling this box refilters and redraws at once; the other filters wait for
        ' BtnDefineList.
        chargebyfiltres()
        afficheContacts()
    End Sub

    Private Sub EnvoyerNewsLetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnvoyerNewsLetter.Click
        Cursor = Cursors.WaitCursor
        ' The newsletter form gets the same FormP; closing this form runs FormClosed, which saves
        ' the message and the configuration.
        Dim f As New Form_NL(Me.FormO)
        f.Show()
        Me.Close()
        Cursor = Cursors.Default
    End Sub

    Private Sub BtnNewMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewMessage.Click

        ' isNewLetter is forced off and the stored message emptied, so loadMess writes the
        ' language default, which also replaces AppConfig.active_message.
        isNewLetter = False
        AppConfig.active_message = ""
        TextMail.Text = ""
        Call loadMess()
        contentchange = True
        overview()
    End Sub

    Private Sub BtnDefineList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDefineList.Click
        chargebyfiltres()
        afficheContacts()


    End Sub

    ''' <summary>
    ''' Copies the addresses of every matched contact, including those beyond the hundred shown
    ''' rows; with no matched contact the clipboard is left untouched.
    ''' </summary>
    Private Sub BtnCopyMails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyMails.Click
        Dim i As Integer
        StringMails = ""
        For i = 0 To MailsClient.Count - 1
            ' Each address ends with ";".
            StringMails &= MailsClient.Item(i).mail & ";"
        Next
        If StringMails <> "" Then Clipboard.SetText(StringMails)
    End Sub

End Class
