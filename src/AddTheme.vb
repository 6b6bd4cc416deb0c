''' <summary>
''' Lets the user pick an XML config file and a JPEG graphics file for a theme, copies both into the
''' nl_themes subfolder of the user folder, then asks the Form_NL passed to the constructor to
''' reload its theme list. The fields conf and graph hold the chosen full paths, with "none" meaning
''' nothing chosen yet. The labels path_1 and path_2 hold the bare file names, which also become the
''' copy destination names. Both files must be picked before validating; on load, captions switch
''' from the designer's French to Italian, German or English.
''' </summary>
Public Class addTheme
    Private f_nl As Form_NL
    Dim conf As String = "none"
    Dim graph As String = "none"


#Region "init et chargement"
    Sub New(ByVal fo As Form_NL)
        f_nl = fo
        InitializeComponent()
    End Sub

    Private Sub addTheme_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        traductionChamps()
    End Sub

    Private Sub traductionChamps()

        ' Any language code containing "FR" keeps the designer texts; every other code needs an
        ' exact match below, and an unmatched code also leaves the designer texts in place.
        If AppConfig.LangageApplication.IndexOf("FR") <> -1 Then Exit Sub 'deja en français

        If AppConfig.LangageApplication = "it-IT" Then
            Me.Text = "Aggiungere un tema"
            Me.Lb_ChargerConfig.Text = "Caricare il file di configurazione:"
            Me.Lb_LoadGraphics.Text = "Caricare il file grafico:"
            Me.LinkCommand.Text = "Ordinare un tema personalizzato"
            Me.BtnClose.Text = "Chiudere"
            Me.BtnValid.Text = "Convalidare"
        End If

        If AppConfig.LangageApplication = "de-DE" Then
            Me.Text = "Fügen Sie ein Thema"
            Me.Lb_ChargerConfig.Text = "Laden Sie die Konfigurationsdatei:"
            Me.Lb_LoadGraphics.Text = "Laden Sie die Grafik-Datei:"
            Me.LinkCommand.Text = "Bestellen Sie eine personalisierte Thema"
            Me.BtnClose.Text = "schließen"
            Me.BtnValid.Text = "bestätigen"
        End If

        If AppConfig.LangageApplication = "en-US" Then

            Me.Text = "Add a theme"
            Me.Lb_ChargerConfig.Text = "Load config file :"
            Me.Lb_LoadGraphics.Text = "Load graphic file :"
            Me.LinkCommand.Text = "Order a custom theme"
            Me.BtnClose.Text = "Close"
            Me.BtnValid.Text = "Valid"
        End If


        If AppConfig.LangageApplication = "Base" Then
            Me.Text = "Ajouter un theme"
            Me.Lb_ChargerConfig.Text = "Charger le fichier de config :"
            Me.Lb_LoadGraphics.Text = "Charger le fichier graphique :"
            Me.LinkCommand.Text = "Commander un thème personalisé sur atelier lumineux"
            Me.BtnClose.Text = "Fermer"
            Me.BtnValid.Text = "Valider"
        End If
       
    End Sub


#End Region

#Region "boutons"

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Close()
    End Sub

    Function AquireConfig() As String
        Dim dialog_open As OpenFileDialog = New OpenFileDialog()

        dialog_open.Filter = "XML (*.xml)|*.xml"
        dialog_open.FileName = ""

        'ca c'est une sélection simple (plusieurs possibles)

        dialog_open.Multiselect = False

        'titre du gestionnaire

        dialog_open.Title = "Load config ...."

        ' The dialog result is not checked: on cancel FileName stays empty, so "none" is returned
        ' and callers treat it as no selection.
        dialog_open.ShowDialog()

        Dim adr_config As String = "none"
        If Not dialog_open.FileName = "" Then
            adr_config = dialog_open.FileName
        End If

        dialog_open.Dispose()
        Return adr_config

    End Function

    Function AquireGraphique() As String
        Dim dialog_open As OpenFileDialog = New OpenFileDialog()

        dialog_open.Filter = "JPEGs (*.jpg)|*.jpg"
        dialog_open.FileName = ""

        'ca c'est une sélection simple (plusieurs possibles)

        dialog_open.Multiselect = False

        'titre du gestionnaire

        dialog_open.Title = "Load graphics ...."

        dialog_open.ShowDialog()

        Dim adr_graph As String = "none"
        If Not dialog_open.FileName = "" Then
            adr_graph = dialog_open.FileName
        End If
        dialog_open.Dispose()
        Return adr_graph

    End Function

    Function Nomfichier(ByVal nomcomplet As String) As String
        'controle de l'existence de nomcomplet
        If Dir(nomcomplet) <> "" Then
            ' Forward slashes become backslashes before splitting, and the last piece is the file
            ' name, e.g. "C:/themes\blue.xml" gives "blue.xml".
            Dim tabAd As String() = Split(nomcomplet.Replace("/", "\"), "\", -1, CompareMethod.Text)
            Return tabAd(UBound(tabAd))
        Else
            MsgBox("Le fichier n'existe pas : " & nomcomplet)
            Return ""
        End If

    End Function

    Private Sub BtnChoisir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChoisir1.Click
        Me.conf = AquireConfig()
        ' The sentinel "none" is shown as is instead of being passed to Nomfichier, which would
        ' report a missing file.
        Me.path_1.Text = If(Me.conf = "none", Me.conf, Nomfichier(Me.conf))

    End Sub


    Private Sub BtnChoisir2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChoisir2.Click
        Me.graph = AquireGraphique()
        Me.path_2.Text = If(Me.graph = "none", Me.graph, Nomfichier(Me.graph))

    End Sub
#Region "lien web"
    Private Sub LinkCommand_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCommand.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.atelier-lumineux.example/welrevel.php")
        Catch ex As Exception
            MsgBox("rendez vous sur http://www.atelier-lumineux.example")
        End Try

    End Sub


#End Region

    Private Sub BtnValid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValid.Click

        ' VB And evaluates both sides, but both are plain string comparisons, so only the result
        ' matters: both files must have been chosen.
        If Me.conf <> "none" And Me.graph <> "none" Then

            ' The destination name comes from the label text set by Nomfichier, so it must match
            ' the file picked in the same dialog step.
            FileCopy(Me.conf, WriteUserFolder.UserFolder + "\nl_themes\" + Me.path_1.Text)
            FileCopy(Me.graph, WriteUserFolder.UserFolder + "\nl_themes\" + Me.path_2.Text)
            Me.Close()

            ' The theme list is refreshed only after both copies complete; if FileCopy throws,
            ' this call is skipped.
            f_nl.ListeThemes()
        Else
            MsgBox("Deux fichiers de configuration sont nécessaires")
        End If
    End Sub
#End Region


End Class
