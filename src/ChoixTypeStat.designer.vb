<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChoixTypeStat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChoixTypeStat))
        Me.BtnProduits = New System.Windows.Forms.Button()
        Me.BtnClients = New System.Windows.Forms.Button()
        Me.BtnFirstTouch = New System.Windows.Forms.Button()
        Me.BtnTrancheAges = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtnProduits
        '
        Me.BtnProduits.BackColor = System.Drawing.Color.White
        Me.BtnProduits.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnProduits.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnProduits.Image = CType(resources.GetObject("BtnProduits.Image"), System.Drawing.Image)
        Me.BtnProduits.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnProduits.Location = New System.Drawing.Point(12, 12)
        Me.BtnProduits.Name = "BtnProduits"
        Me.BtnProduits.Size = New System.Drawing.Size(259, 33)
        Me.BtnProduits.TabIndex = 0
        Me.BtnProduits.Text = "Produits et Meilleurs Clients"
        Me.BtnProduits.UseVisualStyleBackColor = False
        '
        'BtnClients
        '
        Me.BtnClients.BackColor = System.Drawing.Color.White
        Me.BtnClients.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClients.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClients.Image = CType(resources.GetObject("BtnClients.Image"), System.Drawing.Image)
        Me.BtnClients.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClients.Location = New System.Drawing.Point(12, 51)
        Me.BtnClients.Name = "BtnClients"
        Me.BtnClients.Size = New System.Drawing.Size(259, 33)
        Me.BtnClients.TabIndex = 1
        Me.BtnClients.Text = "Liste des Clients et leurs commentaires"
        Me.BtnClients.UseVisualStyleBackColor = False
        '
        'BtnFirstTouch
        '
        Me.BtnFirstTouch.BackColor = System.Drawing.Color.White
        Me.BtnFirstTouch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFirstTouch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnFirstTouch.Image = CType(resources.GetObject("BtnFirstTouch.Image"), System.Drawing.Image)
        Me.BtnFirstTouch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFirstTouch.Location = New System.Drawing.Point(12, 90)
        Me.BtnFirstTouch.Name = "BtnFirstTouch"
        Me.BtnFirstTouch.Size = New System.Drawing.Size(259, 33)
        Me.BtnFirstTouch.TabIndex = 2
        Me.BtnFirstTouch.Text = "Date premier contact"
        Me.BtnFirstTouch.UseVisualStyleBackColor = False
        '
        'BtnTrancheAges
        '
        Me.BtnTrancheAges.BackColor = System.Drawing.Color.White
        Me.BtnTrancheAges.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnTrancheAges.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnTrancheAges.Image = CType(resources.GetObject("BtnTrancheAges.Image"), System.Drawing.Image)
        Me.BtnTrancheAges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTrancheAges.Location = New System.Drawing.Point(12, 129)
        Me.BtnTrancheAges.Name = "BtnTrancheAges"
        Me.BtnTrancheAges.Size = New System.Drawing.Size(259, 33)
        Me.BtnTrancheAges.TabIndex = 3
        Me.BtnTrancheAges.Text = "Répartition par tranches d'âge"
        Me.BtnTrancheAges.UseVisualStyleBackColor = False
        '
        'ChoixTypeStat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(292, 171)
        Me.Controls.Add(Me.BtnTrancheAges)
        Me.Controls.Add(Me.BtnFirstTouch)
        Me.Controls.Add(Me.BtnClients)
        Me.Controls.Add(Me.BtnProduits)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChoixTypeStat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Type de sortie"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnProduits As System.Windows.Forms.Button
    Friend WithEvents BtnClients As System.Windows.Forms.Button
    Friend WithEvents BtnFirstTouch As System.Windows.Forms.Button
    Friend WithEvents BtnTrancheAges As System.Windows.Forms.Button
End Class
