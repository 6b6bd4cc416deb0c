Public Class lignerecent
    Inherits System.Windows.Forms.UserControl
    Friend ID_Nt As String = ""
    Friend objclient As Cclient
    Private fp As FormP

    Sub New(ByVal f As FormP)

        fp = f
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The label covers most of the row, so it needs the same handler as the row itself.
    ''' </summary>
    Private Sub lignerecent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, LabelNote.Click
        If fp IsNot Nothing Then fp.choseclient(objclient)
    End Sub

End Class
