''' <summary>The options, licence and alerts windows, and the shared-base sync.</summary>
Public Class OptionsTests

    <Fact>
    Public Sub LesOptionsSontEnregistreesEtRelues()
        Dim d = DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        Dim image = Path.Combine(d, "logo.jpg")
        ' A 200 by 160 logo scaled to 80 pixels high keeps its 5:4 ratio, which makes it 100 wide.
        Using b As New Bitmap(200, 160)
            Graphics.FromImage(b).Clear(Color.Red)
            b.Save(image, Imaging.ImageFormat.Jpeg)
        End Using
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.OptionsGenerales.PerformClick()
                  Dim o = Application.OpenForms.OfType(Of OptionsWelreVel).Single()
                  ' The currency field starts at "€".
                  Assert.Equal("€", o.T_devise.Text)
                  o.T_devise.Text = "CHF"
                  o.T_fidelitee.Text = "5"
                  ' Turning the points display off is what hides Panel_Fidelite after OK.
                  o.CheckPoints.Checked = False
                  o.ComboLangue.SelectedItem = "de-DE"
                  ChoisirFichier(image)
                  o.BtnLogo.PerformClick()
                  AutreDialogue = Nothing
                  ' Sous le niveau PRO, la base partagée ne s'active pas.
                  o.CheckBaseDistante.Checked = True
                  Assert.False(o.CheckBaseDistante.Checked)
                  Assert.Equal(translate.MESS_ProOnly, Messages.Last())
                  ' OK saves the options and returns to the client list.
                  o.BtnOK.PerformClick()
                  Assert.False(f.Panel_Fidelite.Visible)
                  Assert.True(f.PanelListe.Visible)
                  Fermer(f)
              End Sub)
        ' The currency is saved in AppConfig.xml, but the language goes to loca.txt on its own.
        Assert.Contains("<var_devise>CHF</var_devise>", File.ReadAllText(CRM(d) & "/AppConfig.xml"))
        Assert.Equal("de-DE", File.ReadAllText(CRM(d) & "/loca.txt"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  Assert.Equal("CHF", AppConfig.var_devise)
                  Assert.Equal(5.0!, AppConfig.var_fidelitee)
                  Assert.False(AppConfig.affichePointsFidelite)
                  Assert.False(AppConfig.base_distante)
                  Assert.Equal("de-DE", AppConfig.LangageApplication)
                  ' Points display is turned back on, then the FicheClient click writes
                  ' Temp/FicheClient.pdf, which is checked below.
                  AppConfig.affichePointsFidelite = True
                  f.choseclient(f.BaseClients.Item(0))
                  Declencher(f.FicheClient, "Click")
                  Fermer(f)
              End Sub)
        ' Le logo, réduit à 80 pixels de haut, est dans mylogo/ et sur la fiche client.
        Assert.True(File.Exists(CRM(d) & "/mylogo/logo.jpg"))
        ' pdfimages -list prints each embedded image with its width and height, which must be 100
        ' and 80.
        Dim p = Process.Start(New ProcessStartInfo("pdfimages", "-list """ & CRM(d) & "/Temp/FicheClient.pdf""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.Matches("image\s+100\s+80\s", p.StandardOutput.ReadToEnd())
    End Sub

    <Fact>
    Public Sub UneMauvaiseCleLaisseLeNiveauLight()
        Dim d = DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.DebloquerMonWelreVel.PerformClick()
                  Dim l = Application.OpenForms.OfType(Of licensequest).Single()
                  l.TextNom.Text = "Boulangerie Dupont"
                  l.TextCle.Text = "cle-inconnue-1234"
                  l.BtnValider.PerformClick()
                  Fermer(f)
              End Sub)
        ' rearprog.sto holds the key on the first line and the name on the second, even when the
        ' key is unknown.
        Assert.Equal({"cle-inconnue-1234", "Boulangerie Dupont"}, File.ReadAllLines(CRM(d) & "/rearprog.sto"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  ' On the next start the key is still rejected: level 0, a title ending in
                  ' "VERSION LIGHT", and navigueData hidden.
                  Assert.Equal(0, AppConfig.VersionNumber)
                  Assert.EndsWith("VERSION LIGHT", f.Text)
                  Assert.False(f.navigueData.Visible)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LaFenetreDesAlertesListeEtOuvreLesClients()
        Dim anne = Client("Durand", "Anne", "anne@example.org")
        anne.have_alerte = True
        anne.date_alerte = Date.Today.AddDays(3)
        Dim d = DossierAvecClients(Client("Martin", "Paul", "paul@example.org"), anne)
        ' The config is replaced by one holding only alertes True, so startup shows the alerts
        ' window, reached through translate.faP.
        File.WriteAllText(CRM(d) & "/AppConfig.xml", "<ddata><data><alertes>True</alertes></data></ddata>")
        SurUI(Sub()
                  Dim f = Demarrer()
                  Dim alertes = translate.faP
                  Assert.True(alertes.Visible)
                  Dim lignes = alertes.PanelListe.Controls.OfType(Of contact_alerte).ToList()
                  ' Only Anne, who has an alert, is listed.
                  Assert.Equal({"Durand Anne"}, lignes.Select(Function(l) l.LabelNOMPRENOM.Text))
                  ' Clicking the name opens that client's card.
                  Declencher(lignes(0).LabelNOMPRENOM, "Click")
                  Assert.Equal("Durand", f.T_Nom.Text)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LaSynchroFusionneLesClientsNouveauxEtModifies()
        Dim paul = Client("Martin", "Paul", "paul@example.org")
        paul.notes.Add(New Cnote With {.commentaire = "Pain", .valu = "2"})
        Dim d = DossierAvecClients(paul)
        Dim partagee = Path.Combine(d, "partagee.xml")
        ' The shared base holds Paul under the same ID but with no notes, plus "Autre Poste", who
        ' exists only there.
        Dim basePartagee As New Cclients
        basePartagee.Add(Client("Martin", "Paul", "paul@example.org"))
        basePartagee.Item(0).ID = paul.ID
        basePartagee.Add(Client("Autre", "Poste", "autre@example.org"))
        ModuleEnregistrement.SauvegardeClients(basePartagee, partagee)
        SurUI(Sub()
                  Dim f = Demarrer()
                  ' Le niveau PRO, posé ici derrière la vérification de licence du démarrage. Un
                  ' chemin partagé sans ".xml" laisse lire la base locale.
                  AppConfig.VersionNumber = 2
                  AppConfig.base_distante = True
                  AppConfig.connexion_base = Path.Combine(d, "partagee.txt")
                  Appeler(f, "connexion")
                  ' After connexion, base_distante is reset so the edits below happen on the
                  ' single local client.
                  AppConfig.base_distante = False
                  Assert.Equal(1, f.BaseClients.Count)
                  f.choseclient(f.BaseClients.Item(0))
                  f.T_Ville.Text = "Nantes"
                  ' The town is committed on Leave.
                  Declencher(f.T_Ville, "Leave")
                  f.transac.TransacCombo.Text = "Vin"
                  f.transac.transacvalue.Text = "12"
                  f.transac.BtnAdd.PerformClick()
                  ' "Pain", modifiée ici, n'est pas dans la base partagée.
                  Attendre(600)
                  ' Editing is toggled on, Pain goes from 2 to 5, and editing is toggled off
                  ' again.
                  Declencher(f.P_edit_transactions, "Click")
                  Dim pain = f.transac.PanelAllnotes.Controls.OfType(Of lignetransac).Last()
                  pain.T_Valeur.Text = "5"
                  Declencher(pain.T_Valeur, "Leave")
                  Declencher(f.P_edit_transactions, "Click")
                  Saisie = "3"
                  ' Using 3 points sets delta_fidelite to -3, which the merge carries into the
                  ' shared file.
                  Declencher(f.GestFidelite, "Click")
                  ' PaddNC starts a new client, and after BtnAddValid, EditClient is that client,
                  ' who then gets a "Thé" note.
                  Declencher(f.PaddNC, "Click")
                  f.T_Nom.Text = "Neuf"
                  f.T_Mail.Text = "neuf@example.org"
                  f.BtnAddValid.PerformClick()
                  f.transac.TransacCombo.Text = "Thé"
                  f.transac.transacvalue.Text = "4"
                  f.transac.BtnAdd.PerformClick()
                  Dim neuf = f.EditClient

                  AppConfig.connexion_base = partagee
                  Dim s As New Synchro
                  ' TimerExecute is disabled so the merge runs only through the direct Synchro_All
                  ' call; TimerClose is disabled once it has run.
                  s.TimerExecute.Enabled = False
                  Appeler(s, "Synchro_All")
                  s.TimerClose.Enabled = False
                  Assert.Contains("Syncr OK", s.TextLog.Text)
                  ' The merge leaves Neuf with one note, not a doubled one.
                  Assert.Equal(1, neuf.notes.Count)
                  s.Dispose()
                  Fermer(f)
              End Sub)
        Dim fusion = ModuleOuvrir.OuvrirClients(partagee)
        ' The shared order is kept, Paul then Autre, and Neuf is appended.
        Assert.Equal({"Martin", "Autre", "Neuf"}, Enumerable.Range(0, fusion.Count).Select(Function(i) fusion.Item(i).nom))
        Assert.Equal("Nantes", fusion.Item(0).commune)
        Assert.Equal("Vin", fusion.Item(0).notes.Item(0).commentaire)
        ' Paul's local town, Vin note and -3 points replace the shared copy with the same ID.
        Assert.Equal(-3, fusion.Item(0).delta_fidelite)
        Assert.Equal("Thé", fusion.Item(2).notes.Item(0).commentaire)
    End Sub
End Class
