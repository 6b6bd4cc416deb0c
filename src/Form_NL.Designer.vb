<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_NL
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
        Me.PanelNL = New System.Windows.Forms.Panel()
        Me.PictureNL = New System.Windows.Forms.PictureBox()
        Me.Lb_theme = New System.Windows.Forms.Label()
        Me.ComboThemes = New System.Windows.Forms.ComboBox()
        Me.BtnAddTheme = New System.Windows.Forms.Button()
        Me.LabelZone = New System.Windows.Forms.Label()
        Me.TextZone = New System.Windows.Forms.TextBox()
        Me.BtnPolice = New System.Windows.Forms.Button()
        Me.Lb_lien = New System.Windows.Forms.Label()
        Me.TextLink = New System.Windows.Forms.TextBox()
        Me.BtnEnvoyer = New System.Windows.Forms.Button()
        Me.BtnFermer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PanelNL
        '
        Me.PanelNL.Location = New System.Drawing.Point(12, 12)
        Me.PanelNL.Name = "PanelNL"
        Me.PanelNL.Size = New System.Drawing.Size(640, 560)
        Me.PanelNL.TabIndex = 0
        Me.PanelNL.AutoScroll = True
        Me.PanelNL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PictureNL
        '
        Me.PictureNL.Location = New System.Drawing.Point(0, 0)
        Me.PictureNL.Name = "PictureNL"
        Me.PictureNL.Size = New System.Drawing.Size(600, 800)
        Me.PictureNL.TabIndex = 1
        Me.PictureNL.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Lb_theme
        '
        Me.Lb_theme.AutoSize = True
        Me.Lb_theme.Location = New System.Drawing.Point(664, 12)
        Me.Lb_theme.Name = "Lb_theme"
        Me.Lb_theme.TabIndex = 2
        Me.Lb_theme.Text = "Thème :"
        '
        'ComboThemes
        '
        Me.ComboThemes.Location = New System.Drawing.Point(664, 30)
        Me.ComboThemes.Name = "ComboThemes"
        Me.ComboThemes.Size = New System.Drawing.Size(220, 21)
        Me.ComboThemes.TabIndex = 3
        Me.ComboThemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'BtnAddTheme
        '
        Me.BtnAddTheme.Location = New System.Drawing.Point(664, 57)
        Me.BtnAddTheme.Name = "BtnAddTheme"
        Me.BtnAddTheme.Size = New System.Drawing.Size(220, 25)
        Me.BtnAddTheme.TabIndex = 4
        Me.BtnAddTheme.Text = "Ajouter un thème"
        '
        'LabelZone
        '
        Me.LabelZone.Location = New System.Drawing.Point(664, 95)
        Me.LabelZone.Name = "LabelZone"
        Me.LabelZone.Size = New System.Drawing.Size(220, 18)
        Me.LabelZone.TabIndex = 5
        Me.LabelZone.Text = "Cliquez sur un texte pour le modifier :"
        '
        'TextZone
        '
        Me.TextZone.Location = New System.Drawing.Point(664, 115)
        Me.TextZone.Name = "TextZone"
        Me.TextZone.Size = New System.Drawing.Size(220, 200)
        Me.TextZone.TabIndex = 6
        Me.TextZone.Multiline = True
        Me.TextZone.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'BtnPolice
        '
        Me.BtnPolice.Location = New System.Drawing.Point(664, 320)
        Me.BtnPolice.Name = "BtnPolice"
        Me.BtnPolice.Size = New System.Drawing.Size(220, 25)
        Me.BtnPolice.TabIndex = 7
        Me.BtnPolice.Text = "Police et couleur"
        '
        'Lb_lien
        '
        Me.Lb_lien.AutoSize = True
        Me.Lb_lien.Location = New System.Drawing.Point(664, 360)
        Me.Lb_lien.Name = "Lb_lien"
        Me.Lb_lien.TabIndex = 8
        Me.Lb_lien.Text = "Lien de la newsletter :"
        '
        'TextLink
        '
        Me.TextLink.Location = New System.Drawing.Point(664, 378)
        Me.TextLink.Name = "TextLink"
        Me.TextLink.Size = New System.Drawing.Size(220, 20)
        Me.TextLink.TabIndex = 9
        '
        'BtnEnvoyer
        '
        Me.BtnEnvoyer.Location = New System.Drawing.Point(664, 510)
        Me.BtnEnvoyer.Name = "BtnEnvoyer"
        Me.BtnEnvoyer.Size = New System.Drawing.Size(220, 28)
        Me.BtnEnvoyer.TabIndex = 10
        Me.BtnEnvoyer.Text = "Envoyer la newsletter"
        '
        'BtnFermer
        '
        Me.BtnFermer.Location = New System.Drawing.Point(664, 544)
        Me.BtnFermer.Name = "BtnFermer"
        Me.BtnFermer.Size = New System.Drawing.Size(220, 28)
        Me.BtnFermer.TabIndex = 11
        Me.BtnFermer.Text = "Fermer"
        '
        'Form_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 584)
        Me.Controls.Add(Me.BtnFermer)
        Me.Controls.Add(Me.BtnEnvoyer)
        Me.Controls.Add(Me.TextLink)
        Me.Controls.Add(Me.Lb_lien)
        Me.Controls.Add(Me.BtnPolice)
        Me.Controls.Add(Me.TextZone)
        Me.Controls.Add(Me.LabelZone)
        Me.Controls.Add(Me.BtnAddTheme)
        Me.Controls.Add(Me.ComboThemes)
        Me.Controls.Add(Me.Lb_theme)
        Me.Controls.Add(Me.PanelNL)
        Me.PanelNL.Controls.Add(Me.PictureNL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form_NL"
        Me.Text = "Newsletter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelNL As System.Windows.Forms.Panel
    Friend WithEvents PictureNL As System.Windows.Forms.PictureBox
    Friend WithEvents Lb_theme As System.Windows.Forms.Label
    Friend WithEvents ComboThemes As System.Windows.Forms.ComboBox
    Friend WithEvents BtnAddTheme As System.Windows.Forms.Button
    Friend WithEvents LabelZone As System.Windows.Forms.Label
    Friend WithEvents TextZone As System.Windows.Forms.TextBox
    Friend WithEvents BtnPolice As System.Windows.Forms.Button
    Friend WithEvents Lb_lien As System.Windows.Forms.Label
    Friend WithEvents TextLink As System.Windows.Forms.TextBox
    Friend WithEvents BtnEnvoyer As System.Windows.Forms.Button
    Friend WithEvents BtnFermer As System.Windows.Forms.Button
End Class
