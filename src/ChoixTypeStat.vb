''' <summary>
''' A dialog that lets the user pick one of four PDF statistics reports on the client base of the
''' owning form, then opens the result. Each button handler follows the same path: it stops when
''' fp_p has too few clients, shows a wait cursor, has a report object write a fixed-named PDF under
''' UserFolder/Temp, starts that file, restores the cursor and closes the dialog. fp_p must be set
''' before any button is clicked, because every handler reads fp_p.BaseClients first. Button
''' captions are translated when the form loads.
''' </summary>
Public Class ChoixTypeStat
    Friend fp_p As FormP
    Private Sub BtnProduits_Click(sender As System.Object, e As System.EventArgs) Handles BtnProduits.Click
        ' The products report needs at least two clients. The other three reports accept a single
        ' client.
        If fp_p.BaseClients.Count < 2 Then
            MsgBox("Pas assez de données pour établir des statistiques !")
            Exit Sub
        End If
        Dim nom_fichier As String

        ' realiseStatistiquesPDF takes no path, so this name is only the file opened afterwards
        ' and has to match where that method writes.
        nom_fichier = UserFolder & "/Temp/Statistiques.pdf"
        Me.Cursor = Cursors.WaitCursor
        Dim stts As New Cls_Stat(fp_p)
        stts.realiseStatistiquesPDF()
        ' Only the opening step is inside Try. An exception from the report method leaves the
        ' handler before the cursor is reset or the dialog closes.
        Try
            Dim lecteurPDF As New System.Diagnostics.Process()
            lecteurPDF.StartInfo.FileName = nom_fichier
            lecteurPDF.Start()
            ' Close releases only this Process object. The program started on the PDF keeps
            ' running.
            lecteurPDF.Close()
        Catch ex As Exception
            MsgBox("Erreur Ouverture Fichier !! Fichier déjà ouvert ???")
        End Try
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub BtnClients_Click(sender As System.Object, e As System.EventArgs) Handles BtnClients.Click
        If fp_p.BaseClients.Count < 1 Then
            MsgBox("Pas assez de données pour établir des statistiques !")
            Exit Sub
        End If
        Dim nom_fichier As String

        ' This is the path that listeClientsPDF must write to, because the file is opened right
        ' after that call returns.
        nom_fichier = UserFolder & "/Temp/ListeClients.pdf"
        Me.Cursor = Cursors.WaitCursor
        Dim stts As New Cls_Stat(fp_p)
        stts.listeClientsPDF()
        Try
            Dim lecteurPDF As New System.Diagnostics.Process()
            lecteurPDF.StartInfo.FileName = nom_fichier
            lecteurPDF.Start()
            lecteurPDF.Close()
        Catch ex As Exception
            MsgBox("Erreur Ouverture Fichier !! Fichier déjà ouvert ???")
        End Try
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub ChoixTypeStat_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        traductionChamps()
    End Sub

    Private Sub traductionChamps()
        ' Any language tag that contains uppercase FR, such as fr-FR, keeps the French captions
        ' from the designer. Other tags first get English, and the blocks below then override it
        ' for known tags.
        If (LangageApplication.IndexOf("FR") <> -1) Then
            Exit Sub
        End If

        Text = "Output type"
        BtnProduits.Text = "Products and best customers"
        BtnClients.Text = "List customers and their comments"
        BtnFirstTouch.Text = "Date first contact"
        BtnTrancheAges.Text = "Distribution by age"

        If (LangageApplication = "it-IT") Then
            Text = "Tipo di uscita"
            BtnProduits.Text = "Prodotti e migliori clienti"
            BtnClients.Text = "Elenco dei Clienti e le loro osservazioni"
            BtnFirstTouch.Text = "Data di primo contatto"
            BtnTrancheAges.Text = "Distribuzione per età"
        End If

        ' German sets only the title and the first two buttons, so the date and age buttons keep
        ' the English captions set above.
        If (LangageApplication = "de-DE") Then
            Text = "Art des Ausgangs"
            BtnProduits.Text = "Produkte und besten Kunden"
            BtnClients.Text = "Liste der Kunden und ihre Kommentare"
        End If

        ' Base does not contain uppercase FR, so it gets past the first check and receives French
        ' captions here.
        If (LangageApplication = "Base") Then
            Text = "Type de sortie"
            BtnProduits.Text = "Produits et Meilleurs Clients"
            BtnClients.Text = "Liste des Clients et leurs commentaires"
            BtnFirstTouch.Text = "Date premier contact"
            BtnTrancheAges.Text = "Répartition par tranches d'âge"
        End If
    End Sub

    Private Sub BtnFirstTouch_Click(sender As System.Object, e As System.EventArgs) Handles BtnFirstTouch.Click
        If fp_p.BaseClients.Count < 1 Then
            MsgBox("Pas assez de données pour établir des statistiques !")
            Exit Sub
        End If
        Dim nom_fichier As String

        ' The date list is opened from the same file name as the client list, so listeClientsDate
        ' has to write its output there.
        nom_fichier = UserFolder & "/Temp/ListeClients.pdf"
        Me.Cursor = Cursors.WaitCursor
        Dim stts As New Cls_Stat(fp_p)
        stts.listeClientsDate()
        Try
            Dim lecteurPDF As New System.Diagnostics.Process()
            lecteurPDF.StartInfo.FileName = nom_fichier
            lecteurPDF.Start()
            lecteurPDF.Close()
        Catch ex As Exception
            MsgBox("Erreur Ouverture Fichier !! Fichier déjà ouvert ???")
        End Try
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub BtnTrancheAges_Click(sender As System.Object, e As System.EventArgs) Handles BtnTrancheAges.Click
        If fp_p.BaseClients.Count < 1 Then
            MsgBox("Pas assez de données pour établir des statistiques !")
            Exit Sub
        End If
        Dim nom_fichier As String

        nom_fichier = UserFolder & "/Temp/RepartAge.pdf"
        Me.Cursor = Cursors.WaitCursor
        ' Unlike the other reports, this one receives its client base, title and output path
        ' directly instead of reading them from fp_p.
        Dim stts As New Cls_RepartitionAge
        stts.BaseClientImprime = fp_p.BaseClients
        ' The total of all transactions, followed by the currency label, fills the {value} slot in
        ' the title.
        Dim chiffre_affaire As String = fp_p.BaseClients.allTransactSum() & " " & var_devise
        Dim ligne_total As String = "Sales distribution by age (for {value})"
        ' Only fr-FR and it-IT get a translated title. Every other tag, including Base and de-DE,
        ' keeps the English one.
        If (LangageApplication = "fr-FR") Then
            ligne_total = "Répartition ventes par tranches d'âge (pour {value})"
        End If
        If (LangageApplication = "it-IT") Then
            ligne_total = "Distribuzione di vendita per età (per {value})"
        End If
        ' For a total of 1500 with currency EUR, the English title becomes "Sales distribution by
        ' age (for 1500 EUR)".
        ligne_total = ligne_total.Replace("{value}", chiffre_affaire)
        stts.TitrePhr = ligne_total
        stts.realiseRepartitionAgePDF(nom_fichier)
        Try
            Dim lecteurPDF As New System.Diagnostics.Process()
            lecteurPDF.StartInfo.FileName = nom_fichier
            lecteurPDF.Start()
            lecteurPDF.Close()
        Catch ex As Exception
            MsgBox("Erreur Ouverture Fichier !! Fichier déjà ouvert ???")
        End Try
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub
End Class
