<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class contact_alerte
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur de composants Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur de composants Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(contact_alerte))
        Me.LabelNOMPRENOM = New System.Windows.Forms.Label()
        Me.AlerteImage = New System.Windows.Forms.PictureBox()
        Me.LabelDateAlerte = New System.Windows.Forms.Label()
        CType(Me.AlerteImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelNOMPRENOM
        '
        Me.LabelNOMPRENOM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelNOMPRENOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNOMPRENOM.Location = New System.Drawing.Point(3, 3)
        Me.LabelNOMPRENOM.Name = "LabelNOMPRENOM"
        Me.LabelNOMPRENOM.Size = New System.Drawing.Size(254, 23)
        Me.LabelNOMPRENOM.TabIndex = 0
        Me.LabelNOMPRENOM.Text = "Label1"
        Me.LabelNOMPRENOM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AlerteImage
        '
        Me.AlerteImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AlerteImage.BackColor = System.Drawing.Color.White
        Me.AlerteImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlerteImage.Image = CType(resources.GetObject("AlerteImage.Image"), System.Drawing.Image)
        Me.AlerteImage.Location = New System.Drawing.Point(279, 8)
        Me.AlerteImage.Name = "AlerteImage"
        Me.AlerteImage.Size = New System.Drawing.Size(34, 31)
        Me.AlerteImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.AlerteImage.TabIndex = 1
        Me.AlerteImage.TabStop = False
        '
        'LabelDateAlerte
        '
        Me.LabelDateAlerte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDateAlerte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelDateAlerte.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateAlerte.Location = New System.Drawing.Point(47, 26)
        Me.LabelDateAlerte.Name = "LabelDateAlerte"
        Me.LabelDateAlerte.Size = New System.Drawing.Size(221, 19)
        Me.LabelDateAlerte.TabIndex = 2
        Me.LabelDateAlerte.Text = "date de l'alerte"
        Me.LabelDateAlerte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'contact_alerte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.LabelDateAlerte)
        Me.Controls.Add(Me.AlerteImage)
        Me.Controls.Add(Me.LabelNOMPRENOM)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Name = "contact_alerte"
        Me.Size = New System.Drawing.Size(320, 47)
        CType(Me.AlerteImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelNOMPRENOM As System.Windows.Forms.Label
    Friend WithEvents AlerteImage As System.Windows.Forms.PictureBox
    Friend WithEvents LabelDateAlerte As System.Windows.Forms.Label

End Class
