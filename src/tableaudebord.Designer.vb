<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tableaudebord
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

    'Requise par le Concepteur de composants
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur de composants
    'Elle peut être modifiée à l'aide du Concepteur de composants.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBoxL = New System.Windows.Forms.GroupBox()
        Me.T_Mes_Notes = New System.Windows.Forms.TextBox()
        Me.GroupBoxL.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxL
        '
        Me.GroupBoxL.Controls.Add(Me.T_Mes_Notes)
        Me.GroupBoxL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxL.Location = New System.Drawing.Point(8, 7)
        Me.GroupBoxL.Name = "GroupBoxL"
        Me.GroupBoxL.Size = New System.Drawing.Size(301, 271)
        Me.GroupBoxL.TabIndex = 1
        Me.GroupBoxL.TabStop = False
        Me.GroupBoxL.Text = "Mes notes personnelles"
        '
        'T_Mes_Notes
        '
        Me.T_Mes_Notes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_Mes_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_Mes_Notes.Location = New System.Drawing.Point(16, 25)
        Me.T_Mes_Notes.Multiline = True
        Me.T_Mes_Notes.Name = "T_Mes_Notes"
        Me.T_Mes_Notes.Size = New System.Drawing.Size(271, 233)
        Me.T_Mes_Notes.TabIndex = 5
        '
        'tableaudebord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxL)
        Me.Name = "tableaudebord"
        Me.Size = New System.Drawing.Size(400, 435)
        Me.GroupBoxL.ResumeLayout(False)
        Me.GroupBoxL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxL As System.Windows.Forms.GroupBox
    Friend WithEvents T_Mes_Notes As System.Windows.Forms.TextBox

End Class
