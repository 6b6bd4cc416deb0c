''' <summary>
''' On load, the form moves itself to 10,10 and hosts a new RechercheAvanceUserControl sized to
''' nearly fill it.
''' </summary>
Public Class RechercheAvance
    Private Sub RechercheAvance_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Left = 10
        Me.Top = 10

        Dim UC_actu As New RechercheAvanceUserControl

        Me.Controls.Add(UC_actu)

        UC_actu.Left = 5
        UC_actu.Top = 5
        ' These sizes are computed once from the form's size at load, so later resizing of the
        ' form leaves the control unchanged.
        UC_actu.Width = Me.Width - 20
        UC_actu.Height = Me.Height - 20

    End Sub
End Class
