' Writes the client list with its notes to an XML file and appends error messages to log.txt in
' the user folder. SauvegardeClients builds one Client element per client, nesting a note element
' for each note ID not yet seen for that client and closing with an end element. It adds the
' Client only if its ID was not written before. logError stamps each message with the current date
' and time and separates entries with blank lines using sl from AppConfig. It also makes the error
' panel of translate.FoP visible when that object exists.
Imports System.IO
Imports System.Xml

Module ModuleEnregistrement


    ''' <summary>
    ''' Writes every client in clients, with its notes, as Client elements under a d root and
    ''' overwrites pth. A client whose ID is already in the written ID list is left out, so the
    ''' first one wins.
    ''' </summary>
    Public Sub SauvegardeClients(ByVal clients As Cclients, ByVal pth As String)
        ' Holds the client IDs already added to the document, each followed by a semicolon, in the
        ' same form as listnote below.
        Dim iduser As String = ""
        Dim xmlDoc As XmlDocument = New XmlDocument()
        xmlDoc.LoadXml("<d></d>")

        Dim newElem As XmlElement = xmlDoc.CreateElement("data")

        Dim xmlnode2 As XmlElement
        Dim xmlNodeN As XmlElement

        Dim client1 As Cclient = Nothing
        ' With an empty collection the loop does nothing, and the saved file holds only the empty
        ' d root.
        For i As Integer = 0 To clients.Count - 1
            xmlnode2 = xmlDoc.CreateElement("Client")
            client1 = clients.Item(i)
            xmlNodeN = xmlDoc.CreateElement("ID")
            ' Each field becomes the text of a child element named after it; any non-string value
            ' goes through VB's conversion to String.
            xmlNodeN.InnerText = client1.ID
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("IDB")
            xmlNodeN.InnerText = client1.IDB
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("Etat")
            xmlNodeN.InnerText = client1.Etat
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("nom")
            xmlNodeN.InnerText = client1.nom
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("prenom")
            xmlNodeN.InnerText = client1.prenom
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("batiment")
            xmlNodeN.InnerText = client1.batiment
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("mail")
            xmlNodeN.InnerText = client1.mail
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("tel")
            xmlNodeN.InnerText = client1.tel
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("port")
            xmlNodeN.InnerText = client1.port
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("codepostal")
            xmlNodeN.InnerText = client1.codepostal
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("adresse")
            xmlNodeN.InnerText = client1.adresse
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("commune")
            xmlNodeN.InnerText = client1.commune
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("dossier")
            xmlNodeN.InnerText = client1.dossier
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("reference")
            xmlNodeN.InnerText = client1.reference
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("tags")
            xmlNodeN.InnerText = client1.tags
            xmlnode2.AppendChild(xmlNodeN)


            xmlNodeN = xmlDoc.CreateElement("date_debut")
            xmlNodeN.InnerText = client1.date_debut
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("tendance")
            xmlNodeN.InnerText = client1.tendance
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("commentaire")
            xmlNodeN.InnerText = client1.commentaire
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("histo_fidelite")
            xmlNodeN.InnerText = client1.histo_fidelite
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("delta_fidelite")
            xmlNodeN.InnerText = client1.delta_fidelite
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("issupp")
            xmlNodeN.InnerText = client1.issupp
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("havemail")
            xmlNodeN.InnerText = client1.havemail
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("intouch")
            xmlNodeN.InnerText = client1.intouch
            xmlnode2.AppendChild(xmlNodeN)
            xmlNodeN = xmlDoc.CreateElement("tags")
            xmlNodeN.InnerText = client1.tags
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("total_transac")
            xmlNodeN.InnerText = client1.total_transac
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("have_alerte")
            xmlNodeN.InnerText = client1.have_alerte
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("haveDateNaissance")
            xmlNodeN.InnerText = client1.haveDateNaissance
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("DateNaissance")
            xmlNodeN.InnerText = client1.DateNaissance
            xmlnode2.AppendChild(xmlNodeN)

            xmlNodeN = xmlDoc.CreateElement("date_alerte")
            xmlNodeN.InnerText = client1.date_alerte
            xmlnode2.AppendChild(xmlNodeN)

            Dim note As Cnote
            ' listnote is reset for each client, so the same note ID can still appear under two
            ' different clients.
            Dim listnote As String = ""

            For n As Integer = 0 To client1.notes.Count - 1

                note = client1.notes.Item(n)
                ' The note element is created before the duplicate test; when the ID was already
                ' written, it is dropped and never attached.
                Dim xmlnode5 As XmlElement = xmlDoc.CreateElement("note")
                ' A note is written only when its ID is not in listnote, which holds the IDs written
                ' so far for this client, each followed by a semicolon.
                If ((";" & listnote).IndexOf(";" & note.ID & ";") = -1) Then

                    listnote = listnote & note.ID & ";"
                    xmlNodeN = xmlDoc.CreateElement("ID")
                    xmlNodeN.InnerText = note.ID
                    xmlnode5.AppendChild(xmlNodeN)

                    xmlNodeN = xmlDoc.CreateElement("commentaire")
                    xmlNodeN.InnerText = note.commentaire
                    xmlnode5.AppendChild(xmlNodeN)


                    xmlNodeN = xmlDoc.CreateElement("valu")
                    xmlNodeN.InnerText = note.valu
                    xmlnode5.AppendChild(xmlNodeN)


                    xmlNodeN = xmlDoc.CreateElement("regle")
                    xmlNodeN.InnerText = note.regle
                    xmlnode5.AppendChild(xmlNodeN)

                    xmlNodeN = xmlDoc.CreateElement("date_com")
                    xmlNodeN.InnerText = note.date_com
                    xmlnode5.AppendChild(xmlNodeN)
                    xmlNodeN = xmlDoc.CreateElement("dateRegle")
                    xmlNodeN.InnerText = note.dateRegle
                    xmlnode5.AppendChild(xmlNodeN)
                    xmlnode2.AppendChild(xmlnode5)
                Else

                End If
            Next
            ' The end element follows the notes as the last child of each Client.
            xmlNodeN = xmlDoc.CreateElement("end")
            xmlNodeN.InnerText = "end"
            xmlnode2.AppendChild(xmlNodeN)

            ' This uses the same semicolon-delimited test as the note check. For a repeated ID,
            ' the Client element already built above is discarded without being attached.
            If ((";" & iduser).IndexOf(";" & client1.ID & ";") = -1) Then
                iduser = iduser & client1.ID & ";"
                xmlDoc.DocumentElement.AppendChild(xmlnode2)
            End If

        Next
        xmlDoc.Save(pth)
    End Sub


    ''' <summary>
    ''' On Error Resume Next makes every failure here skip to the next statement, so logging never
    ''' throws to the caller. If the StreamWriter cannot be created, the Write and Close that follow
    ''' fail and are skipped as well.
    ''' </summary>
    Public Sub logError(ByVal mess As String)
        On Error Resume Next
        ' The True argument opens log.txt in append mode, creating it if absent, so entries
        ' accumulate across runs.
        Dim sw As StreamWriter = New StreamWriter(WriteUserFolder.UserFolder & "\log.txt", True)
        ' An entry is "Dt:" followed by the long date, a space and the long time, then the message
        ' on its own line and a blank line after it.
        mess = "Dt:" & DateTime.Now.ToLongDateString & " " & DateTime.Now.ToLongTimeString & sl & mess & sl & sl
        sw.Write(mess)
        sw.Close()
        ' The panel is only ever shown here, never hidden. When translate.FoP is Nothing, the
        ' message is logged with no visible sign.
        If (translate.FoP IsNot Nothing) Then
            If (translate.FoP.errorpanel.Visible = False) Then
                translate.FoP.errorpanel.Visible = True
            End If
        End If
    End Sub
End Module
