''' <summary>The main window's jobs, driven through its controls' events.</summary>
Public Class FenetrePrincipaleTests

    ''' <summary>
    ''' Opens the new-customer card as a click on PaddNC does, fills the three fields and validates;
    ''' DoEvents lets the work queued by the click run before the caller checks.
    ''' </summary>
    Private Shared Sub Saisir(f As FormP, nom As String, prenom As String, mail As String)
        Declencher(f.PaddNC, "Click")
        f.T_Nom.Text = nom
        f.T_Prenom.Text = prenom
        f.T_Mail.Text = mail
        f.BtnAddValid.PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub AjouterDesClientsEtLesRetrouverParLaRecherche()
        Dim d = NouveauDossier()
        SurUI(Sub()
                  Dim f = Demarrer()
                  Saisir(f, "Martin", "Paul", "paul@example.org")
                  Saisir(f, "Durand", "Anne", "anne@example.org")
                  Assert.Equal(2, f.BaseClients.Count)
                  ' The base is already on disk after the additions, before the window is closed.
                  Assert.Contains("anne@example.org", File.ReadAllText(CRM(d) & "/basecontact.xml"))

                  ' Setting Text runs the search; the panel shows at once, but the test waits
                  ' before reading its rows. "urand" is found inside "Durand".
                  f.TextRecherche.Text = "urand"
                  Assert.True(f.PanelResult.Visible)
                  Attendre(400)
                  Dim lignes = f.PanelResult.Controls.OfType(Of result).ToList()
                  Assert.Single(lignes)
                  Assert.Equal("Durand Anne", lignes(0).LabelName.Text)
                  ' Return in the search box opens the only result, filling EditClient and the
                  ' card.
                  Declencher(f.TextRecherche, "KeyDown", New KeyEventArgs(Keys.Return))
                  Assert.Equal("anne@example.org", f.EditClient.mail)
                  Assert.Equal("Durand", f.T_Nom.Text)

                  ' Le numéro de client trouve aussi le client.
                  f.TextRecherche.Text = ""
                  f.TextRecherche.Text = CStr(f.EditClient.IDB)
                  Attendre(400)
                  Assert.Equal("Durand Anne", f.PanelResult.Controls.OfType(Of result).Single().LabelName.Text)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LAjoutRefuseUnClientIncompletUnMailSansArobaseEtUnMailConnu()
        NouveauDossier()
        SurUI(Sub()
                  Dim f = Demarrer()
                  ' Four tries: all fields empty, a mail without @, a correct customer, then a
                  ' known mail under another name. Only the third is stored, and it shows no
                  ' message, so Messages holds exactly the three refusals in order.
                  Saisir(f, "", "", "")
                  Saisir(f, "Petit", "Luc", "luc.example.org")
                  Saisir(f, "Petit", "Luc", "luc@example.org")
                  Saisir(f, "Autre", "Luc", "luc@example.org")
                  Assert.Equal({translate.MESS_champsObligatoires, "Email must have @ !", "Email already exist!"}, Messages)
                  Assert.Equal(1, f.BaseClients.Count)

                  ' Au-delà de 30 contacts, la version LIGHT refuse un nouveau client.
                  AppConfig.NumberContact = 31
                  Declencher(f.PaddNC, "Click")
                  Assert.Equal(translate.versionLightLimit, Messages.Last())
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LesChampsLaDateDeNaissanceLaTendanceEtLeContactSontEnregistres()
        Dim d = DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  f.T_Ville.Text = "Lyon"
                  ' Leave is raised after each edit, as the card stores a field when it is left.
                  Declencher(f.T_Ville, "Leave")
                  f.ComboDossier.Text = "Sophie"
                  Declencher(f.ComboDossier, "Leave")
                  Assert.False(f.T_DateNaissance.Visible)
                  ' Ticking the box shows the date picker; unticking it later hides the picker and
                  ' clears haveDateNaissance.
                  f.Lb_DateNaissance.Checked = True
                  Assert.True(f.T_DateNaissance.Visible)
                  f.T_DateNaissance.Value = New Date(1980, 5, 17)
                  ' The tendance click opens PanelTendance; the T_C click records "T_C" and closes
                  ' the panel again.
                  Declencher(f.tendance, "Click")
                  Assert.True(f.PanelTendance.Visible)
                  Declencher(f.T_C, "Click")
                  Declencher(f.RecentTouch, "Click")
                  Dim c = f.BaseClients.Item(0)
                  Assert.Equal("Lyon", c.commune)
                  Assert.Equal("Sophie", c.dossier)
                  Assert.True(c.haveDateNaissance)
                  Assert.Equal(New Date(1980, 5, 17), c.DateNaissance.Date)
                  Assert.Equal("T_C", c.tendance)
                  Assert.Equal(1, c.intouch)
                  Assert.False(f.PanelTendance.Visible)
                  f.Lb_DateNaissance.Checked = False
                  Assert.False(f.T_DateNaissance.Visible)
                  Assert.False(c.haveDateNaissance)
                  ' Ticked again before closing, so the second start finds the saved date, as
                  ' checked below.
                  f.Lb_DateNaissance.Checked = True
                  Fermer(f)
              End Sub)
        ' Au démarrage suivant, les modifications sont relues de basecontact.xml.
        SurUI(Sub()
                  ' Same user folder as the first start, since NouveauDossier is not called again.
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  Assert.Equal("Lyon", f.T_Ville.Text)
                  Assert.True(f.Lb_DateNaissance.Checked)
                  Assert.True(f.T_DateNaissance.Visible)
                  Assert.Equal(New Date(1980, 5, 17), f.T_DateNaissance.Value.Date)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub AjouterEtRetirerUnGroupe()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  ' A mouse press on Groupes opens PanelGroupes.
                  Declencher(f.Groupes, "MouseDown", Souris())
                  Assert.True(f.PanelGroupes.Visible)
                  f.ComboGroupes.Text = "Clients VIP"
                  f.GroupAdd.PerformClick()
                  ' "Clients VIP" is stored as "Clients_vip": the space becomes an underscore, the
                  ' letters after the first are lowered, and a trailing space ends the tag.
                  Assert.Equal("Clients_vip ", f.EditClient.tags)
                  Assert.Contains("Clients_vip", f.ComboGroupes.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                  f.ComboGroupes.Text = "Clients VIP 2024"
                  f.GroupAdd.PerformClick()
                  ' Selecting the first group copies it into ComboGroupes; Button1 then takes it
                  ' off the customer and Button2 closes the panel, leaving only "Clients_vip_2024
                  ' ".
                  f.ListBoxGroupes.SelectedIndex = 0
                  Assert.Equal("Clients_vip", f.ComboGroupes.Text)
                  f.Button1.PerformClick()
                  f.Button2.PerformClick()
                  Assert.Equal("Clients_vip_2024 ", f.EditClient.tags)
                  Assert.False(f.PanelGroupes.Visible)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub SupprimerUnClientEtRevenirALAccueil()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"), Client("Durand", "Anne", "anne@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  Assert.True(f.GroupBoxL.Visible)
                  ' With No to the confirmation, issupp stays 0.
                  Reponse = DialogResult.No
                  Declencher(f.LinkLabelSuppClient, "LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                  Assert.Equal(0, f.BaseClients.Item(0).issupp)
                  Reponse = DialogResult.Yes
                  Declencher(f.LinkLabelSuppClient, "LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                  ' The customer is marked with issupp 1, not taken out of BaseClients, and the
                  ' home list then shows only the other one.
                  Assert.Equal(1, f.BaseClients.Item(0).issupp)
                  Assert.True(f.PanelListe.Visible)
                  Assert.Equal({"Durand Anne"}, f.PanelListe.Controls.OfType(Of lignerecent).Select(Function(l) l.LabelNote.Text))

                  f.choseclient(f.BaseClients.Item(1))
                  ' LstContactNonRecent goes back to the home list and hides the card.
                  Declencher(f.LstContactNonRecent, "Click")
                  Assert.True(f.PanelListe.Visible)
                  Assert.False(f.GroupBoxL.Visible)
                  ' Une ligne de l'accueil ouvre son client, comme le dernier contact.
                  Declencher(f.PanelListe.Controls.OfType(Of lignerecent).First(), "Click")
                  Assert.Equal("Durand", f.T_Nom.Text)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub NaviguerVersLeClientPrecedentEtSuivantEnSautantLesSupprimes()
        Dim supprime = Client("Supprime", "Zoe", "zoe@example.org")
        supprime.issupp = 1
        ' The middle customer is deleted, so navigation must jump from the first to the third and
        ' back.
        DossierAvecClients(Client("Un", "A", "a@example.org"), supprime, Client("Trois", "C", "c@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  Declencher(f.RightNavigue, "Click")
                  Assert.Equal("Trois", f.EditClient.nom)
                  Attendre(200)
                  ' Read after the wait, once LabelData shows the third customer.
                  Assert.Equal("3", f.LabelData.Text)
                  Declencher(f.RightNavigue, "Click")
                  ' On the last customer, RightNavigue leaves the card unchanged.
                  Assert.Equal("Trois", f.EditClient.nom)
                  Declencher(f.LeftNavigue, "Click")
                  Assert.Equal("Un", f.EditClient.nom)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub UnNouveauClientNeReprendRienDeLaFicheAffichee()
        Dim paul = Client("Martin", "Paul", "paul@example.org")
        ' Values on the shown card that the new customer must not take over.
        paul.reference = "REF-17"
        paul.dossier = "Sophie"
        DossierAvecClients(paul)
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  Assert.Equal("Sophie", f.ComboDossier.SelectedItem)
                  Saisir(f, "Roux", "Emma", "emma@example.org")
                  ' The new customer is appended after Paul, as Item(1).
                  Assert.Equal("", f.BaseClients.Item(1).reference)
                  Assert.Equal("", f.BaseClients.Item(1).dossier)
                  Assert.Equal("Martin", f.BaseClients.Item(0).nom)
                  Assert.Equal("Sophie", f.BaseClients.Item(0).dossier)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LesContactsSimilairesSAffichentApresLeNom()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"), Client("Durand", "Anne", "anne@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  Declencher(f.PaddNC, "Click")
                  ' A lowercase part of a name; Leave on T_Nom lists the customers whose name
                  ' matches, here Martin and not Durand.
                  f.T_Nom.Text = "mart"
                  Declencher(f.T_Nom, "Leave")
                  Assert.Equal({"Martin Paul"}, f.PanelSimilaire.Controls.OfType(Of lignerecent).Select(Function(l) l.LabelNote.Text))
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LAideGlisseEtLeMenuSOuvre()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  Declencher(f.PanelFooter, "MouseLeave")
                  ' Moving over Phonning shows P_Help with its text; after 1.5 seconds its Left is
                  ' smaller, so the panel slides left.
                  Declencher(f.Phonning, "MouseMove", Souris())
                  Assert.True(f.P_Help.Visible)
                  Assert.Equal(translate.MESS_Phonning, f.LabelHelp.Text)
                  Dim depart = f.P_Help.Left
                  Attendre(1500)
                  Assert.True(f.P_Help.Left < depart)
                  Declencher(f.P_stat, "MouseMove", Souris())
                  Assert.Equal(translate.MESS_stat, f.LabelHelp.Text)
                  f.choseclient(f.BaseClients.Item(0))
                  Declencher(f.FicheClient, "MouseMove", Souris())
                  Assert.Equal(translate.MESS_print_fiche_client, f.LabelHelp.Text)
                  ' Hovering over GroupBoxL hides the help.
                  Declencher(f.GroupBoxL, "MouseHover")
                  Assert.False(f.P_Help.Visible)

                  ' A press on P_Menu opens ContextMenuA, closed again before the next step.
                  Declencher(f.P_Menu, "MouseDown", Souris())
                  Assert.True(f.ContextMenuA.Visible)
                  f.ContextMenuA.Close()
                  ' Sans navigateur, l'aide montre son adresse.
                  f.AideWelreVelTool.PerformClick()
                  ' The message box showing the address is answered by RepondreDialogues, which
                  ' records its text in Messages.
                  Assert.Contains("http://www.vendor.example/help_welrevel_crm", Messages.Last())
                  Fermer(f)
              End Sub)
    End Sub
End Class
