Public Class DemarrageTests

    <Fact>
    Public Sub SansBaseLaFenetreSOuvreEnNouveauClientEtCreeLeDossier()
        Dim d = NouveauDossier()
        SurUI(Sub()
                  Dim f = Demarrer()
                  Assert.NotNull(f)
                  Assert.True(f.BtnAddValid.Visible)
                  ' Under Mono the form is scaled to its font: the button must stay above the footer.
                  Assert.True(f.GroupBoxL.Top + f.BtnAddValid.Bottom <= f.PanelFooter.Top)
                  Assert.False(f.PanelListe.Visible)
                  Assert.Contains("VERSION LIGHT", f.Text)
                  Fermer(f)
              End Sub)
        Assert.True(File.Exists(CRM(d) & "/loca.txt"))
        Assert.NotEmpty(Directory.GetFiles(CRM(d) & "/backup"))
        Assert.True(File.Exists(CRM(d) & "/basecontact.xml"))
        Assert.True(File.Exists(CRM(d) & "/AppConfig.xml"))
    End Sub

    <Fact>
    Public Sub AvecDeuxClientsElleSOuvreSurLAccueilQuiLesListe()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"), Client("Durand", "Anne", "anne@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  Assert.True(f.PanelListe.Visible)
                  Assert.False(f.GroupBoxL.Visible)
                  Dim lignes = f.PanelListe.Controls.OfType(Of lignerecent).Select(Function(l) l.LabelNote.Text).ToList()
                  Assert.Equal({"Martin Paul", "Durand Anne"}, lignes)
                  Fermer(f)
              End Sub)
    End Sub
End Class
