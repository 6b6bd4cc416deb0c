Imports System.IO

Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' The statistics documents of ChoixTypeStat, written into the user folder's Temp: the products
''' and best customers (Statistiques.pdf), and the customer lists (ListeClients.pdf), by name or by
''' date of first contact. The cells are those of Cls_ListeClients.
''' </summary>
Public Class Cls_Stat

    Private fp_p As FormP
    Private cellules As New Cls_ListeClients()

    Public Sub New(fp As FormP)
        fp_p = fp
    End Sub

    ''' <summary>
    ''' The transaction labels with their count and total, then the customers ranked by
    ''' total_transac as the home page ranks them: highest first, only totals above zero, the
    ''' earlier customer first on a tie.
    ''' </summary>
    Public Sub realiseStatististiquesPDF()
        Dim libelles As New List(Of String)
        Dim nombres As New Dictionary(Of String, Integer)
        Dim totaux As New Dictionary(Of String, Single)
        Dim meilleurs As New List(Of Cclient)
        For i As Integer = 0 To fp_p.BaseClients.Count - 1
            Dim c As Cclient = fp_p.BaseClients.Item(i)
            If c.issupp = 0 Then
                For j As Integer = 0 To c.notes.Count - 1
                    Dim n As Cnote = c.notes.Item(j)
                    If Not nombres.ContainsKey(n.commentaire) Then
                        libelles.Add(n.commentaire)
                        nombres(n.commentaire) = 0
                        totaux(n.commentaire) = 0
                    End If
                    nombres(n.commentaire) += 1
                    totaux(n.commentaire) += n.valuP
                Next
                If c.total_transac > 0 Then meilleurs.Add(c)
            End If
        Next

        ecrirePDF("Statistiques.pdf", translate.MESS_stat,
                  Sub(doc)
                      Dim t As New PdfPTable(4)
                      t.TotalWidth = 500
                      t.LockedWidth = True
                      t.SpacingBefore = 10
                      t.AddCell(cellules.C_header2("Produits"))
                      t.AddCell(cellules.C_header("Nombre"))
                      t.AddCell(cellules.C_header("Total"))
                      For Each l In libelles.OrderByDescending(Function(x) totaux(x))
                          t.AddCell(cellules.cell_2(l))
                          t.AddCell(cellules.C_Prix(CStr(nombres(l))))
                          t.AddCell(cellules.C_Prix(cellules.toPrice(totaux(l)) & " " & AppConfig.var_devise))
                      Next
                      doc.Add(t)

                      t = New PdfPTable(4)
                      t.TotalWidth = 500
                      t.LockedWidth = True
                      t.SpacingBefore = 20
                      t.AddCell(cellules.C_header2(translate.MESS_BestCustomer))
                      t.AddCell(cellules.C_header("Transactions"))
                      t.AddCell(cellules.C_header("Total"))
                      For Each c In meilleurs.OrderByDescending(Function(x) x.total_transac)
                          t.AddCell(cellules.cell_2(c.nom & " " & c.prenom))
                          t.AddCell(cellules.C_Prix(CStr(c.notes.Count)))
                          t.AddCell(cellules.C_Prix(cellules.toPrice(c.total_transac) & " " & AppConfig.var_devise))
                      Next
                      doc.Add(t)
                  End Sub)
    End Sub

    ''' <summary>
    ''' Asks the document's title, then hands on to Cls_ListeClients.
    ''' </summary>
    Public Sub listeClientsPDF()
        Dim titre As String = InputBox(translate.MESS_VeuillezSaisirUnTitre, translate.TRAD_Titre)
        Dim liste As New Cls_ListeClients(fp_p, fp_p.BaseClients, titre)
        liste.realiseListeClientsPDF(UserFolder & "\Temp\ListeClients.pdf")
    End Sub

    ''' <summary>
    ''' The customers by date of first contact, oldest first. FindAllTime first gives a start date to
    ''' those without one.
    ''' </summary>
    Public Sub listeClientsDate()
        fp_p.BaseClients.FindAllTime()
        Dim ListC As Cclients = fp_p.BaseClients.SortByTime()
        ecrirePDF("ListeClients.pdf", "",
                  Sub(doc)
                      Dim t As New PdfPTable(6)
                      t.TotalWidth = 500
                      t.LockedWidth = True
                      t.SpacingBefore = 10
                      t.AddCell(cellules.C_header2("Premier contact"))
                      t.AddCell(cellules.C_header4("Client"))
                      For i As Integer = 0 To ListC.Count - 1
                          Dim c As Cclient = ListC.Item(i)
                          t.AddCell(cellules.cell_2(c.date_debut.ToShortDateString))
                          t.AddCell(cellules.cell_4(c.nom & " " & c.prenom & Constantes.sl & c.fullForList))
                      Next
                      doc.Add(t)
                  End Sub)
    End Sub

    Private Sub ecrirePDF(nom As String, titre As String, contenu As Action(Of Document))
        Dim fs As FileStream
        Try
            fs = New FileStream(UserFolder & "\Temp\" & nom, FileMode.Create, FileAccess.Write, FileShare.None)
        Catch exo As Exception
            MsgBox("Erreur accès fichier ! Fichier déjà ouvert ??")
            Return
        End Try
        Using fs
            Using doc As New Document(PageSize.A4)
                Using wp As PdfWriter = PdfWriter.GetInstance(doc, fs)
                    doc.Open()
                    doc.SetMargins(20, 20, 36, 36)
                    GestionLogo.addLogo(doc)
                    doc.Add(New Paragraph(New Phrase(titre)))
                    contenu(doc)
                    doc.NewPage()
                    doc.Close()
                End Using
            End Using
        End Using
    End Sub
End Class
