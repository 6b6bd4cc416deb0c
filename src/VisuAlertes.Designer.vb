<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VisuAlertes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VisuAlertes))
        Me.LabelPersonnes = New System.Windows.Forms.Label()
        Me.PanelListe = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'LabelPersonnes
        '
        Me.LabelPersonnes.BackColor = System.Drawing.Color.White
        Me.LabelPersonnes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPersonnes.ForeColor = System.Drawing.Color.Red
        Me.LabelPersonnes.Location = New System.Drawing.Point(12, 9)
        Me.LabelPersonnes.Name = "LabelPersonnes"
        Me.LabelPersonnes.Size = New System.Drawing.Size(384, 46)
        Me.LabelPersonnes.TabIndex = 0
        Me.LabelPersonnes.Text = "personnes à rappeler !"
        Me.LabelPersonnes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelListe
        '
        Me.PanelListe.AutoScroll = True
        Me.PanelListe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelListe.Location = New System.Drawing.Point(12, 68)
        Me.PanelListe.Name = "PanelListe"
        Me.PanelListe.Size = New System.Drawing.Size(384, 385)
        Me.PanelListe.TabIndex = 1
        '
        'VisuAlertes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(408, 465)
        Me.Controls.Add(Me.PanelListe)
        Me.Controls.Add(Me.LabelPersonnes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VisuAlertes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Liste des alertes"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelPersonnes As System.Windows.Forms.Label
    Friend WithEvents PanelListe As System.Windows.Forms.Panel
End Class
