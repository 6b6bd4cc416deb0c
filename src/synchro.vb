' Merges the local client base into the shared base file on a form that logs each step. On each
' TimerExecute tick, Synchro_All loads the shared base into BaseGlobale and applies local new,
' modified and remotely deleted clients. It then applies removed, new and modified notes, saves
' the result back and enables TimerClose, which ends the application. On a missing file or any
' error it stops the timer and enables Cancel, and the form can be closed only in that state. A
' backup of the local base is written when the form loads.
Imports System.IO
Public Class Synchro
    ''' <summary>
    ''' Shared client base, read from AppConfig.connexion_base on each run. Local changes are merged
    ''' into it, and it is written back to the same path.
    ''' </summary>
    Friend BaseGlobale As Cclients
    ''' <summary>
    ''' Line break appended after each log message.
    ''' </summary>
    Friend sli As String = vbCrLf


    Private Sub Synchro_All()

        Try
            ' This changes the gap between ticks from 1 to 3 seconds. The timer is stopped below
            ' when the shared file is missing or the merge fails.
            TimerExecute.Interval = 3000

            ' If the shared file is missing, nothing is written, the timer stops and Cancel is
            ' enabled so the form can be closed.
            If File.Exists(AppConfig.connexion_base) Then
                BaseGlobale = ModuleOuvrir.OuvrirClients(AppConfig.connexion_base)
                addLog("Chargement Base")
            Else
                BtnCancel.Enabled = True
                TimerExecute.Enabled = False
                addLog("Fichier base introuvable !!")
                Exit Sub
            End If

            Dim indexClient As Integer

            ' Each local client is tested against three independent conditions, so in one pass a
            ' client can be both added and then updated or marked as deleted.
            For indexClient = 0 To translate.FoP.BaseClients.Count - 1

                Dim Cclientact As Cclient = translate.FoP.BaseClients.Item(indexClient)

                If Cclientact.isnew And Cclientact.issupp = 0 Then

                    BaseGlobale.Add(Cclientact)

                    addLog("Ajout de " & Cclientact.nom & " " & Cclientact.prenom & " " & Cclientact.mail)

                End If

                ' MODIFICATIONS 
                If Cclientact.ismodif And Cclientact.issupp = 0 And Not (Cclientact.issuppdistant) Then
                    ' Updates are matched by ID. A modified client missing from the shared base is
                    ' skipped without a log line.
                    Dim ClientGlob As Cclient = BaseGlobale.GetByID(Cclientact.ID)
                    If ClientGlob IsNot Nothing Then

                        addLog("Maj - " & Cclientact.nom & " " & Cclientact.prenom & " " & Cclientact.mail)

                        ClientGlob.nom = Cclientact.nom
                        ClientGlob.prenom = Cclientact.prenom
                        ClientGlob.mail = Cclientact.mail

                        ClientGlob.batiment = Cclientact.batiment
                        ClientGlob.adresse = Cclientact.adresse
                        ClientGlob.codepostal = Cclientact.codepostal
                        ClientGlob.commune = Cclientact.commune

                        ClientGlob.tel = Cclientact.tel
                        ClientGlob.port = Cclientact.port
                        ClientGlob.commentaire = Cclientact.commentaire
                        ClientGlob.tendance = Cclientact.tendance
                        ClientGlob.tags = Cclientact.tags
                        ClientGlob.intouch = Cclientact.intouch

                        ClientGlob.histo_fidelite = Cclientact.histo_fidelite
                        ClientGlob.delta_fidelite = Cclientact.delta_fidelite
                        ClientGlob.have_alerte = Cclientact.have_alerte
                        ClientGlob.date_alerte = Cclientact.date_alerte
                        ClientGlob.date_debut = Cclientact.date_debut

                        ClientGlob.dossier = Cclientact.dossier
                        ClientGlob.reference = Cclientact.reference
                        ClientGlob.haveDateNaissance = Cclientact.haveDateNaissance
                        ' A failed birth-date copy is ignored, and the shared record keeps its
                        ' previous date.
                        Try
                            ClientGlob.DateNaissance = Cclientact.DateNaissance
                        Catch ex As Exception

                        End Try
                    End If
                End If
                ' Remote deletion only flags the shared record with issupp = 1; the record is not
                ' removed from BaseGlobale.
                If Cclientact.issuppdistant Then
                    Dim ClientGlob As Cclient = BaseGlobale.GetByID(Cclientact.ID)
                    If ClientGlob IsNot Nothing Then
                        addLog("Supression de " & Cclientact.nom & " " & Cclientact.prenom & " " & Cclientact.mail)

                        ClientGlob.issupp = 1
                    End If
                End If

            Next indexClient

            ' SUPRESSION donnees Table FINANCE
            For indexClient = 0 To translate.FoP.notesSupp.Count - 1
                Dim Note As Cnote = translate.FoP.notesSupp.Item(indexClient)
                ' The note's own idclient finds the shared client, and the local base is not
                ' consulted. A note whose client isn't in the shared base is skipped silently.
                Dim ClientGlob As Cclient = BaseGlobale.GetByID(Note.idclient)
                If ClientGlob IsNot Nothing Then
                    ClientGlob.notes.Remove(Note.ID, "0")
                    addLog("Supression Transaction " & Note.commentaire & Note.valuP)
                End If
            Next indexClient

            ' MODIFICATIONS / AJOUT Finance
            For indexClient = 0 To translate.FoP.BaseClients.Count - 1

                Dim Cclientact As Cclient = translate.FoP.BaseClients.Item(indexClient)

                For indexNote As Integer = 0 To Cclientact.notes.Count - 1

                    Dim NoteRem As Cnote = Cclientact.notes.Item(indexNote)

                    If NoteRem.isnew Then
                        Dim ClientGlob As Cclient = BaseGlobale.GetByID(Cclientact.ID)
                        ' A new client was added above as the same object, with its notes.
                        If ClientGlob IsNot Nothing And ClientGlob IsNot Cclientact Then
                            ClientGlob.notes.Add(NoteRem)
                            addLog("Ajout - Transac " & NoteRem.commentaire & NoteRem.valuP)
                        End If
                    End If
                    ' A note that is both new and modified is only added, never updated here. One no
                    ' longer in the shared record is skipped.
                    If NoteRem.ismodif And Not (NoteRem.isnew) Then
                        Dim ClientGlob As Cclient = BaseGlobale.GetByID(Cclientact.ID)
                        If ClientGlob IsNot Nothing AndAlso ClientGlob.notes.GetByID(NoteRem.ID) IsNot Nothing Then

                            ClientGlob.notes.GetByID(NoteRem.ID).commentaire = NoteRem.commentaire
                            ClientGlob.notes.GetByID(NoteRem.ID).valu = NoteRem.valu
                            ClientGlob.notes.GetByID(NoteRem.ID).regle = NoteRem.regle
                            ' Both dates go through helperDate in one Try. If the first fails,
                            ' date_com is left unchanged too, nothing is logged for the error, and
                            ' the update line below is still logged.
                            Try
                                ClientGlob.notes.GetByID(NoteRem.ID).dateRegle = ModuleOuvrir.helperDate(NoteRem.dateRegle)
                                ClientGlob.notes.GetByID(NoteRem.ID).date_com = ModuleOuvrir.helperDate(NoteRem.date_com)
                            Catch ex As Exception

                            End Try
                            addLog("Maj - Transac " & NoteRem.commentaire & NoteRem.valuP)
                        End If
                    End If
                Next indexNote

            Next indexClient


            ' The save comes after every merge step, so an exception in any step above leaves the
            ' shared file on disk as it was loaded.
            ModuleEnregistrement.SauvegardeClients(BaseGlobale, AppConfig.connexion_base)
            addLog("Syncr OK")
            ' On success, control passes to TimerClose, whose tick closes the splash form and ends
            ' the process.
            TimerClose.Enabled = True
        Catch ex As Exception
            ' Any exception ends the run, and only its message goes to the log. Stopping
            ' TimerExecute prevents a retry, and enabling Cancel lets the user close the form.
            addLog(ex.Message)
            BtnCancel.Enabled = True
            TimerExecute.Enabled = False
        End Try


    End Sub

    Private Sub addLog(ByVal mess As String)
        TextLog.Text = TextLog.Text & mess & sli
    End Sub

    Private Sub Synchro_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While Cancel is disabled, closing is refused. Once it is enabled, End terminates the
        ' whole process instead of closing just this form.
        If BtnCancel.Enabled = False Then
            e.Cancel = True
        Else
            End
        End If
    End Sub


    Private Sub synchro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The backup is written when the form loads, before Synchro_All runs from a tick. The name
        ' stops at the hour and its fields are not zero-padded (hour 9 gives "-9-aftermaj"), so
        ' two runs within the same hour use the same file name.
        SauvegardeClients(translate.FoP.BaseClients, WriteUserFolder.UserFolder & "\backup\" & "basecontact_backup_" & Date.Now.Year & "-" & Date.Now.Month & "-" & Date.Now.Day & "-" & Date.Now.Hour & "-" & "aftermaj" & ".xml")
    End Sub


    Private Sub TimerExecute_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerExecute.Tick
        ' Each tick reruns the whole merge from a fresh load of the shared file.
        Synchro_All()
    End Sub

    Private Sub TimerClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClose.Tick
        ' Closes the splash form, then End terminates the application.
        translate.FoSplash.Close()
        End
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Close raises FormClosing, which ends the process, because Cancel is always enabled when
        ' this click can happen.
        Close()
        End
    End Sub
End Class
