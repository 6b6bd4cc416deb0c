''' <summary>
''' The settings that no other window edits, saved with AppConfig.save_data_config on OK. The
''' language goes to the user folder's loca.txt and applies at the next start. The shared base
''' is only used at the PRO level, so below it the box cannot be ticked.
''' </summary>
Public Class OptionsWelreVel
    ''' <summary>
    ''' The main window is used to back up its customer base and is refreshed after OK.
    ''' </summary>
    Private FP As FormP
    ''' <summary>
    ''' The logo and colour picks are held here and written to AppConfig only on OK, so Cancel
    ''' discards them.
    ''' </summary>
    Private logo As String
    Private couleur As Color

    Public Sub New(ByVal f As FormP)
        FP = f
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub

    Private Sub OptionsWelreVel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboLangue.Items.AddRange(New Object() {"fr-FR", "en-US", "de-DE", "it-IT", "es-ES"})
        ' A saved language outside these five codes leaves the box blank, and OK then skips
        ' writing loca.txt.
        ComboLangue.SelectedItem = AppConfig.LangageApplication
        T_devise.Text = AppConfig.var_devise
        T_fidelitee.Text = CStr(AppConfig.var_fidelitee)
        CheckPoints.Checked = AppConfig.affichePointsFidelite
        CheckEditTransac.Checked = AppConfig.edittransac
        CheckAlertes.Checked = AppConfig.alertes
        CheckFicheTotal.Checked = AppConfig.opt_PDF_FicheTotal
        CheckFicheRegle.Checked = AppConfig.opt_PDF_FicheRegle
        logo = AppConfig.logo_img
        Lb_logo.Text = "Logo : " & logo
        T_carte1.Text = AppConfig.commentaire_carte_1
        T_carte2.Text = AppConfig.commentaire_carte_2
        T_carteImage.Text = AppConfig.carte_image
        couleur = AppConfig.var_color
        BtnCouleur.ForeColor = couleur
        T_N1X.Text = CStr(AppConfig.var_N1X)
        T_N2X.Text = CStr(AppConfig.var_N2X)
        T_NY.Text = CStr(AppConfig.var_NY)
        T_EY.Text = CStr(AppConfig.var_EY)
        T_posX.Text = CStr(AppConfig.var_positionEtiquetteX)
        T_posY.Text = CStr(AppConfig.var_positionEtiquetteY)
        CheckBaseDistante.Checked = AppConfig.base_distante
        T_connexion_base.Text = AppConfig.connexion_base
    End Sub

    Private Sub CheckBaseDistante_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBaseDistante.CheckedChanged
        ' This also runs when Load sets the box from AppConfig, so a saved true value below level
        ' 2 shows the message and is cleared. Unticking raises this event again with Checked
        ' False, which does nothing.
        If CheckBaseDistante.Checked And AppConfig.VersionNumber <> 2 Then
            MsgBox(translate.MESS_ProOnly)
            CheckBaseDistante.Checked = False
        End If
    End Sub

    Private Sub BtnLogo_Click(sender As Object, e As EventArgs) Handles BtnLogo.Click
        Dim nom As String = WriteUserFolder.AquerirIMG()
        If nom <> "" Then
            logo = nom
            Lb_logo.Text = "Logo : " & logo
        End If
    End Sub

    Private Sub BtnCouleur_Click(sender As Object, e As EventArgs) Handles BtnCouleur.Click
        Dim choix As New ColorDialog
        choix.Color = couleur
        If choix.ShowDialog() = DialogResult.OK Then
            couleur = choix.Color
            BtnCouleur.ForeColor = couleur
        End If
    End Sub

    ''' <summary>
    ''' A copy of the customer base, dated, in a folder the user picks.
    ''' </summary>
    Private Sub BtnSauvegarde_Click(sender As Object, e As EventArgs) Handles BtnSauvegarde.Click
        Dim dossier As New FolderBrowserDialog
        ' Or evaluates both sides; a cancelled dialog or an empty path ends here.
        If dossier.ShowDialog() <> DialogResult.OK Or dossier.SelectedPath = "" Then Exit Sub
        ' Date parts are not zero-padded, so a backup made on the fifth of March gets a name
        ' ending in -3-5.xml.
        Dim fichier As String = dossier.SelectedPath & "\basecontact_backup_" & Date.Now.Year & "-" & Date.Now.Month & "-" & Date.Now.Day & ".xml"
        ModuleEnregistrement.SauvegardeClients(FP.BaseClients, fichier)
        MsgBox("Sauvegarde : " & fichier)
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        AppConfig.var_devise = T_devise.Text
        AppConfig.var_fidelitee = ModuleOuvrir.trouveval(T_fidelitee.Text)
        AppConfig.affichePointsFidelite = CheckPoints.Checked
        AppConfig.edittransac = CheckEditTransac.Checked
        AppConfig.alertes = CheckAlertes.Checked
        AppConfig.opt_PDF_FicheTotal = CheckFicheTotal.Checked
        AppConfig.opt_PDF_FicheRegle = CheckFicheRegle.Checked
        AppConfig.logo_img = logo
        AppConfig.commentaire_carte_1 = T_carte1.Text
        AppConfig.commentaire_carte_2 = T_carte2.Text
        AppConfig.carte_image = T_carteImage.Text
        AppConfig.var_color = couleur
        ' Val reads the leading number and gives 0 for text without one: "12abc" gives 12, and
        ' "abc" gives 0. It uses a period as the decimal mark whatever the culture, so "3,5" gives
        ' 3.
        AppConfig.var_N1X = Val(T_N1X.Text)
        AppConfig.var_N2X = Val(T_N2X.Text)
        AppConfig.var_NY = Val(T_NY.Text)
        AppConfig.var_EY = Val(T_EY.Text)
        AppConfig.var_positionEtiquetteX = Val(T_posX.Text)
        AppConfig.var_positionEtiquetteY = Val(T_posY.Text)
        AppConfig.base_distante = CheckBaseDistante.Checked
        AppConfig.connexion_base = T_connexion_base.Text
        ' All fields are assigned before the single save, so the config is written once with every
        ' value.
        AppConfig.save_data_config()
        ' The language is written only when one is chosen; it takes effect at the next start.
        If ComboLangue.Text <> "" Then WriteUserFolder.SauverTexte(WriteUserFolder.UserFolder & "\loca.txt", ComboLangue.Text)

        ' The main window is re-laid out and its customer list rebuilt, so the new settings show
        ' without a restart.
        FP.resizeall()
        FP.modelstclient()
        Me.Close()
    End Sub

    Private Sub BtnAnnuler_Click(sender As Object, e As EventArgs) Handles BtnAnnuler.Click
        Me.Close()
    End Sub
End Class
