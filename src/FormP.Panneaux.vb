' Part of the main form FormP: it lays out the home-screen panels, builds their link tiles, and
' handles the contact editor's popups, tags, navigation, loyalty points and menu commands. Most
' handlers work on the shared BaseClients list, where a contact with issupp = 1 is a deleted entry
' that is skipped, and on EditClient, the contact on screen. Edits to EditClient set ismodif and
' go through saveToElement, chargeface or refreshElements. The strings mem_suggest,
' mem_transaction and mem_dossiers record what is already in the combo boxes so that no value is
' added twice. The help bubble P_Help gets a target from appliqueHelp or appliqueHelpIN, and
' TimerAnim then slides it toward that target.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class FormP
    Inherits System.Windows.Forms.Form

    ' **************** Panneaux ****************************************

    Private Sub redimAccueil()
        ' --- Panneau Base Clients
        PanelListe.Width = 250
        ' The home screen has three columns, each 250 wide and EcartPanneaux apart, starting at
        ' LeftPanneaux with a top of 75. For example, LeftPanneaux = 10 and EcartPanneaux = 10 put
        ' the columns at 10, 270 and 530.
        PanelListe.Height = 340
        PanelListe.Left = LeftPanneaux
        PanelListe.Top = 75

        ' --- Best
        PanelBest.Width = 250
        PanelBest.Height = 240
        ' The second column stacks PanelBest (240 high) above PanelLastContact (90 high), so its
        ' bottom edge is at 75 + 240 + EcartPanneaux + 90.
        PanelBest.Left = PanelListe.Left + PanelListe.Width + EcartPanneaux
        PanelBest.Top = PanelListe.Top


        ' ------------- Last Contact ---------------------
        PanelLastContact.Width = 250
        PanelLastContact.Height = 90
        PanelLastContact.Left = PanelListe.Left + PanelListe.Width + EcartPanneaux
        PanelLastContact.Top = PanelBest.Top + PanelBest.Height + EcartPanneaux


        ' --- Marketing ---------------------
        Marketing_Infos.Width = 250
        Marketing_Infos.Height = 240
        ' The third column mirrors the second: Marketing_Infos takes the 240-high slot and
        ' PanelSocial takes the 90-high slot below it.
        Marketing_Infos.Left = PanelBest.Left + PanelBest.Width + EcartPanneaux
        Marketing_Infos.Top = PanelListe.Top
        Marketing_Infos.BorderStyle = BorderStyle.None

        ' param des label
        MarketTitle.Left = 17
        MarketTitle.Top = 17
        MarketTitle.Width = 180
        MarketTitle.Height = 47

        Market_text.Left = 10
        Market_text.Top = 73
        Market_text.Width = 230
        Market_text.Height = 155

        ' --- Réseaux Sociaux ----
        PanelSocial.Width = 250
        PanelSocial.Height = 90
        PanelSocial.Left = PanelBest.Left + PanelBest.Width + EcartPanneaux
        PanelSocial.Top = Marketing_Infos.Top + Marketing_Infos.Height + EcartPanneaux

        ' PanelBuy takes the same bounds as PanelSocial and is brought to the front, so it covers
        ' the social links until VersionNumber is above 0 and it is hidden.
        PanelBuy.Left = PanelSocial.Left
        PanelBuy.Top = PanelSocial.Top
        PanelBuy.Width = PanelSocial.Width
        PanelBuy.Height = PanelSocial.Height
        PanelBuy.BringToFront()
        If VersionNumber > 0 Then PanelBuy.Visible = False

    End Sub

    Private Sub ChargeTuiles()
        Try


            ' Only PanelLastContact is emptied before it is rebuilt; its two labels are recreated
            ' on every call.
            PanelLastContact.Controls.Clear()

            'nouveautés unLabelnbContact
            Dim unLabelnbContact As New Label
            unLabelnbContact.Text = ""
            unLabelnbContact.Width = 243
            unLabelnbContact.AutoSize = False
            unLabelnbContact.Height = 20
            unLabelnbContact.Top = 10
            unLabelnbContact.Left = 5
            unLabelnbContact.Font = LabelSearch.Font
            unLabelnbContact.ForeColor = LabelSearch.ForeColor
            unLabelnbContact.BackColor = Color.Transparent
            ' The new label is kept in the form field LabelnbContact so it can be reached after
            ' this method returns. Its text starts empty.
            LabelnbContact = unLabelnbContact
            PanelLastContact.Controls.Add(unLabelnbContact)


            ' last edit ***************************************************************
            Dim unCcontact As Cclient
            ' The tile shows the last contact in BaseClients. If that one is deleted and another
            ' exists, it falls back to the one before it. With an empty list, index -1 throws and
            ' the outer Catch logs the error, so none of the links below are built.
            unCcontact = BaseClients.Item(BaseClients.Count - 1)
            'if the last one is delete
            If unCcontact.issupp = 1 And BaseClients.Count > 1 Then
                Try
                    unCcontact = BaseClients.Item(BaseClients.Count - 2)
                Catch ex As Exception

                End Try

            End If
            Dim LastContactTXT As New LinkLabel
            Dim NomLien As String = unCcontact.nom.ToUpper + " " + unCcontact.prenom.ToUpper
            ' When nom and prenom are both empty, the concatenation is a single space, so the mail
            ' address is used as the link text instead.
            If NomLien = " " Then NomLien = unCcontact.mail
            LastContactTXT.Text = translate.Label_CDernier + NomLien
            LastContactTXT.Width = 350
            LastContactTXT.AutoSize = False
            LastContactTXT.Height = 20
            LastContactTXT.Top = 40
            LastContactTXT.Left = 4
            LastContactTXT.LinkColor = Color.White
            LastContactTXT.ForeColor = Color.White
            LastContactTXT.TextAlign = ContentAlignment.MiddleLeft
            LastContactTXT.Font = LabelSearchMin.Font
            ' A click reruns the same last-contact lookup in loadLastEdit rather than keeping a
            ' reference to the contact shown here.
            AddHandler LastContactTXT.Click, AddressOf loadLastEdit
            LastContactTXT.BackColor = Color.Transparent
            PanelLastContact.Controls.Add(LastContactTXT)

            ' --- SOCIAL

            Dim LabFace As New LinkLabel
            LabFace.Text = "WelreVel on FaceBook"
            LabFace.Top = 20
            LabFace.Width = 350
            LabFace.Height = 20
            LabFace.Left = 4
            LabFace.LinkColor = Color.White
            LabFace.ForeColor = Color.White

            LabFace.AutoSize = False
            LabFace.Font = LabelSearchMin.Font
            LabFace.BackColor = Color.Transparent
            AddHandler LabFace.Click, AddressOf SocialFaceBook
            PanelSocial.Controls.Add(LabFace)

            Dim LabGoogle As New LinkLabel
            LabGoogle.Text = "Vendor Studio on G+"
            LabGoogle.Top = 50
            LabGoogle.Width = 350
            LabGoogle.Height = 20
            LabGoogle.Left = 4
            LabGoogle.LinkColor = Color.White
            LabGoogle.ForeColor = Color.White
            LabGoogle.AutoSize = False
            LabGoogle.Font = LabelSearchMin.Font
            LabGoogle.BackColor = Color.Transparent
            AddHandler LabGoogle.Click, AddressOf SocialGooglePlus
            PanelSocial.Controls.Add(LabGoogle)


            ' The buy link is built only when VersionNumber is 0. Its text is French or Italian
            ' when LangageApplication matches, and English otherwise.
            If VersionNumber = 0 Then
                Dim LabBuy As New LinkLabel
                Dim myLK As String = "Buy Welrevel"
                If LangageApplication = "fr-FR" Then
                    myLK = "Acheter une version de Welrevel"
                End If
                If LangageApplication = "it-IT" Then
                    myLK = "Acquistare una versione di Welrevel"
                End If
                LabBuy.Text = myLK
                LabBuy.Top = 50
                LabBuy.Width = 350
                LabBuy.Height = 20
                LabBuy.Left = 4
                LabBuy.LinkColor = Color.White
                LabBuy.ForeColor = Color.White
                LabBuy.AutoSize = False
                LabBuy.Font = LabelSearchMin.Font
                LabBuy.BackColor = Color.Transparent
                AddHandler LabBuy.Click, AddressOf LinkBuy
                PanelBuy.Controls.Add(LabBuy)
                ' A control has only one parent, so adding LabGoogle to PanelBuy moves it out of
                ' PanelSocial.
                PanelBuy.Controls.Add(LabGoogle)

            End If




        Catch ex As Exception
            ' Any failure while building the tiles is logged with the method name and is not shown
            ' to the user.
            logError("ChargeTuiles() : " & ex.Message)
        End Try

    End Sub
    ' click on link

    ' -- link to buy
    Sub LinkBuy()
        ' The licence page is chosen by LangageApplication, which must be exactly it-IT, fr-FR,
        ' de-DE or en-US. Any other value opens nothing. If the browser cannot be started, a
        ' message box shows the address instead.
        If LangageApplication = "it-IT" Then
            Try
                System.Diagnostics.Process.Start("http://www.vendor.example/licence_welrevel.php?lang=it")
            Catch ex As Exception
                MsgBox("WelreVel on http://www.vendor.example/licence_welrevel.php?lang=it")
            End Try
        Else
            If LangageApplication = "fr-FR" Then
                Try
                    System.Diagnostics.Process.Start("http://www.vendor.example/licence_welrevel.php")
                Catch ex As Exception
                    MsgBox("WelreVel on http://www.vendor.example/licence_welrevel.php")
                End Try
            Else
                If LangageApplication = "de-DE" Then
                    Try
                        System.Diagnostics.Process.Start("http://www.vendor.example/licence_welrevel.php?lang=de")
                    Catch ex As Exception
                        MsgBox("WelreVel on http://www.vendor.example/licence_welrevel.php?lang=de")
                    End Try
                Else
                    If LangageApplication = "en-US" Then
                        Try
                            System.Diagnostics.Process.Start("http://www.vendor.example/licence_welrevel.php?lang=en")
                        Catch ex As Exception
                            MsgBox("WelreVel on http://www.vendor.example/licence_welrevel.php?lang=en")
                        End Try
                    Else

                    End If

                End If
            End If
        End If


    End Sub


    ' * google plus
    Sub SocialGooglePlus()
        Try
            ' Opens the Google+ page in the default handler. If Process.Start fails, a message box
            ' shows the address.
            System.Diagnostics.Process.Start("https://plus.google.com/u/0/b/000000000000000000000/")
        Catch ex As Exception
            MsgBox("Vendor Studio on https://plus.google.com/u/0/b/000000000000000000000/")
        End Try
    End Sub
    ' - facebook
    Sub SocialFaceBook()
        Try
            ' Opens the Facebook page. If Process.Start fails, a message box shows the address.
            System.Diagnostics.Process.Start("https://www.facebook.com/pages/WelreVel/000000000000000")
        Catch ex As Exception
            MsgBox("Welrevel on FaceBook https://www.facebook.com/pages/WelreVel/000000000000000")
        End Try
    End Sub

    ' *** LOAD LAST EDITED CLIENT

    Public Sub loadLastEdit()

        ' ---- Chargement de " Dernier modifié " LastContactTXT ------
        Dim unCcontact As Cclient
        ' This uses the same selection as the last-contact tile: the last contact, or the one
        ' before it when the last is deleted and more than one exists. This method has no Try, so
        ' an empty BaseClients throws to the caller.
        unCcontact = BaseClients.Item(BaseClients.Count - 1)
        'if the last one is delete
        If unCcontact.issupp = 1 And BaseClients.Count > 1 Then
            Try
                unCcontact = BaseClients.Item(BaseClients.Count - 2)
            Catch ex As Exception

            End Try

        End If

        ' If the fallback contact is also deleted, or only one deleted contact exists, nothing is
        ' opened.
        If unCcontact.issupp = 0 Then
            choseclient(unCcontact)
        End If

    End Sub

    ' ****************************** bonus *****************************************

    Private Sub CalculBonus()
        On Error Resume Next

    End Sub

    Private Sub MessageBonus()
        ' The message appears only when the count is exactly 10 or exactly 20. Deleted contacts
        ' are counted too, because this is the raw list size.
        Dim Nb_cont_bon As Integer = BaseClients.Count

        If Nb_cont_bon = 10 Then
            MsgBox(translate.messbonus_mess)
        End If
        If Nb_cont_bon = 20 Then
            MsgBox(translate.messbonus2_mess)
        End If


    End Sub

    ' ***********************************************************************************
    '   ******************************* group Infos *******************************
    ' ***********************************************************************************

    Private Sub GroupInfos_Leave(sender As Object, e As EventArgs) Handles GroupInfos.Leave
        PanelTendance.Visible = False
    End Sub

    Private Sub tendance_Click(sender As Object, e As EventArgs) Handles tendance.Click

        ' Clicking tendance toggles the trend popup just below the control. PanelGroupes is hidden
        ' first so the two popups never show together.
        If Not PanelTendance.Visible Then
            PanelTendance.Visible = True

            PanelTendance.Left = tendance.Left
            PanelTendance.Top = tendance.Top + tendance.Height
            PanelGroupes.Visible = False
            PanelTendance.BringToFront()
        Else
            PanelTendance.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Each trend button stores its own code (T_A to T_F) on the current contact, then chargeface
    ''' redraws the editor with the new trend.
    ''' </summary>
    Private Sub T_A_Click(sender As Object, e As EventArgs) Handles T_A.Click
        EditClient.tendance = "T_A"
        chargeface()
    End Sub

    Private Sub T_B_Click(sender As Object, e As EventArgs) Handles T_B.Click
        EditClient.tendance = "T_B"
        chargeface()
    End Sub

    Private Sub T_C_Click(sender As Object, e As EventArgs) Handles T_C.Click
        EditClient.tendance = "T_C"
        chargeface()
    End Sub

    Private Sub T_D_Click(sender As Object, e As EventArgs) Handles T_D.Click
        EditClient.tendance = "T_D"
        chargeface()
    End Sub


    Private Sub T_E_Click(sender As Object, e As EventArgs) Handles T_E.Click
        EditClient.tendance = "T_E"
        chargeface()
    End Sub

    Private Sub T_F_Click(sender As Object, e As EventArgs) Handles T_F.Click
        EditClient.tendance = "T_F"
        chargeface()
    End Sub

    Private Sub PanelTendance_Leave(sender As Object, e As EventArgs) Handles PanelTendance.Leave
        PanelTendance.Visible = False
    End Sub


    ' *********************************************************************************
    '              ---------- P_MENU-----------------"
    ' ********************************************************************************

    Private Sub TextCommentaire_Leave(sender As Object, e As EventArgs) Handles TextCommentaire.Leave
        ' Edits to the comment are saved when the box loses focus and also on every key release,
        ' so nothing typed is lost between keystrokes.
        saveToElement()
    End Sub

    Private Sub TextCommentaire_KeyUp(sender As Object, e As KeyEventArgs) Handles TextCommentaire.KeyUp
        saveToElement()
    End Sub
    ' ************************** supprimer contact
    Private Sub LinkLabelSuppClient_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelSuppClient.LinkClicked
        Dim thereponse As MsgBoxResult
        ' Only Yes goes on. The deletion is a flag: the contact stays in BaseClients with issupp =
        ' 1, and issuppdistant is set. The client list, recent contacts and best contacts are then
        ' rebuilt so the contact drops out of them.
        thereponse = MsgBox(translate.MESS_Delete_User, MsgBoxStyle.YesNoCancel)
        If thereponse = MsgBoxResult.Cancel Or thereponse = MsgBoxResult.No Then
            Return
        End If
        EditClient.issupp = 1
        EditClient.issuppdistant = True
        modelstclient()
        rechercheRecents()
        rechercheBests()
    End Sub

    ' ********************************** SEND MAIL *****************

    Private Sub EnvoyerDesEmailsPersonalisésÀUnEnsembleDeContactsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnvoyerDesEmails.Click
        ' The wait cursor covers only the construction of SendMailForm. Show is non-modal, so the
        ' default cursor comes back as soon as the form opens.
        Me.Cursor = Cursors.WaitCursor
        Dim frmSendmail As New SendMailForm(Me)
        frmSendmail.Show()

        Me.Cursor = Cursors.Default
    End Sub

    '            ----------------- MEMOIRE*******************
    Private Sub P_Menu_MouseDown(sender As Object, e As MouseEventArgs) Handles P_Menu.MouseDown
        ' The context menu is not shown while the base is empty.
        If BaseClients.Count = 0 Then Return


        ' Coordinates are relative to PanelFooter, so the menu opens above P_Menu and overlaps it
        ' by 2 pixels.
        ContextMenuA.Show(PanelFooter, P_Menu.Left, P_Menu.Top - ContextMenuA.Height + 2)

    End Sub
    ' ************************************************************************
    '   -------- Lien "contact energique" ----------------------------------------

    Private Sub RecentTouch_Click(sender As Object, e As EventArgs) Handles RecentTouch.Click
        ' Any intouch value other than 1 becomes 1, so the flag settles into a 0/1 toggle.
        If EditClient.intouch = 1 Then
            EditClient.intouch = 0
        Else
            EditClient.intouch = 1
        End If
        chargeface()
    End Sub

    '**** ListBox Group ***********************************


    ' ----- remonter la list
    Private Sub Groupes_MouseDown(sender As Object, e As MouseEventArgs) Handles Groupes.MouseDown
        PanelGroupes.Visible = True
        PanelGroupes.BringToFront()
        ' Each time the panel opens, the list is rebuilt from the current contact's tags string.
        loadtagstolist(EditClient.tags)
    End Sub

    Private Sub GroupAdd_Click(sender As Object, e As EventArgs) Handles GroupAdd.Click
        ' Tags are kept as one string of normalized names, each followed by a space, such as "Vip
        ' Ami ". Padding that string with a space on both ends lets IndexOf match whole names
        ' only: " Vip Ami " contains " Vip " but not " Vi ".
        Dim newgroupe_new As String = renamegroupe(ComboGroupes.Text)
        ' -------- le group n'existe pas encore 
        Dim newgroupe_old As String = " " + EditClient.tags + " "
        If ComboGroupes.Text <> "" And newgroupe_old.IndexOf(" " + newgroupe_new + " ") = -1 Then
            ListBoxGroupes.Items.Add(newgroupe_new)
            EditClient.tags = EditClient.tags + newgroupe_new + " "
            EditClient.ismodif = True
            ' A new name is also added to the suggestion combo and to mem_suggest, unless
            ' mem_suggest already has it followed by a space. The advanced search form gets the
            ' name as well if it is open.
            If mem_suggest.IndexOf(newgroupe_new + " ") = -1 Then
                ComboGroupes.Items.Add(newgroupe_new)
                mem_suggest = mem_suggest + newgroupe_new.Trim + " "
            End If

            If Not RechercheAvanceUser Is Nothing Then
                RechercheAvanceUser.ListBoxGroupes.Items.Add(newgroupe_new)
            End If
            Groupes.Text = EditClient.tags
            ComboGroupes.Text = ""
        End If

    End Sub

    ' --- supprimer un groupe
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Removes every list entry whose normalized name matches the combo text. For tags "Vip Ami
        ' ", removing Vip gives " Ami  " after the replace. Mid from position 2 drops the leading
        ' pad, and collapsing double spaces leaves "Ami ".
        Dim newgroupe As String = renamegroupe(ComboGroupes.Text)
        Dim I As Integer = 0
        While I < ListBoxGroupes.Items.Count
            If renamegroupe(ListBoxGroupes.Items(I).ToString) = newgroupe Then
                ListBoxGroupes.Items.RemoveAt(I)
                EditClient.tags = Mid((" " & EditClient.tags & " ").Replace(" " & newgroupe & " ", " "), 2)
                EditClient.tags = EditClient.tags.Replace("  ", " ")
                EditClient.ismodif = True
                ComboGroupes.Text = ""
            End If
            I += 1
        End While
        Groupes.Text = EditClient.tags
    End Sub
    ''' <summary>
    ''' Normalizes a group name: lower case and trimmed, five accented letters mapped to plain ones,
    ''' semicolons removed, spaces turned into underscores, then first letter capitalized. For
    ''' example, "Été rouge;" becomes "Ete_rouge". For an empty name, Mid throws on its length of
    ''' -1, and the Catch returns the empty string.
    ''' </summary>
    Private Function renamegroupe(ByVal n As String)
        n = n.ToLower.Trim
        n = n.Replace("é", "e")
        n = n.Replace("è", "e")
        n = n.Replace("à", "a")
        n = n.Replace("â", "a")
        n = n.Replace("ê", "e")
        n = n.Replace(";", "")
        n = n.Replace(" ", "_")
        Dim my_resp As String = ""
        Try
            my_resp = Mid(n, 1, 1).ToUpper
            my_resp = my_resp + Mid(n, 2, n.Length - 1).ToLower
        Catch ex As Exception
            Return n
        End Try
        Return my_resp

    End Function

    ' -- load tags in the list
    Private Sub loadtagstolist(ByVal tags As String)
        ListBoxGroupes.Items.Clear()
        ' Splitting on single spaces gives an empty piece after the trailing space, and after any
        ' double space. Those pieces are skipped so no blank entry is added.
        If tags <> " " And tags <> "" Then
            Dim mygroupe() As String = tags.Split(" ")
            For Each unegroupe In mygroupe
                If unegroupe <> "" And unegroupe <> " " Then
                    ListBoxGroupes.Items.Add(unegroupe)
                End If
            Next
        End If

    End Sub

    ' ---- dernier group utilisé
    Private Sub ListBoxGroupes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxGroupes.SelectedIndexChanged
        Try
            ' SelectedItem is Nothing when the selection is cleared, and the Try absorbs the
            ' resulting exception. Otherwise the combo receives the selected name, ready for
            ' Button1 to remove it.
            ComboGroupes.Text = ListBoxGroupes.SelectedItem.ToString
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PanelGroupes_Leave(sender As Object, e As EventArgs) Handles PanelGroupes.Leave
        ' PanelGroupes closes when it loses focus or when the mouse moves over the neighbouring
        ' trend, label and comment controls.
        PanelGroupes.Visible = False

    End Sub

    Private Sub tendance_MouseMove(sender As Object, e As MouseEventArgs) Handles tendance.MouseMove
        PanelGroupes.Visible = False
    End Sub

    Private Sub LabelG_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelG.MouseMove
        PanelGroupes.Visible = False
    End Sub


    Private Sub Labelcommentaire_MouseMove(sender As Object, e As MouseEventArgs) Handles Labelcommentaire.MouseMove
        PanelGroupes.Visible = False
    End Sub


    Private Sub Panel1_MouseMove(sender As Object, e As MouseEventArgs)
        PanelGroupes.Visible = False
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PanelGroupes.Visible = False
        ' Closing with an empty list also clears the tags string, so leftover spaces do not remain
        ' on the contact.
        If ListBoxGroupes.Items.Count = 0 Then
            EditClient.tags = ""
            Groupes.Text = ""
        End If
    End Sub


    Private Sub TextCommentaire_MouseMove(sender As Object, e As MouseEventArgs) Handles TextCommentaire.MouseMove
        PanelGroupes.Visible = False
    End Sub


    ' -- recherche les groupes deja utilisé

    Private Sub recherchesuggest()
        Try
            Dim uncContact As Cclient
            ' Gathers the tags of every contact not marked deleted into the suggestion combo, with
            ' mem_suggest deduplicating across contacts.
            For I = 0 To BaseClients.Count - 1
                uncContact = BaseClients.Item(I)
                If uncContact.issupp = 0 Then
                    loadtagstosuggest(uncContact.tags)
                End If
            Next
        Catch ex As Exception
            logError("recherchesuggest(): " & ex.Message)
        End Try
    End Sub

    Private Sub loadtagstosuggest(ByVal tags As String)
        Dim unenewgroupe As String
        If tags <> " " And tags <> "" Then
            Dim mygroupe() As String = tags.Split(" ")
            For Each unegroupe In mygroupe
                unenewgroupe = renamegroupe(unegroupe)
                ' Each tag is normalized before the duplicate check, so "vip" and "Vip" give one
                ' suggestion. The empty piece from a trailing space becomes "" and is skipped.
                If unenewgroupe <> "" And unenewgroupe <> " " And mem_suggest.IndexOf(unenewgroupe + " ") = -1 Then
                    ComboGroupes.Items.Add(unenewgroupe)
                    mem_suggest = mem_suggest + unenewgroupe.Trim + " "
                End If
            Next
        End If


    End Sub

    ' *************************************************************
    '             ----------  TRANSACTION  ----------------------
    ' *************************************************************

    Private Sub rechercheallTransaction()
        Dim uncContact As Cclient
        Dim TextNote As Cnote
        Try
            For I = 0 To BaseClients.Count - 1
                uncContact = BaseClients.Item(I)

                For J = 0 To uncContact.notes.Count - 1
                    TextNote = uncContact.notes.Item(J)
                    Dim unetransaction As String = TextNote.commentaire
                    ' mem_transaction holds one value per line. Adding vbLf in front lets the
                    ' first entry match as a whole line too: for "Vente" + vbLf, the search text
                    ' vbLf + "Vente" + vbLf is found, while a shorter value such as "Vent" is not.
                    If unetransaction <> "" And unetransaction <> " " And (vbLf + mem_transaction).IndexOf(vbLf + unetransaction + vbLf) = -1 Then
                        transac.TransacCombo.Items.Add(unetransaction)
                        mem_transaction = mem_transaction + unetransaction.Trim + vbLf
                    End If
                Next

            Next
        Catch ex As Exception
            logError("rechercheallTransaction()" + ex.Message)
        End Try
    End Sub
    ' ************************************************************** Dossiers ***************************

    Private Sub rechercheallDossier()
        Dim uncContact As Cclient

        Try
            For I = 0 To BaseClients.Count - 1
                uncContact = BaseClients.Item(I)
                Dim unedossier As String = uncContact.dossier
                ' This uses the same line-based deduplication as the transactions, with
                ' mem_dossiers. Deleted contacts are included here, unlike the tag suggestions.
                If unedossier <> "" And unedossier <> " " And (vbLf + mem_dossiers).IndexOf(vbLf + unedossier + vbLf) = -1 Then
                    ComboDossier.Items.Add(unedossier)
                    mem_dossiers = mem_dossiers + unedossier.Trim + vbLf
                End If
            Next
        Catch ex As Exception
            logError("rechercheallDossier()" + ex.Message)
        End Try
    End Sub

    Private Sub addNewDossier(ByVal newDossier As String)
        ' Lets one new folder name enter the combo and mem_dossiers under the same duplicate rule,
        ' without rescanning the whole base.
        If newDossier <> "" And newDossier <> " " And (vbLf + mem_dossiers).IndexOf(vbLf + newDossier + vbLf) = -1 Then
            ComboDossier.Items.Add(newDossier)
            mem_dossiers = mem_dossiers + newDossier.Trim + vbLf
        End If
    End Sub

    Private Sub AideWelreVelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AideWelreVelTool.Click
        ' Italian and German get their own help pages, and every other language gets the default
        ' page. Each one falls back to a message with the address if it cannot be opened.
        If LangageApplication = "it-IT" Then
            Try
                System.Diagnostics.Process.Start("http://www.vendor.example/help_welrevel_crm_it.php")
            Catch ex As Exception
                MsgBox("Guida WelreVel on http://www.vendor.example/help_welrevel_crm_it.php")
            End Try
        Else
            If LangageApplication = "de-DE" Then
                Try
                    System.Diagnostics.Process.Start("http://www.vendor.example/help_welrevel_crm_de.php")
                Catch ex As Exception
                    MsgBox("Verwendung welrevel http://www.vendor.example/help_welrevel_crm_de.php")
                End Try
            Else
                Try
                    System.Diagnostics.Process.Start("http://www.vendor.example/help_welrevel_crm.php")
                Catch ex As Exception
                    MsgBox("rendez vous sur http://www.vendor.example/help_welrevel_crm.php pour l'aide de ce logiciel")
                End Try
            End If
        End If



    End Sub


    Private Sub PubCursor_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Try
            System.Diagnostics.Process.Start("http://www.workshop.example/welrevel.php")
        Catch ex As Exception
            MsgBox("rendez vous sur http://www.workshop.example pour l'aide de ce logiciel")
        End Try
    End Sub

    Private Sub DébloquerMonWelreVelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DebloquerMonWelreVel.Click
        ' The licence form is opened non-modal and receives this form.
        Dim UnfrmLicence As New licensequest(Me)
        UnfrmLicence.Show()

    End Sub


    ' *******************************************************************************
    '                               List Contact Non recent
    ' *******************************************************************************
    Private Sub LstContactNonRecent_Click(sender As Object, e As EventArgs) Handles LstContactNonRecent.Click
        ' With contacts present, rebuilds the recent and best lists, then the client list.
        If BaseClients.Count = 0 Then Return
        rechercheRecents()
        rechercheBests()
        modelstclient()
    End Sub

    Private Sub SendMailPerso_Click(sender As Object, e As EventArgs) Handles SendMailPerso.Click
        ' A mail address without "@" is marked pink and no form is opened. Otherwise the mail form
        ' opens, its search box is filled with the contact's mail, and its filter and display
        ' steps run in that order so that it shows only this contact.
        If T_Mail.Text.IndexOf("@") = -1 Then
            T_Mail.BackColor = Color.Pink
        Else
            T_Mail.BackColor = Color.White
            Dim frmSendmail As New SendMailForm(Me)
            frmSendmail.Show()

            frmSendmail.TextSearch.Text = EditClient.mail
            frmSendmail.chargebyfiltres()
            frmSendmail.afficheContacts()
        End If
    End Sub

    ' ****************************** Options **********************************************

    Private Sub OptionsGenerales_Click(sender As Object, e As EventArgs) Handles OptionsGenerales.Click
        ' The contact base and the configuration are written to disk before the options form
        ' opens.
        SauvegardeClients(BaseClients, UserFolder + "\basecontact.xml")
        save_data_config()
        Dim frmOption As New OptionsWelreVel(Me)
        frmOption.Show()
    End Sub


    Private Sub LstContactNonRecent_MouseMove(sender As Object, e As MouseEventArgs) Handles LstContactNonRecent.MouseMove
        appliqueHelp(LstContactNonRecent, translate.MESS_resumecontact)
    End Sub


    Private Sub appliqueHelp(ByVal o As PictureBox, ByVal t As String)
        If BaseClients.Count = 0 Then Return
        ' The target x aligns the bubble's right edge with the hovered icon's right edge, in form
        ' coordinates: PanelFooter.Left + o.Left + o.Width - P_Help.Width. The top is placed 44
        ' pixels above the icon. Only the target is set here; TimerAnim moves Left toward it.
        future_x = PanelFooter.Left + o.Left - P_Help.Width + o.Width
        P_Help.Top = PanelFooter.Top + o.Top - 44
        P_Help.Visible = True
        LabelHelp.Text = t
    End Sub
    Private Sub appliqueHelpIN(ByVal o As PictureBox, ByVal t As String)
        If BaseClients.Count = 0 Then Return
        ' This is the same alignment as appliqueHelp, but relative to GroupBoxL, and the bubble
        ' goes 44 pixels below the icon instead of above it.
        future_x = GroupBoxL.Left + o.Left - P_Help.Width + o.Width
        P_Help.Top = GroupBoxL.Top + o.Top + 44
        P_Help.Visible = True
        LabelHelp.Text = t
    End Sub
    Private Sub PanelFooter_MouseLeave(sender As Object, e As EventArgs) Handles PanelFooter.MouseLeave
        P_Help.Visible = False
        ' When hidden, the bubble is parked 20 pixels past the footer's right edge, so the next
        ' hover slides it in from the right.
        P_Help.Left = PanelFooter.Width + 20
    End Sub

    Private Sub TimerAnim_Tick(sender As Object, e As EventArgs) Handles TimerAnim.Tick
        If P_Help.Visible Then
            ' The bubble first creeps 1 pixel per tick until it reaches PanelFooter.Width + 17,
            ' then closes on future_x in shrinking steps of 150, 60, 10, 5 and 1. For example,
            ' with future_x = 100 and a start at 597, the left edge goes 447, 297, 237, 177, 117,
            ' then 111 in one tick, then 105, then 1 pixel per tick down to 100. If it
            ' undershoots, it steps back 1 pixel per tick.
            If P_Help.Left > PanelFooter.Width + 17 Then
                P_Help.Left = P_Help.Left - 1
            Else
                If P_Help.Left > future_x + 270 Then
                    P_Help.Left = P_Help.Left - 150
                Else
                    If P_Help.Left > future_x + 65 Then
                        P_Help.Left = P_Help.Left - 60
                    Else
                        If P_Help.Left > future_x + 20 Then
                            P_Help.Left = P_Help.Left - 10
                        End If
                        If P_Help.Left > future_x + 10 Then P_Help.Left = P_Help.Left - 5
                        If P_Help.Left > future_x Then
                            P_Help.Left = P_Help.Left - 1
                        End If
                    End If
                    If P_Help.Left < future_x Then
                        P_Help.Left = P_Help.Left + 1
                    End If
                End If
            End If
        End If
        ' On every tick, LabelData also shows the current contact's position, counted from 1.
        LabelData.Text = ID_Client + 1

    End Sub


    Private Sub SendMailPerso_MouseMove(sender As Object, e As MouseEventArgs) Handles SendMailPerso.MouseMove
        appliqueHelpIN(SendMailPerso, translate.MESS_sendmail)
    End Sub

    Private Sub Fidelite_MouseMove(sender As Object, e As MouseEventArgs) Handles Fidelite.MouseMove
        appliqueHelpIN(Fidelite, translate.MESS_print_fidelite)
    End Sub


    Private Sub LabelHelp_MouseHover(sender As Object, e As EventArgs) Handles LabelHelp.MouseHover
        P_Help.Visible = True
    End Sub



    Private Sub Lb_DateNaissance_CheckedChanged(sender As Object, e As EventArgs) Handles Lb_DateNaissance.CheckedChanged
        T_DateNaissance.Visible = Lb_DateNaissance.Checked
        ' While changeEnCours is True, date changes are shown but not saved.
        If changeEnCours = False Then saveToElement()
    End Sub

    Private Sub T_DateNaissance_ValueChanged(sender As Object, e As EventArgs) Handles T_DateNaissance.ValueChanged
        If changeEnCours = False Then saveToElement()
    End Sub

    ' --- client précédent / suivant, en sautant les clients supprimés
    Private Sub LeftNavigue_Click(sender As Object, e As EventArgs) Handles LeftNavigue.Click
        naviguer(-1)
    End Sub

    Private Sub RightNavigue_Click(sender As Object, e As EventArgs) Handles RightNavigue.Click
        naviguer(1)
    End Sub

    Private Sub naviguer(ByVal sens As Integer)
        ' Steps from the current index in the direction of sens and skips contacts marked deleted.
        ' For example, from index 3 with 4 and 5 deleted, it opens 6. The current contact is saved
        ' before the switch, and nothing changes when the end of the list is reached.
        Dim i As Integer = ID_Client + sens
        While i >= 0 And i < BaseClients.Count
            If BaseClients.Item(i).issupp = 0 Then
                saveToElement()
                choseclient(BaseClients.Item(i))
                Exit Sub
            End If
            i = i + sens
        End While
    End Sub

    Private Sub Phonning_MouseMove(sender As Object, e As MouseEventArgs) Handles Phonning.MouseMove
        appliqueHelp(Phonning, translate.MESS_Phonning)
    End Sub

    Private Sub P_stat_MouseMove(sender As Object, e As MouseEventArgs) Handles P_stat.MouseMove
        appliqueHelp(P_stat, translate.MESS_stat)
    End Sub

    Private Sub FicheClient_MouseMove(sender As Object, e As MouseEventArgs) Handles FicheClient.MouseMove
        appliqueHelpIN(FicheClient, translate.MESS_print_fiche_client)
    End Sub

    ' ****************************** fidélité *****************************************

    Private Sub GestFidelite_Click(sender As Object, e As EventArgs) Handles GestFidelite.Click
        ' Val reads the leading number of the input, so a blank or non-numeric answer gives 0 and
        ' the method exits.
        Dim points As Integer = Val(InputBox("Nombre de points utilisés par le client :", LabelPoints.Text, "0"))
        ' Only the points the customer has can be used.
        If points > EditClient.total_fidelite Then points = EditClient.total_fidelite
        If points <= 0 Then Exit Sub
        ' Points are spent by lowering delta_fidelite. For example, with total_fidelite = 30 and
        ' an entry of 50, 30 points are removed, and one "date : -30 pts" line ending in
        ' AppConfig.sl is added to the history.
        EditClient.delta_fidelite = EditClient.delta_fidelite - points
        EditClient.histo_fidelite = EditClient.histo_fidelite & Date.Now.ToShortDateString & " : -" & points & " pts" & AppConfig.sl
        EditClient.ismodif = True
        refreshElements()
    End Sub

    Private Sub Fidelite_Click(sender As Object, e As EventArgs) Handles Fidelite.Click
        ContextMenuB.Show(Fidelite, 0, Fidelite.Height)
    End Sub

    Private Sub CarteDeFidélitéToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CarteDeFidélitéToolStripMenuItem.Click
        Dim doc As New PrintDocument
        ' The page is drawn in CarteFidelite_PrintPage, and the preview dialog runs modally.
        AddHandler doc.PrintPage, AddressOf CarteFidelite_PrintPage
        Dim apercu As New PrintPreviewDialog
        apercu.Document = doc
        apercu.ShowDialog()
    End Sub

    ''' <summary>
    ''' Draws the card on a sheet of business cards. Positions are in hundredths of an inch: the
    ''' column var_positionEtiquetteX (1 or 2) is at var_N1X or var_N2X, the row
    ''' var_positionEtiquetteY is var_NY plus one step of var_EY per row above it.
    ''' </summary>
    Private Sub CarteFidelite_PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim x As Integer = AppConfig.var_N1X
        If AppConfig.var_positionEtiquetteX = 2 Then x = AppConfig.var_N2X
        Dim y As Integer = AppConfig.var_NY + (AppConfig.var_positionEtiquetteY - 1) * AppConfig.var_EY
        Try
            ' Read through a stream: Image.FromFile does not map the backslashes under Mono.
            Dim fond As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(UserFolder & "\themes\" & AppConfig.carte_image)))
            ' The background image is drawn at 340 × 190, which is 3.4 by 1.9 inches in printer
            ' units. If the file cannot be read, the error is logged, and the name and the two
            ' comment lines are still drawn on a blank card.
            e.Graphics.DrawImage(fond, x, y, 340, 190)
        Catch ex As Exception
            logError("CarteFidelite_PrintPage : " & ex.Message)
        End Try
        Dim pinceau As New SolidBrush(AppConfig.var_color)
        ' Text is placed 20 units in from the card's left edge, with the name at 60 and the two
        ' configured comments at 110 and 140 from its top, all in the colour AppConfig.var_color.
        e.Graphics.DrawString(EditClient.nom & " " & EditClient.prenom, New Font("Arial", 14, FontStyle.Bold), pinceau, x + 20, y + 60)
        e.Graphics.DrawString(AppConfig.commentaire_carte_1, New Font("Arial", 10), pinceau, x + 20, y + 110)
        e.Graphics.DrawString(AppConfig.commentaire_carte_2, New Font("Arial", 10), pinceau, x + 20, y + 140)
    End Sub

    Private Sub P_edit_transactions_Click(sender As Object, e As EventArgs) Handles P_edit_transactions.Click
        ' Transaction edit mode toggles only when AppConfig.VersionNumber is 2. The notes are
        ' reloaded and the editor refreshed so that the new mode shows.
        If AppConfig.VersionNumber <> 2 Then Exit Sub
        transac.modeEdition = Not transac.modeEdition
        transac.chargeNotes()
        refreshElements()
    End Sub

    Private Sub AlerteImage_Click(sender As Object, e As EventArgs) Handles AlerteImage.Click
        ' The alert flag is flipped on the current contact, and the alert search is rerun on
        ' translate.faP when that form exists.
        EditClient.have_alerte = Not EditClient.have_alerte
        EditClient.ismodif = True
        chargeface()
        If translate.faP IsNot Nothing Then translate.faP.rechercheAlertes()
    End Sub

    Private Sub FicheClient_Click(sender As Object, e As EventArgs) Handles FicheClient.Click
        ' Saving first makes the PDF reflect unsaved edits. The file always has the same name
        ' under Temp, so each sheet replaces the previous one before it is opened with the default
        ' PDF handler.
        saveToElement()
        Dim nom_fichier As String = UserFolder & "\Temp\FicheClient.pdf"
        Dim fiche As New Cls_FicheClients(Me, EditClient)
        fiche.realiseFicheClientPDF(nom_fichier)
        Try
            Dim lecteurPDF As New System.Diagnostics.Process()
            lecteurPDF.StartInfo.FileName = nom_fichier
            lecteurPDF.Start()
            lecteurPDF.Close()
        Catch ex As Exception
            MsgBox("Erreur Ouverture Fichier !! Fichier déjà ouvert ???")
        End Try
    End Sub

    Private Sub Phonning_Click(sender As Object, e As EventArgs) Handles Phonning.Click
        Dim f As New PhoningList
        f.Show()
    End Sub

    ' ****************************** Import Export *****************************************

    Private Sub ExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        ToExcel.SaveToExcel()
    End Sub

    Private Sub ImporterUnCSVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImporterUnCSVToolStripMenuItem.Click
        ToExcel.ImportCSV()
    End Sub

    Private Sub VoirLesSauvegardeDeBaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoirLesSauvegardeDeBaseToolStripMenuItem.Click
        Try
            ' Opens the backup folder with the shell, or shows its path when that fails.
            System.Diagnostics.Process.Start(UserFolder & "\backup")
        Catch ex As Exception
            MsgBox("Sauvegardes : " & UserFolder & "\backup")
        End Try
    End Sub

    Private Sub RecupererLesUtilisateursWeb_Click(sender As Object, e As EventArgs) Handles RecupererLesUtilisateursWeb.Click
        Dim frmRecup As New recupConnect(Me)
        frmRecup.Show()
    End Sub

    Private Sub RechercheAvance_Click(sender As Object, e As EventArgs) Handles RechercheAvance.Click
        ' Each click creates a new advanced search form and stores it in RechercheAvan.
        RechercheAvan = New Global.WelreVel.RechercheAvance
        RechercheAvan.Show()
    End Sub

    Private Sub P_stat_Click(sender As Object, e As EventArgs) Handles P_stat.Click
        ' The statistics chooser is not opened while the base is empty, and it receives this form
        ' through fp_p.
        If BaseClients.Count = 0 Then Return

        Dim formstat As New ChoixTypeStat
        formstat.fp_p = Me
        formstat.Show()
    End Sub

End Class
