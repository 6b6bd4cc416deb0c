' Holds a list of advice entries (Cconseil) and shows one of them in the main form. afficheConseil
' counts only entries whose lang matches AppConfig.LangageApplication and displays the one at the
' requested 1-based position, wrapping back to the first and resetting AppConfig.var_conseil when
' the position is past the end. Lookups by ID or by exact text scan the full list.
Imports System
Public Class Cconseils
    Implements System.Collections.ICollection

    Dim _CStructures As New ArrayList
    Private one_Synchro As Integer
    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            Count = _CStructures.Count
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal Key As Integer) As Cconseil
        Get
            Try
                ' Out-of-range indexes are caught and return Nothing.
                Return _CStructures.Item(Key)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    Public Sub Remove(ByVal ID As String)
        Dim i As Integer
        Dim Ms As Cnote

        For i = 0 To _CStructures.Count - 1
            Ms = _CStructures.Item(i)
            If Ms.ID = ID Then
                _CStructures.RemoveAt(i)
                Exit For
            End If
        Next

    End Sub
    Public Function GetByID(ByVal ID As String) As Cconseil
        Dim i As Integer
        Dim Ms As Cconseil
        ' Returns the last entry with a matching ID, since the loop does not stop at the first
        ' match.
        GetByID = Nothing
        For i = 0 To _CStructures.Count - 1
            Ms = _CStructures.Item(i)
            If Ms.ID = ID Then
                GetByID = Ms
            End If
        Next
    End Function

    Public Sub afficheConseil(FrmP As FormP, num As Integer)
        Try
            Dim i As Integer
            Dim l_text As String = ""
            Dim ms As Cconseil
            ' Position counter among entries in the application language only; entries in other
            ' languages do not advance it. Example: languages fr, en, fr with fr active and num =
            ' 2 selects the third entry.
            Dim v_i = 1

            For i = 0 To _CStructures.Count - 1
                ms = _CStructures.Item(i)
                If ms.lang = AppConfig.LangageApplication Then
                    If num = v_i Then
                        l_text = ms.commentaire.Replace("[br]", AppConfig.sl)
                    End If
                    v_i = v_i + 1
                End If
            Next
            ' No entry at position num (or an empty text there) restarts the cycle: var_conseil
            ' goes back to 1 and the first entry in the language is shown; if the language has
            ' none, the form text is emptied.
            If l_text = "" Then
                AppConfig.var_conseil = 1
                v_i = 1
                For i = 0 To _CStructures.Count - 1
                    ms = _CStructures.Item(i)
                    If ms.lang = AppConfig.LangageApplication Then
                        If 1 = v_i Then
                            l_text = ms.commentaire.Replace("[br]", AppConfig.sl)
                        End If
                        v_i = v_i + 1
                    End If
                Next
            End If

            FrmP.Market_text.Text = l_text
        Catch ex As Exception
            ' Any failure is logged rather than raised to the form.
            logError("Cconseil.cs afficheConseil : " & ex.Message)
        End Try
    End Sub

    Public Function GetByName(ByVal ID As String) As Cconseil
        Dim i As Integer
        Dim Ms As Cconseil

        GetByName = Nothing
        For i = 0 To _CStructures.Count - 1
            Ms = _CStructures.Item(i)
            ' Matches on the full advice text, not on a name field; the last match wins.
            If Ms.commentaire = ID Then
                GetByName = Ms
            End If
        Next

    End Function

    Public Sub Add(ByRef Vobj As Cconseil)
        ' No null or duplicate check here, unlike C_THEMES.Add.
        _CStructures.Add(Vobj)
    End Sub

    Public Sub CopyTo(array As System.Array, index As Integer) Implements System.Collections.ICollection.CopyTo

    End Sub

    Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            Return Nothing
        End Get
    End Property

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return Nothing
    End Function
End Class
