''' <summary>The mailing window, against a local SMTP server.</summary>
Public Class MailTests

    ''' <summary>
    ''' Paul and Anne are both tagged "Vip " with a trailing space, Paul's names are lowercase, Anne
    ''' holds one note of 200, and Luc has no address and another tag.
    ''' </summary>
    Private Shared Function Clients() As Cclient()
        Dim paul = Client("martin", "paul", "paul@example.org")
        paul.commune = "lyon"
        paul.tags = "Vip "
        Dim anne = Client("Durand", "Anne", "anne@example.org")
        anne.commune = "Nantes"
        anne.tags = "Vip "
        anne.notes.Add(New Cnote With {.commentaire = "Vin", .valu = "200"})
        Dim sansMail = Client("Petit", "Luc", "")
        sansMail.tags = "Autre "
        Return {paul, anne, sansMail}
    End Function

    ''' <summary>
    ''' The mailing window is found as the single open SendMailForm after the main form's button is
    ''' clicked.
    ''' </summary>
    Private Shared Function Ouvrir(f As FormP) As SendMailForm
        f.EnvoyerDesEmails.PerformClick()
        Return Application.OpenForms.OfType(Of SendMailForm).Single()
    End Function

    Private Shared Function Lignes(m As SendMailForm) As List(Of lignemail)
        Return m.PanelResult.Controls.OfType(Of lignemail).ToList()
    End Function

    ''' <summary>The settings as the user gives them: ParametreMail, then smtpOpts for account 1.</summary>
    Private Shared Sub Regler(m As SendMailForm, port As Integer)
        m.BtnOptions.PerformClick()
        Dim p = Application.OpenForms.OfType(Of ParametreMail).Single()
        p.t_mail_from.Text = "boutique@example.org"
        p.t_mail_test.Text = ""
        ' The handler is set before Params is clicked, so the smtpOpts dialog that click opens
        ' gets the server, the port and no SSL; it is cleared before ParametreMail is saved.
        AutreDialogue = Sub(d)
                            Dim o = CType(d, smtpOpts)
                            o.t_smtpUrl.Text = "127.0.0.1"
                            o.t_smtpPort.Text = CStr(port)
                            o.isSsl.Checked = False
                            o.BtnSave.PerformClick()
                        End Sub
        Declencher(p.Params, "Click")
        AutreDialogue = Nothing
        p.BtnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub LesFiltresChoisissentLesDestinataires()
        DossierAvecClients(Clients())
        SurUI(Sub()
                  Dim f = Demarrer()
                  Dim m = Ouvrir(f)
                  ' With no filter all three clients are listed, including Luc without an address.
                  Assert.Equal(3, Lignes(m).Count)
                  ' The tag filter ignores case, so "vip" matches "Vip ".
                  m.TextGroupe.Text = "vip"
                  m.BtnDefineList.PerformClick()
                  Assert.Equal({"martin paul", "Durand Anne"}, Lignes(m).Select(Function(l) l.LabelNote.Text))
                  Assert.Equal("2 emails", m.LabelNBMAIL.Text)
                  m.TextGroupe.Text = ""
                  ' A sum filter of 100 keeps only Anne, whose single note is 200; Paul has no
                  ' notes.
                  m.TextSumTransac.Text = "100"
                  m.BtnDefineList.PerformClick()
                  Assert.Equal({"Durand Anne"}, Lignes(m).Select(Function(l) l.LabelNote.Text))
                  m.TextSumTransac.Text = ""
                  m.TextSearch.Text = "petit"
                  m.BtnDefineList.PerformClick()
                  Assert.Equal({"Petit Luc"}, Lignes(m).Select(Function(l) l.LabelNote.Text))
                  m.TextSearch.Text = ""
                  m.BtnDefineList.PerformClick()
                  ' Clearing the search brings all three back; removing the third row (Luc) leaves
                  ' two, and the copied list has each address followed by ';'.
                  Declencher(Lignes(m)(2).BtnSupp, "Click")
                  Assert.Equal(2, Lignes(m).Count)
                  m.BtnCopyMails.PerformClick()
                  Assert.Equal("paul@example.org;anne@example.org;", m.StringMails)
                  m.Close()
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub UnMailDeTestEtUnEnvoiPersonnaliseArriventAuServeur()
        Using smtp As New ServeurSMTP()
            Dim d = DossierAvecClients(Clients())
            SurUI(Sub()
                      Dim f = Demarrer()
                      ' With an empty test address, the test button opens Mail_Test to ask for
                      ' one.
                      AppConfig.p_mail_test = ""
                      ' Depuis la fiche, la fenêtre s'ouvre sur le mail du client.
                      f.choseclient(f.BaseClients.Item(0))
                      ' From a card, SendMailPerso opens the mailing window listing only that
                      ' client.
                      Declencher(f.SendMailPerso, "Click")
                      Dim m = Application.OpenForms.OfType(Of SendMailForm).Single()
                      Assert.Equal({"martin paul"}, Lignes(m).Select(Function(l) l.LabelNote.Text))
                      Regler(m, smtp.Port)
                      m.TextSubject.Text = "Offre"
                      ' Placeholders are filled for each recipient with capitalised values, so
                      ' "paul", "martin" and "lyon" become "Paul Martin de Lyon".
                      m.TextMail.Text = "Bonjour {surname} {name} de {city}"

                      ' The test mail goes to the typed address, and the first listed client,
                      ' Paul, fills its placeholders.
                      m.BtnTest.PerformClick()
                      Dim test = Application.OpenForms.OfType(Of Mail_Test).Single()
                      test.TextMail.Text = "test@example.org"
                      test.BtnSave.PerformClick()
                      Assert.StartsWith("Envoi mail de test réussi", Messages.Last())

                      m.TextGroupe.Text = "vip"
                      m.BtnDefineList.PerformClick()
                      ' Paul and Anne each get a mail, and a green row plus havemail mark each
                      ' success.
                      m.BtnLancer.PerformClick()
                      Attendre(5000)
                      Assert.All(Lignes(m), Sub(l) Assert.Equal(Color.SpringGreen, l.BackColor))
                      Assert.True(f.BaseClients.Item(1).havemail)
                      ' Un nouveau filtre donne un autre premier client au mail de test.
                      m.TextGroupe.Text = ""
                      m.TextSearch.Text = "durand"
                      m.BtnDefineList.PerformClick()
                      ' No Mail_Test window is handled this time: the saved address is used, and
                      ' the mail is filled for Anne, first under the durand filter, as the fourth
                      ' received message shows.
                      m.BtnTest.PerformClick()
                      ' Le second compte est relu au démarrage suivant.
                      m.BtnOptions.PerformClick()
                      Dim p = Application.OpenForms.OfType(Of ParametreMail).Single()
                      p.CheckAssoc.Checked = True
                      p.t_smtpUser2.Text = "second@example.org"
                      p.t_smtpPassword2.Text = "secret2"
                      p.BtnSave.PerformClick()
                      m.Close()
                      Fermer(f)
                      ' Clearing both values in memory and then starting again proves they are
                      ' read back from disk; clearing them afterwards stops them reaching later
                      ' tests through the shared AppConfig.
                      AppConfig.p_smtpuser2 = ""
                      AppConfig.p_smtpPassword2 = ""
                      Fermer(Demarrer())
                      Assert.Equal({"second@example.org", "secret2"}, {AppConfig.p_smtpuser2, AppConfig.p_smtpPassword2})
                      AppConfig.p_smtpuser2 = ""
                      AppConfig.p_smtpPassword2 = ""
                  End Sub)
            ' Each received entry is recipient, subject and body, in the order the mails were
            ' sent.
            Assert.Equal({"test@example.org Offre Bonjour Paul Martin de Lyon",
                          "paul@example.org Offre Bonjour Paul Martin de Lyon",
                          "anne@example.org Offre Bonjour Anne Durand de Nantes",
                          "test@example.org Offre Bonjour Anne Durand de Nantes"}, smtp.Recus())
            ' Ce que les fenêtres de réglage ont enregistré est ce que relit le démarrage suivant.
            Dim config = File.ReadAllText(CRM(d) & "/AppConfig.xml")
            ' The port and test address entered in the dialogs are written to AppConfig.xml.
            Assert.Contains("<p_smtpPort>" & smtp.Port & "</p_smtpPort>", config)
            Assert.Contains("<p_mail_test>test@example.org</p_mail_test>", config)
        End Using
    End Sub

    <Fact>
    Public Sub UnEnvoiSansServeurColoreLaLigneEnRougeEtSansAdresseEnJaune()
        DossierAvecClients(Clients())
        SurUI(Sub()
                  Dim f = Demarrer()
                  Dim m = Ouvrir(f)
                  ' Nothing listens on port 9 during this test, so every send fails.
                  Regler(m, 9)
                  m.TextSubject.Text = "Offre"
                  ' "t" matches "martin paul" and "Petit Luc" but nothing in Durand Anne's name or
                  ' address.
                  m.TextSearch.Text = "t"
                  m.BtnDefineList.PerformClick()
                  Assert.Equal({"martin paul", "Petit Luc"}, Lignes(m).Select(Function(l) l.LabelNote.Text))
                  m.BtnLancer.PerformClick()
                  Attendre(5000)
                  ' Paul's failed send turns his row red and Luc's missing address turns his row
                  ' yellow; the failure leaves havemail False.
                  Assert.Equal({Color.Red, Color.Yellow}, Lignes(m).Select(Function(l) l.BackColor))
                  Assert.False(f.BaseClients.Item(0).havemail)
                  m.Close()
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub UnEchecNArretePasLEnvoiAuxSuivants()
        Using smtp As New ServeurSMTP()
            Dim clients = Enumerable.Range(1, 6).Select(Function(i) Client("Client" & i, "", "c" & i & "@example.org")).ToList()
            ' The malformed address goes first, so the six good ones are all sent after the
            ' failure.
            clients.Insert(0, Client("Faux", "Mail", "faux@"))
            DossierAvecClients(clients.ToArray())
            SurUI(Sub()
                      Dim f = Demarrer()
                      Dim m = Ouvrir(f)
                      Regler(m, smtp.Port)
                      m.TextSubject.Text = "Offre"
                      ' A 100 ms interval lets all seven sends finish within the 6 second wait.
                      m.TimerLaunchMail.Interval = 100
                      m.BtnLancer.PerformClick()
                      Attendre(6000)
                      Assert.Equal(1, Lignes(m).Where(Function(l) l.BackColor = Color.Red).Count())
                      Assert.Equal(6, Lignes(m).Where(Function(l) l.BackColor = Color.SpringGreen).Count())
                      m.Close()
                      Fermer(f)
                  End Sub)
            Assert.Equal(6, smtp.Recus().Count)
        End Using
    End Sub

    <Fact>
    Public Sub LEditeurAvanceAjouteImageEtLienAuMessage()
        DossierAvecClients(Clients())
        SurUI(Sub()
                  Dim f = Demarrer()
                  ' Le niveau PRO, posé ici derrière la vérification de licence du démarrage.
                  AppConfig.VersionNumber = 2
                  Dim m = Ouvrir(f)
                  m.TextMail.Text = "Bonjour"
                  ' The advanced editor opens on the current message text.
                  m.BtnEditionAvance.PerformClick()
                  Dim ed = Application.OpenForms.OfType(Of EditionAvanceMail).Single()
                  Assert.Equal("Bonjour", ed.TextMessage.Text)
                  ed.BtnImage.PerformClick()
                  Dim img = Application.OpenForms.OfType(Of H_image).Single()
                  img.TextUrl.Text = "http://example.org/a.jpg"
                  img.BtnValidMessage.PerformClick()
                  ed.BtnLien.PerformClick()
                  Dim lien = Application.OpenForms.OfType(Of H_link).Single()
                  lien.TextUrl.Text = "http://example.org"
                  lien.TextLien.Text = "notre site"
                  lien.BtnValidMessage.PerformClick()
                  ed.BtnValider.PerformClick()
                  ' The image tag follows the text directly, and each inserted tag is followed by
                  ' CRLF.
                  Assert.Equal("Bonjour<img src=""http://example.org/a.jpg"" />" & vbCrLf & "<a href=""http://example.org"" >notre site</a>" & vbCrLf, m.TextMail.Text)
                  m.Close()
                  ' Closing the mailing window stores its text in active_message.
                  Assert.Equal(m.TextMail.Text, AppConfig.active_message)
                  Fermer(f)
              End Sub)
    End Sub
End Class
