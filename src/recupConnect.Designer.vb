<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class recupConnect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(recupConnect))
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.PanelResult = New System.Windows.Forms.Panel()
        Me.Labelconn = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelSearch = New System.Windows.Forms.Label()
        Me.BtnRecup = New System.Windows.Forms.Button()
        Me.TextDomaine = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnFermer = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'BtnSearch
        '
        Me.BtnSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSearch.Location = New System.Drawing.Point(12, 7)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(70, 23)
        Me.BtnSearch.TabIndex = 1
        Me.BtnSearch.Text = "Start"
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'PanelResult
        '
        Me.PanelResult.AutoScroll = True
        Me.PanelResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelResult.Location = New System.Drawing.Point(12, 36)
        Me.PanelResult.Name = "PanelResult"
        Me.PanelResult.Size = New System.Drawing.Size(573, 128)
        Me.PanelResult.TabIndex = 2
        '
        'Labelconn
        '
        Me.Labelconn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Labelconn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelconn.Location = New System.Drawing.Point(540, -24)
        Me.Labelconn.Name = "Labelconn"
        Me.Labelconn.Size = New System.Drawing.Size(353, 59)
        Me.Labelconn.TabIndex = 0
        Me.Labelconn.Text = "Connexion en cours"
        Me.Labelconn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Labelconn.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'LabelSearch
        '
        Me.LabelSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelSearch.ForeColor = System.Drawing.Color.Purple
        Me.LabelSearch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelSearch.Location = New System.Drawing.Point(420, 7)
        Me.LabelSearch.Name = "LabelSearch"
        Me.LabelSearch.Size = New System.Drawing.Size(165, 23)
        Me.LabelSearch.TabIndex = 3
        Me.LabelSearch.Text = "-"
        Me.LabelSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnRecup
        '
        Me.BtnRecup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRecup.Enabled = False
        Me.BtnRecup.Location = New System.Drawing.Point(88, 7)
        Me.BtnRecup.Name = "BtnRecup"
        Me.BtnRecup.Size = New System.Drawing.Size(115, 23)
        Me.BtnRecup.TabIndex = 4
        Me.BtnRecup.Text = "Tout récupérer"
        Me.BtnRecup.UseVisualStyleBackColor = True
        '
        'TextDomaine
        '
        Me.TextDomaine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextDomaine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextDomaine.Location = New System.Drawing.Point(47, 169)
        Me.TextDomaine.Name = "TextDomaine"
        Me.TextDomaine.Size = New System.Drawing.Size(378, 20)
        Me.TextDomaine.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "URL"
        '
        'BtnFermer
        '
        Me.BtnFermer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFermer.Enabled = False
        Me.BtnFermer.Location = New System.Drawing.Point(209, 7)
        Me.BtnFermer.Name = "BtnFermer"
        Me.BtnFermer.Size = New System.Drawing.Size(107, 23)
        Me.BtnFermer.TabIndex = 7
        Me.BtnFermer.Text = "Fermer"
        Me.BtnFermer.UseVisualStyleBackColor = True
        Me.BtnFermer.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(431, 170)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(154, 19)
        Me.ProgressBar1.TabIndex = 0
        Me.ProgressBar1.Visible = False
        '
        'recupConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 191)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.BtnFermer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextDomaine)
        Me.Controls.Add(Me.BtnRecup)
        Me.Controls.Add(Me.LabelSearch)
        Me.Controls.Add(Me.Labelconn)
        Me.Controls.Add(Me.PanelResult)
        Me.Controls.Add(Me.BtnSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "recupConnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recupération des contacts inscrits sur mon site internet"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents PanelResult As System.Windows.Forms.Panel
    Friend WithEvents Labelconn As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelSearch As System.Windows.Forms.Label
    Friend WithEvents BtnRecup As System.Windows.Forms.Button
    Friend WithEvents TextDomaine As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnFermer As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
