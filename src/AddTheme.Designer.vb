<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addTheme
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(addTheme))
        Me.Lb_ChargerConfig = New System.Windows.Forms.Label()
        Me.Lb_LoadGraphics = New System.Windows.Forms.Label()
        Me.BtnChoisir1 = New System.Windows.Forms.Button()
        Me.path_1 = New System.Windows.Forms.Label()
        Me.path_2 = New System.Windows.Forms.Label()
        Me.BtnChoisir2 = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnValid = New System.Windows.Forms.Button()
        Me.LinkCommand = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Lb_ChargerConfig
        '
        Me.Lb_ChargerConfig.AutoSize = True
        Me.Lb_ChargerConfig.Location = New System.Drawing.Point(15, 12)
        Me.Lb_ChargerConfig.Name = "Lb_ChargerConfig"
        Me.Lb_ChargerConfig.Size = New System.Drawing.Size(139, 13)
        Me.Lb_ChargerConfig.TabIndex = 0
        Me.Lb_ChargerConfig.Text = "Charger le fichier de config :"
        '
        'Lb_LoadGraphics
        '
        Me.Lb_LoadGraphics.AutoSize = True
        Me.Lb_LoadGraphics.Location = New System.Drawing.Point(15, 66)
        Me.Lb_LoadGraphics.Name = "Lb_LoadGraphics"
        Me.Lb_LoadGraphics.Size = New System.Drawing.Size(142, 13)
        Me.Lb_LoadGraphics.TabIndex = 1
        Me.Lb_LoadGraphics.Text = "Charger le fichier graphique :"
        '
        'BtnChoisir1
        '
        Me.BtnChoisir1.Location = New System.Drawing.Point(283, 30)
        Me.BtnChoisir1.Name = "BtnChoisir1"
        Me.BtnChoisir1.Size = New System.Drawing.Size(75, 23)
        Me.BtnChoisir1.TabIndex = 2
        Me.BtnChoisir1.Text = "..."
        Me.BtnChoisir1.UseVisualStyleBackColor = True
        '
        'path_1
        '
        Me.path_1.BackColor = System.Drawing.Color.White
        Me.path_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.path_1.Location = New System.Drawing.Point(12, 30)
        Me.path_1.Name = "path_1"
        Me.path_1.Size = New System.Drawing.Size(265, 23)
        Me.path_1.TabIndex = 3
        Me.path_1.Text = "none"
        Me.path_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'path_2
        '
        Me.path_2.BackColor = System.Drawing.Color.White
        Me.path_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.path_2.Location = New System.Drawing.Point(12, 84)
        Me.path_2.Name = "path_2"
        Me.path_2.Size = New System.Drawing.Size(265, 23)
        Me.path_2.TabIndex = 5
        Me.path_2.Text = "none"
        Me.path_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnChoisir2
        '
        Me.BtnChoisir2.Location = New System.Drawing.Point(283, 84)
        Me.BtnChoisir2.Name = "BtnChoisir2"
        Me.BtnChoisir2.Size = New System.Drawing.Size(75, 23)
        Me.BtnChoisir2.TabIndex = 4
        Me.BtnChoisir2.Text = "..."
        Me.BtnChoisir2.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(156, 144)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(110, 25)
        Me.BtnClose.TabIndex = 91
        Me.BtnClose.Text = "Fermer cette fenetre"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnValid
        '
        Me.BtnValid.Location = New System.Drawing.Point(272, 144)
        Me.BtnValid.Name = "BtnValid"
        Me.BtnValid.Size = New System.Drawing.Size(86, 25)
        Me.BtnValid.TabIndex = 90
        Me.BtnValid.Text = "Valider"
        Me.BtnValid.UseVisualStyleBackColor = True
        '
        'LinkCommand
        '
        Me.LinkCommand.AutoSize = True
        Me.LinkCommand.Location = New System.Drawing.Point(48, 119)
        Me.LinkCommand.Name = "LinkCommand"
        Me.LinkCommand.Size = New System.Drawing.Size(279, 13)
        Me.LinkCommand.TabIndex = 92
        Me.LinkCommand.TabStop = True
        Me.LinkCommand.Text = "Commander un thème personalisé sur atelier lumineux"
        '
        'addTheme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(370, 171)
        Me.Controls.Add(Me.LinkCommand)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnValid)
        Me.Controls.Add(Me.path_2)
        Me.Controls.Add(Me.BtnChoisir2)
        Me.Controls.Add(Me.path_1)
        Me.Controls.Add(Me.BtnChoisir1)
        Me.Controls.Add(Me.Lb_LoadGraphics)
        Me.Controls.Add(Me.Lb_ChargerConfig)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "addTheme"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajouter un theme"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lb_ChargerConfig As System.Windows.Forms.Label
    Friend WithEvents Lb_LoadGraphics As System.Windows.Forms.Label
    Friend WithEvents BtnChoisir1 As System.Windows.Forms.Button
    Friend WithEvents path_1 As System.Windows.Forms.Label
    Friend WithEvents path_2 As System.Windows.Forms.Label
    Friend WithEvents BtnChoisir2 As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnValid As System.Windows.Forms.Button
    Friend WithEvents LinkCommand As System.Windows.Forms.LinkLabel
End Class
