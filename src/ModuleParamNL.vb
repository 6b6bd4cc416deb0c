' Holds the layout settings as module-wide state: six font styles, title strings, a link, a theme
' name, notes text and six column strings. OuvrirParamNL first creates the font styles with
' default values, then lets traductNLChamps replace the text defaults for the current language,
' and finally overlays whatever dataNL.xml in the user folder contains. SauvegardeParamNL writes
' every field back under the same element names that OuvrirParamNL reads, so a save followed by a
' load restores the same values. OuvrirParamNL must run before SauvegardeParamNL or any reader of
' the font fields, because those fields stay Nothing until it creates them. trouvevalbyS is a
' separate helper that turns number text using either decimal separator into a Single.
Imports System.Xml

Module ModuleParamNL

    ' -------------------------------- Fichier de Données du Module Themes --------------------------- 

    Public t_TexteNotes As String = ""

    'Theme
    Public t_Theme As String = "Red_Deco"

    ''' <summary>
    ''' The font styles are Nothing until OuvrirParamNL creates them, and SauvegardeParamNL reads a
    ''' property of each one, so saving before opening raises a NullReferenceException.
    ''' </summary>
    Public f_Title As C_FONT_NL
    Public f_SubTitle As C_FONT_NL
    Public f_SubTitle2 As C_FONT_NL
    Public f_SubTitle3 As C_FONT_NL
    Public f_Content_t As C_FONT_NL
    Public f_Content As C_FONT_NL

    Public TextLinkNL As String = "http://sample-studio.example/"

    Public str_title As String = "Promotions"
    Public str_sub_title As String = "{surname} derniers jours pour vous !"
    Public str_sub_title2 As String = "Titre résumé 2"
    Public str_sub_title3 As String = "Titre résumé 3"

    ''' <summary>
    ''' slspe joins the three parts of each column string: heading, body and link. Field
    ''' initializers run in declaration order, so slspe and resum must stay declared above col_1 to
    ''' col_6.
    ''' </summary>
    Public slspe As String = "#"
    ''' <summary>
    ''' resum is the body shared by all six columns. Its text is concatenated into each column
    ''' string when that string is built, so changing resum later does not change columns that were
    ''' already built.
    ''' </summary>
    Public resum As String = "Venez profiter des derniers jours pour nos promotions exeptionnelles." & sl & sl & "-15% sur tous les articles." & sl & "-20% a partir de 150€ d'achats." & sl & "Tous les articles sont impactés par nos promotions vraiment exeptionnelles"

    ''' <summary>
    ''' Each column string has the form heading#body#link. For example, col_1 is "Promotions de
    ''' primptemps", then "#", then resum, then "#", then the link.
    ''' </summary>
    Public col_1 As String = "Promotions de primptemps" & slspe & resum & slspe & "http://www.sample-studio.example"
    Public col_2 As String = "Promotions d'été" & slspe & resum & slspe & "http://www.sample-studio.example"
    Public col_3 As String = "Promotions d'hiver" & slspe & resum & slspe & "http://www.sample-studio.example"
    Public col_4 As String = "Promotions d'automne" & slspe & resum & slspe & "http://www.sample-studio.example"
    Public col_5 As String = "Promotions de la rentrée" & slspe & resum & slspe & "http://www.sample-studio.example"
    Public col_6 As String = "Promotions des familles" & slspe & resum & slspe & "http://www.sample-studio.example"

    ''' <summary>
    ''' Runs in three stages in a fixed order: create the font defaults, apply the language-specific
    ''' text, then overlay the saved file. Each later stage overrides the one before it.
    ''' </summary>
    Public Sub OuvrirParamNL()

        Dim Doc As New XmlDocument
        ' With no resolver, loading does not fetch any external DTD or entity that the file refers
        ' to.
        Doc.XmlResolver = Nothing

        'Initialisation 
        f_Title = New C_FONT_NL
        ' These values are the defaults when the file is missing or has no matching element. For
        ' example, without f_Title_NLSize the title stays at size 24.
        f_Title.NLBold = True
        f_Title.NLSize = 24
        f_Title.NLColor = Color.Black
        f_Title.NLAlign = "center"

        f_SubTitle = New C_FONT_NL
        f_SubTitle.NLBold = True
        f_SubTitle.NLSize = 16
        f_SubTitle.NLColor = Color.Red
        f_SubTitle.NLAlign = "center"

        f_SubTitle2 = New C_FONT_NL
        f_SubTitle2.NLBold = True
        f_SubTitle2.NLSize = 16
        ' SubTitle2, SubTitle3 and Content get no colour here, so they keep whatever C_FONT_NL
        ' starts with unless the file supplies a colour.
        f_SubTitle2.NLAlign = "center"

        f_SubTitle3 = New C_FONT_NL
        f_SubTitle3.NLBold = True
        f_SubTitle3.NLSize = 15
        f_SubTitle3.NLAlign = "center"

        f_Content_t = New C_FONT_NL
        f_Content_t.NLBold = True
        f_Content_t.NLSize = 14
        f_Content_t.NLColor = Color.Blue

        f_Content = New C_FONT_NL
        f_Content.NLBold = False
        f_Content.NLSize = 14

        '' Traduction des champs 
        traductNLChamps()

        ' Translation has already run at this point, so text saved in the file wins over the
        ' language defaults. If the file cannot be read, the translated text is kept.
        Try
            Doc.Load(WriteUserFolder.UserFolder & "\dataNL.xml")

        Catch ex As Exception
            ' A missing, unreadable or malformed file ends the load silently. The defaults and
            ' translated texts set above remain in effect.
            Exit Sub
        End Try

        ' GetElementsByTagName searches every descendant, so all data elements in the file are
        ' read in document order. If a name repeats, the value read last is kept.
        For Each e As XmlNode In Doc.DocumentElement.GetElementsByTagName("data")

            For Each n As XmlNode In e.ChildNodes

                ' Matching uses the exact, case-sensitive local name. Unknown elements are
                ' ignored, and a field with no matching element keeps its current value.
                If n.LocalName = "t_TexteNotes" Then t_TexteNotes = n.InnerText

                If n.LocalName = "TextLinkNL" Then TextLinkNL = n.InnerText

                If n.LocalName = "str_title" Then str_title = n.InnerText
                If n.LocalName = "str_sub_title" Then str_sub_title = n.InnerText
                If n.LocalName = "str_sub_title2" Then str_sub_title2 = n.InnerText
                If n.LocalName = "str_sub_title3" Then str_sub_title3 = n.InnerText

                If n.LocalName = "t_Theme" Then t_Theme = n.InnerText

                If n.LocalName = "col_1" Then col_1 = n.InnerText
                If n.LocalName = "col_2" Then col_2 = n.InnerText
                If n.LocalName = "col_3" Then col_3 = n.InnerText
                If n.LocalName = "col_4" Then col_4 = n.InnerText
                If n.LocalName = "col_5" Then col_5 = n.InnerText
                If n.LocalName = "col_6" Then col_6 = n.InnerText

                ' Val reads only the leading number and ignores the rest, so "24pt" gives 24 and
                ' "abc" gives 0. CInt then rounds half to even, so "14.5" gives 14.
                If n.LocalName = "f_Title_NLSize" Then f_Title.NLSize = CInt(Val(n.InnerText))
                ' The colour is stored as a signed ARGB integer. For example, Color.Red was saved
                ' as -65536 and comes back with the same ARGB value. The result is not a named
                ' colour, however, so comparing it with Color.Red using = gives False.
                If n.LocalName = "f_Title_NLColor" Then f_Title.NLColor = Color.FromArgb(CInt(Val(n.InnerText)))
                ' CBool accepts the "True" and "False" text written by the save, and also numeric
                ' text. Any other text throws an InvalidCastException that is not caught here, so
                ' the load stops with earlier fields already updated.
                If n.LocalName = "f_Title_NLBold" Then f_Title.NLBold = CBool(n.InnerText)
                If n.LocalName = "f_Title_NLAlign" Then f_Title.NLAlign = n.InnerText
                If n.LocalName = "f_Title_NLFontTheme" Then f_Title.NLFontTheme = n.InnerText

                If n.LocalName = "f_SubTitle_NLSize" Then f_SubTitle.NLSize = CInt(Val(n.InnerText))
                If n.LocalName = "f_SubTitle_NLColor" Then f_SubTitle.NLColor = Color.FromArgb(CInt(Val(n.InnerText)))
                If n.LocalName = "f_SubTitle_NLBold" Then f_SubTitle.NLBold = CBool(n.InnerText)
                If n.LocalName = "f_SubTitle_NLAlign" Then f_SubTitle.NLAlign = n.InnerText
                If n.LocalName = "f_SubTitle_NLFontTheme" Then f_SubTitle.NLFontTheme = n.InnerText

                If n.LocalName = "f_SubTitle2_NLSize" Then f_SubTitle2.NLSize = CInt(Val(n.InnerText))
                If n.LocalName = "f_SubTitle2_NLColor" Then f_SubTitle2.NLColor = Color.FromArgb(CInt(Val(n.InnerText)))
                If n.LocalName = "f_SubTitle2_NLBold" Then f_SubTitle2.NLBold = CBool(n.InnerText)
                If n.LocalName = "f_SubTitle2_NLAlign" Then f_SubTitle2.NLAlign = n.InnerText
                If n.LocalName = "f_SubTitle2_NLFontTheme" Then f_SubTitle2.NLFontTheme = n.InnerText

                If n.LocalName = "f_SubTitle3_NLSize" Then f_SubTitle3.NLSize = CInt(Val(n.InnerText))
                If n.LocalName = "f_SubTitle3_NLColor" Then f_SubTitle3.NLColor = Color.FromArgb(CInt(Val(n.InnerText)))
                If n.LocalName = "f_SubTitle3_NLBold" Then f_SubTitle3.NLBold = CBool(n.InnerText)
                If n.LocalName = "f_SubTitle3_NLAlign" Then f_SubTitle3.NLAlign = n.InnerText
                If n.LocalName = "f_SubTitle3_NLFontTheme" Then f_SubTitle3.NLFontTheme = n.InnerText

                If n.LocalName = "f_Content_t_NLSize" Then f_Content_t.NLSize = CInt(Val(n.InnerText))
                If n.LocalName = "f_Content_t_NLColor" Then f_Content_t.NLColor = Color.FromArgb(CInt(Val(n.InnerText)))
                If n.LocalName = "f_Content_t_NLBold" Then f_Content_t.NLBold = CBool(n.InnerText)
                If n.LocalName = "f_Content_t_NLAlign" Then f_Content_t.NLAlign = n.InnerText
                If n.LocalName = "f_Content_t_NLFontTheme" Then f_Content_t.NLFontTheme = n.InnerText

                If n.LocalName = "f_Content_NLSize" Then f_Content.NLSize = CInt(Val(n.InnerText))
                If n.LocalName = "f_Content_NLColor" Then f_Content.NLColor = Color.FromArgb(CInt(Val(n.InnerText)))
                If n.LocalName = "f_Content_NLBold" Then f_Content.NLBold = CBool(n.InnerText)
                If n.LocalName = "f_Content_NLAlign" Then f_Content.NLAlign = n.InnerText
                If n.LocalName = "f_Content_NLFontTheme" Then f_Content.NLFontTheme = n.InnerText

            Next

        Next

    End Sub

    ''' <summary>
    ''' Builds a new document on each call and replaces the whole file. Every field is written,
    ''' whether or not it differs from its default.
    ''' </summary>
    Public Sub SauvegardeParamNL()

        Dim Doc As New XmlDocument

        ' The root element only acts as a container. The load ignores its name and looks only for
        ' data elements.
        Doc.LoadXml("<d></d>")
        Dim e As XmlElement = Doc.CreateElement("data")

        Dim n As XmlElement = Doc.CreateElement("t_TexteNotes")
        n.InnerText = t_TexteNotes
        e.AppendChild(n)

        n = Doc.CreateElement("TextLinkNL")
        n.InnerText = TextLinkNL
        e.AppendChild(n)

        n = Doc.CreateElement("t_Theme")
        n.InnerText = t_Theme
        e.AppendChild(n)

        n = Doc.CreateElement("f_Title_NLSize")
        n.InnerText = CStr(f_Title.NLSize)
        e.AppendChild(n)

        n = Doc.CreateElement("f_Title_NLColor")
        ' ToArgb writes the colour as a signed integer, for example -16777216 for Color.Black. Val
        ' parses this back with its sign intact.
        n.InnerText = f_Title.NLColor.ToArgb.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_Title_NLBold")
        ' Boolean.ToString produces "True" or "False", which CBool reads back in OuvrirParamNL.
        n.InnerText = f_Title.NLBold.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_Title_NLAlign")
        n.InnerText = f_Title.NLAlign
        e.AppendChild(n)

        n = Doc.CreateElement("f_Title_NLFontTheme")
        n.InnerText = f_Title.NLFontTheme
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle_NLSize")
        n.InnerText = CStr(f_SubTitle.NLSize)
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle_NLColor")
        n.InnerText = f_SubTitle.NLColor.ToArgb.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle_NLBold")
        n.InnerText = f_SubTitle.NLBold.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle_NLAlign")
        n.InnerText = f_SubTitle.NLAlign
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle_NLFontTheme")
        n.InnerText = f_SubTitle.NLFontTheme
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle2_NLSize")
        n.InnerText = CStr(f_SubTitle2.NLSize)
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle2_NLColor")
        n.InnerText = f_SubTitle2.NLColor.ToArgb.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle2_NLBold")
        n.InnerText = f_SubTitle2.NLBold.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle2_NLAlign")
        n.InnerText = f_SubTitle2.NLAlign
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle2_NLFontTheme")
        n.InnerText = f_SubTitle2.NLFontTheme
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle3_NLSize")
        n.InnerText = CStr(f_SubTitle3.NLSize)
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle3_NLColor")
        n.InnerText = f_SubTitle3.NLColor.ToArgb.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle3_NLBold")
        n.InnerText = f_SubTitle3.NLBold.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle3_NLAlign")
        n.InnerText = f_SubTitle3.NLAlign
        e.AppendChild(n)

        n = Doc.CreateElement("f_SubTitle3_NLFontTheme")
        n.InnerText = f_SubTitle3.NLFontTheme
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_t_NLSize")
        n.InnerText = CStr(f_Content_t.NLSize)
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_t_NLColor")
        n.InnerText = f_Content_t.NLColor.ToArgb.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_t_NLBold")
        n.InnerText = f_Content_t.NLBold.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_t_NLAlign")
        n.InnerText = f_Content_t.NLAlign
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_t_NLFontTheme")
        n.InnerText = f_Content_t.NLFontTheme
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_NLSize")
        n.InnerText = CStr(f_Content.NLSize)
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_NLColor")
        n.InnerText = f_Content.NLColor.ToArgb.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_NLBold")
        n.InnerText = f_Content.NLBold.ToString
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_NLAlign")
        n.InnerText = f_Content.NLAlign
        e.AppendChild(n)

        n = Doc.CreateElement("f_Content_NLFontTheme")
        n.InnerText = f_Content.NLFontTheme
        e.AppendChild(n)

        ' These elements come after the fonts, while the load checks them earlier. The order does
        ' not matter, because the load tests every child by name.
        n = Doc.CreateElement("str_title")
        n.InnerText = str_title
        e.AppendChild(n)

        n = Doc.CreateElement("str_sub_title")
        n.InnerText = str_sub_title
        e.AppendChild(n)

        n = Doc.CreateElement("str_sub_title2")
        n.InnerText = str_sub_title2
        e.AppendChild(n)

        n = Doc.CreateElement("str_sub_title3")
        n.InnerText = str_sub_title3
        e.AppendChild(n)

        n = Doc.CreateElement("col_1")
        n.InnerText = col_1
        e.AppendChild(n)

        n = Doc.CreateElement("col_2")
        n.InnerText = col_2
        e.AppendChild(n)

        n = Doc.CreateElement("col_3")
        n.InnerText = col_3
        e.AppendChild(n)

        n = Doc.CreateElement("col_4")
        n.InnerText = col_4
        e.AppendChild(n)

        n = Doc.CreateElement("col_5")
        n.InnerText = col_5
        e.AppendChild(n)

        n = Doc.CreateElement("col_6")
        n.InnerText = col_6
        e.AppendChild(n)

        ' The data element is attached only after all of its children have been added, so the
        ' saved document holds a single complete data block under the root.
        Doc.DocumentElement.AppendChild(e)

        ' Save overwrites any existing file. If the folder is missing or not writable, the
        ' exception reaches the caller, and no partial file replaces the old one at this point.
        Doc.Save(WriteUserFolder.UserFolder & "\dataNL.xml")

    End Sub

    ''' <summary>
    ''' Converts number text to a Single and accepts either a comma or a period as the decimal
    ''' separator.
    ''' </summary>
    Function trouvevalbyS(ByVal s As String) As Single

        ' Val recognises only the period as a decimal separator, whatever the culture. Replacing
        ' commas lets "12,5" become "12.5" and parse to 12.5. A value such as "1,234.5" becomes
        ' "1.234.5", and Val stops at the second period, giving 1.234.
        s = Replace(s, ",", ".")

        ' Empty text is mapped to "0", so the result is 0.
        If s = "" Then s = "0"

        Return CSng(Val(s))

    End Function

    ''' <summary>
    ''' Replaces the text defaults with versions for three language codes. Any other value of
    ''' LangageApplication leaves the French field initializers in place. OuvrirParamNL calls this
    ''' before reading the file, so saved text still overrides it.
    ''' </summary>
    Sub traductNLChamps()

        'Traduction des Champs : 
        '----------------------------------------------

        If LangageApplication = "it-IT" Then

            str_title = "Promozioni"
            str_sub_title = "{surname} ultimo giorno per voi!"
            str_sub_title2 = "Titolo abstract 2"
            str_sub_title3 = "Titolo abstract 3"

            ' slspe and resum are reset before the columns because each column line concatenates
            ' their current values.
            slspe = "#"
            ' resum must be assigned before col_1 to col_6, otherwise the columns would embed the
            ' previous language's body text.
            resum = "Venite a gustare l'ultimo giorno per il nostro ambiente promozioni duro." & sl & sl & "-15% Su tutti gli articoli." & sl & "-20% A partire da 150 €." & sl & "Tutti gli articoli sono interessate da nostre promozioni."

            col_1 = "Promozioni primptemps" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_2 = "Speciale Estate" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_3 = "Promozioni di scuola" & slspe & resum & slspe & "http://www.sample-studio.example"

            col_4 = "Autunno Promozioni" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_5 = "Promozioni di scuola" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_6 = "Promozioni di scuola" & slspe & resum & slspe & "http://www.sample-studio.example"

        End If

        ' German texts. Each column heading is numbered "Promotions 1" to "Promotions 6" rather
        ' than named.
        If LangageApplication = "de-DE" Then
            str_title = "Promotions"
            str_sub_title = "{surname} letzter Tag für Sie!"
            str_sub_title2 = "Titel Abstract 2"
            str_sub_title3 = "Titel Abstract 3"

            slspe = "#"
            resum = "Kommen Sie und genießen den letzten Tag für unsere Promotions rauen Umgebung." & sl & sl & "-15% Auf alle Artikel." & sl & "-20% Ab 150 €." & sl & "Alle Artikel werden von unseren Aktionen wirklich raue Umfeld beeinträchtigt"

            col_1 = "Promotions 1" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_2 = "Promotions 2" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_3 = "Promotions 3" & slspe & resum & slspe & "http://www.sample-studio.example"

            col_4 = "Promotions 4" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_5 = "Promotions 5" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_6 = "Promotions 6" & slspe & resum & slspe & "http://www.sample-studio.example"
        End If

        ' "Base" restores the French body and titles from the initializers, but uses the numbered
        ' headings "Promotions 1" to "Promotions 6" instead of the seasonal ones.
        If LangageApplication = "Base" Then

            str_title = "Promotions"
            str_sub_title = "{surname} derniers jours pour vous !"
            str_sub_title2 = "Titre résumé 2"
            str_sub_title3 = "Titre résumé  3"

            slspe = "#"
            resum = "Venez profiter des derniers jours pour nos promotions exeptionnelles." & sl & sl & "-15% sur tous les articles." & sl & "-20% a partir de 150€ d'achats." & sl & "Tous les articles sont impactés par nos promotions vraiment exeptionnelles"

            col_1 = "Promotions 1" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_2 = "Promotions 2" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_3 = "Promotions 3" & slspe & resum & slspe & "http://www.sample-studio.example"

            col_4 = "Promotions 4" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_5 = "Promotions 5" & slspe & resum & slspe & "http://www.sample-studio.example"
            col_6 = "Promotions 6" & slspe & resum & slspe & "http://www.sample-studio.example"
        End If

    End Sub

End Module
