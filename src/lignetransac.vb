''' <summary>
''' One row of the transactions list: the label, the value and a delete button.
''' </summary>
Public Class lignetransac
    Inherits System.Windows.Forms.UserControl
    Friend ID_Nt As String = ""
    Dim T_Transac As transactions

    Sub New(ByVal t As transactions)

        T_Transac = t
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    Private Sub lignetransac_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        LabelNote.Width = CInt(Me.Width * 0.6)
        LabelValue.Left = LabelNote.Left + LabelNote.Width + 5
        BtnSupp.Left = Me.Width - BtnSupp.Width - 5
        LabelValue.Width = BtnSupp.Left - LabelValue.Left - 5
    End Sub

    Private Sub BtnSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSupp.Click
        If MsgBox(translate.MESS_Delete_Element, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        T_Transac.EditClient.notes.Remove(ID_Nt, T_Transac.EditClient.ID)
        T_Transac.chargeNotes()
        FoP.refreshElements()
    End Sub

End Class
