''' <summary>
''' Shows, in PanelListe, one contact_alerte entry for each customer of translate.FoP.BaseClients
''' with issupp 0 and have_alerte True, and puts their count in LabelPersonnes. rechercheAlertes
''' fills the list on load and, being Friend, can run again to rebuild it; when no customer
''' qualifies, the form closes itself.
''' </summary>
Public Class VisuAlertes

    Private Sub VisuAlertes_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        faP = Nothing
    End Sub

    Private Sub VisuAlertes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rechercheAlertes()
    End Sub
    Friend Sub rechercheAlertes()
        ' Clearing first lets this run again as a refresh without duplicating entries. Each entry
        ' is disposed, which also takes it out of the panel.
        While PanelListe.Controls.Count > 0
            PanelListe.Controls(0).Dispose()
        End While
        PanelListe.Controls.Clear()
        Dim cli As Cclient

        ' Entries are stacked from 5 pixels down, each placed at the previous top plus its height
        ' plus 3, so with 40-pixel entries the tops are 5, 48 and 91.
        Dim topc As Integer = 5

        Dim k As Integer

        Dim cpt As Integer = 0

        For k = 0 To translate.FoP.BaseClients.Count - 1
            cli = translate.FoP.BaseClients(k)
            If cli.issupp = 0 Then
                If cli.have_alerte = True Then
                    Dim conts As New contact_alerte(translate.FoP, Me)

                    conts.Top = topc
                    conts.Width = PanelListe.Width * 0.92
                    conts.ID_Nt = cli.ID
                    conts.objclient = cli
                    conts.Left = 5

                    conts.LabelNOMPRENOM.Text = cli.nom & " " & cli.prenom
                    conts.LabelDateAlerte.Text = "limite de l'alerte " & cli.date_alerte.ToShortDateString

                    conts.BringToFront()
                    PanelListe.Controls.Add(conts)
                    topc = topc + conts.Height + 3
                    cpt = cpt + 1

                End If
            End If
        Next

        ' The form closes even when this runs during Load, so an empty list is not left on screen.
        If cpt = 0 Then Me.Close()

        If cpt = 1 Then LabelPersonnes.Text = cpt & " personne à rappeler !"
        If cpt > 1 Then LabelPersonnes.Text = cpt & " personnes à rappeler !"

    End Sub
End Class
