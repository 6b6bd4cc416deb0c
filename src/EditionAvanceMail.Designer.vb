<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditionAvanceMail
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextMessage = New System.Windows.Forms.TextBox()
        Me.BtnImage = New System.Windows.Forms.Button()
        Me.BtnLien = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.BtnValider = New System.Windows.Forms.Button()
        Me.BtnFermer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextMessage
        '
        Me.TextMessage.Location = New System.Drawing.Point(12, 12)
        Me.TextMessage.Name = "TextMessage"
        Me.TextMessage.Size = New System.Drawing.Size(560, 250)
        Me.TextMessage.TabIndex = 0
        Me.TextMessage.Multiline = True
        Me.TextMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextMessage.Font = New System.Drawing.Font("Courier New", 9.0!)
        '
        'BtnImage
        '
        Me.BtnImage.Location = New System.Drawing.Point(12, 268)
        Me.BtnImage.Name = "BtnImage"
        Me.BtnImage.Size = New System.Drawing.Size(90, 25)
        Me.BtnImage.TabIndex = 1
        Me.BtnImage.Text = "Image"
        '
        'BtnLien
        '
        Me.BtnLien.Location = New System.Drawing.Point(108, 268)
        Me.BtnLien.Name = "BtnLien"
        Me.BtnLien.Size = New System.Drawing.Size(90, 25)
        Me.BtnLien.TabIndex = 2
        Me.BtnLien.Text = "Lien"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 300)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(560, 220)
        Me.WebBrowser1.TabIndex = 3
        '
        'BtnValider
        '
        Me.BtnValider.Location = New System.Drawing.Point(416, 528)
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.Size = New System.Drawing.Size(75, 25)
        Me.BtnValider.TabIndex = 4
        Me.BtnValider.Text = "Valider"
        '
        'BtnFermer
        '
        Me.BtnFermer.Location = New System.Drawing.Point(497, 528)
        Me.BtnFermer.Name = "BtnFermer"
        Me.BtnFermer.Size = New System.Drawing.Size(75, 25)
        Me.BtnFermer.TabIndex = 5
        Me.BtnFermer.Text = "Fermer"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'EditionAvanceMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 565)
        Me.Controls.Add(Me.BtnFermer)
        Me.Controls.Add(Me.BtnValider)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.BtnLien)
        Me.Controls.Add(Me.BtnImage)
        Me.Controls.Add(Me.TextMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "EditionAvanceMail"
        Me.Text = "Edition avancée du message"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextMessage As System.Windows.Forms.TextBox
    Friend WithEvents BtnImage As System.Windows.Forms.Button
    Friend WithEvents BtnLien As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents BtnFermer As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
