' Fetches a contact list from a web address typed by the user, shows the contacts not already in
' the owner form's base, and imports them on demand. A search click prepares the panel and
' downloads the text synchronously into rep. The download then enables Timer1, whose tick parses
' rep in findAll. findAll builds NewsClients and one result control per kept contact, and
' BtnRecup_Click later adds NewsClients to FP.BaseClients and saves the base to disk. The address
' lives in the shared connexion_string, kept in step with TextDomaine.
Imports System.Xml
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net
Public Class recupConnect

    ''' <summary>
    ''' Contacts kept by the last findAll run; rebuilt on every parse and read by BtnRecup_Click.
    ''' </summary>
    Dim NewsClients As Cclients
    Dim FP As FormP
    ''' <summary>
    ''' Raw response text, or "error" after a failed fetch; findAll treats "error" and an empty
    ''' string the same way.
    ''' </summary>
    Dim rep As String

    ''' <summary>
    ''' FP is stored before InitializeComponent, so every later handler can reach the owner form's
    ''' base.
    ''' </summary>
    Public Sub New(ByVal f As FormP)

        ' Cet appel est requis par le concepteur.
        FP = f
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Downloads the body at connexion_string and returns it, or returns "error" on any exception.
    ''' Timer1 is enabled whether or not the fetch succeeded, so findAll always runs next and
    ''' reports a failure itself.
    ''' </summary>
    Function recupTextByUrl() As String
        rep = ""
        Try

            InitialisePathUser()

            Dim monInternetRequest As WebRequest
            Dim myInternetResponse As WebResponse
            Dim receiveStream As StreamReader

            monInternetRequest = WebRequest.Create(connexion_string)
            myInternetResponse = monInternetRequest.GetResponse()
            ' The response is released even when reading its body fails.
            Using myInternetResponse
                ' Reads the body as ASCII, so any byte above 127 decodes to '?'; accented
                ' characters arrive as tokens that traduct turns back into characters.
                receiveStream = New StreamReader(myInternetResponse.GetResponseStream(), System.Text.Encoding.ASCII)
                rep = receiveStream.ReadToEnd()
                myInternetResponse.Close()
                receiveStream.Close()
            End Using

        Catch ex As Exception
            rep = "error"
        End Try
        Timer1.Enabled = True
        Return rep
    End Function
    Private Sub traductionChamps()
        ' Any language code containing FR keeps the designer's captions.
        If LangageApplication.IndexOf("FR") <> -1 Then Exit Sub
        If LangageApplication = "it-IT" Then
            Me.Text = "Recuperare i contatti elencati sul mio sito"
            Me.BtnFermer.Text = "Chiudere"
            Me.BtnRecup.Text = "Recuperare qualsiasi"
        End If

        If LangageApplication = "de-DE" Then
            Me.Text = "Wiederherstellen von Kontakten auf meiner Website aufgelistet"
            Me.BtnFermer.Text = "Schließen"
            Me.BtnRecup.Text = "Wieder jede"
        End If

        If LangageApplication = "en-US" Then
            Me.Text = "Recovery of the contacts listed on my website"
            Me.BtnFermer.Text = "Close"
            Me.BtnRecup.Text = "Retrieve all"
        End If

        If LangageApplication = "Base" Then
            Me.Text = "Recupération des contacts inscrits sur mon site internet"
            Me.BtnFermer.Text = "Close"
            Me.BtnRecup.Text = "Tout récupérer"
        End If
    End Sub
    Sub trouveUsers()
        LabelSearch.Text = ""
        ' Stretches the status label over the results panel with a 3-pixel margin, hiding earlier
        ' results.
        Labelconn.Top = PanelResult.Top + 3
        Labelconn.Left = PanelResult.Left + 3
        Labelconn.Width = PanelResult.Width - 6
        Labelconn.Height = PanelResult.Height - 6
        Labelconn.BringToFront()
        Labelconn.Visible = True
        Labelconn.Text = "Connexion"
        ' Both buttons stay disabled until findAll finishes; BtnRecup is re-enabled only when
        ' contacts were found.
        BtnSearch.Enabled = False
        BtnRecup.Enabled = False
        rep = recupTextByUrl()
    End Sub
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        trouveUsers()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabled first so the parse runs once per fetch; Refresh paints the progress bar before
        ' the loop blocks the UI thread.
        Timer1.Enabled = False
        ProgressBar1.Visible = True
        ProgressBar1.BringToFront()
        Me.Refresh()
        findAll()
    End Sub


    Private Sub findAll()
        Dim slist As String = ""
        NewsClients = New Cclients
        Dim c As New Cclient
        Timer1.Enabled = False
        If rep = "error" Or rep = "" Then
            Labelconn.Text = "error to connect"
            BtnSearch.Enabled = True
            ProgressBar1.Visible = False
            Exit Sub
        End If

        Labelconn.Visible = False
        PanelResult.Controls.Clear()

        Dim alResult() As String
        alResult = rep.Split(";"c)
        ProgressBar1.Maximum = alResult.Length()
        Dim indd As Integer = 0
        Dim ind As Integer = 0
        Dim nbUsers As Integer = 0
        Dim ttop As Integer = 5
        Dim tleft As Integer = 5
        Do While (ind < alResult.Length)
            Dim s As String = alResult(ind)

            ' Any exception inside a record is swallowed, so a malformed record is dropped and the
            ' loop continues with the next one.
            If s.IndexOf("|") <> -1 And s <> "" Then

                Try
                    Dim alUser() As String

                    alUser = s.Split("|"c)
                    indd = 0
                    c = New Cclient

                    ' Fields are positional: 0 to 2 are name, first name and mail, and 3 to 8 are
                    ' read only when VersionNumber is 2. Extra fields are ignored.
                    Do While (indd < alUser.Length)
                        Dim sUser As String = alUser(indd)
                        If indd = 0 Then c.nom = traduct(sUser)
                        If indd = 1 Then c.prenom = traduct(sUser)
                        If indd = 2 Then c.mail = traduct(sUser)
                        If VersionNumber = 2 Then
                            If indd = 3 Then c.tel = traduct(sUser)
                            If indd = 4 Then c.port = traduct(sUser)
                            If indd = 5 Then c.adresse = traduct(sUser)
                            If indd = 6 Then c.codepostal = traduct(sUser)
                            If indd = 7 Then c.commune = traduct(sUser)
                            If indd = 8 Then c.tags = traduct(sUser) & " "
                        End If
                        indd = indd + 1
                    Loop
                    ' A contact is kept when it is not already in the base, its mail is empty or
                    ' contains '@', and its mail was not already shown in this run. Empty mails
                    ' bypass the duplicate test.
                    If Not FP.BaseClients.isAlwaysHere(c.mail, c.nom, c.prenom) Then
                        If (c.mail.Trim <> "" And c.mail.Trim.IndexOf("@") <> -1) Or c.mail.Trim = "" Then
                            If slist.IndexOf(";" & c.mail & ";") = -1 Or c.mail.Trim = "" Then


                                Dim res As New result
                                res.LabelName.Text = c.nom + " " + c.prenom
                                res.LabelMail.Text = c.mail
                                slist &= ";" & c.mail & ";"
                                res.Top = ttop
                                res.Left = tleft
                                ' Both statements after Else belong to it, giving two columns with
                                ' (left, top) positions (5,5), (280,5), (5,55), (280,55) and so
                                ' on.
                                If tleft = 5 Then tleft = 280 Else tleft = 5 : ttop = ttop + 50
                                PanelResult.Controls.Add(res)
                                nbUsers += 1
                                NewsClients.Add(c)
                            End If
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If

            ' The bar counts records against a Maximum equal to the record count. It is forced to
            ' Maximum after the loop because ind stops one short.
            ProgressBar1.Value = ind
            ProgressBar1.Refresh()
            ind = ind + 1
        Loop
        ProgressBar1.Value = ProgressBar1.Maximum
        ProgressBar1.Refresh()

        LabelSearch.Text = nbUsers & " news users"
        ' Both statements after Else run only when nothing was found, offering the close button
        ' instead of the import.
        If nbUsers > 0 Then BtnRecup.Enabled = True Else BtnFermer.Visible = True : BtnFermer.Enabled = True
        BtnSearch.Enabled = True
        ProgressBar1.Visible = False
    End Sub

    Private Sub BtnRecup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRecup.Click
        ' Limits are checked against the current NumberContact before the import, not against the
        ' count after adding NewsClients.
        If NumberContact > 30 And VersionNumber = 0 Then
            MsgBox("La version light n'authorise que 30 clients en base!")
            Exit Sub
        End If

        If NumberContact > 100 And VersionNumber = 5 Then
            MsgBox("La version little n'authorise que 100 clients en base!")
            Exit Sub
        End If

        If NumberContact > 350 And VersionNumber = 1 Then
            MsgBox("La version start n'authorise que 350 clients en base!")
            Exit Sub
        End If

        Dim indd As Integer
        For indd = 0 To NewsClients.Count - 1
            Dim c As Cclient = NewsClients(indd)
            ' Flags each imported contact as new before adding it to the owner form's base.
            c.isnew = True
            FP.BaseClients.Add(c)
        Next

        PanelResult.Controls.Clear()
        Labelconn.Visible = True
        Labelconn.Text = "Import OK!"
        FP.lastSearch = ""

        FP.modelstclient()
        ' The whole base is written to basecontact.xml in UserFolder. NumberContact is then
        ' brought up to date for the next limit check.
        SauvegardeClients(FP.BaseClients, UserFolder & "\basecontact.xml")

        NumberContact = FP.BaseClients.Count
        BtnRecup.Enabled = False
        BtnFermer.Visible = True
        BtnFermer.Enabled = True
    End Sub

    Private Sub TextDomaine_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextDomaine.TextChanged
        ' Every edit updates the shared address used by the next fetch.
        connexion_string = TextDomaine.Text
    End Sub

    Private Sub recupConnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Supplies a placeholder address when none is set. Assigning TextDomaine.Text fires
        ' TextChanged, which writes the same value back.
        If connexion_string = "" Then connexion_string = "http://www.votre-site.com"
        TextDomaine.Text = connexion_string
        Call traductionChamps()
    End Sub
    ''' <summary>
    ''' Replaces each three-character token with one character, letters first, then digits, accented
    ''' letters and punctuation, e.g. "y1h" becomes "@". Text without tokens is returned unchanged.
    ''' </summary>
    Function traduct(ByVal s As String)
        s = s.Replace("a2r", "c")
        s = s.Replace("a3r", "e")
        s = s.Replace("a4r", "o")
        s = s.Replace("g5r", "a")
        s = s.Replace("a6r", "i")
        s = s.Replace("a7r", "u")

        s = s.Replace("j2r", "0")
        s = s.Replace("j3r", "1")
        s = s.Replace("j4r", "2")
        s = s.Replace("j5r", "3")
        s = s.Replace("j6r", "4")
        s = s.Replace("t7r", "5")
        s = s.Replace("j3p", "6")
        s = s.Replace("j4i", "7")
        s = s.Replace("j5u", "8")
        s = s.Replace("j6y", "9")

        s = s.Replace("x2h", "é")
        s = s.Replace("x3h", "è")
        s = s.Replace("x4h", "â")
        s = s.Replace("x5h", "à")
        s = s.Replace("x6h", "'")

        s = s.Replace("y1h", "@")
        s = s.Replace("y2h", "<")
        s = s.Replace("y3h", ">")
        s = s.Replace("y4h", "%")
        s = s.Replace("y5h", ".")
        Return s
    End Function

    Private Sub BtnFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFermer.Click
        Me.Close()
    End Sub
End Class
