<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class splashScreen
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
        Me.PanelBest = New System.Windows.Forms.Panel()
        Me.MarketTitle = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TimerLaunch = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMessage = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelBest.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBest
        '
        Me.PanelBest.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PanelBest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBest.Controls.Add(Me.MarketTitle)
        Me.PanelBest.Controls.Add(Me.Label1)
        Me.PanelBest.Location = New System.Drawing.Point(12, 53)
        Me.PanelBest.Name = "PanelBest"
        Me.PanelBest.Size = New System.Drawing.Size(376, 252)
        Me.PanelBest.TabIndex = 22
        '
        'MarketTitle
        '
        Me.MarketTitle.BackColor = System.Drawing.Color.Transparent
        Me.MarketTitle.Font = New System.Drawing.Font("Palatino Linotype", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarketTitle.ForeColor = System.Drawing.Color.White
        Me.MarketTitle.Location = New System.Drawing.Point(93, -1)
        Me.MarketTitle.Name = "MarketTitle"
        Me.MarketTitle.Size = New System.Drawing.Size(183, 40)
        Me.MarketTitle.TabIndex = 18
        Me.MarketTitle.Text = "...."
        Me.MarketTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(350, 195)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Installation en local ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Faire régulierement des sauvegardes vers" & _
    " un disque externe." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Menu >> Options >> Sauvegardes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'TimerLaunch
        '
        Me.TimerLaunch.Enabled = True
        Me.TimerLaunch.Interval = 1000
        '
        'TimerMessage
        '
        Me.TimerMessage.Interval = 5000
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(72, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(246, 33)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "WELREVEL"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'splashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 326)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PanelBest)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "splashScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Welrevel 2015"
        Me.TopMost = True
        Me.PanelBest.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBest As System.Windows.Forms.Panel
    Friend WithEvents MarketTitle As System.Windows.Forms.Label
    Friend WithEvents TimerLaunch As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TimerMessage As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
