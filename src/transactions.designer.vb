<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class transactions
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
        Me.TransacCombo = New System.Windows.Forms.ComboBox()
        Me.transacvalue = New System.Windows.Forms.TextBox()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.LbTransaction = New System.Windows.Forms.Label()
        Me.PanelAllnotes = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'TransacCombo
        '
        Me.TransacCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TransacCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TransacCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransacCombo.FormattingEnabled = True
        Me.TransacCombo.Location = New System.Drawing.Point(5, 20)
        Me.TransacCombo.Margin = New System.Windows.Forms.Padding(5)
        Me.TransacCombo.Name = "TransacCombo"
        Me.TransacCombo.Size = New System.Drawing.Size(150, 24)
        Me.TransacCombo.Sorted = True
        Me.TransacCombo.TabIndex = 0
        '
        'transacvalue
        '
        Me.transacvalue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.transacvalue.Location = New System.Drawing.Point(164, 21)
        Me.transacvalue.Margin = New System.Windows.Forms.Padding(5)
        Me.transacvalue.Name = "transacvalue"
        Me.transacvalue.Size = New System.Drawing.Size(101, 22)
        Me.transacvalue.TabIndex = 1
        '
        'BtnAdd
        '
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(276, 20)
        Me.BtnAdd.Margin = New System.Windows.Forms.Padding(5)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(67, 24)
        Me.BtnAdd.TabIndex = 2
        Me.BtnAdd.Text = "Ajouter"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'LbTransaction
        '
        Me.LbTransaction.AutoSize = True
        Me.LbTransaction.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbTransaction.Location = New System.Drawing.Point(3, 0)
        Me.LbTransaction.Name = "LbTransaction"
        Me.LbTransaction.Size = New System.Drawing.Size(102, 18)
        Me.LbTransaction.TabIndex = 3
        Me.LbTransaction.Text = "Transactions :"
        '
        'PanelAllnotes
        '
        Me.PanelAllnotes.AutoScroll = True
        Me.PanelAllnotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelAllnotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelAllnotes.Location = New System.Drawing.Point(5, 51)
        Me.PanelAllnotes.Name = "PanelAllnotes"
        Me.PanelAllnotes.Size = New System.Drawing.Size(349, 107)
        Me.PanelAllnotes.TabIndex = 4
        '
        'transactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PanelAllnotes)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.transacvalue)
        Me.Controls.Add(Me.TransacCombo)
        Me.Controls.Add(Me.LbTransaction)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "transactions"
        Me.Size = New System.Drawing.Size(357, 163)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TransacCombo As System.Windows.Forms.ComboBox
    Friend WithEvents transacvalue As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents LbTransaction As System.Windows.Forms.Label
    Friend WithEvents PanelAllnotes As System.Windows.Forms.Panel

End Class
