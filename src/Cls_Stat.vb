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
    Public Sub realiseStatistiquesPDF()
        ecrirePDF("Statistiques.pdf", translate.MESS_stat)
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
        ecrirePDF("ListeClients.pdf", "")
    End Sub

    ''' <summary>
    ''' Writes the document: its tables come from C_statistiques for Statistiques.pdf, else from
    ''' C_listeDate.
    ''' </summary>
    Private Sub ecrirePDF(nom As String, titre As String)
        Dim fs As FileStream
        Try
            fs = New FileStream(UserFolder & "\Temp\" & nom, FileMode.Create, FileAccess.Write, FileShare.None)
        Catch exo As Exception
            MsgBox("Erreur accès fichier ! Fichier déjà ouvert ??")
            Return
        End Try
        Using fs
            Using doc As New Document(PageSize.A4, 20, 20, 36, 36)
                Using wp As PdfWriter = PdfWriter.GetInstance(doc, fs)
                    doc.Open()
                    doc.SetMargins(20, 20, 36, 36)
                    GestionLogo.addLogo(doc)
                    doc.Add(New Paragraph(New Phrase(titre)))
                    If nom = "Statistiques.pdf" Then
                        C_statistiques(doc)
                    Else
                        C_listeDate(doc)
                    End If
                    doc.NewPage()
                    doc.Close()
                End Using
            End Using
        End Using
    End Sub

    Private Function nouvelleTable(ByVal colonnes As Integer, ByVal espace As Integer) As PdfPTable
        Dim t As New PdfPTable(colonnes)
        t.TotalWidth = 500
        t.LockedWidth = True
        t.SpacingBefore = espace
        Return t
    End Function

    ''' <summary>
    ''' Each row takes the greatest total left, as the home page's ranking does: one scan a row, the
    ''' earlier entry first on a tie.
    ''' </summary>
    Private Sub C_statistiques(ByVal doc As Document)
        Dim libelles As New ArrayList
        Dim nombres As New ArrayList
        Dim totaux As New ArrayList
        Dim meilleurs As New ArrayList
        Dim i, j, m As Integer
        For i = 0 To fp_p.BaseClients.Count - 1
            Dim c As Cclient = fp_p.BaseClients.Item(i)
            If c.issupp = 0 Then
                For j = 0 To c.notes.Count - 1
                    Dim n As Cnote = c.notes.Item(j)
                    m = libelles.IndexOf(n.commentaire)
                    If m = -1 Then
                        libelles.Add(n.commentaire)
                        nombres.Add(0)
                        totaux.Add(0.0!)
                        m = libelles.Count - 1
                    End If
                    nombres(m) += 1
                    totaux(m) += n.valuP
                Next
                If c.total_transac > 0 Then meilleurs.Add(c)
            End If
        Next

        Dim t As PdfPTable = nouvelleTable(4, 10)
        t.AddCell(cellules.C_header2("Produits"))
        t.AddCell(cellules.C_header("Nombre"))
        t.AddCell(cellules.C_header("Total"))
        While libelles.Count > 0
            m = 0
            For j = 1 To libelles.Count - 1
                If totaux(j) > totaux(m) Then m = j
            Next
            t.AddCell(cellules.cell_2(libelles(m)))
            t.AddCell(cellules.C_Prix(CStr(nombres(m))))
            t.AddCell(cellules.C_Prix(cellules.toPrice(totaux(m)) & " " & AppConfig.var_devise))
            libelles.RemoveAt(m)
            nombres.RemoveAt(m)
            totaux.RemoveAt(m)
        End While
        doc.Add(t)

        t = nouvelleTable(4, 20)
        t.AddCell(cellules.C_header2(translate.MESS_BestCustomer))
        t.AddCell(cellules.C_header("Transactions"))
        t.AddCell(cellules.C_header("Total"))
        While meilleurs.Count > 0
            m = 0
            For j = 1 To meilleurs.Count - 1
                If meilleurs(j).total_transac > meilleurs(m).total_transac Then m = j
            Next
            Dim c As Cclient = meilleurs(m)
            t.AddCell(cellules.cell_2(c.nom & " " & c.prenom))
            t.AddCell(cellules.C_Prix(CStr(c.notes.Count)))
            t.AddCell(cellules.C_Prix(cellules.toPrice(c.total_transac) & " " & AppConfig.var_devise))
            meilleurs.RemoveAt(m)
        End While
        doc.Add(t)
    End Sub

    Private Sub C_listeDate(ByVal doc As Document)
        Dim ListC As Cclients = fp_p.BaseClients.SortByTime()
        Dim t As PdfPTable = nouvelleTable(6, 10)
        t.AddCell(cellules.C_header2("Premier contact"))
        t.AddCell(cellules.C_header4("Client"))
        For i As Integer = 0 To ListC.Count - 1
            Dim c As Cclient = ListC.Item(i)
            t.AddCell(cellules.cell_2(c.date_debut.ToShortDateString))
            t.AddCell(cellules.cell_4(c.nom & " " & c.prenom & Constantes.sl & c.fullForList))
        Next
        doc.Add(t)
    End Sub
End Class
