''' <summary>
''' Advanced search on translate.FoP's customer base, with the filters of
''' SendMailForm.chargebyfiltres: text in name, first name or mail, transaction label, group and
''' minimum total. As there, a customer matching any filter set is found, and with no filter
''' every customer not deleted is. A row opens its customer.
''' </summary>
Public Class RechercheAvanceUserControl

    Private Sub RechercheAvanceUserControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The groups in use, as FormP suggests them; FormP's GroupAdd_Click adds the new ones.
        For Each g In FoP.ComboGroupes.Items
            ListBoxGroupes.Items.Add(g)
        Next
    End Sub

    Private Sub RechercheAvanceUserControl_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim largeur As Integer = Me.Width - 20
        TextSearch.Left = 10
        TextSearch.Width = largeur
        TextTransaction.Left = 10
        TextTransaction.Width = largeur
        ListBoxGroupes.Left = 10
        ListBoxGroupes.Width = largeur
        TextSumTransac.Left = 10
        TextSumTransac.Width = largeur
        PanelResult.Left = 10
        PanelResult.Width = largeur
        BtnRechercher.Left = Me.Width - BtnRechercher.Width - 10
        LabelResultat.Width = BtnRechercher.Left - LabelResultat.Left - 5
        PanelResult.Height = Math.Max(0, Me.Height - PanelResult.Top - 10)
        For Each r As Control In PanelResult.Controls
            r.Width = PanelResult.Width - 25
        Next
    End Sub

    Private Sub BtnRechercher_Click(sender As Object, e As EventArgs) Handles BtnRechercher.Click
        Dim texte As String = TextSearch.Text.ToLower
        Dim transac As String = TextTransaction.Text.ToLower
        Dim groupe As String = ""
        If ListBoxGroupes.SelectedItem IsNot Nothing Then groupe = ListBoxGroupes.SelectedItem.ToString.ToLower.Trim
        Dim somme As Single = ModuleOuvrir.trouveval(TextSumTransac.Text)

        PanelResult.Controls.Clear()
        Dim haut As Integer = 3
        Dim total As Integer = 0
        For i As Integer = 0 To FoP.BaseClients.Count - 1
            Dim ch As Cclient = FoP.BaseClients.Item(i)
            If ch.issupp = 0 Then
                Dim trouve As Boolean = (texte = "" And transac = "" And groupe = "" And somme = 0)
                If texte <> "" And (ch.nom.ToLower.IndexOf(texte) <> -1 Or ch.prenom.ToLower.IndexOf(texte) <> -1 Or ch.mail.ToLower.IndexOf(texte) <> -1) Then trouve = True
                If transac <> "" And ch.alltransac.ToLower.IndexOf(transac) <> -1 Then trouve = True
                If groupe <> "" And (" " & ch.tags.ToLower.Replace(";", " ") & " ").IndexOf(" " & groupe & " ") <> -1 Then trouve = True
                If somme > 0 And ch.total_transac > somme Then trouve = True
                If trouve Then
                    Dim ligne As New result(FoP)
                    ligne.objclient = ch
                    ligne.idclient = ch.ID
                    ligne.LabelName.Text = ch.nom & " " & ch.prenom
                    ligne.LabelMail.Text = ch.mail
                    ligne.Top = haut
                    ligne.Left = 3
                    ligne.Width = PanelResult.Width - 25
                    PanelResult.Controls.Add(ligne)
                    haut = haut + ligne.Height + 3
                    total = total + 1
                End If
            End If
        Next
        LabelResultat.Text = CStr(total) & " " & translate.MESS_Result
    End Sub
End Class
