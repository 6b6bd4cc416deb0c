<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendMailForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SendMailForm))
        Me.BtnLancer = New System.Windows.Forms.Button()
        Me.PanelResult = New System.Windows.Forms.Panel()
        Me.TextSearch = New System.Windows.Forms.TextBox()
        Me.Lb_touslescontacts = New System.Windows.Forms.Label()
        Me.Lb_transaction = New System.Windows.Forms.Label()
        Me.TextTransaction = New System.Windows.Forms.TextBox()
        Me.Lb_coordonnees = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextMail = New System.Windows.Forms.TextBox()
        Me.Lb_votremessage = New System.Windows.Forms.Label()
        Me.Lb_overview = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BtnOptions = New System.Windows.Forms.Button()
        Me.BtnTest = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.TextGroupe = New System.Windows.Forms.TextBox()
        Me.Lb_con_group = New System.Windows.Forms.Label()
        Me.Lb_objet = New System.Windows.Forms.Label()
        Me.TextSubject = New System.Windows.Forms.TextBox()
        Me.TimerLaunchMail = New System.Windows.Forms.Timer(Me.components)
        Me.BtnEditionAvance = New System.Windows.Forms.Button()
        Me.Lb_transact = New System.Windows.Forms.Label()
        Me.TextSumTransac = New System.Windows.Forms.TextBox()
        Me.LabelMessOptions = New System.Windows.Forms.Label()
        Me.CheckNoMail = New System.Windows.Forms.CheckBox()
        Me.ReInit = New System.Windows.Forms.PictureBox()
        Me.LabelNBMAIL = New System.Windows.Forms.Label()
        Me.EnvoyerNewsLetter = New System.Windows.Forms.Button()
        Me.BtnNewMessage = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextIDlimit = New System.Windows.Forms.TextBox()
        Me.BtnDefineList = New System.Windows.Forms.Button()
        Me.BtnCopyMails = New System.Windows.Forms.Button()
        CType(Me.ReInit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnLancer
        '
        Me.BtnLancer.Location = New System.Drawing.Point(678, 534)
        Me.BtnLancer.Name = "BtnLancer"
        Me.BtnLancer.Size = New System.Drawing.Size(139, 25)
        Me.BtnLancer.TabIndex = 0
        Me.BtnLancer.Text = "Envoyer tous les emails"
        Me.BtnLancer.UseVisualStyleBackColor = True
        '
        'PanelResult
        '
        Me.PanelResult.AutoScroll = True
        Me.PanelResult.BackColor = System.Drawing.Color.Lavender
        Me.PanelResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelResult.Location = New System.Drawing.Point(468, 225)
        Me.PanelResult.Name = "PanelResult"
        Me.PanelResult.Size = New System.Drawing.Size(342, 301)
        Me.PanelResult.TabIndex = 1
        '
        'TextSearch
        '
        Me.TextSearch.Location = New System.Drawing.Point(690, 23)
        Me.TextSearch.Name = "TextSearch"
        Me.TextSearch.Size = New System.Drawing.Size(114, 20)
        Me.TextSearch.TabIndex = 2
        '
        'Lb_touslescontacts
        '
        Me.Lb_touslescontacts.AutoSize = True
        Me.Lb_touslescontacts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_touslescontacts.Location = New System.Drawing.Point(459, 9)
        Me.Lb_touslescontacts.Name = "Lb_touslescontacts"
        Me.Lb_touslescontacts.Size = New System.Drawing.Size(144, 13)
        Me.Lb_touslescontacts.TabIndex = 3
        Me.Lb_touslescontacts.Text = "Pour tout les contacts  :"
        '
        'Lb_transaction
        '
        Me.Lb_transaction.Location = New System.Drawing.Point(460, 53)
        Me.Lb_transaction.Name = "Lb_transaction"
        Me.Lb_transaction.Size = New System.Drawing.Size(224, 13)
        Me.Lb_transaction.TabIndex = 4
        Me.Lb_transaction.Text = "avec une une transaction sur :"
        Me.Lb_transaction.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextTransaction
        '
        Me.TextTransaction.Location = New System.Drawing.Point(690, 49)
        Me.TextTransaction.Name = "TextTransaction"
        Me.TextTransaction.Size = New System.Drawing.Size(114, 20)
        Me.TextTransaction.TabIndex = 5
        '
        'Lb_coordonnees
        '
        Me.Lb_coordonnees.Location = New System.Drawing.Point(460, 26)
        Me.Lb_coordonnees.Name = "Lb_coordonnees"
        Me.Lb_coordonnees.Size = New System.Drawing.Size(224, 13)
        Me.Lb_coordonnees.TabIndex = 6
        Me.Lb_coordonnees.Text = "qui contiennent dans leurs coordonnées :"
        Me.Lb_coordonnees.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(440, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(14, 574)
        Me.Panel1.TabIndex = 7
        '
        'TextMail
        '
        Me.TextMail.AcceptsReturn = True
        Me.TextMail.Location = New System.Drawing.Point(7, 53)
        Me.TextMail.Multiline = True
        Me.TextMail.Name = "TextMail"
        Me.TextMail.Size = New System.Drawing.Size(427, 196)
        Me.TextMail.TabIndex = 8
        '
        'Lb_votremessage
        '
        Me.Lb_votremessage.AutoSize = True
        Me.Lb_votremessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_votremessage.Location = New System.Drawing.Point(11, 37)
        Me.Lb_votremessage.Name = "Lb_votremessage"
        Me.Lb_votremessage.Size = New System.Drawing.Size(102, 13)
        Me.Lb_votremessage.TabIndex = 9
        Me.Lb_votremessage.Text = "Votre message  :"
        '
        'Lb_overview
        '
        Me.Lb_overview.AutoSize = True
        Me.Lb_overview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_overview.Location = New System.Drawing.Point(10, 264)
        Me.Lb_overview.Name = "Lb_overview"
        Me.Lb_overview.Size = New System.Drawing.Size(59, 13)
        Me.Lb_overview.TabIndex = 10
        Me.Lb_overview.Text = "Aperçu  :"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(7, 283)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(427, 276)
        Me.WebBrowser1.TabIndex = 11
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 2000
        '
        'BtnOptions
        '
        Me.BtnOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOptions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnOptions.Image = CType(resources.GetObject("BtnOptions.Image"), System.Drawing.Image)
        Me.BtnOptions.Location = New System.Drawing.Point(475, 536)
        Me.BtnOptions.Name = "BtnOptions"
        Me.BtnOptions.Size = New System.Drawing.Size(78, 23)
        Me.BtnOptions.TabIndex = 86
        Me.BtnOptions.UseVisualStyleBackColor = True
        '
        'BtnTest
        '
        Me.BtnTest.Location = New System.Drawing.Point(290, 254)
        Me.BtnTest.Name = "BtnTest"
        Me.BtnTest.Size = New System.Drawing.Size(144, 23)
        Me.BtnTest.TabIndex = 87
        Me.BtnTest.Text = "Tester ce message"
        Me.BtnTest.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(562, 534)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(110, 25)
        Me.BtnClose.TabIndex = 88
        Me.BtnClose.Text = "Fermer cette fenetre"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'TextGroupe
        '
        Me.TextGroupe.Location = New System.Drawing.Point(690, 75)
        Me.TextGroupe.Name = "TextGroupe"
        Me.TextGroupe.Size = New System.Drawing.Size(114, 20)
        Me.TextGroupe.TabIndex = 90
        '
        'Lb_con_group
        '
        Me.Lb_con_group.Location = New System.Drawing.Point(460, 79)
        Me.Lb_con_group.Name = "Lb_con_group"
        Me.Lb_con_group.Size = New System.Drawing.Size(224, 13)
        Me.Lb_con_group.TabIndex = 89
        Me.Lb_con_group.Text = "qui sont sur le groupe  :"
        Me.Lb_con_group.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_objet
        '
        Me.Lb_objet.AutoSize = True
        Me.Lb_objet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_objet.Location = New System.Drawing.Point(144, 11)
        Me.Lb_objet.Name = "Lb_objet"
        Me.Lb_objet.Size = New System.Drawing.Size(49, 13)
        Me.Lb_objet.TabIndex = 91
        Me.Lb_objet.Text = "Objet  :"
        '
        'TextSubject
        '
        Me.TextSubject.Location = New System.Drawing.Point(198, 8)
        Me.TextSubject.Name = "TextSubject"
        Me.TextSubject.Size = New System.Drawing.Size(235, 20)
        Me.TextSubject.TabIndex = 92
        '
        'TimerLaunchMail
        '
        Me.TimerLaunchMail.Interval = 1500
        '
        'BtnEditionAvance
        '
        Me.BtnEditionAvance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEditionAvance.Location = New System.Drawing.Point(208, 545)
        Me.BtnEditionAvance.Name = "BtnEditionAvance"
        Me.BtnEditionAvance.Size = New System.Drawing.Size(157, 23)
        Me.BtnEditionAvance.TabIndex = 93
        Me.BtnEditionAvance.Text = "Edition avancé du message"
        Me.BtnEditionAvance.UseVisualStyleBackColor = True
        '
        'Lb_transact
        '
        Me.Lb_transact.Location = New System.Drawing.Point(459, 105)
        Me.Lb_transact.Name = "Lb_transact"
        Me.Lb_transact.Size = New System.Drawing.Size(225, 13)
        Me.Lb_transact.TabIndex = 94
        Me.Lb_transact.Text = "qui une somme de transactions supérieures à :"
        Me.Lb_transact.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextSumTransac
        '
        Me.TextSumTransac.Location = New System.Drawing.Point(690, 101)
        Me.TextSumTransac.Name = "TextSumTransac"
        Me.TextSumTransac.Size = New System.Drawing.Size(114, 20)
        Me.TextSumTransac.TabIndex = 95
        '
        'LabelMessOptions
        '
        Me.LabelMessOptions.BackColor = System.Drawing.Color.White
        Me.LabelMessOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMessOptions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelMessOptions.Location = New System.Drawing.Point(475, 509)
        Me.LabelMessOptions.Name = "LabelMessOptions"
        Me.LabelMessOptions.Size = New System.Drawing.Size(329, 24)
        Me.LabelMessOptions.TabIndex = 97
        Me.LabelMessOptions.Text = "Attention : Votre email est mal paramétré dans Options !"
        Me.LabelMessOptions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMessOptions.Visible = False
        '
        'CheckNoMail
        '
        Me.CheckNoMail.AutoSize = True
        Me.CheckNoMail.Location = New System.Drawing.Point(526, 152)
        Me.CheckNoMail.Name = "CheckNoMail"
        Me.CheckNoMail.Size = New System.Drawing.Size(278, 17)
        Me.CheckNoMail.TabIndex = 98
        Me.CheckNoMail.Text = "Uniquement aux personnes qui n'ont pas reçu de mail"
        Me.CheckNoMail.UseVisualStyleBackColor = True
        '
        'ReInit
        '
        Me.ReInit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReInit.Image = CType(resources.GetObject("ReInit.Image"), System.Drawing.Image)
        Me.ReInit.Location = New System.Drawing.Point(493, 153)
        Me.ReInit.Name = "ReInit"
        Me.ReInit.Size = New System.Drawing.Size(16, 16)
        Me.ReInit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ReInit.TabIndex = 99
        Me.ReInit.TabStop = False
        '
        'LabelNBMAIL
        '
        Me.LabelNBMAIL.BackColor = System.Drawing.Color.Lavender
        Me.LabelNBMAIL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelNBMAIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNBMAIL.Location = New System.Drawing.Point(694, 210)
        Me.LabelNBMAIL.Name = "LabelNBMAIL"
        Me.LabelNBMAIL.Size = New System.Drawing.Size(116, 16)
        Me.LabelNBMAIL.TabIndex = 100
        Me.LabelNBMAIL.Text = "0 mails"
        Me.LabelNBMAIL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EnvoyerNewsLetter
        '
        Me.EnvoyerNewsLetter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EnvoyerNewsLetter.Location = New System.Drawing.Point(5, 545)
        Me.EnvoyerNewsLetter.Name = "EnvoyerNewsLetter"
        Me.EnvoyerNewsLetter.Size = New System.Drawing.Size(197, 23)
        Me.EnvoyerNewsLetter.TabIndex = 101
        Me.EnvoyerNewsLetter.Text = "Editeur de newsletter graphique"
        Me.EnvoyerNewsLetter.UseVisualStyleBackColor = True
        '
        'BtnNewMessage
        '
        Me.BtnNewMessage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNewMessage.Image = CType(resources.GetObject("BtnNewMessage.Image"), System.Drawing.Image)
        Me.BtnNewMessage.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNewMessage.Location = New System.Drawing.Point(5, 3)
        Me.BtnNewMessage.Name = "BtnNewMessage"
        Me.BtnNewMessage.Size = New System.Drawing.Size(133, 28)
        Me.BtnNewMessage.TabIndex = 102
        Me.BtnNewMessage.Text = "Nouveau message"
        Me.BtnNewMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewMessage.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(590, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "ID > :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextIDlimit
        '
        Me.TextIDlimit.Location = New System.Drawing.Point(690, 127)
        Me.TextIDlimit.Name = "TextIDlimit"
        Me.TextIDlimit.Size = New System.Drawing.Size(114, 20)
        Me.TextIDlimit.TabIndex = 104
        '
        'BtnDefineList
        '
        Me.BtnDefineList.Location = New System.Drawing.Point(694, 175)
        Me.BtnDefineList.Name = "BtnDefineList"
        Me.BtnDefineList.Size = New System.Drawing.Size(116, 23)
        Me.BtnDefineList.TabIndex = 105
        Me.BtnDefineList.Text = "Définir liste"
        Me.BtnDefineList.UseVisualStyleBackColor = True
        '
        'BtnCopyMails
        '
        Me.BtnCopyMails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCopyMails.Location = New System.Drawing.Point(468, 193)
        Me.BtnCopyMails.Name = "BtnCopyMails"
        Me.BtnCopyMails.Size = New System.Drawing.Size(216, 23)
        Me.BtnCopyMails.TabIndex = 106
        Me.BtnCopyMails.Text = "Copier les emails pour envoi en CCI"
        Me.BtnCopyMails.UseVisualStyleBackColor = True
        '
        'SendMailForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(829, 571)
        Me.Controls.Add(Me.BtnCopyMails)
        Me.Controls.Add(Me.BtnDefineList)
        Me.Controls.Add(Me.TextIDlimit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnNewMessage)
        Me.Controls.Add(Me.EnvoyerNewsLetter)
        Me.Controls.Add(Me.LabelNBMAIL)
        Me.Controls.Add(Me.ReInit)
        Me.Controls.Add(Me.CheckNoMail)
        Me.Controls.Add(Me.LabelMessOptions)
        Me.Controls.Add(Me.TextSumTransac)
        Me.Controls.Add(Me.Lb_transact)
        Me.Controls.Add(Me.BtnEditionAvance)
        Me.Controls.Add(Me.TextSubject)
        Me.Controls.Add(Me.Lb_objet)
        Me.Controls.Add(Me.TextGroupe)
        Me.Controls.Add(Me.Lb_con_group)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnTest)
        Me.Controls.Add(Me.BtnOptions)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Lb_overview)
        Me.Controls.Add(Me.Lb_votremessage)
        Me.Controls.Add(Me.TextMail)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Lb_coordonnees)
        Me.Controls.Add(Me.TextTransaction)
        Me.Controls.Add(Me.Lb_transaction)
        Me.Controls.Add(Me.Lb_touslescontacts)
        Me.Controls.Add(Me.TextSearch)
        Me.Controls.Add(Me.PanelResult)
        Me.Controls.Add(Me.BtnLancer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SendMailForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Envoyer des emails"
        CType(Me.ReInit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnLancer As System.Windows.Forms.Button
    Friend WithEvents PanelResult As System.Windows.Forms.Panel
    Friend WithEvents TextSearch As System.Windows.Forms.TextBox
    Friend WithEvents Lb_touslescontacts As System.Windows.Forms.Label
    Friend WithEvents Lb_transaction As System.Windows.Forms.Label
    Friend WithEvents TextTransaction As System.Windows.Forms.TextBox
    Friend WithEvents Lb_coordonnees As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextMail As System.Windows.Forms.TextBox
    Friend WithEvents Lb_votremessage As System.Windows.Forms.Label
    Friend WithEvents Lb_overview As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BtnOptions As System.Windows.Forms.Button
    Friend WithEvents BtnTest As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents TextGroupe As System.Windows.Forms.TextBox
    Friend WithEvents Lb_con_group As System.Windows.Forms.Label
    Friend WithEvents Lb_objet As System.Windows.Forms.Label
    Friend WithEvents TextSubject As System.Windows.Forms.TextBox
    Friend WithEvents TimerLaunchMail As System.Windows.Forms.Timer
    Friend WithEvents BtnEditionAvance As System.Windows.Forms.Button
    Friend WithEvents Lb_transact As System.Windows.Forms.Label
    Friend WithEvents TextSumTransac As System.Windows.Forms.TextBox
    Friend WithEvents LabelMessOptions As System.Windows.Forms.Label
    Friend WithEvents CheckNoMail As System.Windows.Forms.CheckBox
    Friend WithEvents ReInit As System.Windows.Forms.PictureBox
    Friend WithEvents LabelNBMAIL As System.Windows.Forms.Label
    Friend WithEvents EnvoyerNewsLetter As System.Windows.Forms.Button
    Friend WithEvents BtnNewMessage As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextIDlimit As System.Windows.Forms.TextBox
    Friend WithEvents BtnDefineList As System.Windows.Forms.Button
    Friend WithEvents BtnCopyMails As System.Windows.Forms.Button
End Class
