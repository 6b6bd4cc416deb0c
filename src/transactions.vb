''' <summary>
''' Shows a client's notes as transaction rows and lets the user add a new one. EditClient supplies
''' the notes. BtnAdd_Click appends a Cnote to it, rebuilds the rows through chargeNotes and asks
''' FoP to refresh. chargeNotes builds one lignetransac per note, with the newest addition on top,
''' and puts each row in edit mode when modeEdition is set. The shared mem_transaction list collects
''' the labels offered in the combo, so a label first typed here also becomes available elsewhere.
''' </summary>
Public Class transactions
    Friend EditClient As Cclient
    ''' <summary>Set by P_edit_transactions: the rows are shown as text boxes.</summary>
    Friend modeEdition As Boolean

    Private Sub traductionChamps()
        ' Tags containing FR keep the designer captions. Base and en-US both get English here,
        ' unlike the statistics dialog, where Base means French.
        If (LangageApplication.IndexOf("FR") <> -1) Then
            Exit Sub
        End If

        If (LangageApplication = "it-IT") Then
            LbTransaction.Text = "Transazioni :"
            BtnAdd.Text = "Aggiungere"
        End If

        If (LangageApplication = "de-DE") Then
            LbTransaction.Text = "Transaktion :"
            BtnAdd.Text = "Hinzufügen"
        End If

        If (LangageApplication = "en-US") Then
            LbTransaction.Text = "Transaction :"
            BtnAdd.Text = "Add"
        End If

        If (LangageApplication = "Base") Then
            LbTransaction.Text = "Transaction :"
            BtnAdd.Text = "Add"
        End If
    End Sub

    Private Sub transactions_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        traductionChamps()
    End Sub

    Private Sub transactions_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        ' For a width of 500, the combo spans 5 to 265, the value box starts at 270 with width
        ' 100, and the button starts at 375 with width 105.
        TransacCombo.Width = CInt(Me.Width * 0.52)
        TransacCombo.Left = 5

        transacvalue.Left = TransacCombo.Left + TransacCombo.Width + 5
        transacvalue.Width = CInt(Me.Width * 0.2)

        BtnAdd.Width = CInt(Me.Width * 0.21)
        BtnAdd.Left = transacvalue.Left + transacvalue.Width + 5

        ' The notes panel fills the height below the combo and leaves margins of 6 px at the
        ' bottom and 4 px at each side.
        PanelAllnotes.Top = TransacCombo.Top + TransacCombo.Height + 3
        PanelAllnotes.Left = 4
        PanelAllnotes.Height = Me.Height - PanelAllnotes.Top - 6
        PanelAllnotes.Width = Me.Width - 8
    End Sub

    Private Sub BtnAdd_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdd.Click
        ' An empty label adds nothing, but FoP.refreshElements still runs afterwards.
        If TransacCombo.Text <> "" Then
            Dim transac As New Cnote
            ' The label passes through renametransaction before it is stored and before the
            ' duplicate check below.
            transac.commentaire = renametransaction(TransacCombo.Text)
            transac.valu = transacvalue.Text
            transac.date_com = Date.Now
            transac.dateRegle = Date.Now
            transac.regle = False
            transac.idclient = FoP.EditClient.ID
            transac.isnew = True
            EditClient.notes.Add(transac)

            chargeNotes() ' recharge notes
            TransacCombo.Text = "" ' remet le champs comboBox à vide

            ' mem_transaction is a list of known labels, each ending with a line feed. A label goes
            ' into the combo and the list only when it is not already there.
            If (vbLf & mem_transaction).IndexOf(vbLf & transac.commentaire & vbLf) = -1 Then
                TransacCombo.Items.Add(transac.commentaire)
                mem_transaction = mem_transaction & transac.commentaire.Trim & vbLf ' pour qu'il soit accessible de la fiche client
            End If
        End If

        FoP.refreshElements()
    End Sub
    Friend Sub chargeNotes()
        PanelAllnotes.Controls.Clear()
        Dim i1 As Integer
        Dim top1 As Integer = 0
        Dim tr As lignetransac

        ' etape1 walks the list from its last item while i1 only counts the passes, so the most
        ' recently added note is drawn first, at the top.
        Dim etape1 As Integer = EditClient.notes.Count - 1
        Dim note1 As Cnote
        For i1 = 0 To EditClient.notes.Count - 1
            note1 = EditClient.notes.Item(etape1)
            tr = New lignetransac(Me)
            tr.LabelNote.Text = note1.commentaire
            tr.LabelValue.Text = note1.valu
            tr.Top = top1
            tr.ID_Nt = note1.ID
            ' In edit mode the row is given the whole note, not just the text and value copied
            ' above.
            If modeEdition Then tr.Editer(note1)
            tr.BorderStyle = BorderStyle.None
            PanelAllnotes.Controls.Add(tr)
            ' The width is set after the row joins the panel, and each row is 17 px narrower than
            ' the panel.
            tr.Width = PanelAllnotes.Width - 17
            ' Rows step down by their height minus 4, so neighbouring rows overlap by 4 pixels.
            top1 = top1 + tr.Height - 4
            etape1 = etape1 - 1
        Next
    End Sub
End Class
