<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lignerecent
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

    'Requise par le Concepteur Windows Forms
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Forms
    'Elle peut être modifiée à l'aide du Concepteur Windows Forms.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelNote = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LabelNote
        '
        Me.LabelNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNote.Location = New System.Drawing.Point(4, 4)
        Me.LabelNote.Name = "LabelNote"
        Me.LabelNote.Size = New System.Drawing.Size(216, 19)
        Me.LabelNote.TabIndex = 0
        Me.LabelNote.Text = "Label1"
        Me.LabelNote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lignerecent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.LabelNote)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Name = "lignerecent"
        Me.Size = New System.Drawing.Size(226, 28)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelNote As System.Windows.Forms.Label

End Class
