' Holds text styling (pixel size, color, bold, alignment, font family, background) and renders it
' two ways: as inline CSS through toCss, and as GDI+ objects through getFont, getSolidBrush and
' the two StringFormat getters. Every property setter marks the style as changed, and getFont
' rebuilds its cached Font only when that flag is set, so repeated reads reuse one font. Sizes are
' pixels in both outputs, so a size of 14 gives font-size:14px in CSS and a 14-pixel Font.
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing

Public Class C_FONT_NL

    Dim _NLSize As Integer = 14
    Dim _NLColor As Color = Color.Black
    Dim _NLBold As Boolean = False
    Dim _NLAlign As String = ""
    ''' <summary>
    ''' Placeholder font; because _ischanged starts True, the first getFont call replaces it with
    ''' one built from the current family, size and bold values.
    ''' </summary>
    Dim _NLFont As New Font(FontFamily.GenericMonospace, 20, FontStyle.Regular, GraphicsUnit.Pixel)
    Dim _NLFontTheme As String = "arial"
    Dim _NLBackColor As String = ""
    ''' <summary>
    ''' Dirty flag set by every setter and cleared by getFont; it starts True so the cached font is
    ''' built on first use.
    ''' </summary>
    Private _ischanged As Boolean = True

    Public Property NLSize As Integer
        Set(ByVal value As Integer)
            _NLSize = value
            _ischanged = True
        End Set
        Get
            Return _NLSize
        End Get
    End Property

    Public Property NLColor As Color
        Set(ByVal value As Color)
            _NLColor = value
            _ischanged = True
        End Set
        Get
            Return _NLColor
        End Get
    End Property
    Public Property NLBold As Boolean
        Set(ByVal value As Boolean)
            _NLBold = value
            _ischanged = True
        End Set
        Get
            Return _NLBold
        End Get
    End Property
    Public Property NLAlign As String
        Set(ByVal value As String)
            _NLAlign = value
            _ischanged = True
        End Set
        Get
            Return _NLAlign
        End Get
    End Property

    Public Property NLBackColor As String
        Set(ByVal value As String)
            _NLBackColor = value
            _ischanged = True
        End Set
        Get
            Return _NLBackColor
        End Get
    End Property

    Public Property NLFontTheme As String
        Set(ByVal value As String)
            _NLFontTheme = value
            _ischanged = True
        End Set
        Get
            Return _NLFontTheme
        End Get
    End Property

    Public ReadOnly Property toCss As String
        Get
            ' With the defaults (black, 14, not bold, no align, arial, no background) the result
            ' is color:#000000;font-size:14px;font-family:arial; because False and empty strings
            ' skip their parts.
            Dim _ret As String = "color:" & ConvertRGBToHTMLColor(_NLColor.R, _NLColor.G, _NLColor.B) & ";font-size:" & _NLSize & "px;"
            If _NLBold Then
                _ret = _ret & "font-weight:bold;"
            End If
            If Not _NLAlign = "" Then
                _ret = _ret & "text-align:" & _NLAlign & ";"
            End If
            If Not _NLFontTheme = "" Then
                _ret = _ret & "font-family:" & _NLFontTheme & ";"
            End If
            If Not _NLBackColor = "" Then
                _ret = _ret & "background-color:" & _NLBackColor & ";"
            End If
            Return _ret
        End Get
    End Property

    Public Function ConvertRGBToHTMLColor(ByVal iRedColor As Integer, ByVal iGreenColor As Integer, ByVal iBlueColor As Integer) As String
        'EXEMPLE  iRedColor = 153, iGreenColor = 0 iBlueColor = 0 
        'Retour strHRGB = #990000

        Dim strHRed As String
        Dim strHGreen As String
        Dim strHBlue As String
        Dim strHRGB As String

        ' Each channel is formatted as uppercase hex and left-padded to two characters, e.g. 10,
        ' 200, 255 gives 0A, C8, FF and so #0AC8FF.
        strHRed = Int32.Parse(iRedColor).ToString("X")
        'Ligne  est strHRed = 99
        If strHRed.Length < 2 Then
            strHRed = "0" & strHRed
        End If

        strHGreen = Int32.Parse(iGreenColor).ToString("X")
        'Ligne  est strHGreen = 0
        If strHGreen.Length < 2 Then
            strHGreen = "0" & strHGreen
        End If

        strHBlue = Int32.Parse(iBlueColor).ToString("X")
        'Ligne  est strHBlue = 0
        If strHBlue.Length < 2 Then
            strHBlue = "0" & strHBlue
        End If

        strHRGB = "#" & strHRed & strHGreen & strHBlue
        'Ligne  est strHRGB = #990000
        Return strHRGB
    End Function

    Public ReadOnly Property getFont As Font
        Get
            ' Rebuilds only when a setter has run since the last build; the new font uses the
            ' family name in NLFontTheme at NLSize pixels, bold or regular.
            If _ischanged Or _NLFont Is Nothing Then
                If _NLBold Then
                    _NLFont = New Font(_NLFontTheme, _NLSize, FontStyle.Bold, GraphicsUnit.Pixel)
                Else
                    _NLFont = New Font(_NLFontTheme, _NLSize, FontStyle.Regular, GraphicsUnit.Pixel)
                End If
                _ischanged = False
            End If
            Return _NLFont
        End Get
    End Property

    Public ReadOnly Property getSolidBrush As SolidBrush
        Get
            ' A new brush is created on each call, so the caller owns it and should dispose it.
            Return New SolidBrush(_NLColor)
        End Get
    End Property

    Public ReadOnly Property getFormat As StringFormat
        Get
            Dim _format As New StringFormat()
            ' Centers text vertically; horizontal alignment follows NLAlign, and any value other
            ' than center, left, right or empty keeps the StringFormat default of Near.
            _format.LineAlignment = StringAlignment.Center
            If _NLAlign = "center" Then
                _format.Alignment = StringAlignment.Center
            End If
            If _NLAlign = "left" Or _NLAlign = "" Then
                _format.Alignment = StringAlignment.Near
            End If
            If _NLAlign = "right" Then
                _format.Alignment = StringAlignment.Far
            End If
            Return _format
        End Get
    End Property

    Public ReadOnly Property getFormatContent As StringFormat
        Get
            Dim _format As New StringFormat()
            ' Same horizontal mapping as getFormat, but text is anchored to the top of the layout
            ' rectangle instead of centered vertically.
            _format.LineAlignment = StringAlignment.Near
            If _NLAlign = "center" Then
                _format.Alignment = StringAlignment.Center
            End If
            If _NLAlign = "left" Or _NLAlign = "" Then
                _format.Alignment = StringAlignment.Near
            End If
            If _NLAlign = "right" Then
                _format.Alignment = StringAlignment.Far
            End If
            Return _format
        End Get
    End Property

End Class
