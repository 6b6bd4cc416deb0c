<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsWelreVel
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
        Me.GroupGeneral = New System.Windows.Forms.GroupBox()
        Me.Lb_langue = New System.Windows.Forms.Label()
        Me.ComboLangue = New System.Windows.Forms.ComboBox()
        Me.Lb_devise = New System.Windows.Forms.Label()
        Me.T_devise = New System.Windows.Forms.TextBox()
        Me.Lb_fidelitee = New System.Windows.Forms.Label()
        Me.T_fidelitee = New System.Windows.Forms.TextBox()
        Me.CheckPoints = New System.Windows.Forms.CheckBox()
        Me.CheckEditTransac = New System.Windows.Forms.CheckBox()
        Me.CheckAlertes = New System.Windows.Forms.CheckBox()
        Me.CheckFicheTotal = New System.Windows.Forms.CheckBox()
        Me.CheckFicheRegle = New System.Windows.Forms.CheckBox()
        Me.Lb_logo = New System.Windows.Forms.Label()
        Me.BtnLogo = New System.Windows.Forms.Button()
        Me.GroupCarte = New System.Windows.Forms.GroupBox()
        Me.Lb_carte1 = New System.Windows.Forms.Label()
        Me.T_carte1 = New System.Windows.Forms.TextBox()
        Me.Lb_carte2 = New System.Windows.Forms.Label()
        Me.T_carte2 = New System.Windows.Forms.TextBox()
        Me.Lb_carteImage = New System.Windows.Forms.Label()
        Me.T_carteImage = New System.Windows.Forms.TextBox()
        Me.BtnCouleur = New System.Windows.Forms.Button()
        Me.Lb_planche = New System.Windows.Forms.Label()
        Me.T_N1X = New System.Windows.Forms.TextBox()
        Me.T_N2X = New System.Windows.Forms.TextBox()
        Me.T_NY = New System.Windows.Forms.TextBox()
        Me.T_EY = New System.Windows.Forms.TextBox()
        Me.Lb_etiquette = New System.Windows.Forms.Label()
        Me.T_posX = New System.Windows.Forms.TextBox()
        Me.T_posY = New System.Windows.Forms.TextBox()
        Me.GroupBase = New System.Windows.Forms.GroupBox()
        Me.CheckBaseDistante = New System.Windows.Forms.CheckBox()
        Me.T_connexion_base = New System.Windows.Forms.TextBox()
        Me.GroupSauvegardes = New System.Windows.Forms.GroupBox()
        Me.BtnSauvegarde = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnAnnuler = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'GroupGeneral
        '
        Me.GroupGeneral.Location = New System.Drawing.Point(12, 8)
        Me.GroupGeneral.Name = "GroupGeneral"
        Me.GroupGeneral.Size = New System.Drawing.Size(360, 205)
        Me.GroupGeneral.TabIndex = 0
        Me.GroupGeneral.Text = "Général"
        '
        'Lb_langue
        '
        Me.Lb_langue.AutoSize = True
        Me.Lb_langue.Location = New System.Drawing.Point(10, 22)
        Me.Lb_langue.Name = "Lb_langue"
        Me.Lb_langue.TabIndex = 1
        Me.Lb_langue.Text = "Langue (au prochain démarrage) :"
        '
        'ComboLangue
        '
        Me.ComboLangue.Location = New System.Drawing.Point(200, 19)
        Me.ComboLangue.Name = "ComboLangue"
        Me.ComboLangue.Size = New System.Drawing.Size(150, 21)
        Me.ComboLangue.TabIndex = 2
        Me.ComboLangue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Lb_devise
        '
        Me.Lb_devise.AutoSize = True
        Me.Lb_devise.Location = New System.Drawing.Point(10, 50)
        Me.Lb_devise.Name = "Lb_devise"
        Me.Lb_devise.TabIndex = 3
        Me.Lb_devise.Text = "Devise :"
        '
        'T_devise
        '
        Me.T_devise.Location = New System.Drawing.Point(200, 47)
        Me.T_devise.Name = "T_devise"
        Me.T_devise.Size = New System.Drawing.Size(60, 20)
        Me.T_devise.TabIndex = 4
        '
        'Lb_fidelitee
        '
        Me.Lb_fidelitee.AutoSize = True
        Me.Lb_fidelitee.Location = New System.Drawing.Point(10, 78)
        Me.Lb_fidelitee.Name = "Lb_fidelitee"
        Me.Lb_fidelitee.TabIndex = 5
        Me.Lb_fidelitee.Text = "Montant pour un point fidélité :"
        '
        'T_fidelitee
        '
        Me.T_fidelitee.Location = New System.Drawing.Point(200, 75)
        Me.T_fidelitee.Name = "T_fidelitee"
        Me.T_fidelitee.Size = New System.Drawing.Size(60, 20)
        Me.T_fidelitee.TabIndex = 6
        '
        'CheckPoints
        '
        Me.CheckPoints.AutoSize = True
        Me.CheckPoints.Location = New System.Drawing.Point(10, 103)
        Me.CheckPoints.Name = "CheckPoints"
        Me.CheckPoints.TabIndex = 7
        Me.CheckPoints.Text = "Points fidélité"
        '
        'CheckEditTransac
        '
        Me.CheckEditTransac.AutoSize = True
        Me.CheckEditTransac.Location = New System.Drawing.Point(10, 126)
        Me.CheckEditTransac.Name = "CheckEditTransac"
        Me.CheckEditTransac.TabIndex = 8
        Me.CheckEditTransac.Text = "Modifier les transactions"
        '
        'CheckAlertes
        '
        Me.CheckAlertes.AutoSize = True
        Me.CheckAlertes.Location = New System.Drawing.Point(10, 149)
        Me.CheckAlertes.Name = "CheckAlertes"
        Me.CheckAlertes.TabIndex = 9
        Me.CheckAlertes.Text = "Alertes"
        '
        'CheckFicheTotal
        '
        Me.CheckFicheTotal.AutoSize = True
        Me.CheckFicheTotal.Location = New System.Drawing.Point(190, 103)
        Me.CheckFicheTotal.Name = "CheckFicheTotal"
        Me.CheckFicheTotal.TabIndex = 10
        Me.CheckFicheTotal.Text = "Fiche client : total"
        '
        'CheckFicheRegle
        '
        Me.CheckFicheRegle.AutoSize = True
        Me.CheckFicheRegle.Location = New System.Drawing.Point(190, 126)
        Me.CheckFicheRegle.Name = "CheckFicheRegle"
        Me.CheckFicheRegle.TabIndex = 11
        Me.CheckFicheRegle.Text = "Fiche client : réglé"
        '
        'Lb_logo
        '
        Me.Lb_logo.Location = New System.Drawing.Point(10, 177)
        Me.Lb_logo.Name = "Lb_logo"
        Me.Lb_logo.Size = New System.Drawing.Size(180, 18)
        Me.Lb_logo.TabIndex = 12
        Me.Lb_logo.Text = "Logo :"
        '
        'BtnLogo
        '
        Me.BtnLogo.Location = New System.Drawing.Point(250, 172)
        Me.BtnLogo.Name = "BtnLogo"
        Me.BtnLogo.Size = New System.Drawing.Size(100, 23)
        Me.BtnLogo.TabIndex = 13
        Me.BtnLogo.Text = "Choisir le logo"
        '
        'GroupCarte
        '
        Me.GroupCarte.Location = New System.Drawing.Point(12, 218)
        Me.GroupCarte.Name = "GroupCarte"
        Me.GroupCarte.Size = New System.Drawing.Size(360, 180)
        Me.GroupCarte.TabIndex = 14
        Me.GroupCarte.Text = "Carte de fidélité"
        '
        'Lb_carte1
        '
        Me.Lb_carte1.AutoSize = True
        Me.Lb_carte1.Location = New System.Drawing.Point(10, 22)
        Me.Lb_carte1.Name = "Lb_carte1"
        Me.Lb_carte1.TabIndex = 15
        Me.Lb_carte1.Text = "Texte 1 :"
        '
        'T_carte1
        '
        Me.T_carte1.Location = New System.Drawing.Point(120, 19)
        Me.T_carte1.Name = "T_carte1"
        Me.T_carte1.Size = New System.Drawing.Size(230, 20)
        Me.T_carte1.TabIndex = 16
        '
        'Lb_carte2
        '
        Me.Lb_carte2.AutoSize = True
        Me.Lb_carte2.Location = New System.Drawing.Point(10, 47)
        Me.Lb_carte2.Name = "Lb_carte2"
        Me.Lb_carte2.TabIndex = 17
        Me.Lb_carte2.Text = "Texte 2 :"
        '
        'T_carte2
        '
        Me.T_carte2.Location = New System.Drawing.Point(120, 44)
        Me.T_carte2.Name = "T_carte2"
        Me.T_carte2.Size = New System.Drawing.Size(230, 20)
        Me.T_carte2.TabIndex = 18
        '
        'Lb_carteImage
        '
        Me.Lb_carteImage.AutoSize = True
        Me.Lb_carteImage.Location = New System.Drawing.Point(10, 72)
        Me.Lb_carteImage.Name = "Lb_carteImage"
        Me.Lb_carteImage.TabIndex = 19
        Me.Lb_carteImage.Text = "Image (themes) :"
        '
        'T_carteImage
        '
        Me.T_carteImage.Location = New System.Drawing.Point(120, 69)
        Me.T_carteImage.Name = "T_carteImage"
        Me.T_carteImage.Size = New System.Drawing.Size(150, 20)
        Me.T_carteImage.TabIndex = 20
        '
        'BtnCouleur
        '
        Me.BtnCouleur.Location = New System.Drawing.Point(275, 67)
        Me.BtnCouleur.Name = "BtnCouleur"
        Me.BtnCouleur.Size = New System.Drawing.Size(75, 23)
        Me.BtnCouleur.TabIndex = 21
        Me.BtnCouleur.Text = "Couleur"
        '
        'Lb_planche
        '
        Me.Lb_planche.AutoSize = True
        Me.Lb_planche.Location = New System.Drawing.Point(10, 100)
        Me.Lb_planche.Name = "Lb_planche"
        Me.Lb_planche.TabIndex = 22
        Me.Lb_planche.Text = "X col. 1, X col. 2, Y, pas :"
        '
        'T_N1X
        '
        Me.T_N1X.Location = New System.Drawing.Point(160, 97)
        Me.T_N1X.Name = "T_N1X"
        Me.T_N1X.Size = New System.Drawing.Size(45, 20)
        Me.T_N1X.TabIndex = 23
        '
        'T_N2X
        '
        Me.T_N2X.Location = New System.Drawing.Point(208, 97)
        Me.T_N2X.Name = "T_N2X"
        Me.T_N2X.Size = New System.Drawing.Size(45, 20)
        Me.T_N2X.TabIndex = 24
        '
        'T_NY
        '
        Me.T_NY.Location = New System.Drawing.Point(256, 97)
        Me.T_NY.Name = "T_NY"
        Me.T_NY.Size = New System.Drawing.Size(45, 20)
        Me.T_NY.TabIndex = 25
        '
        'T_EY
        '
        Me.T_EY.Location = New System.Drawing.Point(304, 97)
        Me.T_EY.Name = "T_EY"
        Me.T_EY.Size = New System.Drawing.Size(45, 20)
        Me.T_EY.TabIndex = 26
        '
        'Lb_etiquette
        '
        Me.Lb_etiquette.AutoSize = True
        Me.Lb_etiquette.Location = New System.Drawing.Point(10, 128)
        Me.Lb_etiquette.Name = "Lb_etiquette"
        Me.Lb_etiquette.TabIndex = 27
        Me.Lb_etiquette.Text = "Carte à imprimer : colonne, ligne :"
        '
        'T_posX
        '
        Me.T_posX.Location = New System.Drawing.Point(256, 125)
        Me.T_posX.Name = "T_posX"
        Me.T_posX.Size = New System.Drawing.Size(45, 20)
        Me.T_posX.TabIndex = 28
        '
        'T_posY
        '
        Me.T_posY.Location = New System.Drawing.Point(304, 125)
        Me.T_posY.Name = "T_posY"
        Me.T_posY.Size = New System.Drawing.Size(45, 20)
        Me.T_posY.TabIndex = 29
        '
        'GroupBase
        '
        Me.GroupBase.Location = New System.Drawing.Point(12, 403)
        Me.GroupBase.Name = "GroupBase"
        Me.GroupBase.Size = New System.Drawing.Size(360, 75)
        Me.GroupBase.TabIndex = 30
        Me.GroupBase.Text = "Base partagée"
        '
        'CheckBaseDistante
        '
        Me.CheckBaseDistante.AutoSize = True
        Me.CheckBaseDistante.Location = New System.Drawing.Point(10, 20)
        Me.CheckBaseDistante.Name = "CheckBaseDistante"
        Me.CheckBaseDistante.TabIndex = 31
        Me.CheckBaseDistante.Text = "Utiliser la base partagée (fichier .xml) :"
        '
        'T_connexion_base
        '
        Me.T_connexion_base.Location = New System.Drawing.Point(10, 44)
        Me.T_connexion_base.Name = "T_connexion_base"
        Me.T_connexion_base.Size = New System.Drawing.Size(340, 20)
        Me.T_connexion_base.TabIndex = 32
        '
        'GroupSauvegardes
        '
        Me.GroupSauvegardes.Location = New System.Drawing.Point(12, 483)
        Me.GroupSauvegardes.Name = "GroupSauvegardes"
        Me.GroupSauvegardes.Size = New System.Drawing.Size(360, 55)
        Me.GroupSauvegardes.TabIndex = 33
        Me.GroupSauvegardes.Text = "Sauvegardes"
        '
        'BtnSauvegarde
        '
        Me.BtnSauvegarde.Location = New System.Drawing.Point(10, 20)
        Me.BtnSauvegarde.Name = "BtnSauvegarde"
        Me.BtnSauvegarde.Size = New System.Drawing.Size(340, 25)
        Me.BtnSauvegarde.TabIndex = 34
        Me.BtnSauvegarde.Text = "Sauvegarder la base dans un dossier..."
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(216, 548)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 25)
        Me.BtnOK.TabIndex = 35
        Me.BtnOK.Text = "OK"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Location = New System.Drawing.Point(297, 548)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(75, 25)
        Me.BtnAnnuler.TabIndex = 36
        Me.BtnAnnuler.Text = "Annuler"
        '
        'OptionsWelreVel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 585)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupSauvegardes)
        Me.Controls.Add(Me.GroupBase)
        Me.Controls.Add(Me.GroupCarte)
        Me.Controls.Add(Me.GroupGeneral)
        Me.GroupSauvegardes.Controls.Add(Me.BtnSauvegarde)
        Me.GroupBase.Controls.Add(Me.T_connexion_base)
        Me.GroupBase.Controls.Add(Me.CheckBaseDistante)
        Me.GroupCarte.Controls.Add(Me.T_posY)
        Me.GroupCarte.Controls.Add(Me.T_posX)
        Me.GroupCarte.Controls.Add(Me.Lb_etiquette)
        Me.GroupCarte.Controls.Add(Me.T_EY)
        Me.GroupCarte.Controls.Add(Me.T_NY)
        Me.GroupCarte.Controls.Add(Me.T_N2X)
        Me.GroupCarte.Controls.Add(Me.T_N1X)
        Me.GroupCarte.Controls.Add(Me.Lb_planche)
        Me.GroupCarte.Controls.Add(Me.BtnCouleur)
        Me.GroupCarte.Controls.Add(Me.T_carteImage)
        Me.GroupCarte.Controls.Add(Me.Lb_carteImage)
        Me.GroupCarte.Controls.Add(Me.T_carte2)
        Me.GroupCarte.Controls.Add(Me.Lb_carte2)
        Me.GroupCarte.Controls.Add(Me.T_carte1)
        Me.GroupCarte.Controls.Add(Me.Lb_carte1)
        Me.GroupGeneral.Controls.Add(Me.BtnLogo)
        Me.GroupGeneral.Controls.Add(Me.Lb_logo)
        Me.GroupGeneral.Controls.Add(Me.CheckFicheRegle)
        Me.GroupGeneral.Controls.Add(Me.CheckFicheTotal)
        Me.GroupGeneral.Controls.Add(Me.CheckAlertes)
        Me.GroupGeneral.Controls.Add(Me.CheckEditTransac)
        Me.GroupGeneral.Controls.Add(Me.CheckPoints)
        Me.GroupGeneral.Controls.Add(Me.T_fidelitee)
        Me.GroupGeneral.Controls.Add(Me.Lb_fidelitee)
        Me.GroupGeneral.Controls.Add(Me.T_devise)
        Me.GroupGeneral.Controls.Add(Me.Lb_devise)
        Me.GroupGeneral.Controls.Add(Me.ComboLangue)
        Me.GroupGeneral.Controls.Add(Me.Lb_langue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "OptionsWelreVel"
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents Lb_langue As System.Windows.Forms.Label
    Friend WithEvents ComboLangue As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_devise As System.Windows.Forms.Label
    Friend WithEvents T_devise As System.Windows.Forms.TextBox
    Friend WithEvents Lb_fidelitee As System.Windows.Forms.Label
    Friend WithEvents T_fidelitee As System.Windows.Forms.TextBox
    Friend WithEvents CheckPoints As System.Windows.Forms.CheckBox
    Friend WithEvents CheckEditTransac As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAlertes As System.Windows.Forms.CheckBox
    Friend WithEvents CheckFicheTotal As System.Windows.Forms.CheckBox
    Friend WithEvents CheckFicheRegle As System.Windows.Forms.CheckBox
    Friend WithEvents Lb_logo As System.Windows.Forms.Label
    Friend WithEvents BtnLogo As System.Windows.Forms.Button
    Friend WithEvents GroupCarte As System.Windows.Forms.GroupBox
    Friend WithEvents Lb_carte1 As System.Windows.Forms.Label
    Friend WithEvents T_carte1 As System.Windows.Forms.TextBox
    Friend WithEvents Lb_carte2 As System.Windows.Forms.Label
    Friend WithEvents T_carte2 As System.Windows.Forms.TextBox
    Friend WithEvents Lb_carteImage As System.Windows.Forms.Label
    Friend WithEvents T_carteImage As System.Windows.Forms.TextBox
    Friend WithEvents BtnCouleur As System.Windows.Forms.Button
    Friend WithEvents Lb_planche As System.Windows.Forms.Label
    Friend WithEvents T_N1X As System.Windows.Forms.TextBox
    Friend WithEvents T_N2X As System.Windows.Forms.TextBox
    Friend WithEvents T_NY As System.Windows.Forms.TextBox
    Friend WithEvents T_EY As System.Windows.Forms.TextBox
    Friend WithEvents Lb_etiquette As System.Windows.Forms.Label
    Friend WithEvents T_posX As System.Windows.Forms.TextBox
    Friend WithEvents T_posY As System.Windows.Forms.TextBox
    Friend WithEvents GroupBase As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBaseDistante As System.Windows.Forms.CheckBox
    Friend WithEvents T_connexion_base As System.Windows.Forms.TextBox
    Friend WithEvents GroupSauvegardes As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSauvegarde As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnAnnuler As System.Windows.Forms.Button
End Class
