<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lignetransac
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
        Me.LabelNote = New System.Windows.Forms.Label
        Me.LabelValue = New System.Windows.Forms.Label
        Me.BtnSupp = New System.Windows.Forms.Button
        Me.T_Libelle = New System.Windows.Forms.TextBox
        Me.T_Valeur = New System.Windows.Forms.TextBox
        Me.CheckRegle = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'LabelNote
        '
        Me.LabelNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNote.Location = New System.Drawing.Point(4, 4)
        Me.LabelNote.Name = "LabelNote"
        Me.LabelNote.Size = New System.Drawing.Size(180, 19)
        Me.LabelNote.TabIndex = 0
        Me.LabelNote.Text = "Label1"
        Me.LabelNote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelValue
        '
        Me.LabelValue.Location = New System.Drawing.Point(190, 4)
        Me.LabelValue.Name = "LabelValue"
        Me.LabelValue.Size = New System.Drawing.Size(60, 19)
        Me.LabelValue.TabIndex = 1
        Me.LabelValue.Text = "0"
        Me.LabelValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSupp
        '
        Me.BtnSupp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSupp.Location = New System.Drawing.Point(258, 3)
        Me.BtnSupp.Name = "BtnSupp"
        Me.BtnSupp.Size = New System.Drawing.Size(22, 21)
        Me.BtnSupp.TabIndex = 2
        Me.BtnSupp.Text = "X"
        '
        'T_Libelle
        '
        Me.T_Libelle.Location = New System.Drawing.Point(4, 4)
        Me.T_Libelle.Name = "T_Libelle"
        Me.T_Libelle.Size = New System.Drawing.Size(180, 20)
        Me.T_Libelle.TabIndex = 3
        Me.T_Libelle.Visible = False
        '
        'T_Valeur
        '
        Me.T_Valeur.Location = New System.Drawing.Point(190, 4)
        Me.T_Valeur.Name = "T_Valeur"
        Me.T_Valeur.Size = New System.Drawing.Size(40, 20)
        Me.T_Valeur.TabIndex = 4
        Me.T_Valeur.Visible = False
        '
        'CheckRegle
        '
        Me.CheckRegle.AutoSize = True
        Me.CheckRegle.Location = New System.Drawing.Point(233, 6)
        Me.CheckRegle.Name = "CheckRegle"
        Me.CheckRegle.Size = New System.Drawing.Size(15, 14)
        Me.CheckRegle.TabIndex = 5
        Me.CheckRegle.Visible = False
        '
        'lignetransac
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CheckRegle)
        Me.Controls.Add(Me.T_Valeur)
        Me.Controls.Add(Me.T_Libelle)
        Me.Controls.Add(Me.BtnSupp)
        Me.Controls.Add(Me.LabelValue)
        Me.Controls.Add(Me.LabelNote)
        Me.Name = "lignetransac"
        Me.Size = New System.Drawing.Size(286, 30)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelNote As System.Windows.Forms.Label
    Friend WithEvents LabelValue As System.Windows.Forms.Label
    Friend WithEvents BtnSupp As System.Windows.Forms.Button
    Friend WithEvents T_Libelle As System.Windows.Forms.TextBox
    Friend WithEvents T_Valeur As System.Windows.Forms.TextBox
    Friend WithEvents CheckRegle As System.Windows.Forms.CheckBox

End Class
