Imports System.Drawing.Printing

''' <summary>The card's transactions, loyalty points, loyalty card and alert.</summary>
Public Class FicheClientTests

    ''' <summary>
    ''' Fills the transaction label and amount the way a user would, then clicks Add, so the form's
    ''' own parsing of the typed text is what gets tested.
    ''' </summary>
    Private Shared Sub Ajouter(f As FormP, libelle As String, valeur As String)
        f.transac.TransacCombo.Text = libelle
        f.transac.transacvalue.Text = valeur
        f.transac.BtnAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads the transaction rows back from the panel in the order the panel holds them, which is
    ''' the order the assertions compare.
    ''' </summary>
    Private Shared Function Lignes(f As FormP) As List(Of lignetransac)
        Return f.transac.PanelAllnotes.Controls.OfType(Of lignetransac).ToList()
    End Function

    <Fact>
    Public Sub LesTransactionsFontLeTotalEtLesPointsEtSeSupprimentApresConfirmation()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"), Client("Durand", "Anne", "anne@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  ' At 10 per point, 25 + 12.50 = 37.5 shows 3 points, and 25 alone shows 2, so
                  ' the displayed points are whole numbers rounded down.
                  AppConfig.var_fidelitee = 10
                  ' Item(1) is Durand Anne, the client the best-clients check below finds with a
                  ' total of 25.
                  f.choseclient(f.BaseClients.Item(1))
                  Ajouter(f, "pain", "25")
                  ' "12,50 €" counts as 12.5, so a comma decimal and a trailing currency sign are
                  ' accepted, as the 37.5 total shows.
                  Ajouter(f, "gateau", "12,50 €")
                  ' Labels come back capitalised, and "Gateau", added second, is listed above
                  ' "Pain".
                  Assert.Equal({"Gateau", "Pain"}, Lignes(f).Select(Function(l) l.LabelNote.Text))
                  Assert.Equal(37.5!, f.EditClient.total_transac)
                  Assert.Equal("3", f.Lb_Points.Text)
                  Assert.Contains("Gateau", f.transac.TransacCombo.Items.Cast(Of Object).Select(Function(o) o.ToString()))

                  ' With the confirmation answered No, the delete click keeps both notes; only the
                  ' later Yes click removes the first row.
                  Reponse = DialogResult.No
                  Lignes(f).First().BtnSupp.PerformClick()
                  Assert.Equal(2, f.EditClient.notes.Count)
                  Reponse = DialogResult.Yes
                  Lignes(f).First().BtnSupp.PerformClick()
                  Assert.Equal({"Pain"}, Lignes(f).Select(Function(l) l.LabelNote.Text))
                  Assert.Equal("2", f.Lb_Points.Text)
                  ' The removed note is kept in notesSupp, one entry for the one deletion.
                  Assert.Equal(1, f.notesSupp.Count)

                  ' L'accueil classe les meilleurs clients par total.
                  Declencher(f.LstContactNonRecent, "Click")
                  ' The best-clients line starts with rank, name and total; Anne's remaining 25
                  ' puts her first.
                  Assert.StartsWith("1-Durand Anne [25", f.PanelBest.Controls.OfType(Of lignerecent).First().LabelNote.Text)
                  Fermer(f)
              End Sub)
        ' A second start over the same folder reloads what the first session saved, so the
        ' deletion and the 2 points must have been persisted.
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(1))
                  Assert.Equal({"Pain"}, Lignes(f).Select(Function(l) l.LabelNote.Text))
                  Assert.Equal("2", f.Lb_Points.Text)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub UtiliserDesPointsNeDescendJamaisSousZero()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  Ajouter(f, "pain", "20")
                  ' var_fidelitee is not set in this test, and 20 gives 10 points, which is 2 per
                  ' point.
                  Assert.Equal("10", f.Lb_Points.Text)
                  ' Saisie answers the points prompt: using 4 leaves 6, logs a dated "-4 pts" line
                  ' and marks the client modified.
                  Saisie = "4"
                  Declencher(f.GestFidelite, "Click")
                  Assert.Equal("6", f.Lb_Points.Text)
                  Assert.Equal(-4, f.EditClient.delta_fidelite)
                  Assert.Contains(Date.Now.ToShortDateString & " : -4 pts", f.EditClient.histo_fidelite)
                  Assert.True(f.EditClient.ismodif)
                  ' Asking for 50 with only 6 left uses just 6, so delta_fidelite ends at -10 and
                  ' the points stop at 0.
                  Saisie = "50"
                  Declencher(f.GestFidelite, "Click")
                  Assert.Equal("0", f.Lb_Points.Text)
                  ' Sans point restant, rien n'est utilisé ni noté.
                  Declencher(f.GestFidelite, "Click")
                  Assert.DoesNotContain("-0 pts", f.EditClient.histo_fidelite)
                  ' Un nouvel achat redonne des points.
                  Ajouter(f, "pain", "4")
                  ' The total of 24 gives 12 points, minus the 10 already used, which leaves 2.
                  Assert.Equal("2", f.Lb_Points.Text)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LaCarteDeFideliteSImprimeAuNomDuClient()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        Dim page As Image = Nothing
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  ' Fidelite opens the context menu that holds the loyalty-card item; the menu is
                  ' closed before that item is clicked directly.
                  Declencher(f.Fidelite, "Click")
                  Assert.True(f.ContextMenuB.Visible)
                  f.ContextMenuB.Close()
                  ' The page that the preview shows, drawn for the default printer (CUPS' PDF queue).
                  AutreDialogue = Sub(d)
                                      ' The preview controller keeps the printed pages as images
                                      ' instead of sending them out, so the first page can be
                                      ' inspected once the dialog closes.
                                      Dim apercu As New PreviewPrintController
                                      CType(d, PrintPreviewDialog).Document.PrintController = apercu
                                      CType(d, PrintPreviewDialog).Document.Print()
                                      page = apercu.GetPreviewPageInfo()(0).Image
                                      d.Close()
                                  End Sub
                  f.CarteDeFidélitéToolStripMenuItem.PerformClick()
                  AutreDialogue = Nothing
                  Fermer(f)
              End Sub)
        ' page is set inside the UI callback, and copying it into a Bitmap gives access to
        ' GetPixel.
        Dim b As New Bitmap(page)
        ' Colonne 2, ligne 5 : le nom est écrit à partir de (405 + 20, 83 + 4 * 196 + 60).
        Dim encre = Aggregate x In Enumerable.Range(425, 150), y In Enumerable.Range(927, 20)
                    Where b.GetPixel(x, y).A <> 0 AndAlso b.GetPixel(x, y).ToArgb() <> Color.White.ToArgb() Into Count()
        ' In the 150 by 20 box starting at (425, 927), more than 20 non-transparent, non-white
        ' pixels means the name was drawn there; the count is the failure message.
        Assert.True(encre > 20, encre.ToString())
    End Sub

    <Fact>
    Public Sub UneTransactionSeModifieEtSeRegle()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  Ajouter(f, "pain", "20")
                  ' Au niveau LIGHT, l'édition n'est ni montrée ni possible.
                  Attendre(600)
                  ' At level 0 the edit toggle is hidden, and clicking it anyway does not reveal
                  ' the value box.
                  Assert.False(f.P_edit_transactions.Visible)
                  Declencher(f.P_edit_transactions, "Click")
                  Assert.False(Lignes(f).Single().T_Valeur.Visible)
                  ' Le niveau PRO, posé ici derrière la vérification de licence du démarrage.
                  AppConfig.VersionNumber = 2
                  Attendre(600)
                  Assert.True(f.P_edit_transactions.Visible)
                  ' The first click turns row editing on; the click at the end turns it off, and
                  ' the label then shows the edited value.
                  Declencher(f.P_edit_transactions, "Click")
                  Dim ligne = Lignes(f).Single()
                  Assert.True(ligne.T_Valeur.Visible)
                  ligne.T_Valeur.Text = "40"
                  ' The new value is committed on Leave, not as it is typed.
                  Declencher(ligne.T_Valeur, "Leave")
                  ' Ticking the paid box sets regle, dateRegle to today and ismodif on the
                  ' underlying note.
                  ligne.CheckRegle.Checked = True
                  Dim note = f.EditClient.notes.Item(0)
                  Assert.Equal("40", note.valu)
                  Assert.True(note.regle)
                  Assert.Equal(Date.Today, note.dateRegle)
                  Assert.True(note.ismodif)
                  ' 40 at 2 per point gives 20 points.
                  Assert.Equal("20", f.Lb_Points.Text)
                  Declencher(f.P_edit_transactions, "Click")
                  Assert.Equal("40", Lignes(f).Single().LabelValue.Text)
                  Fermer(f)
              End Sub)
    End Sub

    <Fact>
    Public Sub LAlerteSeBascule()
        DossierAvecClients(Client("Martin", "Paul", "paul@example.org"))
        SurUI(Sub()
                  Dim f = Demarrer()
                  f.choseclient(f.BaseClients.Item(0))
                  ' Each click on the alert image flips have_alerte.
                  Assert.False(f.EditClient.have_alerte)
                  Declencher(f.AlerteImage, "Click")
                  Assert.True(f.EditClient.have_alerte)
                  Declencher(f.AlerteImage, "Click")
                  Assert.False(f.EditClient.have_alerte)
                  Fermer(f)
              End Sub)
    End Sub
End Class
