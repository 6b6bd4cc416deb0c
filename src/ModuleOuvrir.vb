' Loads client records from an XML file into a Cclients collection, along with small helpers that
' turn free text into numbers or dates. When the given file exists it is first copied to
' backup\temp.xml under the user folder and read from that copy, otherwise it is read from the
' path given. If loading fails, an empty collection is returned. The children of each Client
' element are read in document order: an ID child starts a new Cclient with a fresh notes list,
' the children after it fill its fields, and an "end" child appends it, so ID must come before the
' fields and "end" must close each record.
Imports System.Xml
Module ModuleOuvrir
    ''' <summary>
    ''' OuvrirClients (Version du 12/11/2009)
    ''' Vérification de la fonciton OK - v3.31
    ''' </summary>
    Public Function OuvrirClients(ByVal Pth As String) As Cclients
        ''' PHASE 1 - DECLARATION DES VARIABLES
        ''' ----------------------------------
        ''' --- VARIABLES GLOBALES
        Dim chemin As String = Pth
        ''' --- VARIABLES DE DOCUMENT XML
        Dim xmldoc As XmlDocument
        Dim clients As Cclients
        Dim Client As Cclient
        ''' --- Variables de lecture
        Dim elmListe1 As XmlNodeList
        Dim elm1 As XmlNode
        Dim elm2 As XmlNode, elm3 As XmlNode

        ''' PHASE 2 - VERRIFICATIONS DE L'EXISTANCE DU FICHIER
        ''' -------------------------------------------------
        '' * Vérification de l'existance des fichiers (relatifs au clients)
        '' * Enregistrement du fichier dans les persos uniquement
        If IO.File.Exists(Pth) Then       ''Si oui On l'enregistre dans le dossier pour plus tard
            Try
                System.IO.File.Copy(Pth, WriteUserFolder.UserFolder & "\backup\temp.xml")
                ' This is set only after the copy succeeds, so any copy failure is swallowed and
                ' reading falls back to the original Pth.
                chemin = WriteUserFolder.UserFolder & "\backup\temp.xml"
            Catch ex As Exception

            End Try
        End If

        ''' PHASE 3 - LANCEMENT DE LA LECTURE
        ''' ---------------------------------
        '''xmldoc : Représente un arbre XML
        xmldoc = New XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities that the file refers to.
        xmldoc.XmlResolver = Nothing
        Try

            ' A missing or malformed file makes Load throw, and the caller gets an empty
            ' collection instead of an error.
            xmldoc.Load(chemin)
        Catch ex As Exception
            '' Il n'y a pas de client.xml dans le dossier, on retourne directement un new et fini
            OuvrirClients = New Cclients
            Exit Function
        End Try
        clients = New Cclients
        ' This placeholder receives any fields that come before the first ID; it is added only if
        ' an "end" arrives before an ID.
        Client = New Cclient

        ''' PHASE 4 - Affectations des membres du clients
        ' This matches every descendant named Client, not only direct children.
        elmListe1 = xmldoc.DocumentElement.GetElementsByTagName("Client")

        For Each elm1 In elmListe1
            For Each elm2 In elm1.ChildNodes
                '' * Informations client
                '' * ------------------
                If elm2.LocalName = "ID" Then
                    ' A record starts only here, so fields are written into the current Client
                    ' until the next ID, even across separate Client elements.
                    Client = New Cclient
                    Client.notes = New Cnotes
                    Client.ID = elm2.InnerText
                End If
                ' helperInt turns empty or non-numeric text into 0, here and for Etat.
                If elm2.LocalName = "IDB" Then Client.IDB = helperInt(elm2.InnerText)
                If elm2.LocalName = "nom" Then Client.nom = elm2.InnerText
                If elm2.LocalName = "prenom" Then Client.prenom = elm2.InnerText
                If elm2.LocalName = "batiment" Then Client.batiment = elm2.InnerText
                If elm2.LocalName = "mail" Then Client.mail = elm2.InnerText
                If elm2.LocalName = "tel" Then Client.tel = elm2.InnerText
                If elm2.LocalName = "port" Then Client.port = elm2.InnerText
                If elm2.LocalName = "adresse" Then Client.adresse = elm2.InnerText
                If elm2.LocalName = "codepostal" Then Client.codepostal = elm2.InnerText
                If elm2.LocalName = "commune" Then Client.commune = elm2.InnerText
                If elm2.LocalName = "dossier" Then Client.dossier = elm2.InnerText
                If elm2.LocalName = "reference" Then Client.reference = elm2.InnerText

                '' * Informations propres à la relation B2C
                '' * --------------------------------------
                If elm2.LocalName = "Etat" Then Client.Etat = helperInt(elm2.InnerText)
                If elm2.LocalName = "tendance" Then Client.tendance = elm2.InnerText
                If elm2.LocalName = "commentaire" Then Client.commentaire = elm2.InnerText
                If elm2.LocalName = "histo_fidelite" Then Client.histo_fidelite = elm2.InnerText
                If elm2.LocalName = "delta_fidelite" Then Client.delta_fidelite = helperInt(elm2.InnerText)
                If elm2.LocalName = "issupp" Then Client.issupp = helperInt(elm2.InnerText)
                If elm2.LocalName = "havemail" Then Client.havemail = elm2.InnerText
                ''* Ajout de la balise InTouch
                If elm2.LocalName = "intouch" Then Client.intouch = helperInt(elm2.InnerText)
                If elm2.LocalName = "tags" Then Client.tags = elm2.InnerText

                '' * Informations clients based on InCustomer
                '' * ---------------------------------------
                If elm2.LocalName = "total_transac" Then Client.total_transac = Val(elm2.InnerText)
                If elm2.LocalName = "have_alerte" Then Client.have_alerte = elm2.InnerText
                Try
                    ' Text that CDate cannot parse throws here and is skipped, leaving the field
                    ' at its previous value; the same holds for the other date fields.
                    If elm2.LocalName = "date_alerte" Then Client.date_alerte = CDate(elm2.InnerText)
                Catch ex As Exception
                End Try
                Try
                    If elm2.LocalName = "date_debut" Then Client.date_debut = CDate(elm2.InnerText)
                Catch ex As Exception
                End Try

                Try
                    If elm2.LocalName = "haveDateNaissance" Then Client.haveDateNaissance = elm2.InnerText
                Catch ex As Exception
                End Try
                Try
                    If elm2.LocalName = "DateNaissance" Then Client.DateNaissance = CDate(elm2.InnerText)
                Catch ex As Exception
                End Try
                'AJOUT V3.32 06/02/2010 AJOUT DU CONTENU DES NOTES PERMETTANT D'EXPLOITER LES DONNÉES 1 HEURE PLUS TT
                If elm2.LocalName = "note" Then
                    Dim n2 As New Cnote
                    For Each elm3 In elm2.ChildNodes
                        If elm3.LocalName = "ID" Then
                            'Average#2 - Bug on Nobody - New ID of notes 
                            n2 = New Cnote
                            ' An ID whose text is "false" in any case leaves n2.ID at its default.
                            If (Not (elm3.InnerText.ToLower = "false")) Then
                                n2.ID = elm3.InnerText
                            End If
                        End If
                        If elm3.LocalName = "commentaire" Then n2.commentaire = elm3.InnerText
                        If elm3.LocalName = "valu" Then
                            n2.valu = elm3.InnerText
                            Client.notes.Add(n2)
                        End If

                        'Regle d'achat
                        'Ajout 60150518
                        Try
                            If elm3.LocalName = "date_com" Then n2.date_com = CDate(elm3.InnerText)
                        Catch ex As Exception
                        End Try

                        Try
                            If elm3.LocalName = "regle" Then n2.regle = elm3.InnerText
                        Catch ex As Exception
                        End Try

                        Try
                            If elm3.LocalName = "dateRegle" Then n2.dateRegle = CDate(elm3.InnerText)
                        Catch ex As Exception
                        End Try
                        'Fin de l'ajout du 60150518

                    Next

                End If
                ' Client is always an object at this point, so every "end" appends it; two "end"
                ' children without an ID between them add the same object twice.
                If elm2.LocalName = "end" Then
                    If Not Client Is Nothing Then
                        clients.Add(Client)
                    End If

                End If

            Next
        Next
        OuvrirClients = clients
    End Function


    ''' <summary>
    ''' Strips currency words and signs, then parses the rest. For example, "12,50 €" becomes
    ''' "12,50€", then "12,50", then "12.50", which gives 12.5. For "10 F", lowercasing and removing
    ''' the space and the "f" leave "10", which gives 10.
    ''' </summary>
    Public Function trouveval(ByVal s As String) As Single
        s = s.ToLower
        s = Replace(s, " ", "")
        s = Replace(s, "€", "")
        s = Replace(s, "euros", "")
        s = Replace(s, "€uros", "")
        s = Replace(s, "$", "")
        s = Replace(s, "£", "")
        s = Replace(s, "f", "")
        s = Replace(s, "francs", "")
        s = Replace(s, "fr", "")
        s = Replace(s, ",", ".")
        Dim ss As Single
        Try
            ' Empty text becomes "0". Val returns 0 for text with no leading digits.
            If s = "" Then s = "0"
            ss = Val(s)
        Catch ex As Exception
            s = "0"
            ss = 0
        End Try


        Return ss
    End Function

    ''' <summary>
    ''' Converts text to an Integer, giving 0 when conversion fails. CInt follows the current
    ''' culture and rounds half to even, so with '.' as the decimal separator "3.7" gives 4 and
    ''' "2.5" gives 2. Values outside the Int32 range also end as 0.
    ''' </summary>
    Public Function helperInt(ByVal s As String) As Integer
        Dim i As Integer = 0
        Try
            If s = "" Then s = "0"
            i = CInt(s)
        Catch ex As Exception
            i = 0
        End Try
        Return i
    End Function
    Public Function helperDate(ByVal dateI As Date) As Date
        Try
            ' Any year before 1950, including the default Date in year 1, is replaced by the
            ' current date and time.
            If dateI.Year < 1950 Then
                dateI = Date.Now
            End If
        Catch ex As Exception
            dateI = Date.Now
        End Try
        Return dateI
    End Function
End Module
