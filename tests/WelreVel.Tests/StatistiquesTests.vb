''' <summary>The statistics documents and the client sheet, read back with pdftotext.</summary>
Public Class StatistiquesTests

    ''' <summary>
    ''' -layout keeps table columns on one line, so the tests can match cells separated by \s+; "-"
    ''' sends the text to standard output.
    ''' </summary>
    Private Shared Function TextePDF(chemin As String) As String
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & chemin & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim texte = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return texte
    End Function

    ''' <summary>
    ''' The purchases come in pairs, label then amount: ("Pain","10","Gateau","30") gives two notes.
    ''' Each note is dated at the client's start date.
    ''' </summary>
    Private Shared Function ClientAvecAchats(nom As String, prenom As String, naissance As Date, debut As Date, ParamArray achats As String()) As Cclient
        Dim c = Client(nom, prenom, nom.ToLower() & "@example.org")
        c.haveDateNaissance = True
        c.DateNaissance = naissance
        c.date_debut = debut
        For i = 0 To achats.Length - 1 Step 2
            c.notes.Add(New Cnote With {.commentaire = achats(i), .valu = achats(i + 1), .date_com = debut, .idclient = c.ID})
        Next
        Return c
    End Function

    ''' <summary>Opens ChoixTypeStat from the footer and clicks one of its buttons.</summary>
    Private Shared Sub Choisir(f As FormP, bouton As Func(Of ChoixTypeStat, Button))
        ' The footer click opens ChoixTypeStat, and the short wait gives the chosen document time
        ' to be written.
        Declencher(f.P_stat, "Click")
        Dim choix = Application.OpenForms.OfType(Of ChoixTypeStat).Single()
        bouton(choix).PerformClick()
        Attendre(100)
    End Sub

    <Fact>
    Public Sub LesQuatreStatistiquesEtLaFicheClient()
        ' Lea is 20 years minus 4 months old, Marc 80 and Sara 45. Their totals are 40, 60 and 100
        ' out of 200, which gives 20 %, 30 % and 50 % in the age brackets.
        Dim d = DossierAvecClients(
            ClientAvecAchats("Jeune", "Lea", Date.Today.AddYears(-20).AddMonths(4), New Date(2021, 3, 5), "Pain", "10", "Gateau", "30"),
            ClientAvecAchats("Ancien", "Marc", Date.Today.AddYears(-80), New Date(2019, 1, 2), "Pain", "60"),
            ClientAvecAchats("Moyen", "Sara", Date.Today.AddYears(-45).AddDays(-3), New Date(2020, 6, 1), "Vin", "100"))
        Dim temp = CRM(d) & "/Temp/"
        SurUI(Sub()
                  Dim f = Demarrer()
                  Choisir(f, Function(c) c.BtnTrancheAges)
                  Dim age = TextePDF(temp & "RepartAge.pdf")
                  ' 19 ans et 8 mois : 19 ans.
                  Assert.Matches("0 - 19 ans\s+20 %\s+40[.,]00", age)
                  Assert.Matches("40 - 59 ans\s+50 %\s+100[.,]00", age)
                  Assert.Matches("75 \+\s+ans\s+30 %\s+60[.,]00", age)

                  Choisir(f, Function(c) c.BtnProduits)
                  Dim stat = TextePDF(temp & "Statistiques.pdf")
                  ' Products are ranked by total: Vin 100, Pain 70 from two purchases (10 + 60),
                  ' then Gateau 30.
                  Assert.Matches("Vin\s+1\s+100[.,]00(.|\n)*Pain\s+2\s+70[.,]00(.|\n)*Gateau\s+1\s+30[.,]00", stat)
                  ' Clients are ranked by total spent, with purchase counts: Sara 100, Marc 60,
                  ' then Lea 40 from two purchases.
                  Assert.Matches("Moyen Sara\s+1\s+100[.,]00(.|\n)*Ancien Marc\s+1\s+60[.,]00(.|\n)*Jeune Lea\s+2\s+40[.,]00", stat)

                  ' The text set in Saisie must appear in the client-list PDF.
                  Saisie = "Mes clients de décembre"
                  Choisir(f, Function(c) c.BtnClients)
                  Dim liste = TextePDF(temp & "ListeClients.pdf")
                  Assert.Contains("Mes clients de décembre", liste)
                  ' The plain client list is alphabetical by surname.
                  Assert.Matches("Ancien(.|\n)*Jeune(.|\n)*Moyen", liste)

                  ' This button rewrites the same ListeClients.pdf, this time ordered by start
                  ' date: 2019, 2020, then 2021. The dates use the current culture's short format.
                  Choisir(f, Function(c) c.BtnFirstTouch)
                  liste = TextePDF(temp & "ListeClients.pdf")
                  Assert.Matches("Ancien Marc\s+" & New Date(2019, 1, 2).ToShortDateString & "(.|\n)*Moyen Sara\s+" & New Date(2020, 6, 1).ToShortDateString & "(.|\n)*Jeune Lea", liste)

                  ' Item 0 is Lea, the first client given to DossierAvecClients.
                  f.choseclient(f.BaseClients.Item(0))
                  Declencher(f.FicheClient, "Click")
                  Dim fiche = TextePDF(temp & "FicheClient.pdf")
                  Assert.Contains("JEUNE LEA", fiche)
                  ' \S+ skips the date column between the label and the amount.
                  Assert.Matches("Pain\s+\S+\s+10[.,]00", fiche)
                  Assert.Matches("Gateau\s+\S+\s+30[.,]00", fiche)
                  Assert.Matches("Total\s+40[.,]00", fiche)
                  Fermer(f)
              End Sub)
    End Sub
End Class
