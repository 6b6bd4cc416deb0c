''' <summary>
''' One row of the transactions list: the label, the value and a delete button.
''' </summary>
Public Class lignetransac
    Inherits System.Windows.Forms.UserControl
    Friend ID_Nt As String = ""
    Private note As Cnote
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
        T_Libelle.Bounds = LabelNote.Bounds
        CheckRegle.Left = BtnSupp.Left - CheckRegle.Width - 3
        T_Valeur.Left = LabelValue.Left
        T_Valeur.Width = CheckRegle.Left - T_Valeur.Left - 3
    End Sub

    ''' <summary>
    ''' Edit mode (P_edit_transactions): the label and the value become text boxes, with a box to
    ''' tick once the transaction is settled.
    ''' </summary>
    Friend Sub Editer(ByVal n As Cnote)
        note = n
        T_Libelle.Text = n.commentaire
        T_Valeur.Text = n.valu
        CheckRegle.Checked = n.regle
        T_Libelle.Visible = True
        T_Valeur.Visible = True
        CheckRegle.Visible = True
        LabelNote.Visible = False
        LabelValue.Visible = False
    End Sub

    Private Sub Enregistrer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Libelle.Leave, T_Valeur.Leave, CheckRegle.CheckedChanged
        If note Is Nothing Then Exit Sub
        ' dateRegle is the day the box is ticked.
        If CheckRegle.Checked And Not note.regle Then note.dateRegle = Date.Today
        note.regle = CheckRegle.Checked
        note.commentaire = T_Libelle.Text
        note.valu = T_Valeur.Text
        note.ismodif = True
        LabelNote.Text = note.commentaire
        LabelValue.Text = note.valu
        FoP.refreshElements()
    End Sub

    Private Sub BtnSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSupp.Click
        If MsgBox(translate.MESS_Delete_Element, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        T_Transac.EditClient.notes.Remove(ID_Nt, T_Transac.EditClient.ID)
        T_Transac.chargeNotes()
        FoP.refreshElements()
    End Sub

End Class
