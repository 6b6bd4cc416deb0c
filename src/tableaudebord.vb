''' <summary>
''' On each resize, the group box fills the form inside a 10-pixel margin, and the notes control
''' fills the group box.
''' </summary>
Public Class tableaudebord

    Private Sub tableaudebord_Load(sender As Object, e As EventArgs) Handles Me.Load


    End Sub

    Private Sub tableaudebord_Resize(sender As Object, e As EventArgs) Handles Me.Resize


        GroupBoxL.Left = 10
        GroupBoxL.Top = 10
        GroupBoxL.Width = Me.Width - 20
        GroupBoxL.Height = Me.Height - 20

        T_Mes_Notes.Left = 10
        T_Mes_Notes.Top = 25
        T_Mes_Notes.Width = GroupBoxL.Width - 20
        ' Subtracting 35 from the 25-pixel top offset leaves a 10-pixel bottom margin.
        T_Mes_Notes.Height = GroupBoxL.Height - 35

    End Sub
End Class
