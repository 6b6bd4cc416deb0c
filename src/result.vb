''' <summary>
''' A clickable result tile: a click on the tile itself or on its picture, name label or mail label
''' passes objclient to the owning FormP's choseclient. objclient must be set before a click, and a
''' tile made with the parameterless constructor ignores clicks because fp stays Nothing.
''' </summary>
Public Class result
    Private fp As FormP
    Friend idclient As String = ""
    Friend objclient As Cclient
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub
    Public Sub New(ByVal fi As FormP)
        InitializeComponent()
        ' Every click handler depends on this reference.
        fp = fi
    End Sub

    Private Sub result_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        If fp IsNot Nothing Then fp.choseclient(objclient)
    End Sub

    Private Sub LabelName_Click(sender As Object, e As EventArgs) Handles LabelName.Click
        If fp IsNot Nothing Then fp.choseclient(objclient)
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If fp IsNot Nothing Then fp.choseclient(objclient)
    End Sub

    Private Sub LabelMail_Click(sender As Object, e As EventArgs) Handles LabelMail.Click
        If fp IsNot Nothing Then fp.choseclient(objclient)
    End Sub
End Class
