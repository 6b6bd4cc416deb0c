' Builds a PDF customer sheet with iTextSharp. realiseFicheClientPDF opens the target file, adds
' the logo from the GestionLogo module, then adds a six-column identity table from C_grilleDetail
' and a transaction table from C_grilleTransactions. Both tables read the client in EditClient and
' the form passed to the two-argument constructor, so that constructor must run before generating;
' the parameterless one leaves both fields Nothing. The small cell builders set font, span, height
' and borders so that each table row adds up exactly to its column count. Labels switch on
' AppConfig.LangageApplication, and French is the fallback.
Imports System.IO
Imports iTextSharp.text.pdf   'pour la creation de pdf

Public Class Cls_FicheClients                                             ' ---------------------- IMPRESSION DU DOCUMENT ------------------------
    '--------------------------------------------------------------------------------------------------
    Dim fp_p As FormP
    ''' <summary>
    ''' Client whose fields and notes fill both tables; it must be set before realiseFicheClientPDF
    ''' runs, because both tables read it without a check.
    ''' </summary>
    Friend EditClient As Cclient
    ''   --------------
    Dim ftnormal As New iTextSharp.text.Font(iTextSharp.text.Font.TIMES_ROMAN, 12, 0, New iTextSharp.text.BaseColor(Color.White))
    Dim ftdetail As New iTextSharp.text.Font(iTextSharp.text.Font.TIMES_ROMAN, 12, 0, New iTextSharp.text.BaseColor(Color.Black))
    ''' <summary>
    ''' Larger 14-point font, used only for the client name cell.
    ''' </summary>
    Dim ftdetailIdent As New iTextSharp.text.Font(iTextSharp.text.Font.TIMES_ROMAN, 14, 0, New iTextSharp.text.BaseColor(Color.Black))
#Const W32bit = True

    Dim wp As iTextSharp.text.pdf.PdfWriter
    ''' <summary>
    ''' Column span of the product column in the transaction table, whose width is 6 + colRef (or 10
    ''' + colRef), so every row keeps its total as long as it spans colRef there; with 7 the table
    ''' has 7 + 3 + 3 = 13 columns.
    ''' </summary>
    Dim colRef As Integer = 7


    '--------------------------------------------------------------------------------------------------
    '                                GENERER PDF
    '--------------------------------------------------------------------------------------------------
#If W32bit Then

    Public Sub New(fp As FormP, c As Cclient)
        fp_p = fp
        EditClient = c
    End Sub
#End If

    '--------------------------------------------------------------------------------------------------
    Public Sub New()

    End Sub
    '--------------------------------------------------------------------------------------------------
    Public Sub realiseFicheClientPDF(nameF As String)


#If W32bit Then
        '' ------------------------------------------------------------------

        '-----------------------------------------------------------
        ' creation du fichier
        Dim strPdfPath As String = nameF
        'verifier acces fichier
        Dim fs As FileStream
        Try
            ' FileMode.Create truncates an existing file, and FileShare.None fails if another
            ' program holds it open; in that case the message is shown and no sheet is written.
            fs = New FileStream(strPdfPath, FileMode.Create, FileAccess.Write, FileShare.None)
        Catch ex As Exception
            MsgBox("Erreur accès fichier ! Fichier déjà ouvert ??")
            Exit Sub
        End Try
        '-----------------------------------------
        ' configuration de la page -------------------------
        '  -----------------------------------
        Using fs
            ' A4 page with 20-point left and right margins and 36-point top and bottom margins;
            ' the same values are passed to SetMargins after Open.
            Using doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 20, 20, 36, 36)

                ' The writer ties the document to the stream; the nested Using blocks dispose the
                ' writer, then the document, then the stream.
                Using wp As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, fs)
                    Me.wp = wp
                    ' Open must come before any Add, because iText refuses content for a document
                    ' that is not open.
                    doc.Open()
                    'semarge : gauche / droite /haut / bas
                    doc.SetMargins(20, 20, 36, 36)


                    'ajout de l'entete---------------------------------------------
                    addLogo(doc)

                    '----------- partie 1 -----------------------------------
                    doc.Add(C_grilleDetail(doc))
                    '--------------------------------------
                    ''--- espace avant grille

                    Dim tx As String = ""
                    ' An empty paragraph placed between the identity table and the transactions
                    ' heading as a spacer.
                    Dim parag As New iTextSharp.text.Paragraph(New iTextSharp.text.Phrase(tx))
                    doc.Add(parag)

                    ' Each matched language value overrides this default heading; any other value
                    ' keeps it.
                    tx = "Transactions : "
                    If AppConfig.LangageApplication = "it-IT" Then
                        tx = "Transactions :"
                    End If
                    If AppConfig.LangageApplication = "de-DE" Then
                        tx = "Transactions :"
                    End If
                    If AppConfig.LangageApplication = "Base" Then
                        tx = "Transactions :"
                    End If
                    Dim parag2 As New iTextSharp.text.Paragraph(New iTextSharp.text.Phrase(tx))
                    doc.Add(parag2)
                    ' Adds its table to doc itself, unlike C_grilleDetail, which returns the table
                    ' for the caller to add.
                    C_grilleTransactions(doc)
                    doc.NewPage()
                    ' Close finishes the PDF while fs is still open, before the Using blocks
                    ' dispose the writer and the stream.
                    doc.Close()
                End Using
            End Using
        End Using
#End If
    End Sub
    '----------------------------------------------------------------------------------------------------
    Public Function C_header(ByVal v As String) As iTextSharp.text.pdf.PdfPCell

        ' One-column gray header cell with white text; FixedHeight 19 cuts off text that does not
        ' fit on one line.
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftnormal))
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER
        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        c.MinimumHeight = 19
        c.FixedHeight = 19
        c.BackgroundColor = New iTextSharp.text.BaseColor(Color.Gray)
        c.BorderColor = New iTextSharp.text.BaseColor(Color.Gray)
        ' This final value replaces the BOTTOM_BORDER set above. 30 contains bottom (2), left (4)
        ' and right (8) but not top (1), so no top line is drawn. The other cell builders repeat this.
        c.Border = 30
        Return c
    End Function
    ''' <summary>
    ''' Same header style spanning three columns, 18 points high, with white borders.
    ''' </summary>
    Public Function C_header3(ByVal v As String) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftnormal))
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER
        c.Colspan = 3
        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        c.MinimumHeight = 18
        c.FixedHeight = 18
        c.BackgroundColor = New iTextSharp.text.BaseColor(Color.Gray)
        c.BorderColor = New iTextSharp.text.BaseColor(Color.White)
        c.Border = 30
        Return c
    End Function
    ''' <summary>
    ''' Header cell spanning nbcol columns; it is used for the product header with colRef and for
    ''' the one-column settled header.
    ''' </summary>
    Public Function C_headerMax(ByVal v As String, ByVal nbcol As Integer) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftnormal))
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER
        c.Colspan = nbcol
        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        c.MinimumHeight = 18
        c.FixedHeight = 18
        c.BackgroundColor = New iTextSharp.text.BaseColor(Color.Gray)
        c.BorderColor = New iTextSharp.text.BaseColor(Color.White)
        c.Border = 30
        Return c
    End Function
    ''' <summary>
    ''' Two-column cell with black text and a fixed height of 18 points.
    ''' </summary>
    Public Function cell_double(ByVal v As String) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftdetail))
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER
        c.Colspan = 2
        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        c.MinimumHeight = 18
        c.FixedHeight = 18
        c.BorderColor = New iTextSharp.text.BaseColor(Color.Black)
        c.Border = 30
        Return c
    End Function
    ''' <summary>
    ''' Two-column centered value cell with no fixed height, so multi-line values such as an address
    ''' or a comment make the row grow beyond its 18-point minimum.
    ''' </summary>
    Public Function cell_double_noHeight(ByVal v As String) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftdetail))
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER
        c.Colspan = 2
        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_TOP
        c.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER
        c.MinimumHeight = 18
        c.BorderColor = New iTextSharp.text.BaseColor(Color.Black)
        c.Border = 30
        Return c
    End Function
    ''' <summary>
    ''' Five-column value cell in the 14-point font; together with a one-column label it fills a
    ''' whole six-column row of the identity table.
    ''' </summary>
    Public Function cell_full_noHeight(ByVal v As String) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftdetailIdent))
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER
        c.Colspan = 5
        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_TOP
        c.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER
        c.MinimumHeight = 22
        c.BorderColor = New iTextSharp.text.BaseColor(Color.Black)
        c.Border = 30
        Return c
    End Function
    ''' <summary>
    ''' One-column label cell, right-aligned on a light gray background so that the label sits
    ''' against its value.
    ''' </summary>
    Public Function C_Detail(ByVal v As String) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftdetail))
        c.Border = iTextSharp.text.Rectangle.TOP_BORDER
        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        c.HorizontalAlignment = iTextSharp.text.Element.ALIGN_RIGHT
        c.MinimumHeight = 18

        c.BackgroundColor = New iTextSharp.text.BaseColor(Color.WhiteSmoke)
        c.BorderColor = New iTextSharp.text.BaseColor(Color.Black)
        c.Border = 30
        Return c
    End Function
    'grille detail
    Public Function C_grilleDetail(ByVal doc As iTextSharp.text.Document) As iTextSharp.text.pdf.PdfPTable
        ' Six columns. The title spans all six, and the name row is a label (1) plus a value (5).
        ' Each later label (1) plus value (2) fills half a row, so t3/t4, t5/t6 and t7/t8 share
        ' rows. Every row totals 6, because PdfPTable does not draw an incomplete last row.
        Dim t As New iTextSharp.text.pdf.PdfPTable(6)

        ' LockedWidth makes TotalWidth an absolute 500 points instead of a share of the page, and
        ' the six columns split it equally.
        t.TotalWidth = 500
        t.LockedWidth = True
        t.HorizontalAlignment = iTextSharp.text.Element.ALIGN_LEFT
        t.SpacingBefore = 10


        Dim t1 As String = "FICHE CLIENT : "
        Dim t2 As String = "Identification : "
        Dim t3 As String = "Suivi par : "
        Dim t4 As String = "Date de la fiche : "
        Dim t5 As String = "Adresse : "
        Dim t6 As String = "Contact : "
        Dim t7 As String = "Commentaire : "
        Dim t8 As String = "Groupes : "


        If AppConfig.LangageApplication = "it-IT" Then
            t1 = "CLIENTE :"
            t2 = "Identificazione : "
            t3 = "Seguito da : "
            t4 = "Data di registrazione : "
            t5 = "Indirizzo : "
            t6 = "Contatto : "
            t7 = "Commento : "
            t8 = "Gruppi : "
        End If
        ' German and Base override only the title and the identification label; the other six
        ' labels keep their French defaults.
        If AppConfig.LangageApplication = "de-DE" Then
            t1 = "KUNDEN :"
            t2 = "Identifikation : "
        End If
        If AppConfig.LangageApplication = "Base" Then
            t1 = "CUSTOMER : "
            t2 = "Identification : "
        End If

        ' Example: if LabelData shows 42 and the reference is "A7", the title becomes "FICHE
        ' CLIENT :  N°42 - A7" before AppConfig.sl is appended; an empty reference adds nothing.
        t1 = t1 & " N°" & fp_p.LabelData.Text
        If Not EditClient.reference = "" Then t1 = t1 & " - " & EditClient.reference

        'partie identification
        t1 = t1 & AppConfig.sl


        ' The title cell uses the default font and borders, unlike the styled builders, and is cut
        ' at 22 points.
        Dim C1 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(t1))
        C1.Colspan = 6
        C1.MinimumHeight = 22
        C1.FixedHeight = 22
        C1.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER
        t.AddCell(C1)

        t.AddCell(C_Detail(t2))
        ' Last name and first name are upper-cased; ToUpper throws if either is Nothing.
        t.AddCell(cell_full_noHeight(" " & EditClient.nom.ToUpper & " " & EditClient.prenom.ToUpper))

        t.AddCell(C_Detail(t3))
        t.AddCell(cell_double_noHeight(EditClient.dossier))

        t.AddCell(C_Detail(t4))
        ' The sheet date is today's date in the machine's short date format, not a date stored on
        ' the client.
        t.AddCell(cell_double_noHeight(" " & System.DateTime.Now.ToShortDateString))

        t.AddCell(C_Detail(t5))
        t.AddCell(cell_double_noHeight(EditClient.fullAdresse))

        t.AddCell(C_Detail(t6))
        t.AddCell(cell_double_noHeight(EditClient.fullContact))

        t.AddCell(C_Detail(t7))
        t.AddCell(cell_double_noHeight(EditClient.commentaire & AppConfig.sl & " "))

        t.AddCell(C_Detail(t8))
        t.AddCell(cell_double_noHeight(EditClient.tags))

        Return t
    End Function

    'grille transaction
    Friend Sub C_grilleTransactions(ByVal doc As iTextSharp.text.Document)

        ' Running total of the printed notes, shown only in the optional total row.
        Dim ttval As Single = 0
        Dim ik As Integer

        ' Collects the sort key of every note. The keys are sorted ascending and then read from
        ' the last index down, so rows print in descending key order.
        Dim listdateTransation As New ArrayList
        Dim uneNote As Cnote
        For ik = 0 To EditClient.notes.Count - 1
            uneNote = EditClient.notes(ik)
            listdateTransation.Add(uneNote.toSort)
        Next
        listdateTransation.Sort()

        Dim i3 As Integer
        Dim jk As Integer = listdateTransation.Count - 1

        ' 13 columns: product colRef (7) + date 3 + amount 3. With opt_PDF_FicheRegle the table
        ' has 17, adding a settled mark (1) and a settled date (3). Every row below must add up to
        ' this count.
        Dim t As New iTextSharp.text.pdf.PdfPTable(6 + colRef)
        If AppConfig.opt_PDF_FicheRegle Then t = New iTextSharp.text.pdf.PdfPTable(10 + colRef)
        t.TotalWidth = 500
        t.LockedWidth = True
        t.SpacingBefore = 10
        t.HorizontalAlignment = iTextSharp.text.Element.ALIGN_LEFT
        ' The header cells are added first so that they form the table's first row.
        addHeaderCells(t)
        If AppConfig.opt_PDF_FicheRegle Then addHeaderCellRegle(t)

        For i3 = 0 To listdateTransation.Count - 1


            ' jk starts at the last index and drops by one on each pass; i3 only counts the
            ' passes.
            Dim ct As String = listdateTransation(jk)
            jk -= 1
            ' Scans all notes for the current key and prints every note whose key equals ct.
            For ik = 0 To EditClient.notes.Count - 1
                uneNote = EditClient.notes(ik)
                If uneNote.toSort = ct Then

                    ' One note row: comment over colRef, date over 3 and amount over 3, which is 7
                    ' + 3 + 3 = 13 columns.
                    t.AddCell(cell_max(uneNote.commentaire, colRef))
                    t.AddCell(cell_3(uneNote.date_com.ToShortDateString))
                    t.AddCell(C_Prix(toPrice(uneNote.valuP) & " " & AppConfig.var_devise))

                    If AppConfig.opt_PDF_FicheRegle Then
                        ' For an unsettled note the two extra cells are still added, blank, so the
                        ' row keeps its 17 columns.
                        If uneNote.regle = True Then
                            t.AddCell(cell_max_center("X", 1))
                            t.AddCell(cell_3(uneNote.dateRegle.ToShortDateString))
                        Else
                            t.AddCell(cell_max_center(" ", 1))
                            t.AddCell(cell_3(""))
                        End If
                    End If

                    ' The total adds trouveval of valu, while the row displays valuP through
                    ' toPrice.
                    ttval += trouveval(uneNote.valu)
                End If
            Next

        Next


        ' Total row: a blank cell over colRef, "Total" over 3 and the amount over 3, which gives
        ' 13; the settled option adds a blank 4-column cell to reach 17.
        If AppConfig.opt_PDF_FicheTotal Then
            'total facture
            Dim l As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(""))
            l.Colspan = colRef
            l.HorizontalAlignment = iTextSharp.text.Element.ALIGN_LEFT
            t.AddCell(l)

            t.AddCell(cell_3("Total"))
            t.AddCell(C_Prix(toPrice(ttval) & " " & AppConfig.var_devise))

            If AppConfig.opt_PDF_FicheRegle Then
                Dim l7 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(""))
                l7.Colspan = 4
                ' Only the left edge of this filler cell is drawn.
                l7.Border = iTextSharp.text.Rectangle.LEFT_BORDER
                l7.HorizontalAlignment = iTextSharp.text.Element.ALIGN_LEFT
                t.AddCell(l7)
            End If
        End If

        ' With no notes the table still holds the header row and, when enabled, a total of 0.00.
        doc.Add(t)

    End Sub
    '---------------------------------
    Sub addHeaderCells(ByVal t As iTextSharp.text.pdf.PdfPTable)

        ' Any language value other than it-IT and de-DE, including Base, gets the French labels.
        Select Case AppConfig.LangageApplication

            Case "it-IT"
                t.AddCell(C_headerMax("Prodotto", colRef))
                t.AddCell(C_header3("Data"))
                t.AddCell(C_header3("Importo"))
            Case "de-DE"
                t.AddCell(C_headerMax("Produit", colRef))
                t.AddCell(C_header3("Date"))
                t.AddCell(C_header3("Sum"))
            Case Else
                t.AddCell(C_headerMax("Ref / Produit", colRef))
                t.AddCell(C_header3("Date"))
                t.AddCell(C_header3("Montant"))
        End Select

    End Sub
    ' --------------------------------
    Sub addHeaderCellRegle(ByVal t As iTextSharp.text.pdf.PdfPTable)
        ' The short labels for the settled column and its date follow the same language rule as
        ' addHeaderCells.
        Select Case AppConfig.LangageApplication

            Case "it-IT"
                t.AddCell(C_headerMax("adj", 1))
                t.AddCell(C_header3("at"))
            Case "de-DE"
                t.AddCell(C_headerMax("adj", 1))
                t.AddCell(C_header3("at"))
            Case Else
                t.AddCell(C_headerMax("Régl", 1))
                t.AddCell(C_header3("le"))
        End Select
    End Sub

    ' --------------------------------

    Function dateHelper(ByVal d As DateTime) As String
        ' Day of the month padded to two digits: the 5th gives "05".
        Dim h = d.Day.ToString("00")
        Return h

    End Function
    ''' <summary>
    ''' Three-column right-aligned amount cell. Its final border is BOTTOM_BORDER (2) + RIGHT_BORDER
    ''' (8) = 10, so no top or left line is drawn, and the border color is the default.
    ''' </summary>
    Function C_Prix(ByVal v As String) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftdetail))
        c.Border = iTextSharp.text.Rectangle.TOP_BORDER
        c.Colspan = 3

        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        c.HorizontalAlignment = iTextSharp.text.Element.ALIGN_RIGHT
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER + iTextSharp.text.Rectangle.RIGHT_BORDER
        Return c
    End Function
    '   -
    Function cell_3(ByVal v As String) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftdetail))
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER
        c.Colspan = 3

        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE

        c.BorderColor = New iTextSharp.text.BaseColor(Color.Black)
        c.Border = 30
        Return c
    End Function
    ''' <summary>
    ''' Left-aligned text cell spanning nbcol columns with no fixed height, so a long product
    ''' comment wraps and makes the row taller.
    ''' </summary>
    Function cell_max(ByVal v As String, ByVal nbcol As Integer) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftdetail))
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER
        c.Colspan = nbcol

        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE

        c.BorderColor = New iTextSharp.text.BaseColor(Color.Black)
        c.Border = 30
        Return c
    End Function
    ''' <summary>
    ''' The same cell centered; it is used for the one-column settled mark.
    ''' </summary>
    Function cell_max_center(ByVal v As String, ByVal nbcol As Integer) As iTextSharp.text.pdf.PdfPCell
        Dim c As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(v, ftdetail))
        c.Border = iTextSharp.text.Rectangle.BOTTOM_BORDER
        c.Colspan = nbcol

        c.VerticalAlignment = iTextSharp.text.Element.ALIGN_MIDDLE
        c.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER
        c.BorderColor = New iTextSharp.text.BaseColor(Color.Black)
        c.Border = 30
        Return c
    End Function
    Function toPrice(ByVal s As Single) As String
        Dim t As String = ""
        ' Two decimals with rounding, using the current culture's separator: 3.456 gives "3.46"
        ' and 12.5 gives "12.50".
        t = Format(s, "0.00")

        Return t
    End Function
End Class
''------------------------------------------------------------------
''  GESTION DU LOGO AFFICHER SUR LA FACTURE ---------------------
''--------------------------------------------------------
Module GestionLogo
    '----------------------------------
    Sub addLogo(ByVal doc As iTextSharp.text.Document)
        ' Default image inside the application folder, used when no custom logo is configured or
        ' the configured file is missing.
        Dim pathlogo As String = Application.StartupPath & "\deco_stat\blanc.jpg"
        If AppConfig.logo_img <> "" Then
            ' The configured name is looked up in the mylogo subfolder of the user folder, and
            ' only an existing file replaces the default.
            If System.IO.File.Exists(WriteUserFolder.UserFolder & "\mylogo\" & AppConfig.logo_img) Then
                pathlogo = WriteUserFolder.UserFolder & "\mylogo\" & AppConfig.logo_img
            End If
        End If
        ' The image is read as JPEG data from a file URI built from the local path.
        Dim img As iTextSharp.text.Image = New iTextSharp.text.Jpeg(New System.Uri(pathlogo))
        ' Scaled to 70% of its native size; because addLogo runs first, the image sits at the top
        ' of the first page.
        img.ScalePercent(70)
        If AppConfig.logo_img = "" Then
            img.ScalePercent(70)
        End If
        doc.Add(img)
    End Sub

End Module
