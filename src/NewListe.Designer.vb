<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewListe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewListe))
        Me.TextName = New System.Windows.Forms.TextBox()
        Me.Lb_nouvelle_liste = New System.Windows.Forms.Label()
        Me.GroupSelection = New System.Windows.Forms.GroupBox()
        Me.ListBoxGroupes = New System.Windows.Forms.ListBox()
        Me.RadioChoice2 = New System.Windows.Forms.RadioButton()
        Me.RadioChoice1 = New System.Windows.Forms.RadioButton()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnFermer = New System.Windows.Forms.Button()
        Me.GroupSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextName
        '
        Me.TextName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextName.Location = New System.Drawing.Point(210, 12)
        Me.TextName.Name = "TextName"
        Me.TextName.Size = New System.Drawing.Size(248, 26)
        Me.TextName.TabIndex = 0
        Me.TextName.Text = "Phoning"
        '
        'Lb_nouvelle_liste
        '
        Me.Lb_nouvelle_liste.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lb_nouvelle_liste.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lb_nouvelle_liste.Location = New System.Drawing.Point(12, 17)
        Me.Lb_nouvelle_liste.Name = "Lb_nouvelle_liste"
        Me.Lb_nouvelle_liste.Size = New System.Drawing.Size(192, 16)
        Me.Lb_nouvelle_liste.TabIndex = 9
        Me.Lb_nouvelle_liste.Text = "Name of phoning :"
        Me.Lb_nouvelle_liste.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupSelection
        '
        Me.GroupSelection.Controls.Add(Me.ListBoxGroupes)
        Me.GroupSelection.Controls.Add(Me.RadioChoice2)
        Me.GroupSelection.Controls.Add(Me.RadioChoice1)
        Me.GroupSelection.Location = New System.Drawing.Point(12, 56)
        Me.GroupSelection.Name = "GroupSelection"
        Me.GroupSelection.Size = New System.Drawing.Size(446, 106)
        Me.GroupSelection.TabIndex = 10
        Me.GroupSelection.TabStop = False
        Me.GroupSelection.Text = "Selection"
        '
        'ListBoxGroupes
        '
        Me.ListBoxGroupes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ListBoxGroupes.FormattingEnabled = True
        Me.ListBoxGroupes.ItemHeight = 15
        Me.ListBoxGroupes.Location = New System.Drawing.Point(234, 29)
        Me.ListBoxGroupes.Name = "ListBoxGroupes"
        Me.ListBoxGroupes.Size = New System.Drawing.Size(194, 64)
        Me.ListBoxGroupes.TabIndex = 2
        '
        'RadioChoice2
        '
        Me.RadioChoice2.AutoSize = True
        Me.RadioChoice2.Location = New System.Drawing.Point(153, 29)
        Me.RadioChoice2.Name = "RadioChoice2"
        Me.RadioChoice2.Size = New System.Drawing.Size(75, 17)
        Me.RadioChoice2.TabIndex = 1
        Me.RadioChoice2.TabStop = True
        Me.RadioChoice2.Text = "For groups"
        Me.RadioChoice2.UseVisualStyleBackColor = True
        '
        'RadioChoice1
        '
        Me.RadioChoice1.AutoSize = True
        Me.RadioChoice1.Checked = True
        Me.RadioChoice1.Location = New System.Drawing.Point(28, 29)
        Me.RadioChoice1.Name = "RadioChoice1"
        Me.RadioChoice1.Size = New System.Drawing.Size(75, 17)
        Me.RadioChoice1.TabIndex = 0
        Me.RadioChoice1.TabStop = True
        Me.RadioChoice1.Text = "All contact"
        Me.RadioChoice1.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(383, 168)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnOK.TabIndex = 11
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnFermer
        '
        Me.BtnFermer.Location = New System.Drawing.Point(284, 168)
        Me.BtnFermer.Name = "BtnFermer"
        Me.BtnFermer.Size = New System.Drawing.Size(93, 23)
        Me.BtnFermer.TabIndex = 12
        Me.BtnFermer.Text = "Fermer"
        Me.BtnFermer.UseVisualStyleBackColor = True
        '
        'NewListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 197)
        Me.Controls.Add(Me.BtnFermer)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupSelection)
        Me.Controls.Add(Me.Lb_nouvelle_liste)
        Me.Controls.Add(Me.TextName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewListe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Nouvelle liste d'appel"
        Me.TopMost = True
        Me.GroupSelection.ResumeLayout(False)
        Me.GroupSelection.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextName As System.Windows.Forms.TextBox
    Friend WithEvents Lb_nouvelle_liste As System.Windows.Forms.Label
    Friend WithEvents GroupSelection As System.Windows.Forms.GroupBox
    Friend WithEvents RadioChoice2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioChoice1 As System.Windows.Forms.RadioButton
    Friend WithEvents ListBoxGroupes As System.Windows.Forms.ListBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnFermer As System.Windows.Forms.Button
End Class
