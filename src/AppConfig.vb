' Keeps the application's settings in public module fields, reads them from AppConfig.xml in the
' user folder, writes them back there, and prepares mail text. charge_data_config copies each
' child of every data element whose tag matches a field name into that field. save_data_config
' writes the same set of names into one data element under a ddata root, so a save followed by a
' load restores those fields. Fields absent from the file keep their declared initial values.
' MessageH fills name, surname and city placeholders. For text without HTML markers it also turns
' line breaks into <br /> and makes the first address found by TrouveAdresse a link.
Imports System.Xml

Module AppConfig
    ''' <summary>
    ''' LangageApplication, VersionNumber, NumberContact, var_CodeBarre and dossH are neither read
    ''' nor written by charge_data_config or save_data_config, so they hold only their initial
    ''' values or whatever other code assigns during the run.
    ''' </summary>
    Public LangageApplication As String
    Public connexion_string As String
    Public commentaire_carte_1 As String
    Public commentaire_carte_2 As String

    ''' <summary>
    ''' Two parallel SMTP sets, the second suffixed with 2. Port and SSL flag stay strings exactly
    ''' as read from the file, and save_data_config replaces an empty SSL flag with "0".
    ''' </summary>
    Public p_smtpuser As String = ""
    Public p_smtpPassword As String = ""
    Public p_isSsl As String = ""
    Public p_smtpUrl As String
    Public p_smtpPort As String
    Public p_smtpuser2 As String = ""
    Public p_smtpPassword2 As String = ""
    Public p_isSsl2 As String = ""
    Public p_smtpUrl2 As String
    Public p_smtpPort2 As String
    Public p_mail_from As String = "noresponse@sender-mail.example"
    Public p_mail_test As String
    Public VersionNumber As Integer = 0
    Public NumberContact As Integer = 0
    Public carte_image As String

    'carte de visite
    Public var_N1X As Integer = 50
    ''' <summary>
    ''' Card layout integers are saved with CStr and read back by implicit conversion of the element
    ''' text. A non-numeric value in the file therefore raises an exception out of
    ''' charge_data_config instead of keeping the default.
    ''' </summary>
    Public var_N2X As Integer = 405
    Public var_NY As Integer = 83
    Public var_EY As Integer = 196
    Public var_CodeBarre As Boolean = True
    Public var_positionEtiquetteX As Integer = 2
    Public var_positionEtiquetteY As Integer = 5

    ''' <summary>
    ''' Line separator: MessageH replaces it with &lt;br /&gt;, and logError uses it to lay out log
    ''' entries.
    ''' </summary>
    Public sl As String = vbCrLf

    ''' <summary>
    ''' Persisted as the signed decimal ARGB integer: Color.Blue is saved as -16776961, and
    ''' Color.FromArgb(-16776961) restores it.
    ''' </summary>
    Public var_color As Color = Color.Blue
    Public var_devise As String = "€"
    Public var_fidelitee As Single = 2
    Public var_conseil As Integer = 0
    ''' <summary>
    ''' Declared String but initialised with the number 0, which converts to the text "0".
    ''' </summary>
    Public var_date_conseil As String = 0
    Public var_phoning As String = ""
    Public active_message As String
    Public dossH As String = "http://www.image-export.example/ExportHtmlImg/"
    Public base_distante As Boolean = False
    Public connexion_base As String = ""
    Public logo_img As String = ""
    Public alertes As Boolean = False
    Public edittransac As Boolean = True
    Public affichePointsFidelite As Boolean = True
    Public opt_PDF_FicheTotal As Boolean = True
    Public opt_PDF_FicheRegle As Boolean = False

    ''' <summary>
    ''' Returns False on every path: retour is never changed, and Exit Function in the Catch also
    ''' returns the default False. Only a missing or malformed file is caught, at Load. Conversion
    ''' errors in the loop below propagate to the caller, and the fields for tags read before the
    ''' failing one are already updated.
    ''' </summary>
    Public Function charge_data_config() As Boolean
        Dim retour As Boolean = False
        Dim fich As String = WriteUserFolder.UserFolder & "\AppConfig.xml"
        Dim xmlDoc As XmlDocument = New XmlDocument()
        Try
            xmlDoc.Load(fich)
        Catch ex As Exception
            ' Only the card texts and image get fallback values here; every other field keeps its
            ' declared initializer or any value set earlier in the run.
            commentaire_carte_1 = "Votre adresse" & vbCrLf & " ou votre Telephonne"
            commentaire_carte_2 = "Votre site ou autre"
            commentaire_carte_2 = "www.example.com"
            carte_image = "cartefleche2.jpg"
            Exit Function
        End Try
        ' Tags are matched by local name only. If a setting occurs more than once, in one data
        ' element or in several, the last occurrence in document order wins. Unknown tags are
        ' ignored.
        Dim dataNode As XmlNodeList = xmlDoc.DocumentElement.GetElementsByTagName("data")
        For Each node As XmlNode In dataNode
            For Each node_t As XmlNode In node.ChildNodes
                If (node_t.LocalName = "connexion_string") Then
                    connexion_string = node_t.InnerText
                End If
                If (node_t.LocalName = "commentaire_carte_1") Then
                    commentaire_carte_1 = node_t.InnerText
                End If
                If (node_t.LocalName = "commentaire_carte_2") Then
                    commentaire_carte_2 = node_t.InnerText
                End If
                If (node_t.LocalName = "p_smtpUrl") Then
                    p_smtpUrl = node_t.InnerText
                End If
                If (node_t.LocalName = "p_smtpPort") Then
                    p_smtpPort = node_t.InnerText
                End If
                If (node_t.LocalName = "p_isSsl") Then
                    p_isSsl = node_t.InnerText
                End If
                If (node_t.LocalName = "p_smtpUrl2") Then
                    p_smtpUrl2 = node_t.InnerText
                End If
                If (node_t.LocalName = "p_smtpPort2") Then
                    p_smtpPort2 = node_t.InnerText
                End If
                If (node_t.LocalName = "p_isSsl2") Then
                    p_isSsl2 = node_t.InnerText
                End If
                If (node_t.LocalName = "p_smtpuser") Then
                    p_smtpuser = node_t.InnerText
                End If
                If (node_t.LocalName = "p_smtpPassword") Then
                    p_smtpPassword = node_t.InnerText
                End If
                If (node_t.LocalName = "p_smtpuser2") Then
                    p_smtpuser2 = node_t.InnerText
                End If
                If (node_t.LocalName = "p_smtpPassword2") Then
                    p_smtpPassword2 = node_t.InnerText
                End If
                If (node_t.LocalName = "p_mail_from") Then
                    p_mail_from = node_t.InnerText
                End If
                If (node_t.LocalName = "p_mail_test") Then
                    p_mail_test = node_t.InnerText
                End If
                If (node_t.LocalName = "var_color") Then
                    ' CInt accepts the signed decimal written by save_data_config; an empty or
                    ' non-numeric text throws here.
                    var_color = Color.FromArgb(CInt(node_t.InnerText))
                End If
                If (node_t.LocalName = "carte_image") Then
                    carte_image = node_t.InnerText
                End If
                If (node_t.LocalName = "active_message") Then
                    active_message = node_t.InnerText
                End If

                ' information sur la carte de visite

                If (node_t.LocalName = "var_N1X") Then
                    var_N1X = node_t.InnerText
                End If
                If (node_t.LocalName = "var_N2X") Then
                    var_N2X = node_t.InnerText
                End If
                If (node_t.LocalName = "var_NY") Then
                    var_NY = node_t.InnerText
                End If
                If (node_t.LocalName = "var_EY") Then
                    var_EY = node_t.InnerText
                End If
                If (node_t.LocalName = "var_positionEtiquetteX") Then
                    var_positionEtiquetteX = node_t.InnerText
                End If
                If (node_t.LocalName = "var_positionEtiquetteY") Then
                    var_positionEtiquetteY = node_t.InnerText
                End If


                If (node_t.LocalName = "var_devise") Then
                    var_devise = node_t.InnerText
                End If
                If (node_t.LocalName = "var_fidelitee") Then
                    var_fidelitee = trouveval(node_t.InnerText)
                End If
                If (node_t.LocalName = "var_conseil") Then
                    var_conseil = node_t.InnerText
                End If
                If (node_t.LocalName = "var_date_conseil") Then
                    var_date_conseil = node_t.InnerText
                End If
                If (node_t.LocalName = "var_phoning") Then
                    var_phoning = node_t.InnerText
                End If

                If (node_t.LocalName = "connexion_base") Then
                    connexion_base = node_t.InnerText
                End If

                If (node_t.LocalName = "base_distante") Then
                    ' Boolean fields accept the "True" or "False" text that CStr produces on save;
                    ' text that VB cannot convert to Boolean throws.
                    base_distante = node_t.InnerText
                End If
                If (node_t.LocalName = "alertes") Then
                    alertes = node_t.InnerText
                End If

                If (node_t.LocalName = "edittransac") Then
                    edittransac = node_t.InnerText
                End If

                If (node_t.LocalName = "affichePointsFidelite") Then
                    affichePointsFidelite = node_t.InnerText
                End If

                If (node_t.LocalName = "opt_PDF_FicheTotal") Then
                    opt_PDF_FicheTotal = node_t.InnerText
                End If

                If (node_t.LocalName = "opt_PDF_FicheRegle") Then
                    opt_PDF_FicheRegle = node_t.InnerText
                End If
                If (node_t.LocalName = "logo_img") Then
                    logo_img = node_t.InnerText
                End If

            Next
        Next
        Return retour
    End Function

    ''' <summary>
    ''' Rebuilds the whole file from the current field values and overwrites it, so settings changed
    ''' in memory persist only when this runs. Element order here does not matter to
    ''' charge_data_config, which matches by name.
    ''' </summary>
    Public Sub save_data_config()
        Dim xmlDoc As XmlDocument = New XmlDocument()

        xmlDoc.LoadXml("<ddata></ddata>")
        ' All settings go into this single data element. The loader reads any number of data
        ' elements, but this method produces exactly one.
        Dim newElem As XmlElement = xmlDoc.CreateElement("data")

        Dim xmlnode2 As XmlElement
        xmlnode2 = xmlDoc.CreateElement("connexion_string")
        xmlnode2.InnerText = connexion_string
        newElem.AppendChild(xmlnode2)
        ' After the first call newElem is already a child. XmlNode.AppendChild on a node already
        ' in the tree removes it and re-adds it at the end, so the repeated calls still leave one
        ' data element under the root.
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("commentaire_carte_1")
        xmlnode2.InnerText = commentaire_carte_1
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("commentaire_carte_2")
        xmlnode2.InnerText = commentaire_carte_2
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("p_smtpUrl")
        xmlnode2.InnerText = p_smtpUrl
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("p_smtpPort")
        xmlnode2.InnerText = p_smtpPort
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("p_smtpuser")
        xmlnode2.InnerText = p_smtpuser
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("p_smtpPassword")
        xmlnode2.InnerText = p_smtpPassword
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        ' The empty-to-"0" substitution changes the module field itself, so after a save any code
        ' reading p_isSsl sees "0" rather than an empty string.
        If (p_isSsl = "") Then
            p_isSsl = "0"
        End If
        xmlnode2 = xmlDoc.CreateElement("p_isSsl")
        xmlnode2.InnerText = p_isSsl
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("p_smtpUrl2")
        xmlnode2.InnerText = p_smtpUrl2
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("p_smtpPort2")
        xmlnode2.InnerText = p_smtpPort2
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("p_smtpuser2")
        xmlnode2.InnerText = p_smtpuser2
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("p_smtpPassword2")
        xmlnode2.InnerText = p_smtpPassword2
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        If (p_isSsl2 = "") Then
            p_isSsl2 = "0"
        End If
        xmlnode2 = xmlDoc.CreateElement("p_isSsl2")
        xmlnode2.InnerText = p_isSsl2
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("p_mail_from")
        xmlnode2.InnerText = p_mail_from
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("p_mail_test")
        xmlnode2.InnerText = p_mail_test
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("var_color")
        xmlnode2.InnerText = var_color.ToArgb.ToString
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("carte_image")
        xmlnode2.InnerText = carte_image
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("active_message")
        xmlnode2.InnerText = active_message
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_N1X")
        xmlnode2.InnerText = CStr(var_N1X)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_N2X")
        xmlnode2.InnerText = CStr(var_N2X)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_NY")
        xmlnode2.InnerText = CStr(var_NY)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_EY")
        xmlnode2.InnerText = CStr(var_EY)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_positionEtiquetteX")
        xmlnode2.InnerText = CStr(var_positionEtiquetteX)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_positionEtiquetteY")
        xmlnode2.InnerText = CStr(var_positionEtiquetteY)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)


        xmlnode2 = xmlDoc.CreateElement("var_devise")
        xmlnode2.InnerText = var_devise
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_fidelitee")
        xmlnode2.InnerText = CStr(var_fidelitee)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_conseil")
        xmlnode2.InnerText = CStr(var_conseil)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_date_conseil")
        xmlnode2.InnerText = var_date_conseil
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("var_phoning")
        xmlnode2.InnerText = var_phoning
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("connexion_base")
        xmlnode2.InnerText = connexion_base
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("base_distante")
        xmlnode2.InnerText = CStr(base_distante)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("alertes")
        xmlnode2.InnerText = CStr(alertes)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("affichePointsFidelite")
        xmlnode2.InnerText = CStr(affichePointsFidelite)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("edittransac")
        xmlnode2.InnerText = CStr(edittransac)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)


        xmlnode2 = xmlDoc.CreateElement("opt_PDF_FicheTotal")
        xmlnode2.InnerText = CStr(opt_PDF_FicheTotal)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)
        xmlnode2 = xmlDoc.CreateElement("opt_PDF_FicheRegle")
        xmlnode2.InnerText = CStr(opt_PDF_FicheRegle)
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        xmlnode2 = xmlDoc.CreateElement("logo_img")
        xmlnode2.InnerText = logo_img
        newElem.AppendChild(xmlnode2)
        xmlDoc.DocumentElement.AppendChild(newElem)

        ' Writes to the same path the loader reads. An exception from Save, for example when the
        ' folder does not exist, is not caught here.
        xmlDoc.Save(WriteUserFolder.UserFolder & "\AppConfig.xml")

    End Sub

    Public Function MessageH(ByVal TextMail As String, ByVal NomC As String, ByVal PrenomC As String, ByVal Ville As String) As String
        ' The replacements run in this order, so text inserted through NomC is itself scanned by
        ' the {surname} and {city} replacements that follow.
        Dim mess As String = TextMail.Replace("{name}", NomC).Replace("{surname}", PrenomC).Replace("{city}", Ville)
        ' The HTML test looks at the original TextMail, not the filled text, so markup brought in
        ' by the arguments does not stop the conversion.
        If (isHTML(TextMail) = False And mess <> "") Then
            Try
                ' Only the two-character CR LF pair is replaced; a lone LF or CR stays as it is.
                mess = mess.Replace(sl, "<br />")
                ' The address is searched in TextMail before substitution, so an address supplied
                ' through NomC, PrenomC or Ville is not linked. Only the first address in the text
                ' is found.
                Dim link As String = TrouveAdresse(TextMail)
                ' Replace wraps every occurrence of that address text. With no address, link is
                ' empty and String.Replace throws ArgumentException for an empty search string;
                ' the empty Catch swallows it, and mess keeps its <br /> conversion.
                mess = mess.Replace(link, "<a target='_blank' href='" & link & "' >" & link & "</a>")
            Catch ex As Exception
            End Try
        End If
        Return mess
    End Function

    ''' <summary>
    ''' Runs case-sensitive substring checks for four markers, and any single one is enough.
    ''' "&lt;br&gt;" or "&lt;a " counts, but "&lt;BR&gt;" or "&lt;A " does not.
    ''' </summary>
    Private Function isHTML(ByVal s As String) As Boolean
        Dim reponse As Boolean = False
        If (s.IndexOf("<br />") <> -1) Then
            reponse = True
        End If
        If (s.IndexOf("<br>") <> -1) Then
            reponse = True
        End If
        If (s.IndexOf("<a ") <> -1) Then
            reponse = True
        End If
        If (s.IndexOf("</a>") <> -1) Then
            reponse = True
        End If
        Return reponse
    End Function

    Public Function TrouveAdresse(ByVal ligneActual As String) As String
        ' The prefixes are compared in lower case, and the address keeps the case of the text, so
        ' that MessageH finds it again.
        Dim minuscules As String = ligneActual.ToLower & " "
        ' The appended space ensures the text ends with a terminator. The matching extra character
        ' on minuscules keeps both strings the same length, so positions line up.
        ligneActual = ligneActual & " "
        Dim http As String = ""

        Dim i As Integer = 1
        Dim estadresse As Integer
        Dim adresse As String = ""
        ' estadresse starts at the Integer default 0. Once it becomes 1 no further prefix is
        ' matched, so only one address is returned.
        Do While (i < ligneActual.Length)

            ' This collecting step runs before the prefix tests. On the iteration that finds a
            ' prefix nothing is appended, so collection starts at the character after the prefix.
            If (estadresse = 1) Then

                If (Mid(ligneActual, i, 1) <> " " And Mid(ligneActual, i, 1) <> vbCr And Mid(ligneActual, i, 1) <> vbLf) Then
                    adresse = adresse & Mid(ligneActual, i, 1)
                Else
                    Exit Do
                End If
            End If
            If (Mid(minuscules, i, 5) = "http:" And estadresse = 0) Then
                estadresse = 1
                http = Mid(ligneActual, i, 5)
                i = i + 4
            End If


            If (Mid(minuscules, i, 4) = "www." And estadresse = 0) Then
                estadresse = 1
                http = Mid(ligneActual, i, 4)
                i = i + 3
            End If


            i = i + 1
        Loop
        Return http & adresse
    End Function

End Module
