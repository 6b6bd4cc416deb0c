' Writes an A4 PDF that lists clients. realiseListeClientsPDF opens the target file, adds the logo
' and the title from TitrePhr, then calls C_listeClient. C_listeClient sorts BaseClientImprime and
' fills a six-column table: each row is a two-column identity cell from cell_2 beside a
' four-column detail cell from cell_4. The header labels come from addHeaderCellsLC and follow
' AppConfig.LangageApplication. Every cell builder draws on the two font fields, white for gray
' headers and black for body text.
Imports System.IO

Imports iTextSharp.text
Imports iTextSharp.text.pdf



Public Class Cls_ListeClients

    Private fp_p As FormP
    Friend BaseClientImprime As Cclients
    Friend TitrePhr As String

    ''' <summary>
    ''' White text is only readable on the gray backgrounds the C_header builders set, so keep this
    ''' font to header cells.
    ''' </summary>
    Private ftnormal As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.TIMES_ROMAN, 12, iTextSharp.text.Font.NORMAL, New BaseColor(System.Drawing.Color.White))
    Private ftdetail As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.TIMES_ROMAN, 12, iTextSharp.text.Font.NORMAL, New BaseColor(System.Drawing.Color.Black))

    Public Sub New(fp As FormP, EditClt As Cclients, titleP As String)
        fp_p = fp
        BaseClientImprime = EditClt
        TitrePhr = titleP
    End Sub


    ''' <summary>
    ''' Leaves BaseClientImprime and TitrePhr as Nothing. C_listeClient later replaces the missing
    ''' client set with a new Cclients.
    ''' </summary>
    Public Sub New()

    End Sub


    Private wp As PdfWriter
    Public Sub realiseListeClientsPDF(nameF As String)

        Dim filename As String
        filename = nameF ''    réellement forcé   

        ' FileMode.Create truncates an existing file of that name, and FileShare.None keeps other
        ' processes out while writing. If the file is locked, for example open in a viewer, the
        ' constructor throws and the method shows a message and returns without writing anything.
        Dim fs As System.IO.FileStream
        Try
            fs = New System.IO.FileStream(filename, FileMode.Create, FileAccess.Write, FileShare.None) ''realise le fichier
        Catch exo As Exception
            MsgBox("Erreur accès fichier ! Fichier déjà ouvert ??")
            Return
        End Try

        ' The Using blocks dispose the writer, then the document, then the stream, so the stream
        ' is closed only after the writer has finished with it.
        Using fs

            Dim doc As iTextSharp.text.Document = New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 20, 20, 36, 36)
            Using doc
                Dim wpw As PdfWriter = PdfWriter.GetInstance(doc, fs)
                Using wpw
                    wp = wpw
                    doc.Open()
                    ' Margins set after Open take effect from the next page. The first page has
                    ' the same ones from the constructor.
                    doc.SetMargins(20, 20, 36, 36)
                    GestionLogo.addLogo(doc)

                    Dim p As Paragraph = New Paragraph(New Phrase(TitrePhr))
                    doc.Add(p)

                    ' C_listeClient adds its table to doc itself, after the title paragraph
                    ' already added above.
                    Call C_listeClient(doc)
                    doc.NewPage()

                    doc.Close()
                End Using
            End Using
        End Using

    End Sub



    ''' <summary>
    ''' Single-column header cell with a fixed 19-point height, so a long label does not enlarge the
    ''' row. Border 30 has the bottom, left and right bits (2, 4, 8) set and the top bit (1) clear.
    ''' </summary>
    Public Function C_header(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftnormal))
        ' Only the last Border assignment counts, so 30 further down replaces this BOTTOM_BORDER.
        ' The same is true in every cell builder below.
        cell.Border = PdfPCell.BOTTOM_BORDER
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.MinimumHeight = 19
        cell.FixedHeight = 19
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Gray)
        cell.BorderColor = New BaseColor(System.Drawing.Color.Gray)
        cell.Border = 30
        Return cell
    End Function
    ''' <summary>
    ''' Two-column header that lines up over the identity cells that cell_2 builds in the body rows.
    ''' </summary>
    Public Function C_header2(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftnormal))
        cell.Border = PdfPCell.BOTTOM_BORDER
        cell.Colspan = 2
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.MinimumHeight = 18
        cell.FixedHeight = 18
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Gray)
        cell.BorderColor = New BaseColor(System.Drawing.Color.White)
        cell.Border = 30
        Return cell
    End Function
    ''' <summary>
    ''' Four-column header that pairs with C_header2 so the header row fills all six columns.
    ''' </summary>
    Public Function C_header4(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftnormal))
        cell.Border = PdfPCell.BOTTOM_BORDER
        cell.Colspan = 4
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.MinimumHeight = 18
        cell.FixedHeight = 18
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Gray)
        cell.BorderColor = New BaseColor(System.Drawing.Color.White)
        cell.Border = 30
        Return cell
    End Function
    ''' <summary>
    ''' Body cell over two columns with only a minimum height, so a long name wraps and the row
    ''' grows.
    ''' </summary>
    Public Function cell_2(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftdetail))
        cell.Border = PdfPCell.BOTTOM_BORDER
        cell.Colspan = 2
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.MinimumHeight = 18
        cell.BorderColor = New BaseColor(System.Drawing.Color.Black)
        cell.Border = 30
        Return cell
    End Function
    Public Function cell_4(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftdetail))
        cell.Border = PdfPCell.BOTTOM_BORDER
        cell.Colspan = 4
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.MinimumHeight = 18
        cell.BorderColor = New BaseColor(System.Drawing.Color.Black)
        cell.Border = 30
        Return cell
    End Function
    ''' <summary>
    ''' Same span and font as cell_2, but the text is centered and sits at the top of the cell.
    ''' </summary>
    Public Function cell_double_noHeight(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftdetail))
        cell.Border = PdfPCell.BOTTOM_BORDER
        cell.Colspan = 2
        cell.VerticalAlignment = PdfPCell.ALIGN_TOP
        cell.HorizontalAlignment = PdfPCell.ALIGN_CENTER
        cell.MinimumHeight = 18
        cell.BorderColor = New BaseColor(System.Drawing.Color.Black)
        cell.Border = 30
        Return cell
    End Function
    ''' <summary>
    ''' Single-column body cell with right-aligned text on a WhiteSmoke background.
    ''' </summary>
    Public Function C_Detail(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftdetail))
        cell.Border = PdfPCell.TOP_BORDER
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.HorizontalAlignment = PdfPCell.ALIGN_RIGHT
        cell.MinimumHeight = 18
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.WhiteSmoke)
        cell.BorderColor = New BaseColor(System.Drawing.Color.Black)
        cell.Border = 30
        Return cell
    End Function

    ''' <summary>
    ''' The locked 500-point width is split evenly, about 83.3 points per column. The header and
    ''' every client row each span 2 + 4 = 6 columns.
    ''' </summary>
    Public Sub C_listeClient(doc As iTextSharp.text.Document)
        Dim t As PdfPTable = New PdfPTable(6)
        t.TotalWidth = 500
        t.LockedWidth = True
        t.SpacingBefore = 10
        ' A Nothing client set is replaced with a new Cclients so that SortByAlpha has an object
        ' to run on.
        If (BaseClientImprime Is Nothing) Then
            BaseClientImprime = New Cclients()
        End If
        Dim ListC As Cclients = BaseClientImprime.SortByAlpha()
        addHeaderCellsLC(t)
        Dim cpt As Integer
        ' With zero clients the loop body never runs, and the table holds only its header row.
        For cpt = 0 To ListC.Count - 1
            Dim E As Cclient = ListC(cpt)

            ' E.nom and E.prenom are joined with Constantes.sl in the two-column cell, and the
            ' four-column cell takes E.fullForList.
            t.AddCell(cell_2(E.nom + Constantes.sl + E.prenom))
            t.AddCell(cell_4(E.fullForList))
        Next

        doc.Add(t)

    End Sub

    ''' <summary>
    ''' Any language other than it-IT or de-DE, fr-FR included, gets the French labels.
    ''' </summary>
    Public Sub addHeaderCellsLC(t As PdfPTable)
        Select Case AppConfig.LangageApplication
            Case "it-IT"
                t.AddCell(C_header2("Cognome"))
                t.AddCell(C_header4("Comment"))
            Case "de-DE"
                t.AddCell(C_header2("Name"))
                t.AddCell(C_header4("Kommentar"))
            Case Else
                t.AddCell(C_header2("Identitée"))
                t.AddCell(C_header4("Détail"))
        End Select

    End Sub


    ''' <summary>
    ''' Three single-column C_header cells, which together span three of a six-column row.
    ''' </summary>
    Public Sub addHeaderCells(t As PdfPTable)

        Select Case AppConfig.LangageApplication
            Case "it-IT"
                t.AddCell(C_header("Produit"))
                t.AddCell(C_header("Date"))
                t.AddCell(C_header("Total"))
            Case "de-DE"
                t.AddCell(C_header("Produit"))
                t.AddCell(C_header("Date"))
                t.AddCell(C_header("Total"))
            Case Else
                t.AddCell(C_header("Ref / Produit"))
                t.AddCell(C_header("Date"))
                t.AddCell(C_header("Total"))
        End Select

    End Sub

    ''' <summary>
    ''' Returns only the two-digit day of the month; for example, 5 March gives "05".
    ''' </summary>
    Public Function dateHelper(d As Date) As String

        Dim retour As String
        retour = d.ToString("dd")
        Return retour
    End Function

    ''' <summary>
    ''' Single-column cell with right-aligned text. The second Border assignment leaves only the
    ''' right and bottom borders (8 + 2 = 10), and no minimum height is set.
    ''' </summary>
    Public Function C_Prix(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftdetail))
        cell.Border = PdfPCell.TOP_BORDER
        cell.Colspan = 1
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.HorizontalAlignment = PdfPCell.ALIGN_RIGHT
        cell.Border = PdfPCell.RIGHT_BORDER + PdfPCell.BOTTOM_BORDER
        Return cell
    End Function


    ''' <summary>
    ''' Formats with two decimals in the current culture and rounds; for example, 12.5 gives 12.50
    ''' and 3.456 gives 3.46.
    ''' </summary>
    Public Function toPrice(s As Single) As String
        Dim s2 As String = ""
        s2 = Format(s, "0.00")
        Return s2
    End Function

End Class
