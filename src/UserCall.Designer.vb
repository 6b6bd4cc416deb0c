<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserCall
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserCall))
        Me.RecentTouch = New System.Windows.Forms.PictureBox()
        Me.FondCall = New System.Windows.Forms.PictureBox()
        Me.tendance = New System.Windows.Forms.PictureBox()
        Me.NomPrenom = New System.Windows.Forms.Label()
        Me.Tel = New System.Windows.Forms.Label()
        Me.TextCommentaire = New System.Windows.Forms.TextBox()
        Me.TimerSelect = New System.Windows.Forms.Timer(Me.components)
        Me.ishere = New System.Windows.Forms.PictureBox()
        CType(Me.RecentTouch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FondCall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tendance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ishere, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RecentTouch
        '
        Me.RecentTouch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RecentTouch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RecentTouch.Image = CType(resources.GetObject("RecentTouch.Image"), System.Drawing.Image)
        Me.RecentTouch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RecentTouch.Location = New System.Drawing.Point(542, 16)
        Me.RecentTouch.Name = "RecentTouch"
        Me.RecentTouch.Size = New System.Drawing.Size(50, 50)
        Me.RecentTouch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.RecentTouch.TabIndex = 9
        Me.RecentTouch.TabStop = False
        '
        'FondCall
        '
        Me.FondCall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FondCall.Image = CType(resources.GetObject("FondCall.Image"), System.Drawing.Image)
        Me.FondCall.Location = New System.Drawing.Point(3, 3)
        Me.FondCall.Name = "FondCall"
        Me.FondCall.Size = New System.Drawing.Size(600, 78)
        Me.FondCall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FondCall.TabIndex = 10
        Me.FondCall.TabStop = False
        '
        'tendance
        '
        Me.tendance.BackColor = System.Drawing.Color.White
        Me.tendance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tendance.Image = CType(resources.GetObject("tendance.Image"), System.Drawing.Image)
        Me.tendance.Location = New System.Drawing.Point(505, 16)
        Me.tendance.Name = "tendance"
        Me.tendance.Size = New System.Drawing.Size(31, 31)
        Me.tendance.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.tendance.TabIndex = 11
        Me.tendance.TabStop = False
        '
        'NomPrenom
        '
        Me.NomPrenom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NomPrenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomPrenom.Location = New System.Drawing.Point(85, 18)
        Me.NomPrenom.Name = "NomPrenom"
        Me.NomPrenom.Size = New System.Drawing.Size(263, 23)
        Me.NomPrenom.TabIndex = 12
        Me.NomPrenom.Text = "TEST DUPONT"
        Me.NomPrenom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tel
        '
        Me.Tel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tel.ForeColor = System.Drawing.Color.Blue
        Me.Tel.Location = New System.Drawing.Point(84, 45)
        Me.Tel.Name = "Tel"
        Me.Tel.Size = New System.Drawing.Size(264, 23)
        Me.Tel.TabIndex = 13
        Me.Tel.Text = "01.23.45.67.89 - 01.23.45.67.89"
        Me.Tel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextCommentaire
        '
        Me.TextCommentaire.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextCommentaire.Location = New System.Drawing.Point(347, 14)
        Me.TextCommentaire.Multiline = True
        Me.TextCommentaire.Name = "TextCommentaire"
        Me.TextCommentaire.Size = New System.Drawing.Size(154, 56)
        Me.TextCommentaire.TabIndex = 14
        '
        'TimerSelect
        '
        Me.TimerSelect.Enabled = True
        Me.TimerSelect.Interval = 200
        '
        'ishere
        '
        Me.ishere.BackColor = System.Drawing.Color.White
        Me.ishere.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ishere.Image = CType(resources.GetObject("ishere.Image"), System.Drawing.Image)
        Me.ishere.Location = New System.Drawing.Point(15, 11)
        Me.ishere.Name = "ishere"
        Me.ishere.Size = New System.Drawing.Size(16, 16)
        Me.ishere.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ishere.TabIndex = 15
        Me.ishere.TabStop = False
        Me.ishere.Visible = False
        '
        'UserCall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ishere)
        Me.Controls.Add(Me.TextCommentaire)
        Me.Controls.Add(Me.Tel)
        Me.Controls.Add(Me.NomPrenom)
        Me.Controls.Add(Me.tendance)
        Me.Controls.Add(Me.RecentTouch)
        Me.Controls.Add(Me.FondCall)
        Me.Name = "UserCall"
        Me.Size = New System.Drawing.Size(606, 81)
        CType(Me.RecentTouch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FondCall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tendance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ishere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RecentTouch As System.Windows.Forms.PictureBox
    Friend WithEvents FondCall As System.Windows.Forms.PictureBox
    Friend WithEvents tendance As System.Windows.Forms.PictureBox
    Friend WithEvents NomPrenom As System.Windows.Forms.Label
    Friend WithEvents Tel As System.Windows.Forms.Label
    Friend WithEvents TextCommentaire As System.Windows.Forms.TextBox
    Friend WithEvents TimerSelect As System.Windows.Forms.Timer
    Friend WithEvents ishere As System.Windows.Forms.PictureBox

End Class
