<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class licensequest
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lb_nom = New System.Windows.Forms.Label()
        Me.TextNom = New System.Windows.Forms.TextBox()
        Me.Lb_cle = New System.Windows.Forms.Label()
        Me.TextCle = New System.Windows.Forms.TextBox()
        Me.BtnValider = New System.Windows.Forms.Button()
        Me.BtnFermer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lb_nom
        '
        Me.Lb_nom.AutoSize = True
        Me.Lb_nom.Location = New System.Drawing.Point(12, 15)
        Me.Lb_nom.Name = "Lb_nom"
        Me.Lb_nom.TabIndex = 0
        Me.Lb_nom.Text = "Nom du propriétaire :"
        '
        'TextNom
        '
        Me.TextNom.Location = New System.Drawing.Point(140, 12)
        Me.TextNom.Name = "TextNom"
        Me.TextNom.Size = New System.Drawing.Size(230, 20)
        Me.TextNom.TabIndex = 1
        '
        'Lb_cle
        '
        Me.Lb_cle.AutoSize = True
        Me.Lb_cle.Location = New System.Drawing.Point(12, 45)
        Me.Lb_cle.Name = "Lb_cle"
        Me.Lb_cle.TabIndex = 2
        Me.Lb_cle.Text = "Clé de licence :"
        '
        'TextCle
        '
        Me.TextCle.Location = New System.Drawing.Point(140, 42)
        Me.TextCle.Name = "TextCle"
        Me.TextCle.Size = New System.Drawing.Size(230, 20)
        Me.TextCle.TabIndex = 3
        '
        'BtnValider
        '
        Me.BtnValider.Location = New System.Drawing.Point(214, 75)
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.Size = New System.Drawing.Size(75, 25)
        Me.BtnValider.TabIndex = 4
        Me.BtnValider.Text = "Valider"
        '
        'BtnFermer
        '
        Me.BtnFermer.Location = New System.Drawing.Point(295, 75)
        Me.BtnFermer.Name = "BtnFermer"
        Me.BtnFermer.Size = New System.Drawing.Size(75, 25)
        Me.BtnFermer.TabIndex = 5
        Me.BtnFermer.Text = "Fermer"
        '
        'licensequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 112)
        Me.Controls.Add(Me.BtnFermer)
        Me.Controls.Add(Me.BtnValider)
        Me.Controls.Add(Me.TextCle)
        Me.Controls.Add(Me.Lb_cle)
        Me.Controls.Add(Me.TextNom)
        Me.Controls.Add(Me.Lb_nom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "licensequest"
        Me.Text = "Débloquer WelreVel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lb_nom As System.Windows.Forms.Label
    Friend WithEvents TextNom As System.Windows.Forms.TextBox
    Friend WithEvents Lb_cle As System.Windows.Forms.Label
    Friend WithEvents TextCle As System.Windows.Forms.TextBox
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents BtnFermer As System.Windows.Forms.Button
End Class
