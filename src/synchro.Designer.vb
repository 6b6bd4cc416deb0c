<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synchro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Synchro))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextLog = New System.Windows.Forms.TextBox()
        Me.TimerExecute = New System.Windows.Forms.Timer(Me.components)
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.TimerClose = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Synchronisation en cours"
        '
        'TextLog
        '
        Me.TextLog.Location = New System.Drawing.Point(12, 36)
        Me.TextLog.Multiline = True
        Me.TextLog.Name = "TextLog"
        Me.TextLog.Size = New System.Drawing.Size(285, 256)
        Me.TextLog.TabIndex = 1
        '
        'TimerExecute
        '
        Me.TimerExecute.Enabled = True
        Me.TimerExecute.Interval = 1000
        '
        'BtnCancel
        '
        Me.BtnCancel.Enabled = False
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.ForeColor = System.Drawing.Color.Gray
        Me.BtnCancel.Location = New System.Drawing.Point(206, 7)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(91, 23)
        Me.BtnCancel.TabIndex = 2
        Me.BtnCancel.Text = "Annuler tout"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'TimerClose
        '
        Me.TimerClose.Interval = 1000
        '
        'synchro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(309, 330)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.TextLog)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Synchro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "synchro"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextLog As System.Windows.Forms.TextBox
    Friend WithEvents TimerExecute As System.Windows.Forms.Timer
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents TimerClose As System.Windows.Forms.Timer
End Class
