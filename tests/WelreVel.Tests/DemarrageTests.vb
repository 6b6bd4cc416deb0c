Public Class DemarrageTests

    <Fact>
    Public Sub SansBaseLaFenetreSOuvreEnNouveauClientEtCreeLeDossier()
        Dim d = NouveauDossier()
        SurUI(Sub()
                  Dim f = Demarrer()
                  Assert.NotNull(f)
                  Assert.True(f.BtnAddValid.Visible)
                  ' With "Microsoft Sans Serif" aliased to Liberation Sans the form keeps its designed
                  ' size: these controls lie inside the window, and the card's ones above the footer.
                  Dim fenetre = f.RectangleToScreen(f.ClientRectangle)
                  Dim pied = f.PanelFooter.Parent.RectangleToScreen(f.PanelFooter.Bounds)
                  For Each c As Control In {f.Phonning, f.P_stat, f.LinkLabelSuppClient, f.BtnAddValid}
                      Dim r = c.Parent.RectangleToScreen(c.Bounds)
                      Assert.True(fenetre.Contains(r), c.Name & " " & r.ToString())
                      If c.Parent IsNot f.PanelFooter Then Assert.False(r.IntersectsWith(pied), c.Name & " " & r.ToString())
                  Next
                  Assert.False(f.PanelListe.Visible)
                  Assert.Contains("VERSION LIGHT", f.Text)
                  Fermer(f)
              End Sub)
        Assert.True(File.Exists(CRM(d) & "/loca.txt"))
        Assert.NotEmpty(Directory.GetFiles(CRM(d) & "/backup"))
        Assert.True(File.Exists(CRM(d) & "/basecontact.xml"))
        Assert.True(File.Exists(CRM(d) & "/AppConfig.xml"))
    End Sub
End Class
