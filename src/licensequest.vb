''' <summary>
''' Records the licence key the user received, with the owner's name, in the user folder's
''' rearprog.sto: the key on the first line, the owner on the second, as verif_licence reads
''' them at the next start. Whether the key is valid is for verif_licence alone to decide.
''' </summary>
Public Class licensequest
    Private FP As FormP

    Public Sub New(ByVal f As FormP)
        FP = f
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub

    Private Sub BtnValider_Click(sender As Object, e As EventArgs) Handles BtnValider.Click
        If TextCle.Text.Trim = "" Or TextNom.Text.Trim = "" Then
            MsgBox(translate.MESS_champsObligatoires)
            Exit Sub
        End If
        ' Read back as ASCII by verif_licence, so written without a byte order mark.
        My.Computer.FileSystem.WriteAllText(WriteUserFolder.UserFolder & "\rearprog.sto", TextCle.Text.Trim & vbCrLf & TextNom.Text.Trim & vbCrLf, False, System.Text.Encoding.ASCII)
        MsgBox("La licence sera vérifiée au prochain démarrage de WelreVel.")
        Me.Close()
    End Sub

    Private Sub BtnFermer_Click(sender As Object, e As EventArgs) Handles BtnFermer.Click
        Me.Close()
    End Sub
End Class
