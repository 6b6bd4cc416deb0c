<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class H_link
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(H_link))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextUrl = New System.Windows.Forms.TextBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnValidMessage = New System.Windows.Forms.Button()
        Me.TextLien = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "URL du lien :"
        '
        'TextUrl
        '
        Me.TextUrl.Location = New System.Drawing.Point(103, 6)
        Me.TextUrl.Name = "TextUrl"
        Me.TextUrl.Size = New System.Drawing.Size(317, 20)
        Me.TextUrl.TabIndex = 1
        Me.TextUrl.Text = "http://"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(210, 58)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(66, 23)
        Me.BtnClose.TabIndex = 9
        Me.BtnClose.Text = "Annuler"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnValidMessage
        '
        Me.BtnValidMessage.Location = New System.Drawing.Point(282, 58)
        Me.BtnValidMessage.Name = "BtnValidMessage"
        Me.BtnValidMessage.Size = New System.Drawing.Size(138, 23)
        Me.BtnValidMessage.TabIndex = 8
        Me.BtnValidMessage.Text = "Insérer ce lien"
        Me.BtnValidMessage.UseVisualStyleBackColor = True
        '
        'TextLien
        '
        Me.TextLien.Location = New System.Drawing.Point(103, 32)
        Me.TextLien.Name = "TextLien"
        Me.TextLien.Size = New System.Drawing.Size(317, 20)
        Me.TextLien.TabIndex = 10
        Me.TextLien.Text = "Cliquer ici"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Texte du lien :"
        '
        'H_link
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 89)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextLien)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnValidMessage)
        Me.Controls.Add(Me.TextUrl)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "H_link"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "H_lien"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextUrl As System.Windows.Forms.TextBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnValidMessage As System.Windows.Forms.Button
    Friend WithEvents TextLien As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
