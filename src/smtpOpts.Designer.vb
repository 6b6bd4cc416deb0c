<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smtpOpts
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode dispose pour nettoyer la liste des composants.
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
    'Peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(smtpOpts))
        Me.t_smtpUrl = New System.Windows.Forms.ComboBox()
        Me.LabelPort = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t_smtpPort = New System.Windows.Forms.TextBox()
        Me.isSsl = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        't_smtpUrl
        '
        Me.t_smtpUrl.FormattingEnabled = True
        Me.t_smtpUrl.Items.AddRange(New Object() {"smtp.neuf.fr", "smtp.9online.fr", "smtp.alice.fr", "smtp.aliceadsl.fr", "smtp.bbox.fr", "smtp.bouygtel.fr", "smtp.lycos.co.uk", "smtp.cegetel.net", "mail.club-internet.fr", "smtpauth.dbmail.com", "smtp.evhr.net", "smtp.freesurf.fr", "smtp.gawab.com", "smtp.gmail.com", "smtp.planet-work.com", "smtp.live.com", "smtp.ifrance.com", "smtp.laposte.net", "smtp.magic.fr", "smtp.nerim.net", "mail.noos.fr", "smtp.numericable.fr", "smtp.orange.fr", "smtp-msa.orange.fr", "smtp1.sympatico.ca", "smtp.sfr.fr", "smtp.tiscali.fr", "smtp.freesbee.fr", "smtp.wanadoo.fr", "smtp.mail.yahoo.fr", "smtp.laposte.net"})
        Me.t_smtpUrl.Location = New System.Drawing.Point(105, 12)
        Me.t_smtpUrl.Name = "t_smtpUrl"
        Me.t_smtpUrl.Size = New System.Drawing.Size(173, 21)
        Me.t_smtpUrl.TabIndex = 20
        '
        'LabelPort
        '
        Me.LabelPort.AutoSize = True
        Me.LabelPort.Location = New System.Drawing.Point(173, 42)
        Me.LabelPort.Name = "LabelPort"
        Me.LabelPort.Size = New System.Drawing.Size(10, 13)
        Me.LabelPort.TabIndex = 24
        Me.LabelPort.Text = "-"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Smtp port :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_smtpPort
        '
        Me.t_smtpPort.Location = New System.Drawing.Point(105, 39)
        Me.t_smtpPort.Name = "t_smtpPort"
        Me.t_smtpPort.Size = New System.Drawing.Size(62, 20)
        Me.t_smtpPort.TabIndex = 21
        '
        'isSsl
        '
        Me.isSsl.AutoSize = True
        Me.isSsl.Location = New System.Drawing.Point(104, 69)
        Me.isSsl.Name = "isSsl"
        Me.isSsl.Size = New System.Drawing.Size(73, 17)
        Me.isSsl.TabIndex = 23
        Me.isSsl.Text = "EnableSsl"
        Me.isSsl.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(22, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Smtp url :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Location = New System.Drawing.Point(193, 88)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(85, 23)
        Me.BtnSave.TabIndex = 25
        Me.BtnSave.Text = "Enregistrer"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'smtpOpts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 123)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.t_smtpUrl)
        Me.Controls.Add(Me.LabelPort)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.t_smtpPort)
        Me.Controls.Add(Me.isSsl)
        Me.Controls.Add(Me.Label7)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "smtpOpts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "smtp"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_smtpUrl As System.Windows.Forms.ComboBox
    Friend WithEvents LabelPort As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_smtpPort As System.Windows.Forms.TextBox
    Friend WithEvents isSsl As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
End Class
