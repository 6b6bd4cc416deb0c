' Describes a layout theme as a set of named rectangles (a title, three subtitles and six columns)
' plus text colors and an integer decoupe, and collects themes keyed by their font string.
' isOnRectangle maps a point, such as a mouse position, to the name of the rectangle containing
' it, and getRectangleByTitle maps that name back to the rectangle, so both functions share one
' set of names. C_THEMES keeps at most one theme per font value at insert time and looks themes up
' by that value; trouveval turns decimal text written with a comma or a dot into a Single.
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Public Class C_THEME
    Dim _font As String
    Dim _title As Rectangle
    Dim _sub_title As Rectangle
    Dim _sub_title2 As Rectangle
    Dim _sub_title3 As Rectangle
    Dim _col_1 As Rectangle
    Dim _col_2 As Rectangle
    Dim _col_3 As Rectangle
    Dim _col_4 As Rectangle
    Dim _col_5 As Rectangle
    Dim _col_6 As Rectangle
    Dim _titlecolor As String = "white"
    Dim _contentcolor As String = ""
    Dim _decoupe As Integer = 0

    ''' <summary>
    ''' Rectangles start at zero size; isOnR can never match a zero-size rectangle, so a region
    ''' stays unhittable until its property is assigned.
    ''' </summary>
    Public Sub New()
        _title = New Rectangle(0, 0, 0, 0)
        _sub_title = New Rectangle(0, 0, 0, 0)
        _sub_title2 = New Rectangle(0, 0, 0, 0)
        _col_1 = New Rectangle(0, 0, 0, 0)
        _col_2 = New Rectangle(0, 0, 0, 0)
        _col_3 = New Rectangle(0, 0, 0, 0)
        _col_4 = New Rectangle(0, 0, 0, 0)
        _col_5 = New Rectangle(0, 0, 0, 0)
        _col_5 = New Rectangle(0, 0, 0, 0)

    End Sub

    Public Property font As String
        Get
            Return _font
        End Get
        Set(value As String)
            _font = value
        End Set
    End Property

    Public Property decoupe As Integer
        Get
            Return _decoupe
        End Get
        Set(value As Integer)
            _decoupe = value
        End Set
    End Property

    Public Property titlecolor As String
        Get
            Return _titlecolor
        End Get
        Set(value As String)
            _titlecolor = value
        End Set
    End Property

    Public Property title As Rectangle
        Get
            Return _title
        End Get
        Set(value As Rectangle)
            _title = value
        End Set
    End Property

    Public Property sub_title As Rectangle
        Get
            Return _sub_title
        End Get
        Set(value As Rectangle)
            _sub_title = value
        End Set
    End Property


    Public Property sub_title2 As Rectangle
        Get
            Return _sub_title2
        End Get
        Set(value As Rectangle)
            _sub_title2 = value
        End Set
    End Property

    Public Property sub_title3 As Rectangle
        Get
            Return _sub_title3
        End Get
        Set(value As Rectangle)
            _sub_title3 = value
        End Set
    End Property

    Public Property contentcolor As String
        Get
            Return _contentcolor
        End Get
        Set(value As String)
            _contentcolor = value
        End Set
    End Property

    Public Property col_1 As Rectangle
        Get
            Return _col_1
        End Get
        Set(value As Rectangle)
            _col_1 = value
        End Set
    End Property


    Public Property col_2 As Rectangle
        Get
            Return _col_2
        End Get
        Set(value As Rectangle)
            _col_2 = value
        End Set
    End Property


    Public Property col_3 As Rectangle
        Get
            Return _col_3
        End Get
        Set(value As Rectangle)
            _col_3 = value
        End Set
    End Property


    Public Property col_4 As Rectangle
        Get
            Return _col_4
        End Get
        Set(value As Rectangle)
            _col_4 = value
        End Set
    End Property


    Public Property col_5 As Rectangle
        Get
            Return _col_5
        End Get
        Set(value As Rectangle)
            _col_5 = value
        End Set
    End Property

    Public Property col_6 As Rectangle
        Get
            Return _col_6
        End Get
        Set(value As Rectangle)
            _col_6 = value
        End Set
    End Property

    ''' <summary>
    ''' All ten rectangles are tested in turn and each hit overwrites the previous one, so when
    ''' rectangles overlap the last in this order wins (a column over a subtitle, a subtitle over
    ''' the title); a point outside all of them returns an empty name.
    ''' </summary>
    Public Function isOnRectangle(ByVal e As Point) As String
        Dim _ret As String = ""
        If isOnR(e, _title) Then _ret = "title"
        If isOnR(e, _sub_title) Then _ret = "sub_title"
        If isOnR(e, _sub_title2) Then _ret = "sub_title2"
        If isOnR(e, _sub_title3) Then _ret = "sub_title3"

        If isOnR(e, _col_1) Then _ret = "col_1"
        If isOnR(e, _col_2) Then _ret = "col_2"
        If isOnR(e, _col_3) Then _ret = "col_3"
        If isOnR(e, _col_4) Then _ret = "col_4"
        If isOnR(e, _col_5) Then _ret = "col_5"
        If isOnR(e, _col_6) Then _ret = "col_6"
        Return _ret
    End Function

    ''' <summary>
    ''' Strict comparisons exclude every edge: for a rectangle at (10, 10) of size 100 x 50, the
    ''' points (10, 20) and (110, 20) are outside while (11, 11) is inside.
    ''' </summary>
    Public Function isOnR(ByVal e As Point, ByVal rctr As Rectangle) As Boolean
        Dim _ret As Boolean = False
        If e.X > rctr.X And e.Y > rctr.Y Then
            If e.X < rctr.X + rctr.Width And e.Y < rctr.Y + rctr.Height Then
                _ret = True
            End If
        End If
        Return _ret
    End Function

    ''' <summary>
    ''' Accepts the same names isOnRectangle returns; any other name falls through to Nothing, which
    ''' converts to an all-zero Rectangle.
    ''' </summary>
    Public Function getRectangleByTitle(ByVal p As String) As Rectangle
        Select Case p
            Case "title"
                Return _title
            Case "sub_title"
                Return _sub_title
            Case "sub_title2"
                Return _sub_title2
            Case "sub_title3"
                Return _sub_title3
            Case "col_1"
                Return _col_1
            Case "col_2"
                Return _col_2
            Case "col_3"
                Return _col_3
            Case "col_4"
                Return _col_4
            Case "col_5"
                Return _col_5
            Case "col_6"
                Return _col_6
        End Select
        Return Nothing
    End Function

End Class

Public Class C_THEMES

    Implements System.Collections.ICollection

    ''' <summary>
    ''' Stores C_THEME objects in insertion order; Add keeps their font values distinct.
    ''' </summary>
    Dim _CParams As New ArrayList
    Public id_str As String
    Dim titre_str As String

    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            Count = _CParams.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Key As Integer) As C_THEME
        Get
            Try
                ' An index outside the list raises an exception that is caught here, so callers
                ' receive Nothing instead.
                Return _CParams.Item(Key)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Scans the whole list and returns the last theme whose font equals the argument, or Nothing
    ''' when none does.
    ''' </summary>
    Public Function GetByID(ByVal ID_STR As String) As C_THEME
        Dim i As Integer
        Dim Ms As C_THEME
        GetByID = Nothing
        For i = 0 To _CParams.Count - 1
            Ms = _CParams.Item(i)
            If Ms.font = ID_STR Then
                GetByID = Ms
            End If
        Next
    End Function

    ''' <summary>
    ''' Nothing is ignored, and a theme whose font matches one already stored is dropped without
    ''' notice, so the first theme added for a font is the one kept.
    ''' </summary>
    Public Sub Add(ByRef Vobj As C_THEME)
        If Vobj Is Nothing Then Exit Sub
        Dim i As Integer
        Dim Ms As C_THEME

        For i = 0 To _CParams.Count - 1
            Ms = _CParams.Item(i)
            If Ms.font = Vobj.font Then Exit Sub
        Next
        _CParams.Add(Vobj)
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

    Public Sub CopyTo(array As System.Array, index As Integer) Implements System.Collections.ICollection.CopyTo

    End Sub

    ''' <summary>
    ''' Commas become dots so both decimal styles parse, and an empty string becomes 0; Val then
    ''' reads the leading number, e.g. 12,5 gives 12.5 and 3px gives 3.
    ''' </summary>
    Public Function trouveval(ByVal s As String) As Single
        s = Replace(s, ",", ".")
        If s = "" Then s = "0"
        Return Val(s)
    End Function

End Class
