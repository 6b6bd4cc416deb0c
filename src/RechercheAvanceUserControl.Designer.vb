<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RechercheAvanceUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Forms
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Forms
    'Elle peut être modifiée à l'aide du Concepteur Windows Forms.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lb_texte = New System.Windows.Forms.Label()
        Me.TextSearch = New System.Windows.Forms.TextBox()
        Me.Lb_transaction = New System.Windows.Forms.Label()
        Me.TextTransaction = New System.Windows.Forms.TextBox()
        Me.Lb_groupes = New System.Windows.Forms.Label()
        Me.ListBoxGroupes = New System.Windows.Forms.ListBox()
        Me.Lb_total = New System.Windows.Forms.Label()
        Me.TextSumTransac = New System.Windows.Forms.TextBox()
        Me.BtnRechercher = New System.Windows.Forms.Button()
        Me.LabelResultat = New System.Windows.Forms.Label()
        Me.PanelResult = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'Lb_texte
        '
        Me.Lb_texte.AutoSize = True
        Me.Lb_texte.Location = New System.Drawing.Point(8, 8)
        Me.Lb_texte.Name = "Lb_texte"
        Me.Lb_texte.Text = "Nom, prénom ou email :"
        '
        'TextSearch
        '
        Me.TextSearch.Location = New System.Drawing.Point(10, 25)
        Me.TextSearch.Name = "TextSearch"
        Me.TextSearch.Size = New System.Drawing.Size(280, 20)
        Me.TextSearch.TabIndex = 0
        '
        'Lb_transaction
        '
        Me.Lb_transaction.AutoSize = True
        Me.Lb_transaction.Location = New System.Drawing.Point(8, 52)
        Me.Lb_transaction.Name = "Lb_transaction"
        Me.Lb_transaction.Text = "Transaction :"
        '
        'TextTransaction
        '
        Me.TextTransaction.Location = New System.Drawing.Point(10, 69)
        Me.TextTransaction.Name = "TextTransaction"
        Me.TextTransaction.Size = New System.Drawing.Size(280, 20)
        Me.TextTransaction.TabIndex = 1
        '
        'Lb_groupes
        '
        Me.Lb_groupes.AutoSize = True
        Me.Lb_groupes.Location = New System.Drawing.Point(8, 96)
        Me.Lb_groupes.Name = "Lb_groupes"
        Me.Lb_groupes.Text = "Groupe :"
        '
        'ListBoxGroupes
        '
        Me.ListBoxGroupes.Location = New System.Drawing.Point(10, 113)
        Me.ListBoxGroupes.Name = "ListBoxGroupes"
        Me.ListBoxGroupes.Size = New System.Drawing.Size(280, 69)
        Me.ListBoxGroupes.TabIndex = 2
        '
        'Lb_total
        '
        Me.Lb_total.AutoSize = True
        Me.Lb_total.Location = New System.Drawing.Point(8, 188)
        Me.Lb_total.Name = "Lb_total"
        Me.Lb_total.Text = "Total des transactions supérieur à :"
        '
        'TextSumTransac
        '
        Me.TextSumTransac.Location = New System.Drawing.Point(10, 205)
        Me.TextSumTransac.Name = "TextSumTransac"
        Me.TextSumTransac.Size = New System.Drawing.Size(280, 20)
        Me.TextSumTransac.TabIndex = 3
        '
        'BtnRechercher
        '
        Me.BtnRechercher.Location = New System.Drawing.Point(205, 232)
        Me.BtnRechercher.Name = "BtnRechercher"
        Me.BtnRechercher.Size = New System.Drawing.Size(85, 25)
        Me.BtnRechercher.TabIndex = 4
        Me.BtnRechercher.Text = "Rechercher"
        '
        'LabelResultat
        '
        Me.LabelResultat.Location = New System.Drawing.Point(8, 237)
        Me.LabelResultat.Name = "LabelResultat"
        Me.LabelResultat.Size = New System.Drawing.Size(190, 18)
        '
        'PanelResult
        '
        Me.PanelResult.AutoScroll = True
        Me.PanelResult.BackColor = System.Drawing.Color.White
        Me.PanelResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelResult.Location = New System.Drawing.Point(10, 263)
        Me.PanelResult.Name = "PanelResult"
        Me.PanelResult.Size = New System.Drawing.Size(280, 220)
        '
        'RechercheAvanceUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelResult)
        Me.Controls.Add(Me.LabelResultat)
        Me.Controls.Add(Me.BtnRechercher)
        Me.Controls.Add(Me.TextSumTransac)
        Me.Controls.Add(Me.Lb_total)
        Me.Controls.Add(Me.ListBoxGroupes)
        Me.Controls.Add(Me.Lb_groupes)
        Me.Controls.Add(Me.TextTransaction)
        Me.Controls.Add(Me.Lb_transaction)
        Me.Controls.Add(Me.TextSearch)
        Me.Controls.Add(Me.Lb_texte)
        Me.Name = "RechercheAvanceUserControl"
        Me.Size = New System.Drawing.Size(300, 490)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lb_texte As System.Windows.Forms.Label
    Friend WithEvents TextSearch As System.Windows.Forms.TextBox
    Friend WithEvents Lb_transaction As System.Windows.Forms.Label
    Friend WithEvents TextTransaction As System.Windows.Forms.TextBox
    Friend WithEvents Lb_groupes As System.Windows.Forms.Label
    Friend WithEvents ListBoxGroupes As System.Windows.Forms.ListBox
    Friend WithEvents Lb_total As System.Windows.Forms.Label
    Friend WithEvents TextSumTransac As System.Windows.Forms.TextBox
    Friend WithEvents BtnRechercher As System.Windows.Forms.Button
    Friend WithEvents LabelResultat As System.Windows.Forms.Label
    Friend WithEvents PanelResult As System.Windows.Forms.Panel

End Class
