' Reads advice entries from an XML file, pairing each lang child of a data element with the
' commentaire that follows it into a Cconseils collection. If the file fails to load, an empty
' collection is returned.
Imports System.Xml
''' <summary>
''' Module permettant de charger les paramètres par défaut de QT
''' Version 1.01
''' </summary>
Module ModuleOuvrirCONSEIL

    Function OuvrirCONSEIL(ByVal url_file As String) As Cconseils
        Dim xmldoc As New XmlDocument
        Dim Conseils As New Cconseils
        Dim Conseil As New Cconseil
        xmldoc.XmlResolver = Nothing
        Try
            xmldoc.Load(url_file)
        Catch ex As Exception
            Return New Cconseils
        End Try
        Try
            Dim elmListe1 As XmlNodeList = xmldoc.DocumentElement.GetElementsByTagName("data")
            For Each elm1 As XmlNode In elmListe1
                For Each elm2 As XmlNode In elm1.ChildNodes
                    If elm2.LocalName = "lang" Then
                        Conseil = New Cconseil
                        Conseil.lang = elm2.InnerText
                    End If
                    ' An entry is added only when a commentaire is met. If a data element has no
                    ' lang before it, the entry keeps a fresh, empty lang. An exception later on
                    ' stops the loop but keeps the entries already added.
                    If elm2.LocalName = "commentaire" Then
                        Conseil.commentaire = elm2.InnerText
                        Conseils.Add(Conseil)
                        Conseil = New Cconseil
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
        Return Conseils
    End Function


End Module
