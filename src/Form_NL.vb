Imports System.IO

''' <summary>
''' The newsletter from a theme of the user folder's nl_themes: the theme's image (named after its
''' font, with .jpg) with the texts of ModuleParamNL drawn in its zones. A click on a zone edits its
''' text; a col holds its heading, its text and its link, joined by slspe, shown one per line
''' (heading first, link last). Sending builds the newsletter as HTML and hands it to the mailing
''' window, which fills {surname} and {name} for each customer.
''' </summary>
Public Class Form_NL
    Private FormO As FormP
    Private Themes As C_THEMES
    Private Theme As C_THEME
    ''' <summary>
    ''' Name of the zone being edited in TextZone. It stays empty while a zone's text is being
    ''' loaded, so TextZone_TextChanged ignores the load instead of storing it.
    ''' </summary>
    Private zone As String = ""

    ''' <summary>
    ''' The main window is kept so the mailing window can be opened on it when the newsletter is
    ''' sent.
    ''' </summary>
    Public Sub New(ByVal fo As FormP)
        FormO = fo
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub

    Private Sub Form_NL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The settings are opened before ListeThemes, because ListeThemes reads t_Theme and
        ' selecting a theme saves the settings again.
        ModuleParamNL.OuvrirParamNL()
        TextLink.Text = TextLinkNL
        ListeThemes()
    End Sub

    Friend Sub ListeThemes()
        Themes = New C_THEMES
        For Each fichier As String In Directory.GetFiles(UserFolder & "\nl_themes", "*.xml")
            Themes.Add(ModuleOuvrirTHEME.OuvrirTHEME(fichier))
        Next
        ' The saved theme name is read before the list is cleared, because clearing the combo can
        ' raise SelectedIndexChanged, which overwrites t_Theme with the box's text.
        Dim choisi As String = t_Theme
        ComboThemes.Items.Clear()
        For i As Integer = 0 To Themes.Count - 1
            ComboThemes.Items.Add(Themes.Item(i).font)
        Next
        ' Selecting the saved name raises SelectedIndexChanged, which loads the theme and its
        ' image. A name missing from the list leaves nothing selected.
        ComboThemes.SelectedItem = choisi
    End Sub

    Private Sub ComboThemes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboThemes.SelectedIndexChanged
        t_Theme = ComboThemes.Text
        ' The theme is looked up by the same name that names its image file.
        Theme = Themes.GetByID(t_Theme)
        Try
            ' Read through a stream: Image.FromFile does not map the backslashes under Mono.
            PictureNL.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(UserFolder & "\nl_themes\" & t_Theme & ".jpg")))
            ' The control takes the image's size, so zone rectangles, painted text and click
            ' positions all share the image's pixel coordinates.
            PictureNL.Size = PictureNL.Image.Size
        Catch ex As Exception
            ' On failure only a log entry is written. The theme is still set and its texts are
            ' painted over whatever image was shown before.
            logError("Form_NL image du thème : " & ex.Message)
        End Try
        SauvegardeParamNL()
        PictureNL.Invalidate()
    End Sub

    Private Sub PictureNL_Paint(sender As Object, e As PaintEventArgs) Handles PictureNL.Paint
        ' Nothing is drawn until a theme has been selected.
        If Theme Is Nothing Then Exit Sub
        Dessine(e.Graphics, str_title, f_Title, Theme.title)
        Dessine(e.Graphics, str_sub_title, f_SubTitle, Theme.sub_title)
        Dessine(e.Graphics, str_sub_title2, f_SubTitle2, Theme.sub_title2)
        Dessine(e.Graphics, str_sub_title3, f_SubTitle3, Theme.sub_title3)
        For i As Integer = 1 To 6
            Dim c As String = "col_" & i
            Dim r As Rectangle = Theme.getRectangleByTitle(c)
            Dim parties() As String = partiesCol(texteZone(c))
            ' Height of the heading and link strips. With a font size of 12 this is 18 px. In a
            ' 200 px zone, the heading takes the top 18 px, the text the next 164 px (200 − 2×18),
            ' and the link the last 18 px.
            Dim tete As Integer = f_Content_t.NLSize + 6
            e.Graphics.DrawString(parties(0), f_Content_t.getFont, f_Content_t.getSolidBrush, New RectangleF(r.X, r.Y, r.Width, tete), f_Content_t.getFormatContent)
            e.Graphics.DrawString(parties(1), f_Content.getFont, f_Content.getSolidBrush, New RectangleF(r.X, r.Y + tete, r.Width, r.Height - 2 * tete), f_Content.getFormatContent)
            e.Graphics.DrawString(parties(2), f_Content.getFont, f_Content.getSolidBrush, New RectangleF(r.X, r.Bottom - tete, r.Width, tete), f_Content.getFormatContent)
        Next
    End Sub

    Private Sub Dessine(g As Graphics, texte As String, f As C_FONT_NL, r As Rectangle)
        g.DrawString(texte, f.getFont, f.getSolidBrush, New RectangleF(r.X, r.Y, r.Width, r.Height), f.getFormat)
    End Sub

    Private Function texteZone(z As String) As String
        Select Case z
            Case "title"
                Return str_title
            Case "sub_title"
                Return str_sub_title
            Case "sub_title2"
                Return str_sub_title2
            Case "sub_title3"
                Return str_sub_title3
            Case "col_1"
                Return col_1
            Case "col_2"
                Return col_2
            Case "col_3"
                Return col_3
            Case "col_4"
                Return col_4
            Case "col_5"
                Return col_5
            Case "col_6"
                Return col_6
        End Select
        Return ""
    End Function

    ''' <summary>A col's heading, text and link; the missing parts are empty.</summary>
    Private Function partiesCol(col As String) As String()
        ' The two appended separators make the split yield at least three parts, so indices 0 to 2
        ' exist even for an empty col.
        Return (col & slspe & slspe).Split(slspe)
    End Function

    Private Function fontZone(z As String) As C_FONT_NL
        Select Case z
            Case "title"
                Return f_Title
            Case "sub_title"
                Return f_SubTitle
            Case "sub_title2"
                Return f_SubTitle2
            Case "sub_title3"
                Return f_SubTitle3
        End Select
        ' Every col zone gets f_Content, so a font change made from a col applies to the body text
        ' of all six cols, not to their headings.
        Return f_Content
    End Function

    Private Sub PictureNL_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureNL.MouseClick
        If Theme Is Nothing Then Exit Sub
        Dim z As String = Theme.isOnRectangle(e.Location)
        If z = "" Then Exit Sub
        ' Cleared before TextZone.Text is set; otherwise TextChanged would write the new zone's
        ' text into the zone selected before it.
        zone = ""
        LabelZone.Text = z
        If z.StartsWith("col_") Then
            Dim parties() As String = partiesCol(texteZone(z))
            TextZone.Text = parties(0) & sl & parties(1) & sl & parties(2)
        Else
            TextZone.Text = texteZone(z)
        End If
        ' Set only after the text is loaded, so from here on the user's edits are stored into this
        ' zone.
        zone = z
    End Sub

    Private Sub TextZone_TextChanged(sender As Object, e As EventArgs) Handles TextZone.TextChanged
        If zone = "" Then Exit Sub
        Dim t As String = TextZone.Text
        If zone.StartsWith("col_") Then
            ' The first line is the heading, the last the link, the lines between the text.
            Dim lignes() As String = t.Replace(vbCr, "").Split(vbLf)
            ' Fewer than three lines are padded to three, and the added entries are Nothing, which
            ' joins as empty. A lone line "H" becomes heading H with an empty text and link. Two
            ' lines "H","L" put L in the text and leave the link empty.
            If UBound(lignes) < 2 Then ReDim Preserve lignes(2)
            Dim texte As String = lignes(1)
            ' Middle lines are rejoined with sl, which NewsletterHTML turns into <br />. Lines H,
            ' a, b, L give the text a & sl & b and the link L.
            For i As Integer = 2 To UBound(lignes) - 1
                texte = texte & sl & lignes(i)
            Next
            t = lignes(0) & slspe & texte & slspe & lignes(UBound(lignes))
        End If
        Select Case zone
            Case "title"
                str_title = t
            Case "sub_title"
                str_sub_title = t
            Case "sub_title2"
                str_sub_title2 = t
            Case "sub_title3"
                str_sub_title3 = t
            Case "col_1"
                col_1 = t
            Case "col_2"
                col_2 = t
            Case "col_3"
                col_3 = t
            Case "col_4"
                col_4 = t
            Case "col_5"
                col_5 = t
            Case "col_6"
                col_6 = t
        End Select
        ' Every change is saved and repainted at once, keystroke by keystroke.
        SauvegardeParamNL()
        PictureNL.Invalidate()
    End Sub

    Private Sub BtnPolice_Click(sender As Object, e As EventArgs) Handles BtnPolice.Click
        If zone = "" Then Exit Sub
        ' The font object is shared, so the change applies to every zone that uses it.
        Dim f As C_FONT_NL = fontZone(zone)
        Dim choix As New FontDialog
        choix.ShowColor = True
        choix.Font = f.getFont
        choix.Color = f.NLColor
        If choix.ShowDialog() <> DialogResult.OK Then Exit Sub
        f.NLFontTheme = choix.Font.Name
        ' CInt rounds halves to even, so a size of 10.5 is stored as 10.
        f.NLSize = CInt(choix.Font.Size)
        f.NLBold = choix.Font.Bold
        f.NLColor = choix.Color
        SauvegardeParamNL()
        PictureNL.Invalidate()
    End Sub

    Private Sub TextLink_TextChanged(sender As Object, e As EventArgs) Handles TextLink.TextChanged
        ' The link is only kept in memory here; NewsletterHTML reads it when the newsletter is
        ' built.
        TextLinkNL = TextLink.Text
    End Sub

    Private Sub BtnAddTheme_Click(sender As Object, e As EventArgs) Handles BtnAddTheme.Click
        Dim f As New addTheme(Me)
        f.Show()
    End Sub

    ''' <summary>
    ''' The newsletter as HTML: the theme's image, copied into ExportHtmlImg and referenced through
    ''' dossH, behind the texts styled with their fonts, then the link and the legal footer.
    ''' </summary>
    Private Function NewsletterHTML() As String
        ' The theme image is copied next to the exported HTML images, and the table background
        ' points to it by dossH plus the same file name.
        CopieFileExecute(UserFolder & "\nl_themes\" & t_Theme & ".jpg", UserFolder & "\ExportHtmlImg\" & t_Theme & ".jpg")
        Dim h As String = "<table width='600' cellpadding='10' style=""background-image:url('" & AppConfig.dossH & t_Theme & ".jpg')"">"
        h &= "<tr><td colspan='2' style='" & f_Title.toCss & "'>" & str_title & "</td></tr>"
        h &= "<tr><td colspan='2' style='" & f_SubTitle.toCss & "'>" & str_sub_title & "</td></tr>"
        h &= "<tr><td colspan='2' style='" & f_SubTitle2.toCss & "'>" & str_sub_title2 & "</td></tr>"
        h &= "<tr><td colspan='2' style='" & f_SubTitle3.toCss & "'>" & str_sub_title3 & "</td></tr>"
        For i As Integer = 1 To 6
            ' Odd cols open a row and even cols close it, so cols 1–2, 3–4 and 5–6 form three rows
            ' of two cells.
            If i Mod 2 = 1 Then h &= "<tr>"
            Dim parties() As String = partiesCol(texteZone("col_" & i))
            h &= "<td valign='top'><div style='" & f_Content_t.toCss & "'>" & parties(0) & "</div>"
            h &= "<div style='" & f_Content.toCss & "'>" & parties(1).Replace(sl, "<br />") & "</div>"
            ' The link part is used both as the target and as the visible text.
            h &= "<a href='" & parties(2) & "'>" & parties(2) & "</a></td>"
            If i Mod 2 = 0 Then h &= "</tr>"
        Next
        h &= "</table><br /><a href='" & TextLinkNL & "'>" & TextLinkNL & "</a><br /><br />"
        h &= "<div style='font-size:10px'>" & translate.MESS_basdenewsletter & "</div>"
        Return h
    End Function

    Private Sub BtnEnvoyer_Click(sender As Object, e As EventArgs) Handles BtnEnvoyer.Click
        ' Saved first, so the settings persist even though this window closes right after.
        SauvegardeParamNL()
        Dim f As New SendMailForm(FormO, True)
        ' The built HTML is passed as the message body and the title as the subject.
        f.TextMail.Text = NewsletterHTML()
        f.TextSubject.Text = str_title
        f.Show()
        Me.Close()
    End Sub

    Private Sub BtnFermer_Click(sender As Object, e As EventArgs) Handles BtnFermer.Click
        Me.Close()
    End Sub
End Class
