<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParametreMail
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParametreMail))
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Options1 = New System.Windows.Forms.GroupBox()
        Me.P_Help = New System.Windows.Forms.Panel()
        Me.LabelHelp = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.t_smtpPassword = New System.Windows.Forms.TextBox()
        Me.pass = New System.Windows.Forms.Label()
        Me.t_smtpUser = New System.Windows.Forms.TextBox()
        Me.Lb_email = New System.Windows.Forms.Label()
        Me.t_mail_test = New System.Windows.Forms.TextBox()
        Me.Lb_mail_test = New System.Windows.Forms.Label()
        Me.t_mail_from = New System.Windows.Forms.TextBox()
        Me.Lb_emetteur = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.Options3 = New System.Windows.Forms.GroupBox()
        Me.Compte2 = New System.Windows.Forms.GroupBox()
        Me.t_smtpPassword2 = New System.Windows.Forms.TextBox()
        Me.pass2 = New System.Windows.Forms.Label()
        Me.t_smtpUser2 = New System.Windows.Forms.TextBox()
        Me.Lb_email2 = New System.Windows.Forms.Label()
        Me.CheckAssoc = New System.Windows.Forms.CheckBox()
        Me.Params = New System.Windows.Forms.PictureBox()
        Me.Params2 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Options1.SuspendLayout()
        Me.P_Help.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Options3.SuspendLayout()
        Me.Compte2.SuspendLayout()
        CType(Me.Params, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Params2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(592, 313)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(85, 23)
        Me.BtnSave.TabIndex = 5
        Me.BtnSave.Text = "Enregistrer"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Options1
        '
        Me.Options1.Controls.Add(Me.Params)
        Me.Options1.Controls.Add(Me.t_smtpPassword)
        Me.Options1.Controls.Add(Me.pass)
        Me.Options1.Controls.Add(Me.t_smtpUser)
        Me.Options1.Controls.Add(Me.Lb_email)
        Me.Options1.Location = New System.Drawing.Point(15, 76)
        Me.Options1.Name = "Options1"
        Me.Options1.Size = New System.Drawing.Size(328, 113)
        Me.Options1.TabIndex = 6
        Me.Options1.TabStop = False
        Me.Options1.Text = "Mon compte mail Numéro 1"
        '
        'P_Help
        '
        Me.P_Help.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.P_Help.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Help.Controls.Add(Me.LabelHelp)
        Me.P_Help.Controls.Add(Me.PictureBox1)
        Me.P_Help.Location = New System.Drawing.Point(15, 9)
        Me.P_Help.Name = "P_Help"
        Me.P_Help.Size = New System.Drawing.Size(662, 40)
        Me.P_Help.TabIndex = 23
        '
        'LabelHelp
        '
        Me.LabelHelp.AutoEllipsis = True
        Me.LabelHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHelp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelHelp.Location = New System.Drawing.Point(36, -1)
        Me.LabelHelp.Name = "LabelHelp"
        Me.LabelHelp.Size = New System.Drawing.Size(591, 39)
        Me.LabelHelp.TabIndex = 6
        Me.LabelHelp.Text = "Exemple : mail : prenom.nom@live.fr mot de passe ! toto69"
        Me.LabelHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 28)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        't_smtpPassword
        '
        Me.t_smtpPassword.Location = New System.Drawing.Point(150, 58)
        Me.t_smtpPassword.Name = "t_smtpPassword"
        Me.t_smtpPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.t_smtpPassword.Size = New System.Drawing.Size(164, 20)
        Me.t_smtpPassword.TabIndex = 12
        '
        'pass
        '
        Me.pass.Location = New System.Drawing.Point(16, 61)
        Me.pass.Name = "pass"
        Me.pass.Size = New System.Drawing.Size(133, 13)
        Me.pass.TabIndex = 11
        Me.pass.Text = "Mon mot de passe :"
        Me.pass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_smtpUser
        '
        Me.t_smtpUser.Location = New System.Drawing.Point(150, 32)
        Me.t_smtpUser.Name = "t_smtpUser"
        Me.t_smtpUser.Size = New System.Drawing.Size(164, 20)
        Me.t_smtpUser.TabIndex = 10
        '
        'Lb_email
        '
        Me.Lb_email.Location = New System.Drawing.Point(26, 35)
        Me.Lb_email.Name = "Lb_email"
        Me.Lb_email.Size = New System.Drawing.Size(123, 13)
        Me.Lb_email.TabIndex = 9
        Me.Lb_email.Text = "Mon email :"
        Me.Lb_email.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_mail_test
        '
        Me.t_mail_test.Location = New System.Drawing.Point(121, 67)
        Me.t_mail_test.Name = "t_mail_test"
        Me.t_mail_test.Size = New System.Drawing.Size(192, 20)
        Me.t_mail_test.TabIndex = 16
        '
        'Lb_mail_test
        '
        Me.Lb_mail_test.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_mail_test.Location = New System.Drawing.Point(6, 70)
        Me.Lb_mail_test.Name = "Lb_mail_test"
        Me.Lb_mail_test.Size = New System.Drawing.Size(113, 13)
        Me.Lb_mail_test.TabIndex = 15
        Me.Lb_mail_test.Text = "Mail pour test :"
        Me.Lb_mail_test.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_mail_from
        '
        Me.t_mail_from.Location = New System.Drawing.Point(121, 31)
        Me.t_mail_from.Name = "t_mail_from"
        Me.t_mail_from.Size = New System.Drawing.Size(192, 20)
        Me.t_mail_from.TabIndex = 14
        '
        'Lb_emetteur
        '
        Me.Lb_emetteur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_emetteur.Location = New System.Drawing.Point(19, 34)
        Me.Lb_emetteur.Name = "Lb_emetteur"
        Me.Lb_emetteur.Size = New System.Drawing.Size(100, 13)
        Me.Lb_emetteur.TabIndex = 13
        Me.Lb_emetteur.Text = "Mail émetteur :"
        Me.Lb_emetteur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(499, 313)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(87, 23)
        Me.BtnClose.TabIndex = 8
        Me.BtnClose.Text = "Annuler"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Options3
        '
        Me.Options3.Controls.Add(Me.t_mail_from)
        Me.Options3.Controls.Add(Me.t_mail_test)
        Me.Options3.Controls.Add(Me.Lb_mail_test)
        Me.Options3.Controls.Add(Me.Lb_emetteur)
        Me.Options3.Location = New System.Drawing.Point(15, 208)
        Me.Options3.Name = "Options3"
        Me.Options3.Size = New System.Drawing.Size(351, 113)
        Me.Options3.TabIndex = 20
        Me.Options3.TabStop = False
        Me.Options3.Text = "Paramétrage Test et Expéditeur"
        '
        'Compte2
        '
        Me.Compte2.Controls.Add(Me.Params2)
        Me.Compte2.Controls.Add(Me.t_smtpPassword2)
        Me.Compte2.Controls.Add(Me.pass2)
        Me.Compte2.Controls.Add(Me.t_smtpUser2)
        Me.Compte2.Controls.Add(Me.Lb_email2)
        Me.Compte2.Enabled = False
        Me.Compte2.Location = New System.Drawing.Point(349, 76)
        Me.Compte2.Name = "Compte2"
        Me.Compte2.Size = New System.Drawing.Size(328, 113)
        Me.Compte2.TabIndex = 87
        Me.Compte2.TabStop = False
        Me.Compte2.Text = "Mon compte mail  Numéro 2"
        '
        't_smtpPassword2
        '
        Me.t_smtpPassword2.Location = New System.Drawing.Point(150, 58)
        Me.t_smtpPassword2.Name = "t_smtpPassword2"
        Me.t_smtpPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.t_smtpPassword2.Size = New System.Drawing.Size(164, 20)
        Me.t_smtpPassword2.TabIndex = 12
        '
        'pass2
        '
        Me.pass2.Location = New System.Drawing.Point(16, 61)
        Me.pass2.Name = "pass2"
        Me.pass2.Size = New System.Drawing.Size(133, 13)
        Me.pass2.TabIndex = 11
        Me.pass2.Text = "Mon mot de passe :"
        Me.pass2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_smtpUser2
        '
        Me.t_smtpUser2.Location = New System.Drawing.Point(150, 32)
        Me.t_smtpUser2.Name = "t_smtpUser2"
        Me.t_smtpUser2.Size = New System.Drawing.Size(164, 20)
        Me.t_smtpUser2.TabIndex = 10
        '
        'Lb_email2
        '
        Me.Lb_email2.Location = New System.Drawing.Point(26, 35)
        Me.Lb_email2.Name = "Lb_email2"
        Me.Lb_email2.Size = New System.Drawing.Size(123, 13)
        Me.Lb_email2.TabIndex = 9
        Me.Lb_email2.Text = "Mon email :"
        Me.Lb_email2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckAssoc
        '
        Me.CheckAssoc.AutoSize = True
        Me.CheckAssoc.Location = New System.Drawing.Point(349, 55)
        Me.CheckAssoc.Name = "CheckAssoc"
        Me.CheckAssoc.Size = New System.Drawing.Size(188, 17)
        Me.CheckAssoc.TabIndex = 88
        Me.CheckAssoc.Text = "Associer un deuxieme compte mail"
        Me.CheckAssoc.UseVisualStyleBackColor = True
        '
        'Params
        '
        Me.Params.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Params.Image = CType(resources.GetObject("Params.Image"), System.Drawing.Image)
        Me.Params.Location = New System.Drawing.Point(297, 88)
        Me.Params.Name = "Params"
        Me.Params.Size = New System.Drawing.Size(16, 16)
        Me.Params.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Params.TabIndex = 89
        Me.Params.TabStop = False
        '
        'Params2
        '
        Me.Params2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Params2.Image = CType(resources.GetObject("Params2.Image"), System.Drawing.Image)
        Me.Params2.Location = New System.Drawing.Point(298, 88)
        Me.Params2.Name = "Params2"
        Me.Params2.Size = New System.Drawing.Size(16, 16)
        Me.Params2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Params2.TabIndex = 90
        Me.Params2.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(552, 192)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(125, 23)
        Me.LinkLabel1.TabIndex = 89
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Aide en ligne"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ParametreMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(693, 348)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.CheckAssoc)
        Me.Controls.Add(Me.Compte2)
        Me.Controls.Add(Me.Options3)
        Me.Controls.Add(Me.P_Help)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Options1)
        Me.Controls.Add(Me.BtnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ParametreMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Paramètres envoi des Mail"
        Me.TopMost = True
        Me.Options1.ResumeLayout(False)
        Me.Options1.PerformLayout()
        Me.P_Help.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Options3.ResumeLayout(False)
        Me.Options3.PerformLayout()
        Me.Compte2.ResumeLayout(False)
        Me.Compte2.PerformLayout()
        CType(Me.Params, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Params2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Options1 As System.Windows.Forms.GroupBox
    Friend WithEvents t_smtpPassword As System.Windows.Forms.TextBox
    Friend WithEvents pass As System.Windows.Forms.Label
    Friend WithEvents t_smtpUser As System.Windows.Forms.TextBox
    Friend WithEvents Lb_email As System.Windows.Forms.Label
    Friend WithEvents t_mail_test As System.Windows.Forms.TextBox
    Friend WithEvents Lb_mail_test As System.Windows.Forms.Label
    Friend WithEvents t_mail_from As System.Windows.Forms.TextBox
    Friend WithEvents Lb_emetteur As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Options3 As System.Windows.Forms.GroupBox
    Friend WithEvents P_Help As System.Windows.Forms.Panel
    Friend WithEvents LabelHelp As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Compte2 As System.Windows.Forms.GroupBox
    Friend WithEvents t_smtpPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents pass2 As System.Windows.Forms.Label
    Friend WithEvents t_smtpUser2 As System.Windows.Forms.TextBox
    Friend WithEvents Lb_email2 As System.Windows.Forms.Label
    Friend WithEvents CheckAssoc As System.Windows.Forms.CheckBox
    Friend WithEvents Params As System.Windows.Forms.PictureBox
    Friend WithEvents Params2 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
