' Shows the phoning lists stored as XML files in the user's phoning folder, and the clients of the
' chosen list. ListePhoning fills the combo box from the folder. A selection then loads that file
' into BasePhoning through PhoningOuvrir, and afficheBase rebuilds one UserCall row per client in
' PanelListe. The combo box text is shared state: loading, saving and deleting all build the file
' path from it. The name of the last list shown is kept in AppConfig.var_phoning and reselected on
' the next load.
#Region "Imports"

Imports System.IO

#End Region

Public Class PhoningList
    ''' <summary>
    ''' Clients of the list currently loaded; afficheBase reads it and saveBasePhoning writes it
    ''' back to disk.
    ''' </summary>
    Dim BasePhoning As Cclients
    ''' <summary>
    ''' ID of the first client in the displayed list, or empty when the list has none; set at the
    ''' end of afficheBase.
    ''' </summary>
    Friend ActivePhoning As String = ""

#Region "_____________TRADUCTIONS_____________"
    'NOM DES CHAMPS
    Private Sub traductionChamps()
        ' Only these four language codes change the captions; any other value leaves the designer
        ' texts. "Base" pairs the English title with French labels.
        If AppConfig.LangageApplication = "en-US" Then
            Me.Text = " Phoning List"
            Lb_rechercher.Text = "List :"
            Lb_nouvelle_liste.Text = "Add a list :"
        End If
        If AppConfig.LangageApplication = "fr-FR" Then
            Me.Text = " Phoning Liste d'appel téléphonique"
            Lb_rechercher.Text = "Liste :"
            Lb_nouvelle_liste.Text = "Créer une liste d'appel :"
        End If
        If AppConfig.LangageApplication = "it-IT" Then
            Me.Text = " Telefonare List"
            Lb_rechercher.Text = "Elenco :"
            Lb_nouvelle_liste.Text = "Creazione di una lista di chiamate :"

        End If
        If AppConfig.LangageApplication = "Base" Then
            Me.Text = " Phoning List"
            Lb_rechercher.Text = "Liste :"
            Lb_nouvelle_liste.Text = "Créer une liste d'appel :"
        End If

    End Sub
#End Region

#Region "_____________IMPORTE FICHIER_____________"



    ''' <summary>
    ''' Rebuilds the combo box from the phoning folder and shows one list. Any failure, such as a
    ''' missing folder, is swallowed and leaves the combo box empty and disabled.
    ''' </summary>
    Friend Sub ListePhoning()
        Me.ComboPhoning.Items.Clear()
        Try
            Dim fics() As String = Directory.GetFileSystemEntries(WriteUserFolder.UserFolder & "\phoning")
            Dim entree As String
            Dim FilWithExt As String


            For Each entree In fics


                ' Cuts the folder path off the entry and strips slashes, so an entry ending in
                ' phoning\calls.xml gives calls.xml, which becomes the combo item calls.
                Dim FilName As String = Mid(entree, Len(WriteUserFolder.UserFolder & "\phoning") + 1)
                FilName = Replace(Replace(FilName, "\", ""), "/", "")

                ' Matches .xml anywhere in the name, and the Replace below removes every
                ' occurrence of it.
                If File.Exists(entree) And FilName.IndexOf(".xml") <> -1 Then

                    FilWithExt = FilName.Replace(".xml", "")
                    Me.ComboPhoning.Items.Add(FilWithExt)
                Else
                End If


            Next
            ' This load uses the combo text before any item is picked. Setting SelectedIndex to 0
            ' below raises SelectedIndexChanged, which loads the chosen file again before
            ' afficheBase runs here.
            BasePhoning = PhoningOuvrir.OuvrirPhoningList(WriteUserFolder.UserFolder & "\phoning\" & Me.ComboPhoning.Text & ".xml")
            If Me.ComboPhoning.Items.Count > 0 Then
                Me.ComboPhoning.Enabled = True
                ' Reopens the list shown last, since afficheBase stores its name in var_phoning.
                If AppConfig.var_phoning <> "" Then
                    Me.ComboPhoning.Text = AppConfig.var_phoning
                    afficheBase()
                Else
                    Me.ComboPhoning.SelectedIndex = 0
                    afficheBase()
                End If

            End If
        Catch ex As Exception

        End Try

        If Me.ComboPhoning.Items.Count = 0 Then
            Me.ComboPhoning.Enabled = False
        End If
    End Sub    'affiche la liste des bases au demarrage 


#End Region


#Region "____Vérifie si NOUVELLE LISTE à créer_____"
    Private Sub Lb_nouvelle_liste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_nouvelle_liste.Click
    End Sub
    ''' <summary>
    ''' Lets Activated open the NewListe window on its own only once, because Activated fires each
    ''' time the form regains focus.
    ''' </summary>
    Friend newliste As Boolean = True
    Private Sub PhoningList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If ComboPhoning.Items.Count = 0 Then
            If newliste Then
                newliste = False
                Dim aa As New NewListe(Me)
                aa.Show()
                aa.BringToFront()
            End If
        End If
    End Sub
#End Region

#Region "_____Afichage des données base 'clients _______"
    Private Sub PhoningList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ListePhoning()
        traductionChamps()
    End Sub
#Region "¤¤¤ VERIFIE LISTE ¤¤¤"
    Private Sub PaddNC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaddNC.Click
        Dim aa As New NewListe(Me)
        aa.Show()
    End Sub

    ''' <summary>
    ''' Adds one UserCall row per client of BasePhoning, stacked downward from y = 3; rows 40 high
    ''' would sit at 3, 43 and 83. Names and phone numbers come from the full client record, found
    ''' by ID in translate.FoP.BaseClients.
    ''' </summary>
    Friend Sub afficheBase()
        AppConfig.var_phoning = ComboPhoning.Text


        ' Each row is disposed, which also takes it out of the panel.
        While PanelListe.Controls.Count > 0
            PanelListe.Controls(0).Dispose()
        End While
        PanelListe.Controls.Clear()
        Dim cpt As Integer
        Dim y As Integer = 3

        Dim obj_Client As Cclient

        'Vars globales  info sur le clt  actif
        Dim chaine As String = ""
        ActivePhoning = ""
        For cpt = 0 To BasePhoning.Count - 1
            obj_Client = BasePhoning.Item(cpt)
            If chaine = "" Then chaine = obj_Client.ID
            Dim NewCall As New UserCall(Me)
            NewCall.Top = y
            NewCall.ID_Nt = obj_Client.ID
            NewCall.obj_Client = obj_Client

            NewCall.Left = 2

            'Affiche Nom et prenom
            Dim obj_clientAffiche As Cclient = translate.FoP.BaseClients.GetByID(obj_Client.ID)
            NewCall.NomPrenom.Text = obj_clientAffiche.nom.ToUpper & " " & obj_clientAffiche.prenom.ToUpper

            'Chargement visage + couleur curseurs
            chargeFace(NewCall, obj_clientAffiche)

            If obj_clientAffiche.tel <> "" Then
                NewCall.Tel.Text = obj_clientAffiche.tel
            Else
                NewCall.Tel.Text = ""
            End If

            ' Joins landline and mobile with a dash only when both exist: 0102 and 0607 give "0102
            ' - 0607", and a mobile alone gives "0607".
            If obj_clientAffiche.port <> "" Then
                If NewCall.Tel.Text <> "" Then
                    NewCall.Tel.Text = NewCall.Tel.Text & " - "
                End If
                NewCall.Tel.Text = NewCall.Tel.Text & obj_clientAffiche.port
            End If
            NewCall.BringToFront()
            PanelListe.Controls.Add(NewCall)

            'gestion position Y suivante

            y = y + NewCall.Height
        Next
        ActivePhoning = chaine
    End Sub

    ''' <summary>
    ''' Copies the image of the translate.FoP control matching the client's tendance code; an empty
    ''' or unknown code falls back to T_A.
    ''' </summary>
    Friend Sub chargeFace(ByVal r As UserCall, ByVal obj_Client As Cclient)
        'tendance
        Select Case obj_Client.tendance
            Case "T_B"
                r.tendance.Image = translate.FoP.T_B.Image
            Case "T_C"
                r.tendance.Image = translate.FoP.T_C.Image
            Case "T_D"
                r.tendance.Image = translate.FoP.T_D.Image
            Case "T_E"
                r.tendance.Image = translate.FoP.T_E.Image
            Case "T_F"
                r.tendance.Image = translate.FoP.T_F.Image
            Case Else
                r.tendance.Image = translate.FoP.T_A.Image
        End Select
    End Sub
#End Region
    ''' <summary>
    ''' Reloads and redraws for the newly chosen list. If the load fails, the error is ignored,
    ''' afficheBase does not run and the previous rows stay.
    ''' </summary>
    Private Sub ComboPhoning_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPhoning.SelectedIndexChanged
        Try

            BasePhoning = PhoningOuvrir.OuvrirPhoningList(WriteUserFolder.UserFolder & "\phoning\" & Me.ComboPhoning.Text & ".xml")
            afficheBase()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the file named by the current combo text with BasePhoning, so the text must still
    ''' name the list that was loaded.
    ''' </summary>
    Friend Sub saveBasePhoning()
        PhoningOuvrir.SauvegardePhoningList(BasePhoning, WriteUserFolder.UserFolder & "\phoning\" & Me.ComboPhoning.Text & ".xml")
    End Sub
    ''' <summary>
    ''' Deletes the current list's file, ignoring failures. ListePhoning then rereads the folder so
    ''' the deleted name drops out, and the combo box is disabled when no list remains.
    ''' </summary>
    Private Sub DeleteList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteList.Click
        Try

            IO.File.Delete(WriteUserFolder.UserFolder & "\phoning\" & Me.ComboPhoning.Text & ".xml")
        Catch ex As Exception

        End Try
        PanelListe.Controls.Clear()
        Try
            If Me.ComboPhoning.Items.Count > 0 Then
                Me.ComboPhoning.SelectedIndex = 0
                Me.ListePhoning()
            End If
        Catch ex As Exception

        End Try
        ListePhoning()
    End Sub

#End Region

End Class
