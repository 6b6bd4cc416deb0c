''' <summary>The newsletter: its themes, its zones and its sending.</summary>
Public Class NewsletterTests

    ''' <summary>
    ''' The newsletter window opens from the mailing window's EnvoyerNewsLetter button, which leaves
    ''' SendMailForm open as well.
    ''' </summary>
    Private Shared Function Ouvrir(f As FormP) As Form_NL
        f.EnvoyerDesEmails.PerformClick()
        Application.OpenForms.OfType(Of SendMailForm).Single().EnvoyerNewsLetter.PerformClick()
        Return Application.OpenForms.OfType(Of Form_NL).Single()
    End Function

    <Fact>
    Public Sub LaListeDesThemesTientLeThemeLivreEtUnThemeAjoute()
        Dim d = DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        Dim source = Path.Combine(d, "source")
        Directory.CreateDirectory(source)
        ' Bleu.xml is the shipped theme with every "Red_Deco" replaced by "Bleu", and it is paired
        ' with a copy of the jpg.
        File.WriteAllText(source & "/Bleu.xml", File.ReadAllText(CRM(d) & "/nl_themes/Red_Deco.xml").Replace("Red_Deco", "Bleu"))
        File.Copy(CRM(d) & "/nl_themes/Red_Deco.jpg", source & "/Bleu.jpg")
        SurUI(Sub()
                  Dim f = Demarrer()
                  Dim nl = Ouvrir(f)
                  Assert.Equal({"Red_Deco"}, nl.ComboThemes.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                  Assert.Equal("Red_Deco", nl.ComboThemes.Text)
                  ' Only the shipped theme is listed, and its preview is 600 by 800.
                  Assert.Equal(New Size(600, 800), nl.PictureNL.Image.Size)

                  nl.BtnAddTheme.PerformClick()
                  Dim ajout = Application.OpenForms.OfType(Of addTheme).Single()
                  ' ChoisirFichier is set before each choose button, so each file dialog gets its
                  ' own file.
                  ChoisirFichier(source & "/Bleu.xml")
                  ajout.BtnChoisir1.PerformClick()
                  ChoisirFichier(source & "/Bleu.jpg")
                  ajout.BtnChoisir2.PerformClick()
                  AutreDialogue = Nothing
                  ajout.BtnValid.PerformClick()
                  ' Item order is not asserted, so the names are sorted before comparing.
                  Assert.Equal({"Bleu", "Red_Deco"}, nl.ComboThemes.Items.Cast(Of Object).Select(Function(o) o.ToString()).OrderBy(Function(s) s))
                  ' The theme selected at close is the one dataNL.xml records in t_Theme.
                  nl.ComboThemes.SelectedItem = "Bleu"
                  nl.Close()
                  Fermer(f)
              End Sub)
        ' Adding a theme copies its jpg into nl_themes.
        Assert.True(File.Exists(CRM(d) & "/nl_themes/Bleu.jpg"))
        Assert.Contains("<t_Theme>Bleu</t_Theme>", File.ReadAllText(CRM(d) & "/dataNL.xml"))
    End Sub

    <Fact>
    Public Sub UnClicDansUneZoneModifieSonTexte()
        Dim d = DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  Dim nl = Ouvrir(f)
                  ' A left click at (300, 40) falls in the title zone and loads str_title into the
                  ' text box; a click at (400, 300) falls in col_2.
                  Declencher(nl.PictureNL, "MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 300, 40, 0))
                  Assert.Equal("title", nl.LabelZone.Text)
                  Assert.Equal(ModuleParamNL.str_title, nl.TextZone.Text)
                  nl.TextZone.Text = "Grandes soldes"
                  Declencher(nl.PictureNL, "MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 400, 300, 0))
                  Assert.Equal("col_2", nl.LabelZone.Text)
                  nl.TextZone.Text = "Vins" & vbCrLf & "Ligne 1" & vbCrLf & "Ligne 2" & vbCrLf & "http://example.org/vins"
                  ' The first line becomes the heading, the last line the link, and the lines in
                  ' between stay as body with their CRLF; the three parts are joined with '#'.
                  Assert.Equal("Vins#Ligne 1" & vbCrLf & "Ligne 2#http://example.org/vins", ModuleParamNL.col_2)
                  nl.Close()
                  Fermer(f)
              End Sub)
        ' The zone texts reach dataNL.xml by the end of the session.
        Dim donnees = File.ReadAllText(CRM(d) & "/dataNL.xml")
        Assert.Contains("<str_title>Grandes soldes</str_title>", donnees)
        Assert.Contains("http://example.org/vins</col_2>", donnees)
    End Sub

    <Fact>
    Public Sub LaNewsletterArrivePersonnaliseeAuxClients()
        Using smtp As New ServeurSMTP()
            Dim d = DossierAvecClients(Client("martin", "paul", "paul@example.org"), Client("Durand", "Anne", "anne@example.org"))
            SurUI(Sub()
                      Dim f = Demarrer()
                      ' The SMTP settings go straight into AppConfig instead of through the
                      ' dialogs.
                      AppConfig.p_smtpUrl = "127.0.0.1"
                      AppConfig.p_smtpPort = CStr(smtp.Port)
                      AppConfig.p_isSsl = "False"
                      Dim nl = Ouvrir(f)
                      ModuleParamNL.str_sub_title = "Été : pour vous {surname} {name}"
                      nl.BtnEnvoyer.PerformClick()
                      Dim m = Application.OpenForms.OfType(Of SendMailForm).Single()
                      Dim html = m.TextMail.Text
                      Assert.Contains(AppConfig.dossH & "Red_Deco.jpg", html)
                      ' The placeholders stay literal in the HTML and are filled only when each
                      ' mail is sent.
                      Assert.Contains("Été : pour vous {surname} {name}", html)
                      Assert.Contains(ModuleParamNL.str_title, html)
                      Assert.Contains(translate.MESS_basdenewsletter, html)
                      Assert.Contains(ModuleParamNL.TextLinkNL, html)
                      Assert.Equal(2, m.PanelResult.Controls.OfType(Of lignemail).Count())
                      m.BtnLancer.PerformClick()
                      Attendre(4500)
                      m.Close()
                      Fermer(f)
                  End Sub)
            ' The theme image that the HTML points to under dossH is also exported to
            ' ExportHtmlImg.
            Assert.True(File.Exists(CRM(d) & "/ExportHtmlImg/Red_Deco.jpg"))
            Dim recus = smtp.Recus()
            Assert.Equal(2, recus.Count)
            ' The lowercase "martin paul" comes out capitalised as "Paul Martin", and the second
            ' mail goes to Anne.
            Assert.Contains("Été : pour vous Paul Martin", recus(0))
            Assert.StartsWith("anne@example.org", recus(1))
            Assert.Contains("Été : pour vous Anne Durand", recus(1))
        End Using
    End Sub
End Class
