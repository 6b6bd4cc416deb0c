' Writes an A4 PDF that splits the transaction total of a client set across age ranges.
' realiseRepartitionAgePDF opens the file, adds the logo and title, then calls
' C_repartitionTableau. That method asks the Cclients object for the overall sum and for the sum
' in each range, and turns each range sum into a share of the overall sum. Each range becomes one
' six-column row of label, percentage and amount, built from two cell_2 cells and a two-column
' C_Prix cell. Above the rows sit three two-column headers from addHeaderCells.
Imports System.IO

Imports iTextSharp.text
Imports iTextSharp.text.pdf


Public Class Cls_RepartitionAge


    Private fp_p As FormP
    Friend BaseClientImprime As Cclients
    Friend TitrePhr As String

    ''' <summary>
    ''' White text for the gray header cells; ftdetail below gives black text for the body rows.
    ''' </summary>
    Private ftnormal As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.TIMES_ROMAN, 12, iTextSharp.text.Font.NORMAL, New BaseColor(System.Drawing.Color.White))
    Private ftdetail As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.TIMES_ROMAN, 12, iTextSharp.text.Font.NORMAL, New BaseColor(System.Drawing.Color.Black))

    Public Sub New(fp As FormP, EditClt As Cclients, titleP As String)
        fp_p = fp
        BaseClientImprime = EditClt
        TitrePhr = titleP
    End Sub


    ''' <summary>
    ''' Leaves BaseClientImprime and TitrePhr as Nothing. C_repartitionTableau later replaces the
    ''' missing client set with a new Cclients.
    ''' </summary>
    Public Sub New()

    End Sub


    Private wp As PdfWriter


    Public Sub realiseRepartitionAgePDF(nameF As String)

        Dim filename As String
        filename = nameF ''    réellement forcé   

        ' FileMode.Create truncates an existing file, and FileShare.None locks it while writing.
        ' If the file is already open elsewhere, the constructor throws, a message box appears,
        ' and no PDF is produced.
        Dim fs As System.IO.FileStream
        Try
            fs = New System.IO.FileStream(filename, FileMode.Create, FileAccess.Write, FileShare.None) ''realise le fichier
        Catch exo As Exception
            MsgBox("Erreur accès fichier ! Fichier déjà ouvert ??")
            Return
        End Try


        ' The stream, document and writer are disposed from the inside out, so the file closes
        ' only after the writer is done with it.
        Using fs
            Dim doc As iTextSharp.text.Document = New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 20, 20, 36, 36)
            Using doc
                Dim wpw As PdfWriter = PdfWriter.GetInstance(doc, fs)
                Using wpw
                    wp = wpw
                    doc.Open()
                    ' Margins set after Open apply from the next page onward. The first page has
                    ' the same ones from the constructor.
                    doc.SetMargins(20, 20, 36, 36)
                    GestionLogo.addLogo(doc)

                    Dim p As Paragraph = New Paragraph(New Phrase(TitrePhr))
                    doc.Add(p)

                    ' C_repartitionTableau adds its table to doc directly, below the title
                    ' paragraph.
                    Call C_repartitionTableau(doc)
                    doc.NewPage()

                    doc.Close()
                End Using
            End Using
        End Using

    End Sub



    ''' <summary>
    ''' Fixed 19-point single-column header. Border 30 sets the bottom, left and right bits (2, 4,
    ''' 8) but not the top bit (1).
    ''' </summary>
    Public Function C_header(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftnormal))
        ' The later Border = 30 replaces this BOTTOM_BORDER. Only the last assignment counts in each
        ' builder.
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
    ''' Used three times for the header row, so the headers span 2 + 2 + 2 = 6 columns.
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
    ''' Two-column body cell for the range label and the percentage. It has only a minimum height,
    ''' so its text can wrap.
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
    ''' The six equal columns share a locked 500-point width, about 83.3 points each. Every data row
    ''' is cell_2 + cell_2 + C_Prix, which spans 2 + 2 + 2 columns.
    ''' </summary>
    Public Sub C_repartitionTableau(doc As iTextSharp.text.Document)
        Dim t As PdfPTable = New PdfPTable(6)
        t.TotalWidth = 500
        t.LockedWidth = True
        t.SpacingBefore = 10
        ' A Nothing client set is replaced with a new Cclients so that the sum calls have an
        ' object to run on.
        If (BaseClientImprime Is Nothing) Then
            BaseClientImprime = New Cclients()
        End If
        ' The set is used in its given order, with no sorting, since only sums are read from it.
        Dim ListC As Cclients = BaseClientImprime
        ' Only fr-FR gets " ans"; every other setting, it-IT and de-DE included, gets " years".
        Dim annees As String = " years"
        If (AppConfig.LangageApplication = "fr-FR") Then
            annees = " ans"
        End If
        addHeaderCells(t)
        ''  grand total
        Dim grandtotal As Single
        Dim montantP As Single
        Dim pourcentageP As Single

        ' This overall sum is the denominator for every range's percentage below.
        grandtotal = ListC.allTransactSum()

        ' The bounds are passed as given, and how allTransactByTranche compares them is decided
        ' there. At whole-number ages, the five ranges 0-19, 20-39, 40-59, 60-74 and 75-150 do not
        ' overlap.
        montantP = ListC.allTransactByTranche(0, 19)
        pourcentageP = 0.0F
        ' The share is computed only when both sums are nonzero; otherwise it stays 0. For
        ' example, 250 of 1000 gives 25, and 1 of 3 gives 33.33 after rounding to two decimals.
        If (montantP <> 0) And (grandtotal <> 0) Then
            pourcentageP = CSng(Math.Round((montantP / grandtotal) * 100.0F, 2))
        End If
        t.AddCell(cell_2("0 - 19" + annees))
        ' CStr follows the current culture, so a comma separator can appear, as in "33,33 %".
        t.AddCell(cell_2(CStr(pourcentageP) + " %"))
        ' The amount has two decimals, followed by a space and the currency text in
        ' AppConfig.var_devise.
        t.AddCell(C_Prix(Me.toPrice(montantP) + " " + AppConfig.var_devise))


        montantP = ListC.allTransactByTranche(20, 39)
        pourcentageP = 0.0F
        If (montantP <> 0) And (grandtotal <> 0) Then
            pourcentageP = CSng(Math.Round((montantP / grandtotal) * 100.0F, 2))
        End If
        t.AddCell(cell_2("20 - 39" + annees))
        t.AddCell(cell_2(CStr(pourcentageP) + " %"))
        t.AddCell(C_Prix(Me.toPrice(montantP) + " " + AppConfig.var_devise))

        montantP = ListC.allTransactByTranche(40, 59)
        pourcentageP = 0.0F
        If (montantP <> 0) And (grandtotal <> 0) Then
            pourcentageP = CSng(Math.Round((montantP / grandtotal) * 100.0F, 2))
        End If
        t.AddCell(cell_2("40 - 59" + annees))
        t.AddCell(cell_2(CStr(pourcentageP) + " %"))
        t.AddCell(C_Prix(Me.toPrice(montantP) + " " + AppConfig.var_devise))

        montantP = ListC.allTransactByTranche(60, 74)
        pourcentageP = 0.0F
        If (montantP <> 0) And (grandtotal <> 0) Then
            pourcentageP = CSng(Math.Round((montantP / grandtotal) * 100.0F, 2))
        End If
        t.AddCell(cell_2("60 - 74" + annees))
        t.AddCell(cell_2(CStr(pourcentageP) + " %"))
        t.AddCell(C_Prix(Me.toPrice(montantP) + " " + AppConfig.var_devise))

        ' The label reads "75 + ", while the upper bound passed is 150.
        montantP = ListC.allTransactByTranche(75, 150)
        pourcentageP = 0.0F
        If (montantP <> 0) And (grandtotal <> 0) Then
            pourcentageP = CSng(Math.Round((montantP / grandtotal) * 100.0F, 2))
        End If
        t.AddCell(cell_2("75 + " + annees))
        t.AddCell(cell_2(CStr(pourcentageP) + " %"))
        t.AddCell(C_Prix(Me.toPrice(montantP) + " " + AppConfig.var_devise))

        ' The row labelled " ??? " is filled with the range (-1, -1). Each share is rounded on its
        ' own, so the six percentages need not add up to exactly 100.
        montantP = ListC.allTransactByTranche(-1, -1)
        pourcentageP = 0.0F
        If (montantP <> 0) And (grandtotal <> 0) Then
            pourcentageP = CSng(Math.Round((montantP / grandtotal) * 100.0F, 2))
        End If
        t.AddCell(cell_2(" ??? "))
        t.AddCell(cell_2(CStr(pourcentageP) + " %"))
        t.AddCell(C_Prix(Me.toPrice(montantP) + " " + AppConfig.var_devise))


        doc.Add(t)

    End Sub


    ''' <summary>
    ''' it-IT and de-DE both get the same English labels, and any other language, fr-FR included,
    ''' gets the French ones.
    ''' </summary>
    Public Sub addHeaderCells(t As PdfPTable)

        Select Case AppConfig.LangageApplication
            Case "it-IT"
                t.AddCell(C_header2("Age"))
                t.AddCell(C_header2("%"))
                t.AddCell(C_header2("Sum"))
            Case "de-DE"
                t.AddCell(C_header2("Age"))
                t.AddCell(C_header2("%"))
                t.AddCell(C_header2("Sum"))
            Case Else
                t.AddCell(C_header2("Tranches d'âge"))
                t.AddCell(C_header2("Pourcentage"))
                t.AddCell(C_header2("Total"))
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
    ''' Spans two columns so each row closes at six. TOP_BORDER is replaced below by the right and
    ''' bottom borders only.
    ''' </summary>
    Public Function C_Prix(valeur As String) As PdfPCell
        Dim cell As PdfPCell = New PdfPCell(New Phrase(valeur, ftdetail))
        cell.Border = PdfPCell.TOP_BORDER
        cell.Colspan = 2
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.HorizontalAlignment = PdfPCell.ALIGN_RIGHT
        ' Right plus bottom is 8 + 2 = 10. No minimum height is set, so the row height comes from
        ' the two cell_2 cells beside this one.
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
