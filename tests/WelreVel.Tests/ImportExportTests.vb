Imports System.Net
Imports System.Text

''' <summary>The Import Export submenu: CSV, backups and the web site's contacts.</summary>
Public Class ImportExportTests

    <Fact>
    Public Sub ExporterPuisReimporterUnCSV()
        ' A client with issupp = 1 must stay out of the export.
        Dim supprime = Client("Ancien", "Zoe", "zoe@example.org")
        supprime.issupp = 1
        Dim paul = Client("Martin", "Paul", "paul@example.org")
        paul.commune = "Lyon"
        Dim d = DossierAvecClients(paul, supprime, Client("Durand", "Anne", "anne@example.org"))
        Dim csv = Path.Combine(d, "clients.csv")
        SurUI(Sub()
                  Dim f = Demarrer()
                  ChoisirFichier(csv)
                  ' The export writes a header, then one line per client with fields separated by
                  ' ';', empty fields left blank and Town last.
                  f.ExportToExcelToolStripMenuItem.PerformClick()
                  AutreDialogue = Nothing
                  Fermer(f)
              End Sub)
        Dim lignes = File.ReadAllLines(csv)
        ' Blank lines are ignored, Zoe is absent because she is deleted, and Paul's commune lands
        ' in the ninth column.
        Assert.Equal({"Name;Surname;Email;Tel;Port;Bat;Adresse;PostalCode;Town", "Martin;Paul;paul@example.org;;;;;;Lyon", "Durand;Anne;anne@example.org;;;;;;"}, lignes.Where(Function(l) l <> ""))

        ' Le même fichier, lu par l'import d'une autre base, redonne les mêmes clients ; une ligne
        ' déjà en base et un mail sans @ sont écartés.
        File.AppendAllText(csv, "Petit;Luc;luc@example.org;0102;;;;;Paris" & vbCrLf & "Faux;Mail;faux.example.org;;;;;;" & vbCrLf)
        ' A new folder holding only Durand Anne receives the import.
        DossierAvecClients(Client("Durand", "Anne", "anne@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  ChoisirFichier(csv)
                  ' Durand is already in the base and "faux.example.org" has no @, so only Martin
                  ' and Petit are added, both after Durand.
                  f.ImporterUnCSVToolStripMenuItem.PerformClick()
                  AutreDialogue = Nothing
                  Assert.True(f.PanelListe.Visible)
                  Assert.Equal({"Durand", "Martin", "Petit"}, Enumerable.Range(0, f.BaseClients.Count).Select(Function(i) f.BaseClients.Item(i).nom))
                  Dim luc = f.BaseClients.Item(2)
                  ' Imported clients are flagged new, and Tel and Town are carried over from their
                  ' columns.
                  Assert.True(luc.isnew)
                  Assert.Equal("Paris", luc.commune)
                  Assert.Equal("0102", luc.tel)
                  ' NumberContact follows the number of clients in the base after the import.
                  Assert.Equal(3, AppConfig.NumberContact)
                  Assert.Equal("Lyon", f.BaseClients.Item(1).commune)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LImportSArreteALaLimiteDuNiveauLight()
        ' With 30 clients already present, only one of the two CSV rows goes in (31 in all), and
        ' versionLightLimit is shown exactly once.
        Dim d = DossierAvecClients(Enumerable.Range(1, 30).Select(Function(i) Client("Client" & i, "A", i & "@example.org")).ToArray())
        Dim csv = Path.Combine(d, "clients.csv")
        ' This file has only three columns and LF line ends, and the missing columns are accepted.
        File.WriteAllText(csv, "Name;Surname;Email" & vbLf & "Un;B;un@example.org" & vbLf & "Deux;B;deux@example.org" & vbLf)
        SurUI(Sub()
                  Dim f = Demarrer()
                  ChoisirFichier(csv)
                  f.ImporterUnCSVToolStripMenuItem.PerformClick()
                  AutreDialogue = Nothing
                  Assert.Equal(31, f.BaseClients.Count)
                  Assert.Equal({translate.versionLightLimit}, Messages)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LesSauvegardesDeLaBaseSontVisibles()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  ' Sans explorateur de fichiers, le dossier des sauvegardes est nommé.
                  f.VoirLesSauvegardeDeBaseToolStripMenuItem.PerformClick()
                  ' The expected message names UserFolder followed by "\backup".
                  Assert.Equal("Sauvegardes : " & WriteUserFolder.UserFolder & "\backup", Messages.Last())
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub RecupererLesContactsDuSiteWeb()
        ' Next's upper bound is exclusive, so the port falls between 20000 and 29999.
        Dim port = New Random().Next(20000, 30000)
        Dim serveur As New HttpListener()
        serveur.Prefixes.Add("http://127.0.0.1:" & port & "/")
        serveur.Start()
        ' BeginGetContext is called once, so the listener answers a single request, with records
        ' separated by ';' and fields by '|'.
        serveur.BeginGetContext(Sub(r)
                                    Dim ctx = serveur.EndGetContext(r)
                                    Dim corps = Encoding.ASCII.GetBytes("Durand|Anne|anne@example.org;Petit|Luc|luc@example.org;Faux|Mail|faux.example.org;")
                                    ctx.Response.OutputStream.Write(corps, 0, corps.Length)
                                    ctx.Response.Close()
                                End Sub, Nothing)
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"), Client("Petit", "Luc", "luc@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.RecupererLesUtilisateursWeb.PerformClick()
                  Dim web = Application.OpenForms.OfType(Of recupConnect).Single()
                  web.TextDomaine.Text = "http://127.0.0.1:" & port & "/contacts.txt"
                  web.BtnSearch.PerformClick()
                  ' The search completes in the background, and the wait lets its result reach the
                  ' window.
                  Attendre(3500)
                  ' Petit Luc is already in the base and Faux has no @, so only Durand Anne is
                  ' offered.
                  Assert.Equal({"Durand Anne"}, web.PanelResult.Controls.OfType(Of result).Select(Function(r) r.LabelName.Text))
                  web.BtnRecup.PerformClick()
                  ' Recovering appends Anne after the two existing clients, at index 2.
                  Assert.Equal(3, f.BaseClients.Count)
                  Assert.Equal("anne@example.org", f.BaseClients.Item(2).mail)

                  ' Quand rien n'écoute, la fenêtre le dit.
                  serveur.Stop()
                  web.BtnSearch.PerformClick()
                  Attendre(3500)
                  Assert.Equal("error to connect", web.Labelconn.Text)
                  web.Close()
                  Fermer(f)
              End Sub)
        ' The address typed into the window is kept in connexion_string after the session.
        Assert.Equal("http://127.0.0.1:" & port & "/contacts.txt", AppConfig.connexion_string)
    End Sub
End Class
