' Loads and saves a phoning list of clients as XML, keeping each client's ID, IDB, contact counter
' and comment. OuvrirPhoningList rebuilds clients element by element and keeps one only when it
' reaches that client's "end" element. SauvegardePhoningList writes each client with "end" last,
' so the reader picks the client up again. A file that can't be loaded yields an empty list.
Imports System.Xml
Module PhoningOuvrir
    Public Function OuvrirPhoningList(ByVal Pth As String) As Cclients

        Dim DOC As New XmlDocument
        DOC.XmlResolver = Nothing
        Try
            DOC.Load(Pth)
        Catch ex As Exception
            Return New Cclients
        End Try

        Dim List As New Cclients

        Dim newClient As New Cclient

        Dim NodeNewletter As XmlNodeList = DOC.DocumentElement.GetElementsByTagName("Client")
        For Each child As XmlNode In NodeNewletter
            For Each nodeprop As XmlNode In child.ChildNodes

                ' "ID" must come first in a Client element: it starts a new client with an empty
                ' notes list, and any field read before it is written onto the object built
                ' before.
                If nodeprop.LocalName = "ID" Then
                    newClient = New Cclient
                    newClient.notes = New Cnotes
                    newClient.ID = nodeprop.InnerText
                End If

                If nodeprop.LocalName = "IDB" Then
                    ' IDB is normalised: "007" becomes "7". helperInt turns empty or non-numeric
                    ' text into 0, here and for intouch.
                    newClient.IDB = CStr(helperInt(nodeprop.InnerText))
                End If
                
                If nodeprop.LocalName = "intouch" Then
                    newClient.intouch = helperInt(nodeprop.InnerText)
                End If

                If nodeprop.LocalName = "commentaire" Then
                    newClient.commentaire = nodeprop.InnerText
                End If


                ' This is the only place a client is added, so a Client element without "end" is
                ' dropped and one with two "end" elements is added twice.
                If nodeprop.LocalName = "end" Then
                    List.Add(newClient)
                End If

            Next nodeprop

        Next child

        Return List
    End Function


    Public Sub SauvegardePhoningList(ByVal clients As Cclients, ByVal pth As String)
        Dim data As New XmlDocument
        ' The root is "d", and every Client is appended to it directly. OuvrirPhoningList finds
        ' Client elements at any depth, so this layout reads back.
        data.LoadXml("<d></d>")

        Dim NodeBase As XmlElement = data.CreateElement("data")
        Dim NodeClient, nodesProps As XmlElement
        For index As Integer = 0 To clients.Count - 1
            NodeClient = data.CreateElement("Client")
            Dim cif As Cclient = clients.Item(index)

            nodesProps = data.CreateElement("ID")
            nodesProps.InnerText = cif.ID
            NodeClient.AppendChild(nodesProps)

            nodesProps = data.CreateElement("IDB")
            nodesProps.InnerText = cif.IDB
            NodeClient.AppendChild(nodesProps)

            nodesProps = data.CreateElement("intouch")
            nodesProps.InnerText = CStr(cif.intouch)
            NodeClient.AppendChild(nodesProps)

            nodesProps = data.CreateElement("commentaire")
            nodesProps.InnerText = cif.commentaire
            NodeClient.AppendChild(nodesProps)

            nodesProps = data.CreateElement("end")
            nodesProps.InnerText = "end"
            NodeClient.AppendChild(nodesProps)

            data.DocumentElement.AppendChild(NodeClient)
        Next index
        ' Save replaces any existing file at pth.
        data.Save(pth)
    End Sub
End Module
