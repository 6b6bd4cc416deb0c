''' <summary>
''' Checks the program's first start and its reading back of a saved base. The first test starts
''' from an empty user folder and expects the main window on the new-customer card, with its
''' controls laid out inside the window, and the user folder filled with its files. The second saves
''' two customers with nested identifiers and an empty IDB, then expects every customer and note
''' back, both through the window and through ModuleOuvrir.OuvrirClients. Each test prepares its
''' folder before SurUI and checks files only after Fermer has closed the window.
''' </summary>
Public Class DemarrageTests

    <Fact>
    Public Sub SansBaseLaFenetreSOuvreEnNouveauClientEtCreeLeDossier()
        Dim d = NouveauDossier()
        SurUI(Sub()
                  ' Demarrer gives Nothing when the window did not show within its 30 seconds,
                  ' hence NotNull before anything else.
                  Dim f = Demarrer()
                  Assert.NotNull(f)
                  Assert.True(f.BtnAddValid.Visible)
                  ' With "Microsoft Sans Serif" aliased to Liberation Sans the form keeps its designed
                  ' size: these controls lie inside the window, and the card's ones above the footer.
                  Dim fenetre = f.RectangleToScreen(f.ClientRectangle)
                  ' Bounds are relative to each control's parent, so every rectangle is turned
                  ' into screen coordinates before they are compared.
                  Dim pied = f.PanelFooter.Parent.RectangleToScreen(f.PanelFooter.Bounds)
                  For Each c As Control In {f.Phonning, f.P_stat, f.LinkLabelSuppClient, f.BtnAddValid}
                      Dim r = c.Parent.RectangleToScreen(c.Bounds)
                      Assert.True(fenetre.Contains(r), c.Name & " " & r.ToString())
                      ' A control inside the footer always intersects it, so only the others are
                      ' checked against it.
                      If c.Parent IsNot f.PanelFooter Then Assert.False(r.IntersectsWith(pied), c.Name & " " & r.ToString())
                  Next
                  Assert.False(f.PanelListe.Visible)
                  Assert.Contains("VERSION LIGHT", f.Text)
                  Fermer(f)
              End Sub)
        ' Run after SurUI returns, so these files are looked at once the window and the splash
        ' screen are closed.
        Assert.True(File.Exists(CRM(d) & "/loca.txt"))
        Assert.NotEmpty(Directory.GetFiles(CRM(d) & "/backup"))
        Assert.True(File.Exists(CRM(d) & "/basecontact.xml"))
        Assert.True(File.Exists(CRM(d) & "/AppConfig.xml"))
    End Sub

    <Fact>
    Public Sub LaBaseRelueGardeChaqueClientEtChaqueNote()
        ' Des identifiants dont l'un est contenu dans l'autre, et un IDB vide.
        Dim douze = Client("Martin", "Paul", "paul@example.org")
        douze.ID = "12"
        Dim un = Client("Durand", "Anne", "anne@example.org")
        un.ID = "1"
        un.notes.Add(New Cnote With {.ID = "Nt12", .commentaire = "Vin", .valu = "20"})
        un.notes.Add(New Cnote With {.ID = "Nt1", .commentaire = "Pain", .valu = "2"})
        Dim d = DossierAvecClients(douze, un)
        Dim fichier = CRM(d) & "/basecontact.xml"
        ' Blanks any IDB saved as 1 in the written file, so the start must read a customer whose
        ' IDB is empty.
        File.WriteAllText(fichier, File.ReadAllText(fichier).Replace("<IDB>1</IDB>", "<IDB></IDB>"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  Assert.Equal(2, f.BaseClients.Count)
                  ' GetByID("1") must give Anne and not the customer with ID "12", together with
                  ' both of her notes.
                  Assert.Equal(2, f.BaseClients.GetByID("1").notes.Count)
                  Fermer(f)
              End Sub)
        Assert.Equal(2, ModuleOuvrir.OuvrirClients(fichier).Count)
    End Sub
End Class
