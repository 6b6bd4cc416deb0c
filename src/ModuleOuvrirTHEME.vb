' Reads a newsletter layout theme from an XML file into a C_THEME: fonts and colours as text, the
' cut value as an integer, and the title, subtitle and column areas as rectangles built by
' OuvrirNoeudrectangle. The file is walked element by element, and a "font" element starts a fresh
' theme, so the order of elements inside a block matters. A file that can't be loaded yields a
' default C_THEME rather than an error.
Imports System.Xml
Module ModuleOuvrirTHEME
    Public Function OuvrirTHEME(ByVal url_file As String) As C_THEME
        Dim DOC As New XmlDocument
        ' With no resolver, DTDs and external entities that the file references are not fetched
        ' while it loads.
        DOC.XmlResolver = Nothing

        Try
            DOC.Load(url_file)
        Catch ex As Exception
            Return New C_THEME
        End Try
        Dim newTheme As New C_THEME

        ' GetElementsByTagName matches "newletter" elements at any depth under the root, in
        ' document order.
        Dim NodeNewletter As XmlNodeList = DOC.DocumentElement.GetElementsByTagName("newletter")
        For Each child As XmlNode In NodeNewletter

            For Each nodeprop As XmlNode In child.ChildNodes

                ' Each "font" replaces newTheme and drops what earlier elements set, so only the
                ' theme begun by the last "font" is returned; elements placed before it in its
                ' block land on the discarded object.
                If nodeprop.LocalName = "font" Then
                    newTheme = New C_THEME
                    newTheme.font = nodeprop.InnerText
                End If

                If nodeprop.LocalName = "title" Then
                    newTheme.title = OuvrirNoeudrectangle(nodeprop)
                End If

                If nodeprop.LocalName = "titlecolor" Then
                    newTheme.titlecolor = nodeprop.InnerText
                End If

                If nodeprop.LocalName = "content" Then
                    newTheme.contentcolor = nodeprop.InnerText
                End If

                ' Unlike the rectangle values, this text goes straight to CInt, so empty or
                ' non-numeric text raises an exception out of OuvrirTHEME.
                If nodeprop.LocalName = "decoupe" Then
                    newTheme.decoupe = CInt(nodeprop.InnerText)
                End If

                If nodeprop.LocalName = "sub_title" Then
                    newTheme.sub_title = OuvrirNoeudrectangle(nodeprop)
                End If

                If nodeprop.LocalName = "sub_title2" Then
                    newTheme.sub_title2 = OuvrirNoeudrectangle(nodeprop)
                End If

                If nodeprop.LocalName = "sub_title3" Then
                    newTheme.sub_title3 = OuvrirNoeudrectangle(nodeprop)
                End If

                If nodeprop.LocalName = "col_1" Then
                    newTheme.col_1 = OuvrirNoeudrectangle(nodeprop)
                End If

                If nodeprop.LocalName = "col_2" Then
                    newTheme.col_2 = OuvrirNoeudrectangle(nodeprop)
                End If

                If nodeprop.LocalName = "col_3" Then
                    newTheme.col_3 = OuvrirNoeudrectangle(nodeprop)
                End If

                If nodeprop.LocalName = "col_4" Then
                    newTheme.col_4 = OuvrirNoeudrectangle(nodeprop)
                End If

                If nodeprop.LocalName = "col_5" Then
                    newTheme.col_5 = OuvrirNoeudrectangle(nodeprop)
                End If

                If nodeprop.LocalName = "col_6" Then
                    newTheme.col_6 = OuvrirNoeudrectangle(nodeprop)
                End If
            Next nodeprop

        Next child

        Return newTheme
    End Function

    ''' <summary>
    ''' Builds a rectangle from the child elements x, y, w and h. A missing child leaves that field
    ''' at 0, and other children are ignored.
    ''' </summary>
    Public Function OuvrirNoeudrectangle(ByVal noeudrect As XmlNode) As Rectangle
        Dim output As New Rectangle
        For Each nodeprop As XmlNode In noeudrect.ChildNodes
            If nodeprop.LocalName = "x" Then
                ' Val reads only the leading number, so "12px" gives 12 and "abc" gives 0. CInt
                ' then rounds halves to even, so "2.5" gives 2.
                output.X = CInt(Val(nodeprop.InnerText))
            End If
            If nodeprop.LocalName = "y" Then
                output.Y = CInt(Val(nodeprop.InnerText))
            End If
            If nodeprop.LocalName = "w" Then
                output.Width = CInt(Val(nodeprop.InnerText))
            End If
            If nodeprop.LocalName = "h" Then
                output.Height = CInt(Val(nodeprop.InnerText))
            End If
        Next nodeprop
        Return output
    End Function

End Module
