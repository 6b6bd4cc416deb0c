''' <summary>
''' One entry of the alert list: VisuAlertes sets ID_Nt, objclient and the labels after
''' construction, and a click on the entry, its two labels or its image hands objclient to the
''' FormP's choseclient.
''' </summary>
Public Class contact_alerte

    Friend ID_Nt As String = ""

    Private fp As FormP
    Private fa As VisuAlertes
    Friend objclient As Cclient


    Public Sub New(f As FormP, va As VisuAlertes)

        fp = f
        fa = va

        ' cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub


    Private Sub LabelNOMPRENOM_Click(sender As Object, e As EventArgs) Handles LabelNOMPRENOM.Click
        ' The FormP given to the constructor can be Nothing, and then clicks do nothing, here and
        ' in the other three handlers.
        If fp IsNot Nothing Then
            fp.choseclient(Me.objclient)
        End If
    End Sub

    Private Sub LabelDateAlerte_Click(sender As Object, e As EventArgs) Handles LabelDateAlerte.Click
        If fp IsNot Nothing Then
            fp.choseclient(Me.objclient)
        End If
    End Sub

    Private Sub contact_alerte_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        If fp IsNot Nothing Then
            fp.choseclient(Me.objclient)
        End If
    End Sub

    Private Sub AlerteImage_Click(sender As Object, e As EventArgs) Handles AlerteImage.Click
        If fp IsNot Nothing Then
            fp.choseclient(Me.objclient)
        End If
    End Sub
End Class
