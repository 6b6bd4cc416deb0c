''' <summary>The call lists, opened from the footer.</summary>
Public Class PhoningTests

    <Fact>
    Public Sub UneListeSeCreeSeTravailleEtSeSupprime()
        ' Tags are space-terminated words; Petit's "Supervip" must not count as "Vip", so a list
        ' built from the "Vip" group should hold two clients.
        Dim vip1 = Client("Martin", "Paul", "paul@example.org")
        vip1.tags = "Vip "
        Dim vip2 = Client("Durand", "Anne", "anne@example.org")
        vip2.tags = "Vip Amis "
        Dim petit = Client("Petit", "Luc", "luc@example.org")
        petit.tags = "Supervip "
        ' The base order is Martin, Petit, Durand, so the new list is expected to show Martin then
        ' Durand, with Petit left out.
        Dim d = DossierAvecClients(vip1, petit, vip2)
        Dim fichier = CRM(d) & "/phoning/Rappels.xml"
        SurUI(Sub()
                  Dim f = Demarrer()
                  ' The option is emptied before the click, and no list file exists yet;
                  ' activating the list window then opens NewListe, as the next lines check.
                  AppConfig.var_phoning = ""
                  Declencher(f.Phonning, "Click")
                  Attendre(500)
                  Dim liste = Application.OpenForms.OfType(Of PhoningList).Single()
                  ' Sans gestionnaire de fenêtres, Xvfb n'active pas la fenêtre : on le fait comme lui.
                  Declencher(liste, "Activated")
                  Dim nouvelle = Application.OpenForms.OfType(Of NewListe).Single()
                  nouvelle.TextName.Text = "Rappels"
                  nouvelle.RadioChoice2.Checked = True
                  nouvelle.ListBoxGroupes.SelectedItem = "Vip"
                  nouvelle.BtnOK.PerformClick()
                  ' The list file is read back through PhoningOuvrir, apart from the window, and
                  ' holds only the two Vip clients.
                  Assert.Equal(2, PhoningOuvrir.OuvrirPhoningList(fichier).Count)
                  Assert.Equal({"Rappels"}, liste.ComboPhoning.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                  Assert.Equal("Rappels", liste.ComboPhoning.Text)
                  Dim lignes = liste.PanelListe.Controls.OfType(Of UserCall).ToList()
                  Assert.Equal({"MARTIN PAUL", "DURAND ANNE"}, lignes.Select(Function(l) l.NomPrenom.Text))
                  Attendre(300)

                  ' One click on Anne's touch control, plus a comment committed by KeyUp, must
                  ' both be saved, because the list is closed and reopened below.
                  Declencher(lignes(1).RecentTouch, "Click")
                  lignes(1).TextCommentaire.Text = "Rappeler lundi"
                  Declencher(lignes(1).TextCommentaire, "KeyUp", New KeyEventArgs(Keys.I))
                  liste.Close()
                  ' Une autre liste, dont un champ ne se lit pas comme un nombre.
                  File.WriteAllText(CRM(d) & "/phoning/Autre.xml", "<d><Client><ID>" & petit.ID & "</ID><IDB>2</IDB><intouch>x</intouch><commentaire /><end>end</end></Client></d>")

                  ' With list files now on disk, opening the window again must not offer NewListe.
                  Declencher(f.Phonning, "Click")
                  Attendre(300)
                  liste = Application.OpenForms.OfType(Of PhoningList).Single()
                  Declencher(liste, "Activated")
                  Assert.Empty(Application.OpenForms.OfType(Of NewListe))
                  Dim anne = liste.PanelListe.Controls.OfType(Of UserCall).Last()
                  ' A single RecentTouch click left the touch count at 1.
                  Assert.Equal(1, anne.obj_Client.intouch)
                  Assert.Equal("Rappeler lundi", anne.TextCommentaire.Text)
                  ' Selecting "Autre" loads a file whose intouch field is "x"; the list still
                  ' shows its one client.
                  liste.ComboPhoning.SelectedItem = "Autre"
                  Assert.Equal({"PETIT LUC"}, liste.PanelListe.Controls.OfType(Of UserCall).Select(Function(l) l.NomPrenom.Text))
                  liste.ComboPhoning.SelectedItem = "Rappels"

                  ' Deleting the current list removes its file and its combo entry, leaving only
                  ' "Autre".
                  Declencher(liste.DeleteList, "Click")
                  Assert.False(File.Exists(fichier))
                  Assert.Equal({"Autre"}, liste.ComboPhoning.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                  liste.Close()
                  Fermer(f)
              End Sub)
    End Sub
End Class
