''' <summary>The advanced search and the wide window's dashboard.</summary>
Public Class RechercheAvanceeTests

    ''' <summary>
    ''' Clicks search and returns the result labels in panel order. ToList takes a snapshot before
    ''' the next criterion is changed.
    ''' </summary>
    Private Shared Function Trouves(r As RechercheAvanceUserControl) As IEnumerable(Of String)
        r.BtnRechercher.PerformClick()
        Return r.PanelResult.Controls.OfType(Of result).Select(Function(l) l.LabelName.Text).ToList()
    End Function

    <Fact>
    Public Sub LaRechercheTrouveParGroupeEtParTotalEtOuvreUnClient()
        Dim paul = Client("Martin", "Paul", "paul@example.org")
        paul.tags = "Vip "
        paul.notes.Add(New Cnote With {.commentaire = "Vin", .valu = "150"})
        Dim anne = Client("Durand", "Anne", "anne@example.org")
        ' Anne's "Vipere" tag must not match the "Vip" group, so only Paul is found for it.
        anne.tags = "Amis Vipere "
        anne.notes.Add(New Cnote With {.commentaire = "Pain", .valu = "20"})
        DossierAvecClients(paul, anne, Client("Petit", "Luc", "luc@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.RechercheAvance.PerformClick()
                  Dim fenetre = Application.OpenForms.OfType(Of RechercheAvance).Single()
                  Dim r = fenetre.Controls.OfType(Of RechercheAvanceUserControl).Single()
                  Assert.True(r.Width > 400)
                  ' The group list holds each tag once, sorted, gathered from all clients; Luc
                  ' adds nothing because he has no tags.
                  Assert.Equal({"Amis", "Vip", "Vipere"}, r.ListBoxGroupes.Items.Cast(Of Object).Select(Function(o) o.ToString()))

                  r.ListBoxGroupes.SelectedItem = "Vip"
                  Assert.Equal({"Martin Paul"}, Trouves(r))
                  ' Index -1 clears the group filter so the next criterion is tested alone.
                  r.ListBoxGroupes.SelectedIndex = -1
                  ' The totals are Paul 150, Anne 20 and Luc 0 (no notes), so a threshold of 19
                  ' keeps Paul and Anne and drops Luc.
                  r.TextSumTransac.Text = "19"
                  Assert.Equal({"Martin Paul", "Durand Anne"}, Trouves(r))
                  r.TextSumTransac.Text = ""
                  r.TextSearch.Text = "uc@"
                  Assert.Equal({"Petit Luc"}, Trouves(r))
                  r.TextSearch.Text = ""
                  ' Lower-case "pain" matches the note "Pain", so the purchase search ignores
                  ' case.
                  r.TextTransaction.Text = "pain"
                  Assert.Equal({"Durand Anne"}, Trouves(r))

                  ' Clicking a result loads that client into the main form, which shows up in
                  ' T_Nom.
                  Declencher(r.PanelResult.Controls.OfType(Of result).Single().LabelName, "Click")
                  Assert.Equal("Durand", f.T_Nom.Text)
                  fenetre.Close()
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LaFenetreLargeMontreLaRechercheEtLesNotes()
        Dim d = DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        File.WriteAllText(CRM(d) & "/comment.txt", "Appeler le fournisseur")
        SurUI(Sub()
                  Dim f = Demarrer()
                  ' The search panel is not built at the default size; it appears only once the
                  ' form is widened.
                  Assert.Null(f.RechercheAvanceUser)
                  f.Width = 1250
                  f.Height = 800
                  ' DoEvents lets the resize handlers run before the layout is checked.
                  Application.DoEvents()
                  Assert.True(f.RechercheAvanceUser.Visible)
                  Assert.True(f.RechercheAvanceUser.Left >= 800)
                  Assert.True(f.Globaltableaudebord.Visible)
                  Assert.True(f.Globaltableaudebord.Top >= 490)
                  ' The dashboard notes are loaded from comment.txt in the CRM folder.
                  Assert.Equal("Appeler le fournisseur", f.Globaltableaudebord.T_Mes_Notes.Text)
                  ' Adding a group to the chosen client must also update the group list of the
                  ' embedded search panel.
                  f.choseclient(f.BaseClients.Item(0))
                  Declencher(f.Groupes, "MouseDown", Souris())
                  f.ComboGroupes.Text = "Nouveau"
                  f.GroupAdd.PerformClick()
                  Assert.Contains("Nouveau", f.RechercheAvanceUser.ListBoxGroupes.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                  f.Globaltableaudebord.T_Mes_Notes.Text = "Commander du vin"
                  Fermer(f)
              End Sub)
        ' The edited note was written back to comment.txt by the time the form was closed.
        Assert.Equal("Commander du vin", File.ReadAllText(CRM(d) & "/comment.txt"))
    End Sub
End Class
