<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PhoningList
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
    'Elle peut être modifiée en utilisant le Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PhoningList))
        Me.PanelListe = New System.Windows.Forms.Panel()
        Me.ComboPhoning = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Lb_nouvelle_liste = New System.Windows.Forms.Label()
        Me.PaddNC = New System.Windows.Forms.PictureBox()
        Me.Lb_rechercher = New System.Windows.Forms.Label()
        Me.DeleteList = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        CType(Me.PaddNC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeleteList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelListe
        '
        Me.PanelListe.AutoScroll = True
        Me.PanelListe.Location = New System.Drawing.Point(11, 66)
        Me.PanelListe.Name = "PanelListe"
        Me.PanelListe.Size = New System.Drawing.Size(624, 604)
        Me.PanelListe.TabIndex = 13
        '
        'ComboPhoning
        '
        Me.ComboPhoning.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPhoning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPhoning.FormattingEnabled = True
        Me.ComboPhoning.Location = New System.Drawing.Point(81, 12)
        Me.ComboPhoning.Name = "ComboPhoning"
        Me.ComboPhoning.Size = New System.Drawing.Size(247, 24)
        Me.ComboPhoning.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Thistle
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DeleteList)
        Me.Panel2.Controls.Add(Me.ComboPhoning)
        Me.Panel2.Controls.Add(Me.Lb_nouvelle_liste)
        Me.Panel2.Controls.Add(Me.PaddNC)
        Me.Panel2.Controls.Add(Me.Lb_rechercher)
        Me.Panel2.Location = New System.Drawing.Point(11, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(624, 48)
        Me.Panel2.TabIndex = 14
        '
        'Lb_nouvelle_liste
        '
        Me.Lb_nouvelle_liste.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lb_nouvelle_liste.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lb_nouvelle_liste.Location = New System.Drawing.Point(373, 14)
        Me.Lb_nouvelle_liste.Name = "Lb_nouvelle_liste"
        Me.Lb_nouvelle_liste.Size = New System.Drawing.Size(196, 16)
        Me.Lb_nouvelle_liste.TabIndex = 8
        Me.Lb_nouvelle_liste.Text = "Créer une liste d'appel :"
        Me.Lb_nouvelle_liste.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaddNC
        '
        Me.PaddNC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PaddNC.Image = CType(resources.GetObject("PaddNC.Image"), System.Drawing.Image)
        Me.PaddNC.Location = New System.Drawing.Point(575, 6)
        Me.PaddNC.Name = "PaddNC"
        Me.PaddNC.Size = New System.Drawing.Size(32, 31)
        Me.PaddNC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PaddNC.TabIndex = 7
        Me.PaddNC.TabStop = False
        '
        'Lb_rechercher
        '
        Me.Lb_rechercher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lb_rechercher.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lb_rechercher.Location = New System.Drawing.Point(3, 16)
        Me.Lb_rechercher.Name = "Lb_rechercher"
        Me.Lb_rechercher.Size = New System.Drawing.Size(72, 16)
        Me.Lb_rechercher.TabIndex = 6
        Me.Lb_rechercher.Text = "Liste :"
        Me.Lb_rechercher.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DeleteList
        '
        Me.DeleteList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteList.Image = CType(resources.GetObject("DeleteList.Image"), System.Drawing.Image)
        Me.DeleteList.Location = New System.Drawing.Point(334, 16)
        Me.DeleteList.Name = "DeleteList"
        Me.DeleteList.Size = New System.Drawing.Size(16, 16)
        Me.DeleteList.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.DeleteList.TabIndex = 9
        Me.DeleteList.TabStop = False
        '
        'PhoningList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(648, 675)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanelListe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PhoningList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Phoning List"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PaddNC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeleteList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelListe As System.Windows.Forms.Panel
    Friend WithEvents ComboPhoning As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Lb_nouvelle_liste As System.Windows.Forms.Label
    Friend WithEvents PaddNC As System.Windows.Forms.PictureBox
    Friend WithEvents Lb_rechercher As System.Windows.Forms.Label
    Friend WithEvents DeleteList As System.Windows.Forms.PictureBox
End Class
