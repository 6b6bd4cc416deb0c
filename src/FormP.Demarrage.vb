' Runs the startup and shutdown of the main customer form: choosing the interface language,
' reading the licence file, loading the customer base and switching the screen between list,
' new-customer and edit modes. The constructor fixes the language before InitializeComponent.
' FormP_Load then reads the licence, the configuration and the customer base, translates the
' labels and picks a mode from the customer count. EditClient holds the customer on screen:
' saveToElement copies the form fields into it and BtnAddValid adds it to BaseClients. FormClosing
' writes BaseClients back to basecontact.xml; with a remote base it hides the form and hands over
' to a Synchro window.
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports System.IO
Imports iTextSharp.text.pdf
Imports System.Threading

Imports System.Xml


Partial Public Class FormP
    Inherits System.Windows.Forms.Form

    Sub New()

        ' The user folder must be set up first, because loca.txt is read from it and written back
        ' below.
        WriteUserFolder.InitialisePathUser()
        AppConfig.LangageApplication = WriteUserFolder.LireTexte(WriteUserFolder.UserFolder & "\loca.txt")
        ' No saved choice, so the language comes from the UI culture. The substring tests run in
        ' the order fr, de, it, en, es, so a name holding several of them ends on the last match;
        ' a name holding none is kept as it is. For example "de-CH" becomes "de-DE".
        If AppConfig.LangageApplication = "" Then
            AppConfig.LangageApplication = Threading.Thread.CurrentThread.CurrentUICulture.ToString()

            If AppConfig.LangageApplication.ToLower.IndexOf("fr") <> -1 Then
                AppConfig.LangageApplication = "fr-FR"
            End If
            If AppConfig.LangageApplication.ToLower.IndexOf("de") <> -1 Then
                AppConfig.LangageApplication = "de-DE"
            End If

            If AppConfig.LangageApplication.ToLower.IndexOf("it") <> -1 Then
                AppConfig.LangageApplication = "it-IT"
            End If


            If AppConfig.LangageApplication.ToLower.IndexOf("en") <> -1 Then
                AppConfig.LangageApplication = "en-US"
            End If

            If AppConfig.LangageApplication.ToLower.IndexOf("es") <> -1 Then
                AppConfig.LangageApplication = "es-ES"
            End If
        End If

        ' The value is written back every time, so the detected language sticks for later runs
        ' even when loca.txt was empty.
        WriteUserFolder.SauverTexte(WriteUserFolder.UserFolder & "\loca.txt", AppConfig.LangageApplication)
        ' L'appel de procédure est requis par le concepteur Windows Form.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel d'InitializeComponent().

    End Sub

    'traduction du placeHolder par champs
    Private Sub traductionChamps()
        ' The French title is set first; French runs stop at the next test, so they keep the
        ' designer texts plus this title.
        Me.MarketTitle.Text = "Le conseil marketing" & AppConfig.sl & "du jour!"

        ' IndexOf is case-sensitive here, so this matches the upper-case region of "fr-FR" and not
        ' the "fr" prefix.
        If AppConfig.LangageApplication.IndexOf("FR") <> -1 Then
            Exit Sub
        End If

        ' English texts serve as the base for every non-French language. Only it-IT, de-DE and
        ' en-US get a further set below, so any other value keeps these.
        Me.Text = "WelreVel - CRM "
        Lb_Nom.Text = "Name"
        Lb_prenom.Text = "Surname"

        Lb_phone.Text = "Phone Number"
        Lb_portable.Text = "Phone Number"
        Lb_batiment.Text = "Bulding"

        Lb_postalcode.Text = "City Code"
        Lb_ville.Text = "City"
        LabelCR.Text = "InTouch"
        LabelG.Text = "Groups"
        Labelcommentaire.Text = "Comment"
        Lb_nouveauClient.Text = "New Customer"
        GroupBoxL.Text = "Customer"
        GroupInfos.Text = "Infos"
        BtnAddValid.Text = "Add this customer"
        LinkLabelSuppClient.Text = "Delete customer"
        Lb_rechercher.Text = "Search"
        ExportToExcelToolStripMenuItem.Text = "Export to CSV - Excel"
        Lb_suivi_par.Text = "File followed by:"
        Lb_DateNaissance.Text = "Date of birth"


        If AppConfig.LangageApplication = "it-IT" Then
            Trad_itIT()
        End If

        If AppConfig.LangageApplication = "de-DE" Then
            Trad_deDE()
        End If


        If AppConfig.LangageApplication = "en-US" Then
            Trad_enUS()
        End If


    End Sub
    ''' <summary>
    ''' Italian labels, menu items and window title, applied over the English base.
    ''' </summary>
    Private Sub Trad_itIT()
        Lb_Nom.Text = "Cognome"
        Lb_prenom.Text = "Nome"
        Lb_phone.Text = "Telefono"
        Lb_portable.Text = "Telefono 2"
        Lb_batiment.Text = "Edificio"
        Lb_adresse.Text = "Indirizzo"
        Lb_postalcode.Text = "Postale codice"
        Lb_ville.Text = "Città"
        LabelCR.Text = "Recenti contatti"
        LabelG.Text = "Gruppo"
        Labelcommentaire.Text = "Commento"
        Lb_nouveauClient.Text = "Nuovo cliente"
        Lb_rechercher.Text = "Cerca :"
        GroupBoxL.Text = "Cliente"
        GroupInfos.Text = "Infos"
        BtnAddValid.Text = "Aggiungere"
        LinkLabelSuppClient.Text = "Cancellare"
        Me.RechercheAvance.Text = "Ricerca Avanzata"
        RecupererLesUtilisateursWeb.Text = "recuperare l'utente del mio sito"
        EnvoyerDesEmails.Text = "Spedire email"

        OptionsGenerales.Text = "Opzione"
        DebloquerMonWelreVel.Text = "Débloqier software welrevel"
        AideWelreVelTool.Text = "Software Aiuto"
        LabelPoints.Text = "Pts fedeltà"
        Me.Text = "WelreVel - Gestione e fidelizzazione clienti"
        Me.MarketTitle.Text = "Consulenza di marketing !"
        Lb_suivi_par.Text = "File / Ref :"
        Lb_DateNaissance.Text = "Data di nascita"
        CarteDeFidélitéToolStripMenuItem.Text = "Impression carte de fidélité"
    End Sub

    ''' <summary>
    ''' American English labels, applied over the base texts set in traductionChamps.
    ''' </summary>
    Private Sub Trad_enUS()
        Lb_Nom.Text = "Name"
        Lb_prenom.Text = "First name"
        Lb_phone.Text = "Phone"
        Lb_portable.Text = "Mobile"
        Lb_batiment.Text = "Bulding"
        Lb_adresse.Text = "adresse"
        Lb_postalcode.Text = "City Code"
        Lb_ville.Text = "City"
        LabelCR.Text = "InTouch"
        LabelG.Text = "Group"
        Labelcommentaire.Text = "Comment"
        Lb_nouveauClient.Text = "New customer"

        Lb_rechercher.Text = "Search :"
        GroupBoxL.Text = "Customer"
        GroupInfos.Text = "Infos"
        BtnAddValid.Text = "Add"
        LinkLabelSuppClient.Text = "Delete"

        RecupererLesUtilisateursWeb.Text = "Retrieve contacts of my website"
        EnvoyerDesEmails.Text = "Send personalized emails"

        OptionsGenerales.Text = "Options"
        DebloquerMonWelreVel.Text = "Unlock software"
        AideWelreVelTool.Text = "Software Help"
        LabelPoints.Text = "Pts loyalties"

        Me.Text = "WelreVel - Management and customer loyalty"
        Me.MarketTitle.Text = "Council marketing" & AppConfig.sl & " of the day!"

    End Sub
    ''' <summary>
    ''' German labels and window title, applied over the English base.
    ''' </summary>
    Private Sub Trad_deDE()

        Lb_Nom.Text = "Name"

        Lb_prenom.Text = "Vorname"

        Lb_phone.Text = "Telefon"
        Lb_portable.Text = "Telefon 2"

        Lb_batiment.Text = "Gebäude"
        Lb_adresse.Text = "Adresse"
        Lb_postalcode.Text = "Postleitzahl"

        Lb_ville.Text = "City"
        LabelCR.Text = "Letzte Kontakte"

        LabelG.Text = "Gruppe"

        Labelcommentaire.Text = "Kommentar"

        Lb_nouveauClient.Text = "Neuer Kunde"

        Lb_rechercher.Text = "Suchen:"
        GroupBoxL.Text = "Kunde"
        GroupInfos.Text = "Info"

        BtnAddValid.Text = "Hinzufügen"
        LinkLabelSuppClient.Text = "Entfernen"
        RecupererLesUtilisateursWeb.Text = "Abrufen von Kontakten auf meiner Website"
        EnvoyerDesEmails.Text = "Personalisierte e-Mails"


        OptionsGenerales.Text = "Optionen"

        DebloquerMonWelreVel.Text = "Unlock-Software WelreVel"
        AideWelreVelTool.Text = "Software Guide"

        LabelPoints.Text = "treuepunkte"
        Lb_DateNaissance.Text = "Geburtsdatum"
        Me.Text = "WelreVel - Verwaltung und Kundenbindung"
        Me.MarketTitle.Text = "Des Rates-Marketing" & AppConfig.sl & "des Tages!"

    End Sub
    Private Sub Trad_esES()
        Lb_Nom.Text = "Name"
        Lb_prenom.Text = "Surnme"
        Lb_phone.Text = "phone"
        Lb_portable.Text = "phone 2"
        Lb_batiment.Text = "Bulding"
        Lb_adresse.Text = "adresse"
        Lb_postalcode.Text = "code postal"
        Lb_ville.Text = "ville"
        LabelCR.Text = "Contact récent"
        LabelG.Text = "Group"
        Labelcommentaire.Text = "Comment"
        Lb_nouveauClient.Text = "New customer"

        Lb_rechercher.Text = "Search :"
        GroupBoxL.Text = "Customer"
        GroupInfos.Text = "Infos"
        BtnAddValid.Text = "Add"
        LinkLabelSuppClient.Text = "Delete"

        RecupererLesUtilisateursWeb.Text = "Récupére les contacts de mon site internet"
        EnvoyerDesEmails.Text = "Envoyer des emails personalisés"


        OptionsGenerales.Text = "Options"
        DebloquerMonWelreVel.Text = "Débloquer le logiciel"
        AideWelreVelTool.Text = "Software Help"
        LabelPoints.Text = "Pts fidélités"

        Lb_DateNaissance.Text = "Fecha de nacimiento"

        Me.Text = "WelreVel - Gestion et fidélisation des clients"
        Me.MarketTitle.Text = "Le conseil marketing" & AppConfig.sl & " du jour!"
    End Sub
    Private Sub Trad_Base()
        Lb_Nom.Text = "Name"
        Lb_prenom.Text = "Surnme"
        Lb_phone.Text = "phone"
        Lb_portable.Text = "phone 2"
        Lb_batiment.Text = "Bulding"
        Lb_adresse.Text = "adresse"
        Lb_postalcode.Text = "code postal"
        Lb_ville.Text = "ville"
        LabelCR.Text = "Contact récent"
        LabelG.Text = "Group"
        Labelcommentaire.Text = "Comment"
        Lb_nouveauClient.Text = "New customer"

        Lb_rechercher.Text = "Search :"
        GroupBoxL.Text = "Customer"
        GroupInfos.Text = "Infos"
        BtnAddValid.Text = "Add"
        LinkLabelSuppClient.Text = "Delete"
        RecupererLesUtilisateursWeb.Text = "Récupére les contacts de mon site internet"
        EnvoyerDesEmails.Text = "Envoyer des emails personalisés"


        OptionsGenerales.Text = "Options"
        DebloquerMonWelreVel.Text = "Débloquer le logiciel"
        AideWelreVelTool.Text = "Software Help"
        LabelPoints.Text = "Pts fidélités"
        Lb_DateNaissance.Text = "Date de naissance"
        Me.Text = "WelreVel - Gestion et fidélisation des clients"
        Me.MarketTitle.Text = "Le conseil marketing" & AppConfig.sl & " du jour!"
    End Sub
    ''' <summary>
    ''' Saves the configuration and the dashboard notes, then locks the form with a wait cursor
    ''' while the customer base is written.
    ''' </summary>
    Private Sub FormP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        AppConfig.save_data_config()
        Try
            ' A failure while saving the notes is swallowed so that closing always continues.
            If Globaltableaudebord IsNot Nothing Then WriteUserFolder.SauverTexte(WriteUserFolder.UserFolder & "\comment.txt", Globaltableaudebord.T_Mes_Notes.Text)
        Catch ex As Exception

        End Try

        ' Disabling the panels and refreshing stops edits during the save that follows.
        PanelTop.Enabled = False
        GroupInfos.Enabled = False
        GroupBoxL.Enabled = False
        PanelFooter.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()


        ' With a remote base, the close is cancelled and the form is only hidden. The Synchro
        ' window takes over, and the pending edits are pushed into EditClient first so they are
        ' included in the save.
        If AppConfig.base_distante Then
            If RechercheAvan IsNot Nothing Then RechercheAvan.Close()

            saveToElement()
            SauvegardeAll()
            Dim fsync As New Synchro
            fsync.Show()
            e.Cancel = True

            Me.Visible = False
        Else
            ' Local mode: save the base, then close FoSplash.
            SauvegardeAll()
            FoSplash.Close()
        End If

    End Sub

    ''' <summary>
    ''' The order of steps matters. The licence sets VersionNumber, which connexion and
    ''' limiteAtteinte use. The configuration must be loaded before connexion reads base_distante
    ''' and connexion_base. translate.traduction_MESS supplies the MESS_ texts before
    ''' modenouveauclient or modelstclient show them.
    ''' </summary>
    Private Sub FormP_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        translate.FoP = Me
        Dim verifLicence As Short = verif_licence()

        Me.Width = 815
        Me.Height = 525
        ' The form is centred in the screen working area. On a 1920x1040 area, Left = (1920-815)/2
        ' = 552.5 and Top = 257.5; VB rounds these to the even integer when it converts them,
        ' giving 552 and 258.
        Me.Left = (My.Computer.Screen.WorkingArea.Width - Me.Width) / 2
        Me.Top = (My.Computer.Screen.WorkingArea.Height - Me.Height) / 2


        P_Help.BringToFront()
        AppConfig.charge_data_config()
        connexion()
        notesSupp = New Cnotes

        myconseils = OuvrirCONSEIL(Application.StartupPath & "\conseils.xml")
        translate.traduction_MESS()

        traductionChamps()



        AppConfig.NumberContact = BaseClients.Count
        ' An empty base opens straight into new-customer entry with the start panel; otherwise the
        ' list view is shown.
        If BaseClients.Count = 0 Then
            modenouveauclient()
            PanelStart.Visible = True
            Marketing_Infos.Visible = False
        Else
            modelstclient()
            PanelStart.Visible = False

        End If

        transac = New transactions

        GroupInfos.Controls.Add(transac)
        resizeall()

        recherchesuggest()
        rechercheRecents()
        rechercheBests()

        Try
            ' The tip index moves on by one on each day the program is opened. Days are compared
            ' as short-date strings in the current culture, so several launches on the same day
            ' show the same tip.
            If AppConfig.var_date_conseil = "" Then
                AppConfig.var_date_conseil = Date.Now.ToShortDateString
            Else
                Dim date_aujourdhui As String = Date.Now.ToShortDateString

                If date_aujourdhui <> AppConfig.var_date_conseil Then
                    AppConfig.var_date_conseil = date_aujourdhui
                    AppConfig.var_conseil += 1
                End If
            End If
        Catch ex As Exception
            logError("If var_date_conseil = "" Then page Load " & ex.Message)
        End Try

        myconseils.afficheConseil(Me, AppConfig.var_conseil)
        PanelSimilaire.Visible = False
        rechercheallTransaction()
        rechercheallDossier()

        ' A title suffix shows the licence level that verif_licence set; a value that matches no
        ' case adds nothing.
        Select Case AppConfig.VersionNumber
            Case 0
                Me.Text = Me.Text & " - VERSION LIGHT"
            Case 5
                Me.Text = Me.Text & " - VERSION LITTLE"
            Case 1
                Me.Text = Me.Text & " - VERSION START"
            Case 2
                Me.Text = Me.Text & " - VERSION PRO"
        End Select

        ' 820 is past the 815-pixel form width, so the help panel starts outside the visible area.
        P_Help.Left = 820

        CalculBonus()


        Try
            ' When alerts are on, the alert window is placed at the left edge and the main form is
            ' moved to its right. For example, with an alert window 300 wide, Me.Left = 15 + 300 +
            ' 15 = 330. Any failure here is ignored.
            If Not AppConfig.alertes Then
                translate.faP = Nothing
            Else
                Dim f As New VisuAlertes
                f.Left = 15
                f.Top = Me.Top
                f.Show()
                translate.faP = f
                Me.Left = f.Left + f.Width + 15
            End If
        Catch
        End Try


    End Sub
    ''' <summary>
    ''' Writes the whole in-memory base to the local basecontact.xml.
    ''' </summary>
    Private Sub SauvegardeAll()
        ModuleEnregistrement.SauvegardeClients(BaseClients, WriteUserFolder.UserFolder & "\basecontact.xml")
    End Sub
    ''' <summary>
    ''' Fills BaseClients from the remote or the local XML file and writes dated backups.
    ''' BaseClients is created first so it is never Nothing, even when opening fails and the error
    ''' is only logged.
    ''' </summary>
    Private Sub connexion()


        Try
            BaseClients = New Cclients

            ' The remote base is used only when it is enabled and the licence level is 2 (PRO).
            If AppConfig.base_distante = True And AppConfig.VersionNumber = 2 Then

                If AppConfig.connexion_base.IndexOf(".xml") <> -1 Then
                    If IO.File.Exists(AppConfig.connexion_base) Then

                        ' The remote file is loaded and copied to a backup named by year, month,
                        ' day and hour, so a second load in the same hour overwrites it.
                        ' SauvegardeAll then mirrors the data to the local file.
                        BaseClients = ModuleOuvrir.OuvrirClients(AppConfig.connexion_base)
                        ModuleEnregistrement.SauvegardeClients(BaseClients, WriteUserFolder.UserFolder & "\backup\basecontact_backup_" & Date.Now.Year & "-" & Date.Now.Month & "-" & Date.Now.Day & "-" & Date.Now.Hour & ".xml")
                        SauvegardeAll()

                    Else
                        Dim res As MsgBoxResult = MsgBox("La base distante n'a pas été trouvé ! Voulez vous l'initialiser ?", MsgBoxStyle.YesNoCancel)

                        ' When the user declines, the local base is loaded and the options window
                        ' opens so the remote path can be changed.
                        If res = vbCancel Or res = vbNo Then
                            BaseClients = ModuleOuvrir.OuvrirClients(WriteUserFolder.UserFolder & "\basecontact.xml")
                            Dim FO As New OptionsWelreVel(Me)
                            FO.Show()
                            Exit Sub
                        End If

                        ' On Yes, the local base seeds the remote file: a minute-stamped backup is
                        ' written first, then the remote copy. The file's existence is checked to
                        ' confirm that the write worked.
                        BaseClients = ModuleOuvrir.OuvrirClients(WriteUserFolder.UserFolder & "\basecontact.xml")
                        ModuleEnregistrement.SauvegardeClients(BaseClients, WriteUserFolder.UserFolder & "\backup\basecontact_backup_" & Date.Now.Year & "-" & Date.Now.Month & "-" & Date.Now.Day & "-" & Date.Now.Hour & "-" & Date.Now.Minute & ".xml")
                        ModuleEnregistrement.SauvegardeClients(BaseClients, AppConfig.connexion_base)

                        If IO.File.Exists(AppConfig.connexion_base) Then
                            SauvegardeAll()
                        Else
                            MsgBox("La Création de """ & AppConfig.connexion_base & """ à échouée!")
                        End If

                        Exit Sub
                    End If
                Else
                    ' A shared path that is not an .xml file: the local file is read.
                    BaseClients = ModuleOuvrir.OuvrirClients(WriteUserFolder.UserFolder & "\basecontact.xml")
                End If

            Else
                ' Local-only mode: load basecontact.xml and write a backup named down to the
                ' minute.
                BaseClients = ModuleOuvrir.OuvrirClients(WriteUserFolder.UserFolder & "\basecontact.xml")
                ModuleEnregistrement.SauvegardeClients(BaseClients, WriteUserFolder.UserFolder & "\backup\basecontact_backup_" & Date.Now.Year & "-" & Date.Now.Month & "-" & Date.Now.Day & "-" & Date.Now.Hour & "-" & Date.Now.Minute & ".xml")
            End If

        Catch ex As Exception
            logError("connexion" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads rearprog.sto as ASCII. The first line is compared with three fixed strings; a match
    ''' sets VersionNumber to 5, 1 or 2 and marks the licence as valid. The second line then gives
    ''' nomprop (lower-cased) and a return of 1, or " - " and 0 when the first line matched none of
    ''' them.
    ''' </summary>
    Private Function verif_licence() As Short
        ' With On Error Resume Next, a failing statement (for example a missing file) is skipped
        ' and execution continues with the next one.
        On Error Resume Next
        Dim fichier_source As String
        Dim ligne_source As String

        Dim texte As String
        Dim nombre_total As Short
        Dim position As Short
        Dim plogiciel As Short

        nombre_total = 1
        position = 1

        fichier_source = WriteUserFolder.UserFolder & "\rearprog.sto"
        Dim lectfichier As System.IO.Stream = System.IO.File.OpenRead(fichier_source)
        Dim lect_flux As New System.IO.StreamReader(lectfichier, System.Text.Encoding.ASCII)
        lect_flux.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)

        While lect_flux.Peek > -1
            ligne_source = lect_flux.ReadLine
            texte = ligne_source

            If position = 1 Then
                If texte = "liokwelrevelprot152564" Then
                    ' A first line that matches none of the strings leaves VersionNumber at
                    ' whatever value it already had.
                    AppConfig.VersionNumber = 5
                    plogiciel = 5
                End If
                If texte = "liokwelrevelarzetrze1805" Then
                    AppConfig.VersionNumber = 1
                    plogiciel = 5
                End If
                If texte = "liokwelrevel29arzetrze19" Then
                    AppConfig.VersionNumber = 2
                    plogiciel = 5
                End If

            End If
            If position = 2 Then
                If plogiciel = 5 Then

                    nomprop = LCase(texte)

                    Return 1

                Else
                    nomprop = " - "

                    Return 0
                End If
            End If

            position += 1
        End While
        lect_flux.Close()

    End Function
    'Gestion de formulaire
    Private Sub modenouveauclient()
        ' New-customer mode: a blank Cclient becomes EditClient and the fields are cleared. Panels
        ' that need an existing customer (infos, loyalty, mail, phoning, record, navigation) are
        ' hidden, and the birth date starts unchecked and hidden.
        GroupBoxL.Text = MESS_NewClient
        GroupBoxL.Visible = True
        GroupInfos.Visible = False
        BtnAddValid.Visible = True
        Fidelite.Visible = False


        SendMailPerso.Visible = False

        VideByElement()
        LinkLabelSuppClient.Visible = False
        EditClient = New Cclient
        PanelListe.Visible = False
        PanelBest.Visible = False

        PanelLastContact.Visible = False
        PanelSocial.Visible = False
        PanelBuy.Visible = False

        LstContactNonRecent.Visible = True

        Marketing_Infos.Visible = False
        ' PanelSimilaire is emptied and shown borderless, ready for this entry.
        PanelSimilaire.Controls.Clear()
        PanelSimilaire.BorderStyle = BorderStyle.None

        PanelSimilaire.Visible = True
        Phonning.Visible = False
        FicheClient.Visible = False
        navigueData.Visible = False
        Lb_DateNaissance.Checked = False
        Lb_DateNaissance.Visible = False
    End Sub
    Private Sub modeeditclient()
        ' Edit mode for an existing customer: shows the infos and loyalty areas and the delete
        ' link, and resets the transaction total shown to "0 €".
        GroupBoxL.Text = MESS_EditClient
        GroupBoxL.Visible = True
        GroupInfos.Visible = True
        BtnAddValid.Visible = False
        Fidelite.Visible = True
        transac.transacvalue.Text = "0 €"
        LinkLabelSuppClient.Visible = True
        PanelListe.Visible = False
        PanelBest.Visible = False

        PanelLastContact.Visible = False
        PanelSocial.Visible = False
        PanelBuy.Visible = False

        SendMailPerso.Visible = True
        LstContactNonRecent.Visible = True
        Marketing_Infos.Visible = False
        PanelSimilaire.Visible = False
        Phonning.Visible = True
        FicheClient.Visible = True

        Lb_DateNaissance.Visible = True

        ' Data navigation is offered only above level 0 (LIGHT).
        If AppConfig.VersionNumber > 0 Then
            navigueData.Visible = True
        Else
            navigueData.Visible = False
        End If
    End Sub
    Friend Sub choseclient(ByVal Edt As Cclient)

        ' Customers flagged as deleted (issupp = 1) are refused.
        If Edt.issupp = 1 Then
            MsgBox("No exist")
            Exit Sub
        End If

        ' EditClient is set before the mode switch and chargeByElement, which loads the chosen
        ' customer into the form. ID_Client keeps its index from getIntBase.
        EditClient = Edt
        PanelResult.Visible = False
        PanelBest.Visible = False
        modeeditclient()
        chargeByElement()
        lastSearch = ""
        ID_Client = BaseClients.getIntBase(Edt.ID)
    End Sub
    ''' <summary>
    ''' List mode: shows the list, best-customer, recent-contact and social panels, hides the edit
    ''' areas and reloads the tiles. The buy panel appears only at level 0.
    ''' </summary>
    Friend Sub modelstclient()
        PanelListe.Visible = True


        PanelBest.Visible = True
        Marketing_Infos.Visible = True

        PanelLastContact.Visible = True
        PanelSocial.Visible = True
        If AppConfig.VersionNumber = 0 Then
            PanelBuy.Visible = True
        End If

        GroupBoxL.Visible = False
        GroupInfos.Visible = False
        Fidelite.Visible = False


        SendMailPerso.Visible = False
        Phonning.Visible = True
        navigueData.Visible = False
        LstContactNonRecent.Visible = False
        PanelSimilaire.Visible = False
        ChargeTuiles()
    End Sub
    Private Sub PaddNC_Click(sender As Object, e As EventArgs) Handles PaddNC.Click
        ' The count checked is AppConfig.NumberContact, which FormP_Load set from
        ' BaseClients.Count.
        If limiteAtteinte(AppConfig.NumberContact) Then Exit Sub

        modenouveauclient()
        PanelResult.Visible = False
        PanelBest.Visible = False


    End Sub
    ''' <summary>
    ''' True, after the level's message, when a base of this many customers takes no more: used by
    ''' PaddNC and the CSV import.
    ''' </summary>
    Friend Function limiteAtteinte(ByVal nombre As Integer) As Boolean
        ' Each test uses ">", so a limit is reached one customer past its number. At level 0, 31
        ' customers return True and 30 return False. Levels 5 and 1 stop above 99 and 350; level 2
        ' has no limit here.
        If nombre > 30 And AppConfig.VersionNumber = 0 Then
            MsgBox(versionLightLimit)
            Return True
        End If

        If nombre > 99 And AppConfig.VersionNumber = 5 Then
            MsgBox(versionLittleLimit)
            Return True
        End If

        If nombre > 350 And AppConfig.VersionNumber = 1 Then
            MsgBox(versionStartLimit)
            Return True
        End If
        Return False
    End Function

    Private Sub BtnAddValid_Click(sender As Object, e As EventArgs) Handles BtnAddValid.Click
        Dim i As Integer
        Dim EditC As Cclient

        ' At least one of last name, first name or email must be filled.
        If T_Nom.Text = "" And T_Prenom.Text = "" And T_Mail.Text = "" Then
            MsgBox(MESS_champsObligatoires)
            Exit Sub
        End If

        If T_Mail.Text.Trim() <> "" And T_Mail.Text.Trim().IndexOf("@") = -1 Then
            MsgBox("Email must have @ !")
            Exit Sub
        End If

        If T_Mail.Text.Trim() <> "" Then
            For i = 0 To BaseClients.Count - 1
                EditC = BaseClients.Item(i)
                If T_Mail.Text.Trim() = EditC.mail.Trim() And EditC.issupp = 0 Then
                    MsgBox("Email already exist!")
                    Exit Sub
                End If

            Next
        End If

        ' The comment box is cleared before saveToElement, so a new customer starts with an empty
        ' comment.
        TextCommentaire.Text = ""

        ' saveToElement copies the fields only while GroupBoxL is visible, which is the case in
        ' new-customer mode.
        saveToElement()

        EditClient.isnew = True
        EditClient.have_alerte = True
        ' A new customer gets an alert set seven days from now and a start date of today.
        EditClient.date_alerte = DateAdd(DateInterval.Day, 7, Date.Now)
        EditClient.date_debut = Date.Now

        ' The customer is added to the base, the form switches to editing it, and the base is
        ' written to disk at once.
        BaseClients.Add(EditClient)
        modeeditclient()
        chargeByElement()
        SauvegardeClients(BaseClients, WriteUserFolder.UserFolder & "\basecontact.xml")
        PanelStart.Visible = False

        CalculBonus()
        MessageBonus()

    End Sub

    ''' <summary>
    ''' Copies the form fields into EditClient, but only when a customer is loaded and the entry
    ''' group is visible. ismodif is raised when any field differs and is never cleared here, so
    ''' once set it stays set.
    ''' </summary>
    Private Sub saveToElement()

        If EditClient IsNot Nothing And GroupBoxL.Visible Then
            If EditClient.ismodif = False Then
                If EditClient.nom <> T_Nom.Text Or EditClient.prenom <> T_Prenom.Text Then EditClient.ismodif = True
                If EditClient.mail <> T_Mail.Text Or EditClient.tel <> T_Tel.Text Or EditClient.port <> T_port.Text Then EditClient.ismodif = True
                If EditClient.batiment <> T_Bat.Text Or EditClient.adresse <> T_Adresse.Text Or EditClient.codepostal <> T_Code_Postal.Text Or EditClient.commune <> T_Ville.Text Or EditClient.commentaire <> TextCommentaire.Text Then EditClient.ismodif = True
                If EditClient.dossier <> ComboDossier.Text Then EditClient.ismodif = True
                If EditClient.reference <> T_Reference.Text Then EditClient.ismodif = True
                If EditClient.haveDateNaissance <> Lb_DateNaissance.Checked Then EditClient.ismodif = True
                If EditClient.DateNaissance <> T_DateNaissance.Value Then EditClient.ismodif = True


            End If

            ' Fields are copied in separate Try blocks so a failure in one group is logged and
            ' does not stop the remaining groups.
            Try
                EditClient.nom = T_Nom.Text
                EditClient.prenom = T_Prenom.Text
                EditClient.mail = T_Mail.Text
                EditClient.tel = T_Tel.Text
                EditClient.port = T_port.Text
                EditClient.batiment = T_Bat.Text
                EditClient.adresse = T_Adresse.Text
                EditClient.codepostal = T_Code_Postal.Text
                EditClient.commune = T_Ville.Text
            Catch ex As Exception
                logError(" echec ecriture " & ex.Message)
            End Try


            Try
                EditClient.commentaire = TextCommentaire.Text
            Catch ex As Exception
                logError(" EditClient.commentaire = TextCommentaire.Text " & ex.Message)
            End Try

            Try
                EditClient.dossier = ComboDossier.Text
                EditClient.reference = T_Reference.Text
            Catch ex As Exception
                logError("echec dossier reference " & ex.Message)
            End Try

            Try
                EditClient.haveDateNaissance = Lb_DateNaissance.Checked
                EditClient.DateNaissance = T_DateNaissance.Value

            Catch ex As Exception
                logError("echec haveDateNaissance DateNaissance " & ex.Message)
            End Try


        End If
    End Sub


End Class
