' Shows and edits customer cards on the main form, searching the in-memory BaseClients list.
' Typing in TextRecherche only positions and shows a floating result panel; TimerSearch_Tick then
' rebuilds that panel's list of matches, arrow keys move a highlight that stores the chosen
' customer ID, and Return loads that customer through choseclient. Loading a card copies
' EditClient into the controls while changeEnCours is raised, then passes the same object to
' transac for its notes and sets the status images; leaving or typing in an edit control writes
' back through saveToElement. Side panels list similar names, customers whose intouch is 0, and
' the six largest total_transac. Resize lays out fixed-size panels and, on forms wider than 1100
' pixels, creates an advanced search control and a dashboard the first time.
Partial Public Class FormP
    Inherits System.Windows.Forms.Form

#Region "Methodes"

    'charger un client
    Friend Sub chargeByElement()
        ' The flag stays raised while the controls are filled, so
        ' ComboDossier_SelectedIndexChanged, which checks it, does not call saveToElement when
        ' ComboDossier.Text is assigned below; it is lowered only as the last step.
        changeEnCours = True

        T_Nom.Text = EditClient.nom
        T_Prenom.Text = EditClient.prenom
        T_Mail.Text = EditClient.mail
        ' The mail back colour and the town fore colour are set back to their defaults, so a
        ' colour left on these boxes by the previous card does not carry over.
        T_Mail.BackColor = Color.White
        T_Tel.Text = EditClient.tel
        T_port.Text = EditClient.port
        T_Bat.Text = EditClient.batiment
        T_Adresse.Text = EditClient.adresse
        T_Code_Postal.Text = EditClient.codepostal
        T_Ville.Text = EditClient.commune
        T_Ville.ForeColor = Color.Black
        ' Only this label is rewritten by refreshElements, so the points can be refreshed later
        ' without reloading the whole card.
        Lb_Points.Text = EditClient.total_fidelite

        T_Reference.Text = EditClient.reference

        ComboDossier.Text = EditClient.dossier

        ' Each assignment has its own Try, so a failure on the checkbox does not skip the date. A
        ' date outside the picker's MinDate..MaxDate range makes DateTimePicker throw; it is
        ' swallowed, and the picker keeps the value of the previous card.
        Try
            Lb_DateNaissance.Checked = EditClient.haveDateNaissance
        Catch ex As Exception

        End Try


        Try
            T_DateNaissance.Value = EditClient.DateNaissance
        Catch ex As Exception

        End Try

        TextCommentaire.Text = EditClient.commentaire

        ' transac gets the same EditClient object before chargeNotes runs, so the notes loaded
        ' belong to this card; chargeface and the lowering of the flag come after.
        transac.EditClient = EditClient
        transac.chargeNotes()
        chargeface()
        changeEnCours = False
    End Sub

    ''' <summary>
    ''' Rewrites only the points label from EditClient.total_fidelite; the other fields are left as
    ''' they are on screen.
    ''' </summary>
    Friend Sub refreshElements()
        Lb_Points.Text = EditClient.total_fidelite
    End Sub

    ''' <summary>
    ''' Sets the images and colours that depend on the loaded card's fields and on AppConfig;
    ''' chargeByElement calls it last, after the text fields.
    ''' </summary>
    Private Sub chargeface()
        ' Every image comes from one of the T_A..T_F controls on the form. Any tendance value
        ' other than the five listed, including an empty one, falls back to T_A.
        Select Case EditClient.tendance
            Case "T_B"
                tendance.Image = T_B.Image
            Case "T_C"
                tendance.Image = T_C.Image
            Case "T_D"
                tendance.Image = T_D.Image
            Case "T_E"
                tendance.Image = T_E.Image
            Case "T_F"
                tendance.Image = T_F.Image
            Case Else
                tendance.Image = T_A.Image
        End Select

        ' An intouch of exactly 1 gives the RB image and a blue label; every other value gives RA
        ' and black. rechercheRecents lists the customers whose intouch is 0.
        If (EditClient.intouch = 1) Then
            RecentTouch.Image = RB.Image
            LabelCR.ForeColor = Color.Blue
        Else
            RecentTouch.Image = RA.Image
            LabelCR.ForeColor = Color.Black
        End If


        ' The alert image and the transaction edit panel are only offered when VersionNumber is 2.
        ' In that version, with edittransac off, this code leaves P_edit_transactions as it was;
        ' TimerSearch_Tick recalculates it on each tick while GroupInfos is visible.
        If AppConfig.VersionNumber = 2 Then
            If AppConfig.alertes Then
                AlerteImage.Visible = True
                ' With alerts enabled, the picture swaps between A1 and A2 depending on
                ' have_alerte; with them disabled, it is hidden.
                If EditClient.have_alerte Then
                    AlerteImage.Image = A1.Image
                Else
                    AlerteImage.Image = A2.Image
                End If
            Else
                AlerteImage.Visible = False
            End If

            If AppConfig.edittransac Then
                P_edit_transactions.Visible = True
            End If


        Else
            AlerteImage.Visible = False
            P_edit_transactions.Visible = False
        End If

        ' The tags are shown as plain text, and PanelTendance is closed each time a card is drawn.
        Groupes.Text = EditClient.tags

        PanelTendance.Visible = False

    End Sub



    ''' <summary>
    ''' Blanks only the text boxes of the card. The comment, points, birth date and status images
    ''' keep the values of the previous card.
    ''' </summary>
    Private Sub VideByElement()
        T_Nom.Text = ""
        T_Prenom.Text = ""
        T_Mail.Text = ""
        T_Tel.Text = ""
        T_port.Text = ""
        T_Bat.Text = ""
        T_Adresse.Text = ""
        T_Code_Postal.Text = ""
        T_Ville.Text = ""
        T_Reference.Text = ""
        ' The guard keeps ComboDossier_SelectedIndexChanged from saving the cleared fields into the
        ' card shown before.
        changeEnCours = True
        ComboDossier.Text = ""
        changeEnCours = False
    End Sub


#End Region

    ''' <summary>
    ''' Return loads the highlighted customer, if there is one. Up and Down move posisearch, the
    ''' index among the result lines, and redraw the highlight.
    ''' </summary>
    Private Sub TextRecherche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextRecherche.KeyDown
        If e.KeyCode = Keys.Return Then
            ' "-1" means no line is highlighted; rechercheCorrespondance sets it when a search
            ' finds nothing.
            If SurbrillantIdClient <> "-1" Then
                ' EditClient is replaced before the Nothing check, so an ID that GetByID cannot
                ' find leaves EditClient as Nothing, and choseclient is not called.
                EditClient = BaseClients.GetByID(SurbrillantIdClient)
                If EditClient IsNot Nothing Then

                    choseclient(EditClient)

                End If
            End If
        End If

        If (e.KeyCode = Keys.Up) Then
            ' Up stops at the first line. Down has no upper bound here; SurbrillanceValue wraps
            ' posisearch back to 0 once it passes the last result.
            If (posisearch > 0) Then
                posisearch = posisearch - 1
            End If

            SurbrillanceValue()
        End If

        If (e.KeyCode = Keys.Down) Then
            posisearch = posisearch + 1
            SurbrillanceValue()
        End If
    End Sub

    ''' <summary>
    ''' Typing does not search by itself. It only shows or hides the panel, and the next TimerSearch
    ''' tick fills it.
    ''' </summary>
    Private Sub TextRecherche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextRecherche.TextChanged
        afficheresult()
    End Sub


    ''' <summary>
    ''' Also called when the box is clicked, so a click reopens the panel for the text already
    ''' typed.
    ''' </summary>
    Private Sub afficheresult()

        ' The panel opens for two characters or more, or for digits alone. For example, "a" hides
        ' it, while "ab" and "7" show it. The length test uses the untrimmed text, so "a " also
        ' opens it.
        If (TextRecherche.Text.Length > 1) Or (isnumber(TextRecherche.Text.Trim)) Then

            LabelSearch.Text = "Recherche en cours"
            ' The panel is placed just under the search box. The box's own position is offset by
            ' PanelTop's, because the box's coordinates are taken relative to PanelTop.
            PanelResult.Left = PanelTop.Left + TextRecherche.Left
            PanelResult.Top = PanelTop.Top + TextRecherche.Top + TextRecherche.Height
            PanelResult.Visible = True
            PanelResult.BringToFront()
        Else
            PanelResult.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Returns True only when every character is one of the ten ASCII digits. An empty string
    ''' returns False. Mid is 1-based, hence the loop from 1 to the length. For example, "0612"
    ''' gives True, while "06 12" and "-5" give False.
    ''' </summary>
    Function isnumber(ByVal s As String) As Boolean
        If s = "" Then Return False
        Dim len As Integer
        len = s.Length
        For i As Integer = 1 To len
            Dim sc As String
            sc = Mid(s, i, 1)
            If sc <> "0" And sc <> "1" And sc <> "2" And sc <> "3" And sc <> "4" And sc <> "5" And sc <> "6" And sc <> "7" And sc <> "8" And sc <> "9" Then
                Return False
            End If
        Next
        Return True
    End Function


    ''' <summary>
    ''' TimerSearch_Tick passes the lowercased search text on each tick. When it equals lastSearch,
    ''' nothing is rebuilt, so the list and the highlight stay stable between ticks. lastSearch is
    ''' only updated once the new list is built.
    ''' </summary>
    Private Sub rechercheCorrespondance(ByVal search As String)

        If lastSearch <> search Then

            PanelResult.Controls.Clear()

            Dim LabelTop As New Label
            LabelTop.Text = translate.MESS_search
            LabelTop.Width = 283
            LabelTop.AutoSize = False
            LabelTop.Height = 25
            LabelTop.Top = 4
            LabelTop.Left = 2
            PanelResult.Controls.Add(LabelTop)

            Dim albase As Cclient

            ' The first result starts at 29, below the header label (top 4, height 25). Each match
            ' adds its own height plus 5, and the panel height follows. With results 40 high, the
            ' lines start at 29, 74 and 119, and the panel ends at 164.
            Dim ligneTop As Integer = 29
            PanelResult.Height = ligneTop
            Dim Total As Integer = 0

            For i As Integer = 0 To (BaseClients.Count - 1)
                albase = BaseClients.Item(i)

                Dim ajout As Boolean = False
                ' Customers whose issupp is not 0 never appear in the results.
                If albase.issupp = 0 Then

                    'cas ou c'est le numéro de client
                    If isnumber(search) Then
                        If albase.IDB = search Then
                            ajout = True
                        End If
                    Else 'recherche par le nom / prenom / mail
                        If albase.nom.ToLower.IndexOf(search) <> -1 Or albase.prenom.ToLower.IndexOf(search) <> -1 Or albase.mail.ToLower.IndexOf(search) <> -1 Then ajout = True
                    End If

                    If ajout Then
                        Dim monresult As New result(Me)
                        monresult.Top = ligneTop
                        ' idclient is what SurbrillanceValue reads to set SurbrillantIdClient, so
                        ' each line must carry the ID that GetByID expects.
                        monresult.idclient = albase.ID
                        monresult.Left = 5
                        monresult.LabelName.Text = albase.nom & " " & albase.prenom
                        monresult.LabelMail.Text = albase.mail
                        monresult.BringToFront()
                        monresult.objclient = albase

                        PanelResult.Controls.Add(monresult)

                        ligneTop = ligneTop + monresult.Height + 5
                        PanelResult.Height = ligneTop
                        PanelResult.Width = 283

                        Total = Total + 1
                    End If
                End If
            Next

            LabelTop.Font = LabelSearch.Font
            LabelTop.ForeColor = Color.Black

            ' The header is reused to report the outcome. When nothing matched, the highlight ID
            ' is cleared so Return loads nothing. Otherwise the highlight goes back to the first
            ' line.
            If Total = 0 Then
                LabelTop.Text = translate.MESS_noResult
                SurbrillantIdClient = -1
            Else
                LabelTop.Text = CStr(Total) & " " & translate.MESS_Result
                posisearch = 0
                SurbrillanceValue()
            End If

            lastSearch = search


        End If
    End Sub

    ''' <summary>
    ''' Fills PanelSimilaire only while it is visible. It lists customers whose nom or mail contains
    ''' the typed surname, ignoring case; prenom is not searched.
    ''' </summary>
    Private Sub rechercheSimilaire()
        Try
            If PanelSimilaire.Visible Then
                PanelSimilaire.Controls.Clear()

                ' Under three characters the panel is left empty, without even its header.
                If T_Nom.Text.Length < 3 Then Exit Sub

                Dim LabelTop As New Label
                LabelTop.Text = translate.MESS_ContactsSimilaires
                LabelTop.Width = 243
                LabelTop.AutoSize = False
                LabelTop.Height = 20
                LabelTop.Top = 4
                LabelTop.Left = 2
                LabelTop.Font = LabelSearch.Font
                LabelTop.ForeColor = Color.Purple
                PanelSimilaire.Controls.Add(LabelTop)

                Dim Total As Integer = 0
                Dim albase As Cclient
                Dim ligneTop As Integer = 25

                Dim Balayage As Integer = 0

                For i As Integer = 0 To (BaseClients.Count - 1)
                    albase = BaseClients.Item(i)
                    If albase.issupp = 0 Then
                        If albase.nom.ToLower.IndexOf(T_Nom.Text.ToLower) <> -1 Or albase.mail.ToLower.IndexOf(T_Nom.Text.ToLower) <> -1 Then


                            Dim monresult As New lignerecent(Me)
                            monresult.Top = ligneTop

                            monresult.ID_Nt = albase.ID
                            monresult.objclient = albase
                            monresult.Left = 5

                            monresult.LabelNote.Text = albase.nom & " " & albase.prenom

                            monresult.BringToFront()
                            PanelSimilaire.Controls.Add(monresult)
                            ligneTop = ligneTop + monresult.Height + 3
                            Total = Total + 1

                            ' The ninth match is added before the test, so at most nine lines are
                            ' shown, in BaseClients order.
                            If Total > 8 Then Exit For
                            Balayage = Balayage + 1
                            If Balayage > 30 Then Exit Sub
                        End If
                    End If
                Next


            End If

            Exit Sub
        Catch ex As Exception
            ' Any exception is logged with the method name, and the panel keeps whatever lines
            ' were added before the failure.
            logError("rechercheSimilaire() : " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Lists in PanelListe the first customers in BaseClients order that are not deleted and whose
    ''' intouch is 0, at most nine of them, under the MESS_NoneCustomer header.
    ''' </summary>
    Private Sub rechercheRecents()
        Try
            PanelListe.Controls.Clear()

            Dim LabelTop As New Label
            LabelTop.Text = translate.MESS_NoneCustomer
            LabelTop.Width = 243
            LabelTop.AutoSize = False
            LabelTop.Height = 20
            LabelTop.Top = 4
            LabelTop.Left = 2
            LabelTop.Font = LabelSearch.Font
            LabelTop.ForeColor = LabelSearch.ForeColor
            LabelTop.BackColor = Color.Transparent
            PanelListe.Controls.Add(LabelTop)

            Dim Total As Integer = 0
            Dim albase As Cclient
            Dim ligneTop As Integer = 25



            Dim Balayage As Integer = 0
            For i As Integer = 0 To (BaseClients.Count - 1)
                albase = BaseClients.Item(i)
                If albase.issupp = 0 Then
                    If albase.intouch = 0 Then

                        Dim monresult As New lignerecent(Me)
                        monresult.Top = ligneTop

                        monresult.ID_Nt = albase.ID
                        monresult.objclient = albase

                        monresult.Left = 10
                        monresult.LabelNote.Text = albase.nom & " " & albase.prenom
                        monresult.BringToFront()
                        PanelListe.Controls.Add(monresult)
                        ligneTop = ligneTop + monresult.Height + 3
                        Total = Total + 1


                        ' As in rechercheSimilaire, the line that makes Total reach 9 is already
                        ' added before the loop ends.
                        If Total > 8 Then Exit For

                        Balayage = Balayage + 1
                        If Balayage > 30 Then Exit Sub
                    End If
                End If
            Next

        Catch ex As Exception
            logError("rechercheRecents() : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Ranks the six customers with the largest total_transac by rescanning the whole list once per
    ''' rank and excluding the IDs already chosen. Each scan only takes strictly greater values,
    ''' starting from 0, so a customer with a total of 0 or less is never listed, and a tie goes to
    ''' the one found first in the list. When a scan finds nobody, the following ranks are skipped.
    ''' </summary>
    Private Sub rechercheBests()
        Try
            PanelBest.Controls.Clear()

            Dim LabelTop As New Label
            LabelTop.Text = translate.MESS_BestCustomer
            LabelTop.Width = 243
            LabelTop.AutoSize = False
            LabelTop.Height = 20
            LabelTop.Top = 4
            LabelTop.Left = 2
            LabelTop.Font = LabelSearch.Font
            LabelTop.ForeColor = LabelSearch.ForeColor
            LabelTop.BackColor = Color.Transparent
            PanelBest.Controls.Add(LabelTop)

            Dim albase As Cclient
            Dim ligneTop As Integer = 25

            'recherche le meilleur client
            Dim clientTampon1 As Cclient = Nothing


            ' For example, with totals 500, 120, 500 and 0, the ranks are 1 for the first 500, 2
            ' for the second 500 and 3 for 120. The fourth scan finds no total above 0, so only
            ' three lines are shown.
            Dim caTampon As Single = 0
            Dim monca As Integer
            For monca = 0 To BaseClients.Count - 1
                albase = BaseClients.Item(monca)
                If albase.issupp = 0 Then
                    If albase.total_transac > caTampon Then
                        caTampon = albase.total_transac
                        clientTampon1 = albase
                    End If
                End If
            Next


            Dim gauche As Integer = 10

            If clientTampon1 IsNot Nothing Then
                Dim monresult As New lignerecent(Me)
                monresult.Top = ligneTop
                monresult.ID_Nt = clientTampon1.ID
                monresult.objclient = clientTampon1
                monresult.Left = gauche
                ' Each line reads "rank-nom prenom [total currency]". The total is written with
                ' ToString, so it uses the current culture's number format.
                monresult.LabelNote.Text = "1-" & clientTampon1.nom & " " & clientTampon1.prenom & " [" & clientTampon1.total_transac.ToString & AppConfig.var_devise & "]"
                monresult.BringToFront()
                PanelBest.Controls.Add(monresult)
                ligneTop = ligneTop + monresult.Height + 3

                Dim clientTampon2 As Cclient = Nothing
                caTampon = 0
                For monca = 0 To BaseClients.Count - 1
                    albase = BaseClients.Item(monca)
                    ' Exclusion works by ID, so every customer that shares an ID with one already
                    ' ranked is skipped as well.
                    If albase.issupp = 0 And albase.ID <> clientTampon1.ID Then
                        If albase.total_transac > caTampon Then
                            caTampon = albase.total_transac
                            clientTampon2 = albase
                        End If
                    End If
                Next
                If clientTampon2 IsNot Nothing Then
                    Dim monresult2 As New lignerecent(Me)
                    monresult2.Top = ligneTop
                    monresult2.ID_Nt = clientTampon2.ID
                    monresult2.objclient = clientTampon2
                    monresult2.Left = gauche
                    monresult2.LabelNote.Text = "2-" & clientTampon2.nom & " " & clientTampon2.prenom & " [" & clientTampon2.total_transac.ToString & AppConfig.var_devise & "]"
                    monresult2.BringToFront()
                    PanelBest.Controls.Add(monresult2)
                    ligneTop = ligneTop + monresult2.Height + 3


                    Dim clientTampon3 As Cclient = Nothing
                    caTampon = 0
                    For monca = 0 To BaseClients.Count - 1
                        albase = BaseClients.Item(monca)
                        If albase.issupp = 0 And albase.ID <> clientTampon1.ID And albase.ID <> clientTampon2.ID Then
                            If albase.total_transac > caTampon Then
                                caTampon = albase.total_transac
                                clientTampon3 = albase
                            End If
                        End If
                    Next
                    If clientTampon3 IsNot Nothing Then

                        Dim monresult3 As New lignerecent(Me)
                        monresult3.Top = ligneTop
                        monresult3.ID_Nt = clientTampon3.ID
                        monresult3.objclient = clientTampon3
                        monresult3.Left = gauche
                        monresult3.LabelNote.Text = "3-" & clientTampon3.nom & " " & clientTampon3.prenom & " [" & clientTampon3.total_transac.ToString & AppConfig.var_devise & "]"
                        monresult3.BringToFront()
                        PanelBest.Controls.Add(monresult3)
                        ligneTop = ligneTop + monresult3.Height + 3

                        Dim clientTampon4 As Cclient = Nothing
                        caTampon = 0
                        For monca = 0 To BaseClients.Count - 1
                            albase = BaseClients.Item(monca)
                            If albase.issupp = 0 And albase.ID <> clientTampon1.ID And albase.ID <> clientTampon2.ID And albase.ID <> clientTampon3.ID Then
                                If albase.total_transac > caTampon Then
                                    caTampon = albase.total_transac
                                    clientTampon4 = albase
                                End If
                            End If
                        Next
                        If clientTampon4 IsNot Nothing Then

                            Dim monresult4 As New lignerecent(Me)
                            monresult4.Top = ligneTop
                            monresult4.ID_Nt = clientTampon4.ID
                            monresult4.objclient = clientTampon4
                            monresult4.Left = gauche
                            monresult4.LabelNote.Text = "4-" & clientTampon4.nom & " " & clientTampon4.prenom & " [" & clientTampon4.total_transac.ToString & AppConfig.var_devise & "]"
                            monresult4.BringToFront()
                            PanelBest.Controls.Add(monresult4)
                            ligneTop = ligneTop + monresult4.Height + 3


                            Dim clientTampon5 As Cclient = Nothing
                            caTampon = 0
                            For monca = 0 To BaseClients.Count - 1
                                albase = BaseClients.Item(monca)
                                If albase.issupp = 0 And albase.ID <> clientTampon1.ID And albase.ID <> clientTampon2.ID And _
                                 albase.ID <> clientTampon3.ID And albase.ID <> clientTampon4.ID Then
                                    If albase.total_transac > caTampon Then
                                        caTampon = albase.total_transac
                                        clientTampon5 = albase
                                    End If
                                End If
                            Next
                            If clientTampon5 IsNot Nothing Then

                                Dim monresult5 As New lignerecent(Me)
                                monresult5.Top = ligneTop
                                monresult5.ID_Nt = clientTampon5.ID
                                monresult5.objclient = clientTampon5
                                monresult5.Left = gauche
                                monresult5.LabelNote.Text = "5-" & clientTampon5.nom & " " & clientTampon5.prenom & " [" & clientTampon5.total_transac.ToString & AppConfig.var_devise & "]"
                                monresult5.BringToFront()
                                PanelBest.Controls.Add(monresult5)
                                ligneTop = ligneTop + monresult5.Height + 3

                                Dim clientTampon6 As Cclient = Nothing
                                caTampon = 0
                                For monca = 0 To BaseClients.Count - 1
                                    albase = BaseClients.Item(monca)
                                    If albase.issupp = 0 And albase.ID <> clientTampon1.ID And albase.ID <> clientTampon2.ID And _
                                    albase.ID <> clientTampon3.ID And albase.ID <> clientTampon4.ID And albase.ID <> clientTampon5.ID Then
                                        If albase.total_transac > caTampon Then
                                            caTampon = albase.total_transac
                                            clientTampon6 = albase
                                        End If
                                    End If
                                Next
                                If clientTampon6 IsNot Nothing Then

                                    Dim monresult6 As New lignerecent(Me)
                                    monresult6.Top = ligneTop
                                    monresult6.ID_Nt = clientTampon6.ID
                                    monresult6.objclient = clientTampon6
                                    monresult6.Left = gauche
                                    monresult6.LabelNote.Text = "6-" & clientTampon6.nom & " " & clientTampon6.prenom & " [" & clientTampon6.total_transac.ToString & AppConfig.var_devise & "]"
                                    monresult6.BringToFront()
                                    PanelBest.Controls.Add(monresult6)
                                    ligneTop = ligneTop + monresult6.Height + 3
                                End If
                            End If
                        End If
                    End If
                End If
            End If


        Catch ex As Exception
            logError("rechercheBests() : " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Walks PanelResult's controls in order and skips any control whose type name contains
    ''' "Label", such as the header. The result lines are counted from 0, the one at posisearch gets
    ''' an Azure background and supplies SurbrillantIdClient, and the others are set back to white.
    ''' Every other child is cast to result.
    ''' </summary>
    Private Sub SurbrillanceValue()
        Dim c As Control
        Dim balayage As Integer = 0
        Dim nombre As Integer = PanelResult.Controls.Count
        ' The count includes the header, so nombre - 2 is the index of the last line. With one
        ' header and three lines, nombre is 4, and a posisearch of 3 wraps to 0.
        If posisearch > (nombre - 2) Then posisearch = 0

        For Each c In PanelResult.Controls
            If c.GetType().ToString.IndexOf("Label") = -1 Then
                Dim moncontrol As result = c

                If balayage = posisearch Then
                    moncontrol.BackColor = Color.Azure
                    SurbrillantIdClient = moncontrol.idclient

                Else


                    moncontrol.BackColor = Color.White
                End If

                balayage = balayage + 1
            End If
        Next

    End Sub


    ''' <summary>
    ''' Moving the mouse over either group box closes the floating panels: results, groups and help.
    ''' </summary>
    Private Sub GroupBoxL_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBoxL.MouseHover
        PanelResult.Visible = False
        PanelGroupes.Visible = False
        P_Help.Visible = False
    End Sub

    Private Sub GroupInfos_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupInfos.MouseHover
        PanelResult.Visible = False
        PanelGroupes.Visible = False
        P_Help.Visible = False
    End Sub

    ''' <summary>
    ''' The search itself runs here, on the lowercased text, and only while the result panel is
    ''' open. lastSearch makes repeated ticks with unchanged text cost nothing.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        If PanelResult.Visible = True Then
            rechercheCorrespondance(TextRecherche.Text.ToLower)
        End If

        ' The contact count is written once, while the label is empty, from CountValid.
        If LabelnbContact IsNot Nothing Then
            If LabelnbContact.Text = "" Then
                LabelnbContact.Text = BaseClients.CountValid & " " & translate.Label_Contact
            End If
        End If

        'Alerte message
        If GroupInfos.Visible Then
            If AppConfig.edittransac And AppConfig.VersionNumber = 2 Then
                If EditClient.notes.Count > 0 Then

                    P_edit_transactions.Visible = True

                Else
                    P_edit_transactions.Visible = False
                End If

            Else
                P_edit_transactions.Visible = False
            End If
        End If

    End Sub

    Private Sub GroupBoxL_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBoxL.Enter
        PanelResult.Visible = False
    End Sub

    Private Sub PanelResult_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelResult.Leave
        PanelResult.Visible = False
    End Sub


    ''' <summary>
    ''' Leaving any field writes the card back through saveToElement. Leaving the surname field also
    ''' refreshes the similar-contacts panel after the save, so it searches the saved name.
    ''' </summary>
    Private Sub T_Nom_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Nom.Leave
        saveToElement()
        rechercheSimilaire()
    End Sub

    Private Sub T_Prenom_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Prenom.Leave
        saveToElement()
    End Sub

    Private Sub T_Mail_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Mail.Leave
        saveToElement()
    End Sub

    Private Sub T_Tel_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Tel.Leave
        saveToElement()
    End Sub

    Private Sub T_port_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_port.Leave
        saveToElement()
    End Sub

    Private Sub T_Bat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Bat.Leave
        saveToElement()
    End Sub

    Private Sub T_Adresse_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Adresse.Leave
        saveToElement()
    End Sub

    Private Sub T_Code_Postal_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Code_Postal.Leave
        saveToElement()
    End Sub

    Private Sub T_Ville_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Ville.Leave
        saveToElement()
    End Sub

    Private Sub ComboDossier_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDossier.Leave
        saveToElement()
    End Sub

    ''' <summary>
    ''' ComboDossier and T_Reference also save on every key release, so their content is written
    ''' while typing, not only when focus leaves.
    ''' </summary>
    Private Sub ComboDossier_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboDossier.KeyUp
        saveToElement()
    End Sub

    ''' <summary>
    ''' A selection change saves only outside changeEnCours, which chargeByElement and VideByElement
    ''' raise while they set ComboDossier.Text.
    ''' </summary>
    Private Sub ComboDossier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDossier.SelectedIndexChanged
        If changeEnCours = False Then
            saveToElement()
        End If
    End Sub

    Private Sub T_Reference_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles T_Reference.KeyUp
        saveToElement()
    End Sub

    Private Sub T_Reference_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Reference.Leave
        saveToElement()
    End Sub

    Private Sub TextRecherche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextRecherche.Click
        afficheresult()
    End Sub

    ''' <summary>
    ''' resizeall runs first. PanelTop then gets a fixed 797 px width, and the footer is placed so
    ''' that its bottom edge sits at y = 490, whatever the size of the form.
    ''' </summary>
    Private Sub FormP_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize


        resizeall()
        PanelTop.Top = 3
        PanelTop.Left = 3
        PanelTop.Width = 797

        PanelFooter.Left = 3
        PanelFooter.Top = 490 - PanelFooter.Height
        PanelFooter.Width = PanelTop.Width

        ' Both side controls are created once, on the first resize wider than 1100 px, and are
        ' then only moved, shown or hidden. The dashboard notes are read from comment.txt in
        ' UserFolder only at that creation.
        If Me.Width > 1100 Then


            'si le formulaire est assez large on ajoute un panel de recherche avancé et le tableaux de bord
            If RechercheAvanceUser Is Nothing Then
                RechercheAvanceUser = New RechercheAvanceUserControl()

                Me.Controls.Add(RechercheAvanceUser)
                RechercheAvanceUser.BringToFront()
            End If

            If Globaltableaudebord Is Nothing Then
                Globaltableaudebord = New tableaudebord()
                Me.Controls.Add(Globaltableaudebord)
                Globaltableaudebord.BringToFront()
                Globaltableaudebord.T_Mes_Notes.Text = LireTexte(UserFolder & "\" & "comment.txt")
            End If

            ' The advanced search fills the space to the right of PanelTop. For example, with a
            ' form width of 1300, Left is 3 + 797 + 3 = 803 and Width is 1300 - 803 - 9 = 488.
            RechercheAvanceUser.Left = PanelTop.Left + PanelTop.Width + 3
            RechercheAvanceUser.Top = 0

            RechercheAvanceUser.Width = Me.Width - RechercheAvanceUser.Left - 9
            RechercheAvanceUser.Height = Me.Height - 20
            RechercheAvanceUser.Visible = True


            Globaltableaudebord.Left = PanelTop.Left
            Globaltableaudebord.Top = PanelFooter.Top + PanelFooter.Height + 1
            Globaltableaudebord.Width = PanelFooter.Width
            ' The dashboard sits just below the footer and runs down to 34 px above the bottom of
            ' the form.
            Globaltableaudebord.Height = Me.Height - PanelFooter.Top - PanelFooter.Height - 20 - 14

            Globaltableaudebord.Visible = True

        Else

            ' When the form becomes narrower, the controls are hidden but kept, so widening again
            ' does not reload the notes.
            If RechercheAvanceUser IsNot Nothing Then
                RechercheAvanceUser.Visible = False
            End If

            If Globaltableaudebord IsNot Nothing Then
                Globaltableaudebord.Visible = False
            End If


        End If

    End Sub

    ''' <summary>
    ''' Lays out the card inside GroupInfos only once transac exists. The home screen, badge and
    ''' progress bars below are laid out in every case.
    ''' </summary>
    Friend Sub resizeall()


        If transac IsNot Nothing Then

            transac.Left = 5
            transac.Top = 185
            transac.BorderStyle = Windows.Forms.BorderStyle.None
            transac.Width = GroupInfos.Width - 10


            'fidelité
            If AppConfig.affichePointsFidelite Then
                transac.Height = 170
                Panel_Fidelite.Visible = True
            Else
                transac.Height = 200
                Panel_Fidelite.Visible = False
            End If

            ' The edit button is brought to the front because it overlaps the transaction list. It
            ' is pinned 2 px inside transac's right edge, and its bottom sits 2 px below transac's
            ' bottom.
            P_edit_transactions.BringToFront()

            P_edit_transactions.Left = transac.Left + transac.Width - (P_edit_transactions.Width + 2)
            P_edit_transactions.Top = transac.Top + transac.Height - (P_edit_transactions.Height - 2)

            Panel_Fidelite.Left = 5
            Panel_Fidelite.Top = transac.Top + transac.Height + 2
            Panel_Fidelite.Height = 24

            ImgPoints.Left = 2
            ImgPoints.Top = 4
            Lb_Points.Left = ImgPoints.Left + ImgPoints.Width + 5
            Lb_Points.Height = 22
            Lb_Points.Top = 1
            Lb_Points.Width = 70
            LabelPoints.Left = Lb_Points.Left + Lb_Points.Width + 5
            LabelPoints.Top = 6

            GestFidelite.Left = LabelPoints.Left + LabelPoints.Width + 5
            GestFidelite.Top = 2
            GestFidelite.Height = 20


            TextCommentaire.Height = 70
            ' The comment box ends 5 px above the transaction list. With transac at 185, its top
            ' is 185 - 70 - 5 = 110, and its caption sits just above it.
            TextCommentaire.Top = transac.Top - TextCommentaire.Height - 5
            TextCommentaire.Left = 6
            TextCommentaire.Width = GroupInfos.Width - 12
            Labelcommentaire.Top = TextCommentaire.Top - Labelcommentaire.Height


            tendance.Left = 5
            tendance.Top = 30

            ' The status images are placed from the right edge of GroupInfos. The alert image sits
            ' to the left of RecentTouch, at the same height.
            RecentTouch.Left = GroupInfos.Width - RecentTouch.Width - 30
            RecentTouch.Top = tendance.Top

            AlerteImage.Left = RecentTouch.Left - AlerteImage.Width - 2
            AlerteImage.Top = RecentTouch.Top

            LabelCR.Top = RecentTouch.Top + RecentTouch.Height + 2
            ' LabelCR is centred under RecentTouch. The half-width difference is computed with /,
            ' which gives a Double that is rounded to Integer when it is assigned.
            LabelCR.Left = RecentTouch.Left - (LabelCR.Width - RecentTouch.Width) / 2


            P_Menu.Width = 100
            P_Menu.Height = 22
            P_Menu.Left = 10
            P_Menu.Top = 10

            ' PanelSimilaire covers GroupInfos exactly. PanelStart covers it too, but 25 px
            ' shorter.
            PanelSimilaire.Left = GroupInfos.Left
            PanelSimilaire.Top = GroupInfos.Top
            PanelSimilaire.Width = GroupInfos.Width
            PanelSimilaire.Height = GroupInfos.Height

            PanelStart.Left = GroupInfos.Left
            PanelStart.Top = GroupInfos.Top
            PanelStart.Width = GroupInfos.Width
            PanelStart.Height = GroupInfos.Height - 25
            PanelStart.BorderStyle = Windows.Forms.BorderStyle.None


            LabelStart.Left = 89
            LabelStart.Top = 113
            LabelStart.Width = 236
            LabelStart.Height = 190
            LabelStart.BorderStyle = Windows.Forms.BorderStyle.None
            LabelStart.Text = translate.MESS_Start


            LabelG.Left = tendance.Height + tendance.Left + 5
            LabelG.Top = tendance.Top

            ' The tags box and the group picker panel under it follow LabelG, which is placed to
            ' the right of the tendance image.
            Groupes.Left = LabelG.Left
            Groupes.Top = LabelG.Top + LabelG.Height + 2
            Groupes.Width = 170
            Groupes.Height = 40

            PanelGroupes.Left = Groupes.Left
            PanelGroupes.Top = Groupes.Top + Groupes.Height
            PanelListe.BorderStyle = Windows.Forms.BorderStyle.None
            PanelBest.BorderStyle = Windows.Forms.BorderStyle.None


        End If

        ' This part runs even when transac is Nothing, so the home screen and the top bar are
        ' always laid out.
        redimAccueil()

        Badge.Left = 128
        Badge.Top = 9
        Badge.Width = 460
        Badge.Height = 21

        barreGray.Left = 4
        barreGray.Height = 12
        barreGray.Width = 120
        barreGray.Top = 5
        barreGray.BorderStyle = Windows.Forms.BorderStyle.FixedSingle

        ' barrePurple starts at barreGray's position with a fixed width of 12 px, inside the 120
        ' px gray bar.
        barrePurple.Left = barreGray.Left
        barrePurple.Height = 12
        barrePurple.Width = 12
        barrePurple.Top = barreGray.Top
        barrePurple.BorderStyle = Windows.Forms.BorderStyle.FixedSingle


        P_start.Left = 132
        P_start.Top = 2

        LabelBonus.Width = 100
        LabelBonus.Top = 4
        ' LabelBonus follows P_start with a 4 px gap and takes the same height.
        LabelBonus.Left = P_start.Left + P_start.Width + 4
        LabelBonus.Height = P_start.Height

    End Sub

End Class
