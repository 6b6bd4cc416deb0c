''' <summary>
''' Shared constants for the PDF documents. sl is the line break that AppConfig.sl holds.
''' </summary>
Public Class Constantes
    Public Shared ReadOnly sl As String = AppConfig.sl
End Class
