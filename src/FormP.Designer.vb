Partial Class FormP
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormP))
        Me.GroupBoxL = New System.Windows.Forms.GroupBox()
        Me.Lb_DateNaissance = New System.Windows.Forms.CheckBox()
        Me.T_DateNaissance = New System.Windows.Forms.DateTimePicker()
        Me.T_Reference = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboDossier = New System.Windows.Forms.ComboBox()
        Me.Lb_suivi_par = New System.Windows.Forms.Label()
        Me.FicheClient = New System.Windows.Forms.PictureBox()
        Me.LinkLabelSuppClient = New System.Windows.Forms.LinkLabel()
        Me.Fidelite = New System.Windows.Forms.PictureBox()
        Me.Lb_portable = New System.Windows.Forms.Label()
        Me.SendMailPerso = New System.Windows.Forms.PictureBox()
        Me.T_port = New System.Windows.Forms.TextBox()
        Me.Lb_batiment = New System.Windows.Forms.Label()
        Me.T_Bat = New System.Windows.Forms.TextBox()
        Me.T_Ville = New System.Windows.Forms.TextBox()
        Me.Lb_ville = New System.Windows.Forms.Label()
        Me.T_Adresse = New System.Windows.Forms.TextBox()
        Me.Lb_adresse = New System.Windows.Forms.Label()
        Me.Lb_phone = New System.Windows.Forms.Label()
        Me.T_Tel = New System.Windows.Forms.TextBox()
        Me.T_Code_Postal = New System.Windows.Forms.TextBox()
        Me.Lb_postalcode = New System.Windows.Forms.Label()
        Me.T_Mail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.T_Prenom = New System.Windows.Forms.TextBox()
        Me.T_Nom = New System.Windows.Forms.TextBox()
        Me.Lb_prenom = New System.Windows.Forms.Label()
        Me.Lb_Nom = New System.Windows.Forms.Label()
        Me.BtnAddValid = New System.Windows.Forms.Button()
        Me.LabelSearchMin = New System.Windows.Forms.Label()
        Me.LabelSearch = New System.Windows.Forms.Label()
        Me.GroupInfos = New System.Windows.Forms.GroupBox()
        Me.P_edit_transactions = New System.Windows.Forms.PictureBox()
        Me.A2 = New System.Windows.Forms.PictureBox()
        Me.A1 = New System.Windows.Forms.PictureBox()
        Me.AlerteImage = New System.Windows.Forms.PictureBox()
        Me.Panel_Fidelite = New System.Windows.Forms.Panel()
        Me.GestFidelite = New System.Windows.Forms.PictureBox()
        Me.LabelPoints = New System.Windows.Forms.Label()
        Me.Lb_Points = New System.Windows.Forms.Label()
        Me.ImgPoints = New System.Windows.Forms.PictureBox()
        Me.PanelGroupes = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboGroupes = New System.Windows.Forms.ComboBox()
        Me.GroupAdd = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListBoxGroupes = New System.Windows.Forms.ListBox()
        Me.Groupes = New System.Windows.Forms.Label()
        Me.LabelG = New System.Windows.Forms.Label()
        Me.LabelCR = New System.Windows.Forms.Label()
        Me.RB = New System.Windows.Forms.PictureBox()
        Me.RA = New System.Windows.Forms.PictureBox()
        Me.RecentTouch = New System.Windows.Forms.PictureBox()
        Me.PanelTendance = New System.Windows.Forms.Panel()
        Me.T_F = New System.Windows.Forms.PictureBox()
        Me.T_E = New System.Windows.Forms.PictureBox()
        Me.T_D = New System.Windows.Forms.PictureBox()
        Me.T_C = New System.Windows.Forms.PictureBox()
        Me.T_B = New System.Windows.Forms.PictureBox()
        Me.T_A = New System.Windows.Forms.PictureBox()
        Me.tendance = New System.Windows.Forms.PictureBox()
        Me.Labelcommentaire = New System.Windows.Forms.Label()
        Me.TextCommentaire = New System.Windows.Forms.TextBox()
        Me.TextRecherche = New System.Windows.Forms.TextBox()
        Me.Lb_rechercher = New System.Windows.Forms.Label()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.navigueData = New System.Windows.Forms.Panel()
        Me.LabelData = New System.Windows.Forms.Label()
        Me.RightNavigue = New System.Windows.Forms.PictureBox()
        Me.LeftNavigue = New System.Windows.Forms.PictureBox()
        Me.Lb_nouveauClient = New System.Windows.Forms.Label()
        Me.PaddNC = New System.Windows.Forms.PictureBox()
        Me.PanelFooter = New System.Windows.Forms.Panel()
        Me.errorpanel = New System.Windows.Forms.PictureBox()
        Me.Badge = New System.Windows.Forms.Panel()
        Me.LabelBonus = New System.Windows.Forms.Label()
        Me.barrePurple = New System.Windows.Forms.PictureBox()
        Me.barreGray = New System.Windows.Forms.PictureBox()
        Me.P_start = New System.Windows.Forms.PictureBox()
        Me.Phonning = New System.Windows.Forms.PictureBox()
        Me.P_stat = New System.Windows.Forms.PictureBox()
        Me.LstContactNonRecent = New System.Windows.Forms.PictureBox()
        Me.P_Menu = New System.Windows.Forms.PictureBox()
        Me.PanelResult = New System.Windows.Forms.Panel()
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuA = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImportExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecupererLesUtilisateursWeb = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporterUnCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoirLesSauvegardeDeBaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvoyerDesEmails = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechercheAvance = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebloquerMonWelreVel = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsGenerales = New System.Windows.Forms.ToolStripMenuItem()
        Me.AideWelreVelTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelListe = New System.Windows.Forms.Panel()
        Me.PanelBest = New System.Windows.Forms.Panel()
        Me.P_Help = New System.Windows.Forms.Panel()
        Me.LabelHelp = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TimerAnim = New System.Windows.Forms.Timer(Me.components)
        Me.PanelSimilaire = New System.Windows.Forms.Panel()
        Me.PanelStart = New System.Windows.Forms.Panel()
        Me.LabelStart = New System.Windows.Forms.Label()
        Me.Marketing_Infos = New System.Windows.Forms.Panel()
        Me.Market_text = New System.Windows.Forms.Label()
        Me.MarketTitle = New System.Windows.Forms.Label()
        Me.PanelLastContact = New System.Windows.Forms.Panel()
        Me.PanelSocial = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ContextMenuB = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CarteDeFidélitéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelBuy = New System.Windows.Forms.Panel()
        Me.GroupBoxL.SuspendLayout()
        CType(Me.FicheClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fidelite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SendMailPerso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupInfos.SuspendLayout()
        CType(Me.P_edit_transactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.A2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.A1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlerteImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Fidelite.SuspendLayout()
        CType(Me.GestFidelite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGroupes.SuspendLayout()
        CType(Me.RB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecentTouch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTendance.SuspendLayout()
        CType(Me.T_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_E, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tendance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        Me.navigueData.SuspendLayout()
        CType(Me.RightNavigue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftNavigue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaddNC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFooter.SuspendLayout()
        CType(Me.errorpanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Badge.SuspendLayout()
        CType(Me.barrePurple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barreGray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Phonning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_stat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstContactNonRecent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_Menu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuA.SuspendLayout()
        Me.P_Help.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStart.SuspendLayout()
        Me.Marketing_Infos.SuspendLayout()
        Me.ContextMenuB.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxL
        '
        Me.GroupBoxL.Controls.Add(Me.Lb_DateNaissance)
        Me.GroupBoxL.Controls.Add(Me.T_DateNaissance)
        Me.GroupBoxL.Controls.Add(Me.T_Reference)
        Me.GroupBoxL.Controls.Add(Me.Label1)
        Me.GroupBoxL.Controls.Add(Me.ComboDossier)
        Me.GroupBoxL.Controls.Add(Me.Lb_suivi_par)
        Me.GroupBoxL.Controls.Add(Me.FicheClient)
        Me.GroupBoxL.Controls.Add(Me.LinkLabelSuppClient)
        Me.GroupBoxL.Controls.Add(Me.Fidelite)
        Me.GroupBoxL.Controls.Add(Me.Lb_portable)
        Me.GroupBoxL.Controls.Add(Me.SendMailPerso)
        Me.GroupBoxL.Controls.Add(Me.T_port)
        Me.GroupBoxL.Controls.Add(Me.Lb_batiment)
        Me.GroupBoxL.Controls.Add(Me.T_Bat)
        Me.GroupBoxL.Controls.Add(Me.T_Ville)
        Me.GroupBoxL.Controls.Add(Me.Lb_ville)
        Me.GroupBoxL.Controls.Add(Me.T_Adresse)
        Me.GroupBoxL.Controls.Add(Me.Lb_adresse)
        Me.GroupBoxL.Controls.Add(Me.Lb_phone)
        Me.GroupBoxL.Controls.Add(Me.T_Tel)
        Me.GroupBoxL.Controls.Add(Me.T_Code_Postal)
        Me.GroupBoxL.Controls.Add(Me.Lb_postalcode)
        Me.GroupBoxL.Controls.Add(Me.T_Mail)
        Me.GroupBoxL.Controls.Add(Me.Label3)
        Me.GroupBoxL.Controls.Add(Me.T_Prenom)
        Me.GroupBoxL.Controls.Add(Me.T_Nom)
        Me.GroupBoxL.Controls.Add(Me.Lb_prenom)
        Me.GroupBoxL.Controls.Add(Me.Lb_Nom)
        Me.GroupBoxL.Controls.Add(Me.BtnAddValid)
        Me.GroupBoxL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxL.Location = New System.Drawing.Point(12, 52)
        Me.GroupBoxL.Name = "GroupBoxL"
        Me.GroupBoxL.Size = New System.Drawing.Size(408, 390)
        Me.GroupBoxL.TabIndex = 0
        Me.GroupBoxL.TabStop = False
        Me.GroupBoxL.Text = "Client"
        '
        'Lb_DateNaissance
        '
        Me.Lb_DateNaissance.AutoSize = True
        Me.Lb_DateNaissance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Lb_DateNaissance.Location = New System.Drawing.Point(19, 312)
        Me.Lb_DateNaissance.Name = "Lb_DateNaissance"
        Me.Lb_DateNaissance.Size = New System.Drawing.Size(140, 20)
        Me.Lb_DateNaissance.TabIndex = 27
        Me.Lb_DateNaissance.Text = "Date de naissance"
        Me.Lb_DateNaissance.UseVisualStyleBackColor = True
        '
        'T_DateNaissance
        '
        Me.T_DateNaissance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_DateNaissance.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_DateNaissance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_DateNaissance.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.T_DateNaissance.Location = New System.Drawing.Point(36, 332)
        Me.T_DateNaissance.Name = "T_DateNaissance"
        Me.T_DateNaissance.Size = New System.Drawing.Size(113, 22)
        Me.T_DateNaissance.TabIndex = 26
        Me.T_DateNaissance.Visible = False
        '
        'T_Reference
        '
        Me.T_Reference.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Reference.Location = New System.Drawing.Point(19, 284)
        Me.T_Reference.Name = "T_Reference"
        Me.T_Reference.Size = New System.Drawing.Size(173, 21)
        Me.T_Reference.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(19, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Reference"
        '
        'ComboDossier
        '
        Me.ComboDossier.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboDossier.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboDossier.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboDossier.FormattingEnabled = True
        Me.ComboDossier.Location = New System.Drawing.Point(201, 282)
        Me.ComboDossier.Name = "ComboDossier"
        Me.ComboDossier.Size = New System.Drawing.Size(189, 23)
        Me.ComboDossier.Sorted = True
        Me.ComboDossier.TabIndex = 11
        '
        'Lb_suivi_par
        '
        Me.Lb_suivi_par.AutoSize = True
        Me.Lb_suivi_par.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Lb_suivi_par.Location = New System.Drawing.Point(201, 264)
        Me.Lb_suivi_par.Name = "Lb_suivi_par"
        Me.Lb_suivi_par.Size = New System.Drawing.Size(108, 16)
        Me.Lb_suivi_par.TabIndex = 22
        Me.Lb_suivi_par.Text = "Dossier suivi par"
        '
        'FicheClient
        '
        Me.FicheClient.BackColor = System.Drawing.Color.White
        Me.FicheClient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FicheClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FicheClient.Image = CType(resources.GetObject("FicheClient.Image"), System.Drawing.Image)
        Me.FicheClient.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FicheClient.Location = New System.Drawing.Point(288, 357)
        Me.FicheClient.Name = "FicheClient"
        Me.FicheClient.Size = New System.Drawing.Size(30, 28)
        Me.FicheClient.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.FicheClient.TabIndex = 20
        Me.FicheClient.TabStop = False
        '
        'LinkLabelSuppClient
        '
        Me.LinkLabelSuppClient.AutoSize = True
        Me.LinkLabelSuppClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabelSuppClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LinkLabelSuppClient.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabelSuppClient.Location = New System.Drawing.Point(16, 366)
        Me.LinkLabelSuppClient.Name = "LinkLabelSuppClient"
        Me.LinkLabelSuppClient.Size = New System.Drawing.Size(122, 16)
        Me.LinkLabelSuppClient.TabIndex = 19
        Me.LinkLabelSuppClient.TabStop = True
        Me.LinkLabelSuppClient.Text = "Supprimer ce client"
        '
        'Fidelite
        '
        Me.Fidelite.BackColor = System.Drawing.Color.White
        Me.Fidelite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fidelite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fidelite.Image = CType(resources.GetObject("Fidelite.Image"), System.Drawing.Image)
        Me.Fidelite.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Fidelite.Location = New System.Drawing.Point(360, 357)
        Me.Fidelite.Name = "Fidelite"
        Me.Fidelite.Size = New System.Drawing.Size(30, 28)
        Me.Fidelite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Fidelite.TabIndex = 6
        Me.Fidelite.TabStop = False
        '
        'Lb_portable
        '
        Me.Lb_portable.AutoSize = True
        Me.Lb_portable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Lb_portable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lb_portable.Location = New System.Drawing.Point(201, 123)
        Me.Lb_portable.Name = "Lb_portable"
        Me.Lb_portable.Size = New System.Drawing.Size(59, 16)
        Me.Lb_portable.TabIndex = 17
        Me.Lb_portable.Text = "Portable"
        '
        'SendMailPerso
        '
        Me.SendMailPerso.BackColor = System.Drawing.Color.White
        Me.SendMailPerso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SendMailPerso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SendMailPerso.Image = CType(resources.GetObject("SendMailPerso.Image"), System.Drawing.Image)
        Me.SendMailPerso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SendMailPerso.Location = New System.Drawing.Point(324, 357)
        Me.SendMailPerso.Name = "SendMailPerso"
        Me.SendMailPerso.Size = New System.Drawing.Size(30, 28)
        Me.SendMailPerso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.SendMailPerso.TabIndex = 5
        Me.SendMailPerso.TabStop = False
        '
        'T_port
        '
        Me.T_port.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_port.Location = New System.Drawing.Point(204, 140)
        Me.T_port.Name = "T_port"
        Me.T_port.Size = New System.Drawing.Size(186, 26)
        Me.T_port.TabIndex = 6
        '
        'Lb_batiment
        '
        Me.Lb_batiment.AutoSize = True
        Me.Lb_batiment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Lb_batiment.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lb_batiment.Location = New System.Drawing.Point(16, 170)
        Me.Lb_batiment.Name = "Lb_batiment"
        Me.Lb_batiment.Size = New System.Drawing.Size(60, 16)
        Me.Lb_batiment.TabIndex = 15
        Me.Lb_batiment.Text = "Batiment"
        '
        'T_Bat
        '
        Me.T_Bat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_Bat.Location = New System.Drawing.Point(19, 189)
        Me.T_Bat.Name = "T_Bat"
        Me.T_Bat.Size = New System.Drawing.Size(119, 26)
        Me.T_Bat.TabIndex = 7
        '
        'T_Ville
        '
        Me.T_Ville.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_Ville.Location = New System.Drawing.Point(201, 235)
        Me.T_Ville.Name = "T_Ville"
        Me.T_Ville.Size = New System.Drawing.Size(189, 26)
        Me.T_Ville.TabIndex = 10
        '
        'Lb_ville
        '
        Me.Lb_ville.AutoSize = True
        Me.Lb_ville.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Lb_ville.Location = New System.Drawing.Point(201, 218)
        Me.Lb_ville.Name = "Lb_ville"
        Me.Lb_ville.Size = New System.Drawing.Size(105, 16)
        Me.Lb_ville.TabIndex = 12
        Me.Lb_ville.Text = "Commune / Ville"
        '
        'T_Adresse
        '
        Me.T_Adresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_Adresse.Location = New System.Drawing.Point(144, 189)
        Me.T_Adresse.Name = "T_Adresse"
        Me.T_Adresse.Size = New System.Drawing.Size(252, 26)
        Me.T_Adresse.TabIndex = 8
        '
        'Lb_adresse
        '
        Me.Lb_adresse.AutoSize = True
        Me.Lb_adresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Lb_adresse.Location = New System.Drawing.Point(143, 172)
        Me.Lb_adresse.Name = "Lb_adresse"
        Me.Lb_adresse.Size = New System.Drawing.Size(59, 16)
        Me.Lb_adresse.TabIndex = 10
        Me.Lb_adresse.Text = "Adresse"
        '
        'Lb_phone
        '
        Me.Lb_phone.AutoSize = True
        Me.Lb_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Lb_phone.Location = New System.Drawing.Point(16, 123)
        Me.Lb_phone.Name = "Lb_phone"
        Me.Lb_phone.Size = New System.Drawing.Size(74, 16)
        Me.Lb_phone.TabIndex = 9
        Me.Lb_phone.Text = "Téléphone"
        '
        'T_Tel
        '
        Me.T_Tel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_Tel.Location = New System.Drawing.Point(19, 140)
        Me.T_Tel.Name = "T_Tel"
        Me.T_Tel.Size = New System.Drawing.Size(179, 26)
        Me.T_Tel.TabIndex = 5
        '
        'T_Code_Postal
        '
        Me.T_Code_Postal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_Code_Postal.Location = New System.Drawing.Point(19, 235)
        Me.T_Code_Postal.Name = "T_Code_Postal"
        Me.T_Code_Postal.Size = New System.Drawing.Size(176, 26)
        Me.T_Code_Postal.TabIndex = 9
        '
        'Lb_postalcode
        '
        Me.Lb_postalcode.AutoSize = True
        Me.Lb_postalcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Lb_postalcode.Location = New System.Drawing.Point(16, 218)
        Me.Lb_postalcode.Name = "Lb_postalcode"
        Me.Lb_postalcode.Size = New System.Drawing.Size(81, 16)
        Me.Lb_postalcode.TabIndex = 6
        Me.Lb_postalcode.Text = "Code postal"
        '
        'T_Mail
        '
        Me.T_Mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_Mail.Location = New System.Drawing.Point(19, 93)
        Me.T_Mail.Name = "T_Mail"
        Me.T_Mail.Size = New System.Drawing.Size(371, 26)
        Me.T_Mail.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(16, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Mail"
        '
        'T_Prenom
        '
        Me.T_Prenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_Prenom.Location = New System.Drawing.Point(204, 44)
        Me.T_Prenom.Name = "T_Prenom"
        Me.T_Prenom.Size = New System.Drawing.Size(186, 26)
        Me.T_Prenom.TabIndex = 3
        '
        'T_Nom
        '
        Me.T_Nom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.T_Nom.Location = New System.Drawing.Point(19, 44)
        Me.T_Nom.Name = "T_Nom"
        Me.T_Nom.Size = New System.Drawing.Size(179, 26)
        Me.T_Nom.TabIndex = 2
        '
        'Lb_prenom
        '
        Me.Lb_prenom.AutoSize = True
        Me.Lb_prenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lb_prenom.Location = New System.Drawing.Point(198, 25)
        Me.Lb_prenom.Name = "Lb_prenom"
        Me.Lb_prenom.Size = New System.Drawing.Size(61, 16)
        Me.Lb_prenom.TabIndex = 1
        Me.Lb_prenom.Text = "Prénom"
        '
        'Lb_Nom
        '
        Me.Lb_Nom.AutoSize = True
        Me.Lb_Nom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lb_Nom.Location = New System.Drawing.Point(16, 25)
        Me.Lb_Nom.Name = "Lb_Nom"
        Me.Lb_Nom.Size = New System.Drawing.Size(40, 16)
        Me.Lb_Nom.TabIndex = 0
        Me.Lb_Nom.Text = "Nom"
        '
        'BtnAddValid
        '
        Me.BtnAddValid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddValid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnAddValid.Location = New System.Drawing.Point(239, 361)
        Me.BtnAddValid.Name = "BtnAddValid"
        Me.BtnAddValid.Size = New System.Drawing.Size(159, 23)
        Me.BtnAddValid.TabIndex = 11
        Me.BtnAddValid.Text = "Ajouter ce client"
        Me.BtnAddValid.UseVisualStyleBackColor = True
        Me.BtnAddValid.Visible = False
        '
        'LabelSearchMin
        '
        Me.LabelSearchMin.AutoSize = True
        Me.LabelSearchMin.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMin.Font = New System.Drawing.Font("Palatino Linotype", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMin.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMin.Location = New System.Drawing.Point(546, 505)
        Me.LabelSearchMin.Name = "LabelSearchMin"
        Me.LabelSearchMin.Size = New System.Drawing.Size(56, 18)
        Me.LabelSearchMin.TabIndex = 21
        Me.LabelSearchMin.Text = "Label12"
        Me.LabelSearchMin.Visible = False
        '
        'LabelSearch
        '
        Me.LabelSearch.AutoSize = True
        Me.LabelSearch.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearch.Font = New System.Drawing.Font("Palatino Linotype", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearch.ForeColor = System.Drawing.Color.White
        Me.LabelSearch.Location = New System.Drawing.Point(560, 523)
        Me.LabelSearch.Name = "LabelSearch"
        Me.LabelSearch.Size = New System.Drawing.Size(67, 22)
        Me.LabelSearch.TabIndex = 0
        Me.LabelSearch.Text = "Label12"
        Me.LabelSearch.Visible = False
        '
        'GroupInfos
        '
        Me.GroupInfos.Controls.Add(Me.P_edit_transactions)
        Me.GroupInfos.Controls.Add(Me.A2)
        Me.GroupInfos.Controls.Add(Me.A1)
        Me.GroupInfos.Controls.Add(Me.AlerteImage)
        Me.GroupInfos.Controls.Add(Me.Panel_Fidelite)
        Me.GroupInfos.Controls.Add(Me.PanelGroupes)
        Me.GroupInfos.Controls.Add(Me.Groupes)
        Me.GroupInfos.Controls.Add(Me.LabelG)
        Me.GroupInfos.Controls.Add(Me.LabelCR)
        Me.GroupInfos.Controls.Add(Me.RB)
        Me.GroupInfos.Controls.Add(Me.RA)
        Me.GroupInfos.Controls.Add(Me.RecentTouch)
        Me.GroupInfos.Controls.Add(Me.PanelTendance)
        Me.GroupInfos.Controls.Add(Me.tendance)
        Me.GroupInfos.Controls.Add(Me.Labelcommentaire)
        Me.GroupInfos.Controls.Add(Me.TextCommentaire)
        Me.GroupInfos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupInfos.Location = New System.Drawing.Point(426, 52)
        Me.GroupInfos.Name = "GroupInfos"
        Me.GroupInfos.Size = New System.Drawing.Size(365, 390)
        Me.GroupInfos.TabIndex = 3
        Me.GroupInfos.TabStop = False
        Me.GroupInfos.Text = "Infos"
        '
        'P_edit_transactions
        '
        Me.P_edit_transactions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P_edit_transactions.BackColor = System.Drawing.Color.White
        Me.P_edit_transactions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_edit_transactions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P_edit_transactions.Image = CType(resources.GetObject("P_edit_transactions.Image"), System.Drawing.Image)
        Me.P_edit_transactions.Location = New System.Drawing.Point(176, 101)
        Me.P_edit_transactions.Name = "P_edit_transactions"
        Me.P_edit_transactions.Size = New System.Drawing.Size(25, 23)
        Me.P_edit_transactions.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.P_edit_transactions.TabIndex = 20
        Me.P_edit_transactions.TabStop = False
        Me.P_edit_transactions.Visible = False
        '
        'A2
        '
        Me.A2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A2.BackColor = System.Drawing.Color.White
        Me.A2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A2.Image = CType(resources.GetObject("A2.Image"), System.Drawing.Image)
        Me.A2.Location = New System.Drawing.Point(205, 307)
        Me.A2.Name = "A2"
        Me.A2.Size = New System.Drawing.Size(27, 25)
        Me.A2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.A2.TabIndex = 19
        Me.A2.TabStop = False
        Me.A2.Visible = False
        '
        'A1
        '
        Me.A1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A1.BackColor = System.Drawing.Color.White
        Me.A1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A1.Image = CType(resources.GetObject("A1.Image"), System.Drawing.Image)
        Me.A1.Location = New System.Drawing.Point(176, 307)
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(27, 25)
        Me.A1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.A1.TabIndex = 18
        Me.A1.TabStop = False
        Me.A1.Visible = False
        '
        'AlerteImage
        '
        Me.AlerteImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AlerteImage.BackColor = System.Drawing.Color.White
        Me.AlerteImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlerteImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlerteImage.Image = CType(resources.GetObject("AlerteImage.Image"), System.Drawing.Image)
        Me.AlerteImage.Location = New System.Drawing.Point(333, 25)
        Me.AlerteImage.Name = "AlerteImage"
        Me.AlerteImage.Size = New System.Drawing.Size(25, 23)
        Me.AlerteImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.AlerteImage.TabIndex = 17
        Me.AlerteImage.TabStop = False
        '
        'Panel_Fidelite
        '
        Me.Panel_Fidelite.Controls.Add(Me.GestFidelite)
        Me.Panel_Fidelite.Controls.Add(Me.LabelPoints)
        Me.Panel_Fidelite.Controls.Add(Me.Lb_Points)
        Me.Panel_Fidelite.Controls.Add(Me.ImgPoints)
        Me.Panel_Fidelite.Location = New System.Drawing.Point(6, 349)
        Me.Panel_Fidelite.Name = "Panel_Fidelite"
        Me.Panel_Fidelite.Size = New System.Drawing.Size(349, 25)
        Me.Panel_Fidelite.TabIndex = 16
        '
        'GestFidelite
        '
        Me.GestFidelite.BackColor = System.Drawing.Color.Transparent
        Me.GestFidelite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GestFidelite.Image = CType(resources.GetObject("GestFidelite.Image"), System.Drawing.Image)
        Me.GestFidelite.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GestFidelite.Location = New System.Drawing.Point(199, 3)
        Me.GestFidelite.Name = "GestFidelite"
        Me.GestFidelite.Size = New System.Drawing.Size(18, 22)
        Me.GestFidelite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.GestFidelite.TabIndex = 6
        Me.GestFidelite.TabStop = False
        '
        'LabelPoints
        '
        Me.LabelPoints.AutoSize = True
        Me.LabelPoints.BackColor = System.Drawing.Color.LightGray
        Me.LabelPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPoints.Location = New System.Drawing.Point(94, 5)
        Me.LabelPoints.Name = "LabelPoints"
        Me.LabelPoints.Size = New System.Drawing.Size(76, 13)
        Me.LabelPoints.TabIndex = 2
        Me.LabelPoints.Text = "Pts Fidélités"
        Me.LabelPoints.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lb_Points
        '
        Me.Lb_Points.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lb_Points.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb_Points.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_Points.Location = New System.Drawing.Point(26, 5)
        Me.Lb_Points.Name = "Lb_Points"
        Me.Lb_Points.Size = New System.Drawing.Size(62, 17)
        Me.Lb_Points.TabIndex = 1
        Me.Lb_Points.Text = "0"
        Me.Lb_Points.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgPoints
        '
        Me.ImgPoints.Image = CType(resources.GetObject("ImgPoints.Image"), System.Drawing.Image)
        Me.ImgPoints.Location = New System.Drawing.Point(4, 6)
        Me.ImgPoints.Name = "ImgPoints"
        Me.ImgPoints.Size = New System.Drawing.Size(16, 16)
        Me.ImgPoints.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImgPoints.TabIndex = 0
        Me.ImgPoints.TabStop = False
        '
        'PanelGroupes
        '
        Me.PanelGroupes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelGroupes.Controls.Add(Me.Button2)
        Me.PanelGroupes.Controls.Add(Me.ComboGroupes)
        Me.PanelGroupes.Controls.Add(Me.GroupAdd)
        Me.PanelGroupes.Controls.Add(Me.Button1)
        Me.PanelGroupes.Controls.Add(Me.ListBoxGroupes)
        Me.PanelGroupes.Location = New System.Drawing.Point(173, 192)
        Me.PanelGroupes.Name = "PanelGroupes"
        Me.PanelGroupes.Size = New System.Drawing.Size(186, 113)
        Me.PanelGroupes.TabIndex = 15
        Me.PanelGroupes.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(159, 78)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(19, 25)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "X"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboGroupes
        '
        Me.ComboGroupes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboGroupes.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboGroupes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboGroupes.FormattingEnabled = True
        Me.ComboGroupes.Location = New System.Drawing.Point(4, 78)
        Me.ComboGroupes.Name = "ComboGroupes"
        Me.ComboGroupes.Size = New System.Drawing.Size(99, 23)
        Me.ComboGroupes.Sorted = True
        Me.ComboGroupes.TabIndex = 4
        '
        'GroupAdd
        '
        Me.GroupAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GroupAdd.Location = New System.Drawing.Point(134, 78)
        Me.GroupAdd.Name = "GroupAdd"
        Me.GroupAdd.Size = New System.Drawing.Size(19, 25)
        Me.GroupAdd.TabIndex = 3
        Me.GroupAdd.Text = "+"
        Me.GroupAdd.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(109, 78)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(19, 25)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "-"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ListBoxGroupes
        '
        Me.ListBoxGroupes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ListBoxGroupes.FormattingEnabled = True
        Me.ListBoxGroupes.ItemHeight = 15
        Me.ListBoxGroupes.Location = New System.Drawing.Point(3, 3)
        Me.ListBoxGroupes.Name = "ListBoxGroupes"
        Me.ListBoxGroupes.Size = New System.Drawing.Size(178, 64)
        Me.ListBoxGroupes.TabIndex = 0
        '
        'Groupes
        '
        Me.Groupes.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Groupes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Groupes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Groupes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Groupes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Groupes.Location = New System.Drawing.Point(80, 51)
        Me.Groupes.Name = "Groupes"
        Me.Groupes.Size = New System.Drawing.Size(171, 42)
        Me.Groupes.TabIndex = 14
        Me.Groupes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelG
        '
        Me.LabelG.AutoSize = True
        Me.LabelG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LabelG.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelG.Location = New System.Drawing.Point(79, 30)
        Me.LabelG.Name = "LabelG"
        Me.LabelG.Size = New System.Drawing.Size(144, 16)
        Me.LabelG.TabIndex = 12
        Me.LabelG.Text = "Fait parti des groupes :"
        '
        'LabelCR
        '
        Me.LabelCR.AutoSize = True
        Me.LabelCR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LabelCR.Location = New System.Drawing.Point(257, 78)
        Me.LabelCR.Name = "LabelCR"
        Me.LabelCR.Size = New System.Drawing.Size(93, 16)
        Me.LabelCR.TabIndex = 11
        Me.LabelCR.Text = "Contact récent"
        '
        'RB
        '
        Me.RB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB.Image = CType(resources.GetObject("RB.Image"), System.Drawing.Image)
        Me.RB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RB.Location = New System.Drawing.Point(300, 288)
        Me.RB.Name = "RB"
        Me.RB.Size = New System.Drawing.Size(48, 48)
        Me.RB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.RB.TabIndex = 10
        Me.RB.TabStop = False
        Me.RB.Visible = False
        '
        'RA
        '
        Me.RA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RA.Image = CType(resources.GetObject("RA.Image"), System.Drawing.Image)
        Me.RA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RA.Location = New System.Drawing.Point(246, 288)
        Me.RA.Name = "RA"
        Me.RA.Size = New System.Drawing.Size(48, 48)
        Me.RA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.RA.TabIndex = 9
        Me.RA.TabStop = False
        Me.RA.Visible = False
        '
        'RecentTouch
        '
        Me.RecentTouch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RecentTouch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RecentTouch.Image = CType(resources.GetObject("RecentTouch.Image"), System.Drawing.Image)
        Me.RecentTouch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RecentTouch.Location = New System.Drawing.Point(277, 26)
        Me.RecentTouch.Name = "RecentTouch"
        Me.RecentTouch.Size = New System.Drawing.Size(50, 50)
        Me.RecentTouch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.RecentTouch.TabIndex = 8
        Me.RecentTouch.TabStop = False
        '
        'PanelTendance
        '
        Me.PanelTendance.BackColor = System.Drawing.Color.White
        Me.PanelTendance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTendance.Controls.Add(Me.T_F)
        Me.PanelTendance.Controls.Add(Me.T_E)
        Me.PanelTendance.Controls.Add(Me.T_D)
        Me.PanelTendance.Controls.Add(Me.T_C)
        Me.PanelTendance.Controls.Add(Me.T_B)
        Me.PanelTendance.Controls.Add(Me.T_A)
        Me.PanelTendance.Location = New System.Drawing.Point(6, 213)
        Me.PanelTendance.Name = "PanelTendance"
        Me.PanelTendance.Size = New System.Drawing.Size(167, 113)
        Me.PanelTendance.TabIndex = 7
        Me.PanelTendance.Visible = False
        '
        'T_F
        '
        Me.T_F.Cursor = System.Windows.Forms.Cursors.Hand
        Me.T_F.Image = CType(resources.GetObject("T_F.Image"), System.Drawing.Image)
        Me.T_F.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.T_F.Location = New System.Drawing.Point(111, 57)
        Me.T_F.Name = "T_F"
        Me.T_F.Size = New System.Drawing.Size(48, 48)
        Me.T_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.T_F.TabIndex = 12
        Me.T_F.TabStop = False
        '
        'T_E
        '
        Me.T_E.Cursor = System.Windows.Forms.Cursors.Hand
        Me.T_E.Image = CType(resources.GetObject("T_E.Image"), System.Drawing.Image)
        Me.T_E.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.T_E.Location = New System.Drawing.Point(57, 57)
        Me.T_E.Name = "T_E"
        Me.T_E.Size = New System.Drawing.Size(48, 48)
        Me.T_E.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.T_E.TabIndex = 11
        Me.T_E.TabStop = False
        '
        'T_D
        '
        Me.T_D.Cursor = System.Windows.Forms.Cursors.Hand
        Me.T_D.Image = CType(resources.GetObject("T_D.Image"), System.Drawing.Image)
        Me.T_D.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.T_D.Location = New System.Drawing.Point(3, 57)
        Me.T_D.Name = "T_D"
        Me.T_D.Size = New System.Drawing.Size(48, 48)
        Me.T_D.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.T_D.TabIndex = 10
        Me.T_D.TabStop = False
        '
        'T_C
        '
        Me.T_C.Cursor = System.Windows.Forms.Cursors.Hand
        Me.T_C.Image = CType(resources.GetObject("T_C.Image"), System.Drawing.Image)
        Me.T_C.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.T_C.Location = New System.Drawing.Point(111, 3)
        Me.T_C.Name = "T_C"
        Me.T_C.Size = New System.Drawing.Size(48, 48)
        Me.T_C.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.T_C.TabIndex = 9
        Me.T_C.TabStop = False
        '
        'T_B
        '
        Me.T_B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.T_B.Image = CType(resources.GetObject("T_B.Image"), System.Drawing.Image)
        Me.T_B.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.T_B.Location = New System.Drawing.Point(57, 3)
        Me.T_B.Name = "T_B"
        Me.T_B.Size = New System.Drawing.Size(48, 48)
        Me.T_B.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.T_B.TabIndex = 8
        Me.T_B.TabStop = False
        '
        'T_A
        '
        Me.T_A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.T_A.Image = CType(resources.GetObject("T_A.Image"), System.Drawing.Image)
        Me.T_A.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.T_A.Location = New System.Drawing.Point(3, 3)
        Me.T_A.Name = "T_A"
        Me.T_A.Size = New System.Drawing.Size(48, 48)
        Me.T_A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.T_A.TabIndex = 7
        Me.T_A.TabStop = False
        '
        'tendance
        '
        Me.tendance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tendance.Image = CType(resources.GetObject("tendance.Image"), System.Drawing.Image)
        Me.tendance.Location = New System.Drawing.Point(15, 28)
        Me.tendance.Name = "tendance"
        Me.tendance.Size = New System.Drawing.Size(48, 48)
        Me.tendance.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tendance.TabIndex = 6
        Me.tendance.TabStop = False
        '
        'Labelcommentaire
        '
        Me.Labelcommentaire.AutoSize = True
        Me.Labelcommentaire.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Italic)
        Me.Labelcommentaire.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Labelcommentaire.Location = New System.Drawing.Point(7, 126)
        Me.Labelcommentaire.Name = "Labelcommentaire"
        Me.Labelcommentaire.Size = New System.Drawing.Size(114, 18)
        Me.Labelcommentaire.TabIndex = 5
        Me.Labelcommentaire.Text = "Commentaires :"
        '
        'TextCommentaire
        '
        Me.TextCommentaire.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TextCommentaire.Location = New System.Drawing.Point(9, 147)
        Me.TextCommentaire.Multiline = True
        Me.TextCommentaire.Name = "TextCommentaire"
        Me.TextCommentaire.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextCommentaire.Size = New System.Drawing.Size(350, 44)
        Me.TextCommentaire.TabIndex = 12
        '
        'TextRecherche
        '
        Me.TextRecherche.AcceptsReturn = True
        Me.TextRecherche.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TextRecherche.Location = New System.Drawing.Point(115, 11)
        Me.TextRecherche.Name = "TextRecherche"
        Me.TextRecherche.Size = New System.Drawing.Size(243, 26)
        Me.TextRecherche.TabIndex = 1
        '
        'Lb_rechercher
        '
        Me.Lb_rechercher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lb_rechercher.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lb_rechercher.Location = New System.Drawing.Point(13, 16)
        Me.Lb_rechercher.Name = "Lb_rechercher"
        Me.Lb_rechercher.Size = New System.Drawing.Size(96, 16)
        Me.Lb_rechercher.TabIndex = 6
        Me.Lb_rechercher.Text = "Rechercher :"
        Me.Lb_rechercher.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.Thistle
        Me.PanelTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTop.Controls.Add(Me.navigueData)
        Me.PanelTop.Controls.Add(Me.Lb_nouveauClient)
        Me.PanelTop.Controls.Add(Me.PaddNC)
        Me.PanelTop.Controls.Add(Me.TextRecherche)
        Me.PanelTop.Controls.Add(Me.Lb_rechercher)
        Me.PanelTop.Location = New System.Drawing.Point(7, 4)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(796, 48)
        Me.PanelTop.TabIndex = 8
        '
        'navigueData
        '
        Me.navigueData.Controls.Add(Me.LabelData)
        Me.navigueData.Controls.Add(Me.RightNavigue)
        Me.navigueData.Controls.Add(Me.LeftNavigue)
        Me.navigueData.Location = New System.Drawing.Point(371, 9)
        Me.navigueData.Name = "navigueData"
        Me.navigueData.Size = New System.Drawing.Size(92, 30)
        Me.navigueData.TabIndex = 10
        Me.navigueData.Visible = False
        '
        'LabelData
        '
        Me.LabelData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelData.Location = New System.Drawing.Point(26, 5)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Size = New System.Drawing.Size(40, 20)
        Me.LabelData.TabIndex = 2
        Me.LabelData.Text = "0"
        Me.LabelData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RightNavigue
        '
        Me.RightNavigue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RightNavigue.Image = CType(resources.GetObject("RightNavigue.Image"), System.Drawing.Image)
        Me.RightNavigue.Location = New System.Drawing.Point(64, 1)
        Me.RightNavigue.Name = "RightNavigue"
        Me.RightNavigue.Size = New System.Drawing.Size(26, 28)
        Me.RightNavigue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.RightNavigue.TabIndex = 1
        Me.RightNavigue.TabStop = False
        '
        'LeftNavigue
        '
        Me.LeftNavigue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LeftNavigue.Image = CType(resources.GetObject("LeftNavigue.Image"), System.Drawing.Image)
        Me.LeftNavigue.Location = New System.Drawing.Point(4, 1)
        Me.LeftNavigue.Name = "LeftNavigue"
        Me.LeftNavigue.Size = New System.Drawing.Size(25, 28)
        Me.LeftNavigue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LeftNavigue.TabIndex = 0
        Me.LeftNavigue.TabStop = False
        '
        'Lb_nouveauClient
        '
        Me.Lb_nouveauClient.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lb_nouveauClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lb_nouveauClient.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lb_nouveauClient.Location = New System.Drawing.Point(628, 14)
        Me.Lb_nouveauClient.Name = "Lb_nouveauClient"
        Me.Lb_nouveauClient.Size = New System.Drawing.Size(121, 16)
        Me.Lb_nouveauClient.TabIndex = 8
        Me.Lb_nouveauClient.Text = "Nouveau Client :"
        Me.Lb_nouveauClient.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaddNC
        '
        Me.PaddNC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PaddNC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PaddNC.Image = CType(resources.GetObject("PaddNC.Image"), System.Drawing.Image)
        Me.PaddNC.Location = New System.Drawing.Point(755, 6)
        Me.PaddNC.Name = "PaddNC"
        Me.PaddNC.Size = New System.Drawing.Size(32, 31)
        Me.PaddNC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PaddNC.TabIndex = 7
        Me.PaddNC.TabStop = False
        '
        'PanelFooter
        '
        Me.PanelFooter.BackColor = System.Drawing.Color.Thistle
        Me.PanelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelFooter.Controls.Add(Me.errorpanel)
        Me.PanelFooter.Controls.Add(Me.Badge)
        Me.PanelFooter.Controls.Add(Me.Phonning)
        Me.PanelFooter.Controls.Add(Me.P_stat)
        Me.PanelFooter.Controls.Add(Me.LstContactNonRecent)
        Me.PanelFooter.Controls.Add(Me.P_Menu)
        Me.PanelFooter.Location = New System.Drawing.Point(0, 446)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Size = New System.Drawing.Size(803, 41)
        Me.PanelFooter.TabIndex = 9
        '
        'errorpanel
        '
        Me.errorpanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.errorpanel.BackColor = System.Drawing.Color.Gainsboro
        Me.errorpanel.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.errorpanel.Image = CType(resources.GetObject("errorpanel.Image"), System.Drawing.Image)
        Me.errorpanel.Location = New System.Drawing.Point(644, 13)
        Me.errorpanel.Name = "errorpanel"
        Me.errorpanel.Size = New System.Drawing.Size(16, 16)
        Me.errorpanel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.errorpanel.TabIndex = 18
        Me.errorpanel.TabStop = False
        Me.errorpanel.Visible = False
        '
        'Badge
        '
        Me.Badge.Controls.Add(Me.LabelBonus)
        Me.Badge.Controls.Add(Me.barrePurple)
        Me.Badge.Controls.Add(Me.barreGray)
        Me.Badge.Controls.Add(Me.P_start)
        Me.Badge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Badge.Location = New System.Drawing.Point(246, 9)
        Me.Badge.Name = "Badge"
        Me.Badge.Size = New System.Drawing.Size(291, 21)
        Me.Badge.TabIndex = 9
        Me.Badge.Visible = False
        '
        'LabelBonus
        '
        Me.LabelBonus.AutoSize = True
        Me.LabelBonus.Location = New System.Drawing.Point(154, 5)
        Me.LabelBonus.Name = "LabelBonus"
        Me.LabelBonus.Size = New System.Drawing.Size(39, 13)
        Me.LabelBonus.TabIndex = 3
        Me.LabelBonus.Text = "Label1"
        '
        'barrePurple
        '
        Me.barrePurple.BackColor = System.Drawing.Color.IndianRed
        Me.barrePurple.Location = New System.Drawing.Point(7, 3)
        Me.barrePurple.Name = "barrePurple"
        Me.barrePurple.Size = New System.Drawing.Size(31, 12)
        Me.barrePurple.TabIndex = 2
        Me.barrePurple.TabStop = False
        '
        'barreGray
        '
        Me.barreGray.BackColor = System.Drawing.Color.Silver
        Me.barreGray.Location = New System.Drawing.Point(7, 5)
        Me.barreGray.Name = "barreGray"
        Me.barreGray.Size = New System.Drawing.Size(119, 12)
        Me.barreGray.TabIndex = 1
        Me.barreGray.TabStop = False
        '
        'P_start
        '
        Me.P_start.Image = CType(resources.GetObject("P_start.Image"), System.Drawing.Image)
        Me.P_start.Location = New System.Drawing.Point(132, 3)
        Me.P_start.Name = "P_start"
        Me.P_start.Size = New System.Drawing.Size(16, 16)
        Me.P_start.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P_start.TabIndex = 0
        Me.P_start.TabStop = False
        '
        'Phonning
        '
        Me.Phonning.BackColor = System.Drawing.Color.White
        Me.Phonning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Phonning.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Phonning.Image = CType(resources.GetObject("Phonning.Image"), System.Drawing.Image)
        Me.Phonning.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Phonning.Location = New System.Drawing.Point(727, 7)
        Me.Phonning.Name = "Phonning"
        Me.Phonning.Size = New System.Drawing.Size(30, 28)
        Me.Phonning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Phonning.TabIndex = 8
        Me.Phonning.TabStop = False
        '
        'P_stat
        '
        Me.P_stat.BackColor = System.Drawing.Color.White
        Me.P_stat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_stat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P_stat.Image = CType(resources.GetObject("P_stat.Image"), System.Drawing.Image)
        Me.P_stat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.P_stat.Location = New System.Drawing.Point(762, 7)
        Me.P_stat.Name = "P_stat"
        Me.P_stat.Size = New System.Drawing.Size(30, 28)
        Me.P_stat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.P_stat.TabIndex = 7
        Me.P_stat.TabStop = False
        '
        'LstContactNonRecent
        '
        Me.LstContactNonRecent.BackColor = System.Drawing.Color.White
        Me.LstContactNonRecent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstContactNonRecent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LstContactNonRecent.Image = CType(resources.GetObject("LstContactNonRecent.Image"), System.Drawing.Image)
        Me.LstContactNonRecent.Location = New System.Drawing.Point(666, 7)
        Me.LstContactNonRecent.Name = "LstContactNonRecent"
        Me.LstContactNonRecent.Size = New System.Drawing.Size(55, 28)
        Me.LstContactNonRecent.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LstContactNonRecent.TabIndex = 4
        Me.LstContactNonRecent.TabStop = False
        '
        'P_Menu
        '
        Me.P_Menu.BackColor = System.Drawing.Color.Silver
        Me.P_Menu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Menu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P_Menu.Image = CType(resources.GetObject("P_Menu.Image"), System.Drawing.Image)
        Me.P_Menu.Location = New System.Drawing.Point(11, 9)
        Me.P_Menu.Name = "P_Menu"
        Me.P_Menu.Size = New System.Drawing.Size(100, 22)
        Me.P_Menu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.P_Menu.TabIndex = 2
        Me.P_Menu.TabStop = False
        '
        'PanelResult
        '
        Me.PanelResult.BackColor = System.Drawing.Color.White
        Me.PanelResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelResult.Location = New System.Drawing.Point(809, 113)
        Me.PanelResult.Name = "PanelResult"
        Me.PanelResult.Size = New System.Drawing.Size(258, 122)
        Me.PanelResult.TabIndex = 10
        Me.PanelResult.Visible = False
        '
        'TimerSearch
        '
        Me.TimerSearch.Enabled = True
        Me.TimerSearch.Interval = 500
        '
        'ContextMenuA
        '
        Me.ContextMenuA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportExportToolStripMenuItem, Me.EnvoyerDesEmails, Me.RechercheAvance, Me.DebloquerMonWelreVel, Me.OptionsGenerales, Me.AideWelreVelTool})
        Me.ContextMenuA.Name = "ContextMenuA"
        Me.ContextMenuA.Size = New System.Drawing.Size(298, 136)
        '
        'ImportExportToolStripMenuItem
        '
        Me.ImportExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecupererLesUtilisateursWeb, Me.ExportToExcelToolStripMenuItem, Me.ImporterUnCSVToolStripMenuItem, Me.VoirLesSauvegardeDeBaseToolStripMenuItem})
        Me.ImportExportToolStripMenuItem.Image = CType(resources.GetObject("ImportExportToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportExportToolStripMenuItem.Name = "ImportExportToolStripMenuItem"
        Me.ImportExportToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ImportExportToolStripMenuItem.Text = "Import Export"
        '
        'RecupererLesUtilisateursWeb
        '
        Me.RecupererLesUtilisateursWeb.Image = CType(resources.GetObject("RecupererLesUtilisateursWeb.Image"), System.Drawing.Image)
        Me.RecupererLesUtilisateursWeb.Name = "RecupererLesUtilisateursWeb"
        Me.RecupererLesUtilisateursWeb.Size = New System.Drawing.Size(376, 22)
        Me.RecupererLesUtilisateursWeb.Text = "Récupérer les contacts inscrits sur mon site internet"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Image = CType(resources.GetObject("ExportToExcelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.ExportToExcelToolStripMenuItem.Text = "Exporter vers CSV - Excel"
        '
        'ImporterUnCSVToolStripMenuItem
        '
        Me.ImporterUnCSVToolStripMenuItem.Image = CType(resources.GetObject("ImporterUnCSVToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImporterUnCSVToolStripMenuItem.Name = "ImporterUnCSVToolStripMenuItem"
        Me.ImporterUnCSVToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.ImporterUnCSVToolStripMenuItem.Text = "Importer un CSV "
        '
        'VoirLesSauvegardeDeBaseToolStripMenuItem
        '
        Me.VoirLesSauvegardeDeBaseToolStripMenuItem.Name = "VoirLesSauvegardeDeBaseToolStripMenuItem"
        Me.VoirLesSauvegardeDeBaseToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.VoirLesSauvegardeDeBaseToolStripMenuItem.Text = "Voir les sauvegardes de base"
        '
        'EnvoyerDesEmails
        '
        Me.EnvoyerDesEmails.Image = CType(resources.GetObject("EnvoyerDesEmails.Image"), System.Drawing.Image)
        Me.EnvoyerDesEmails.Name = "EnvoyerDesEmails"
        Me.EnvoyerDesEmails.Size = New System.Drawing.Size(297, 22)
        Me.EnvoyerDesEmails.Text = "Envoyer des emails et des newsletters"
        '
        'RechercheAvance
        '
        Me.RechercheAvance.Image = CType(resources.GetObject("RechercheAvance.Image"), System.Drawing.Image)
        Me.RechercheAvance.Name = "RechercheAvance"
        Me.RechercheAvance.Size = New System.Drawing.Size(297, 22)
        Me.RechercheAvance.Text = "Recherche avancé ..."
        '
        'DebloquerMonWelreVel
        '
        Me.DebloquerMonWelreVel.Image = CType(resources.GetObject("DebloquerMonWelreVel.Image"), System.Drawing.Image)
        Me.DebloquerMonWelreVel.Name = "DebloquerMonWelreVel"
        Me.DebloquerMonWelreVel.Size = New System.Drawing.Size(297, 22)
        Me.DebloquerMonWelreVel.Text = "Débloquer mon logiciel WelreVel"
        '
        'OptionsGenerales
        '
        Me.OptionsGenerales.Image = CType(resources.GetObject("OptionsGenerales.Image"), System.Drawing.Image)
        Me.OptionsGenerales.Name = "OptionsGenerales"
        Me.OptionsGenerales.Size = New System.Drawing.Size(297, 22)
        Me.OptionsGenerales.Text = "Options générales"
        '
        'AideWelreVelTool
        '
        Me.AideWelreVelTool.Image = CType(resources.GetObject("AideWelreVelTool.Image"), System.Drawing.Image)
        Me.AideWelreVelTool.Name = "AideWelreVelTool"
        Me.AideWelreVelTool.Size = New System.Drawing.Size(297, 22)
        Me.AideWelreVelTool.Text = "Aide - WelreVel"
        '
        'PanelListe
        '
        Me.PanelListe.BackgroundImage = CType(resources.GetObject("PanelListe.BackgroundImage"), System.Drawing.Image)
        Me.PanelListe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelListe.Location = New System.Drawing.Point(71, 493)
        Me.PanelListe.Name = "PanelListe"
        Me.PanelListe.Size = New System.Drawing.Size(46, 46)
        Me.PanelListe.TabIndex = 20
        '
        'PanelBest
        '
        Me.PanelBest.BackgroundImage = CType(resources.GetObject("PanelBest.BackgroundImage"), System.Drawing.Image)
        Me.PanelBest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBest.Location = New System.Drawing.Point(7, 493)
        Me.PanelBest.Name = "PanelBest"
        Me.PanelBest.Size = New System.Drawing.Size(58, 48)
        Me.PanelBest.TabIndex = 21
        '
        'P_Help
        '
        Me.P_Help.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.P_Help.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_Help.Controls.Add(Me.LabelHelp)
        Me.P_Help.Controls.Add(Me.PictureBox1)
        Me.P_Help.Location = New System.Drawing.Point(227, 111)
        Me.P_Help.Name = "P_Help"
        Me.P_Help.Size = New System.Drawing.Size(193, 34)
        Me.P_Help.TabIndex = 22
        Me.P_Help.Visible = False
        '
        'LabelHelp
        '
        Me.LabelHelp.AutoEllipsis = True
        Me.LabelHelp.Location = New System.Drawing.Point(36, 3)
        Me.LabelHelp.Name = "LabelHelp"
        Me.LabelHelp.Size = New System.Drawing.Size(152, 26)
        Me.LabelHelp.TabIndex = 6
        Me.LabelHelp.Text = "Ceci est un test"
        Me.LabelHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(3, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 28)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'TimerAnim
        '
        Me.TimerAnim.Enabled = True
        '
        'PanelSimilaire
        '
        Me.PanelSimilaire.AutoScroll = True
        Me.PanelSimilaire.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSimilaire.Location = New System.Drawing.Point(668, 479)
        Me.PanelSimilaire.Name = "PanelSimilaire"
        Me.PanelSimilaire.Size = New System.Drawing.Size(85, 79)
        Me.PanelSimilaire.TabIndex = 23
        '
        'PanelStart
        '
        Me.PanelStart.AutoScroll = True
        Me.PanelStart.BackgroundImage = CType(resources.GetObject("PanelStart.BackgroundImage"), System.Drawing.Image)
        Me.PanelStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelStart.Controls.Add(Me.LabelStart)
        Me.PanelStart.Location = New System.Drawing.Point(809, 32)
        Me.PanelStart.Name = "PanelStart"
        Me.PanelStart.Size = New System.Drawing.Size(159, 75)
        Me.PanelStart.TabIndex = 24
        Me.PanelStart.Visible = False
        '
        'LabelStart
        '
        Me.LabelStart.BackColor = System.Drawing.Color.Transparent
        Me.LabelStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStart.Location = New System.Drawing.Point(4, 13)
        Me.LabelStart.Name = "LabelStart"
        Me.LabelStart.Size = New System.Drawing.Size(34, 49)
        Me.LabelStart.TabIndex = 16
        Me.LabelStart.Text = "Label1"
        Me.LabelStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Marketing_Infos
        '
        Me.Marketing_Infos.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Marketing_Infos.BackgroundImage = CType(resources.GetObject("Marketing_Infos.BackgroundImage"), System.Drawing.Image)
        Me.Marketing_Infos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Marketing_Infos.Controls.Add(Me.Market_text)
        Me.Marketing_Infos.Controls.Add(Me.MarketTitle)
        Me.Marketing_Infos.Location = New System.Drawing.Point(809, 241)
        Me.Marketing_Infos.Name = "Marketing_Infos"
        Me.Marketing_Infos.Size = New System.Drawing.Size(255, 231)
        Me.Marketing_Infos.TabIndex = 25
        '
        'Market_text
        '
        Me.Market_text.BackColor = System.Drawing.Color.Transparent
        Me.Market_text.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Market_text.ForeColor = System.Drawing.Color.White
        Me.Market_text.Location = New System.Drawing.Point(20, 62)
        Me.Market_text.Name = "Market_text"
        Me.Market_text.Size = New System.Drawing.Size(193, 80)
        Me.Market_text.TabIndex = 18
        Me.Market_text.Text = "-"
        Me.Market_text.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MarketTitle
        '
        Me.MarketTitle.BackColor = System.Drawing.Color.Transparent
        Me.MarketTitle.Font = New System.Drawing.Font("Palatino Linotype", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarketTitle.ForeColor = System.Drawing.Color.White
        Me.MarketTitle.Location = New System.Drawing.Point(19, 9)
        Me.MarketTitle.Name = "MarketTitle"
        Me.MarketTitle.Size = New System.Drawing.Size(139, 47)
        Me.MarketTitle.TabIndex = 17
        Me.MarketTitle.Text = "Label1"
        Me.MarketTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelLastContact
        '
        Me.PanelLastContact.BackgroundImage = CType(resources.GetObject("PanelLastContact.BackgroundImage"), System.Drawing.Image)
        Me.PanelLastContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLastContact.Location = New System.Drawing.Point(123, 493)
        Me.PanelLastContact.Name = "PanelLastContact"
        Me.PanelLastContact.Size = New System.Drawing.Size(48, 41)
        Me.PanelLastContact.TabIndex = 26
        '
        'PanelSocial
        '
        Me.PanelSocial.BackgroundImage = CType(resources.GetObject("PanelSocial.BackgroundImage"), System.Drawing.Image)
        Me.PanelSocial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSocial.Location = New System.Drawing.Point(177, 493)
        Me.PanelSocial.Name = "PanelSocial"
        Me.PanelSocial.Size = New System.Drawing.Size(45, 25)
        Me.PanelSocial.TabIndex = 27
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(455, 505)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(59, 13)
        Me.LinkLabel1.TabIndex = 28
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "LinkLabel1"
        Me.LinkLabel1.Visible = False
        '
        'ContextMenuB
        '
        Me.ContextMenuB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CarteDeFidélitéToolStripMenuItem})
        Me.ContextMenuB.Name = "ContextMenuB"
        Me.ContextMenuB.Size = New System.Drawing.Size(236, 26)
        '
        'CarteDeFidélitéToolStripMenuItem
        '
        Me.CarteDeFidélitéToolStripMenuItem.Name = "CarteDeFidélitéToolStripMenuItem"
        Me.CarteDeFidélitéToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.CarteDeFidélitéToolStripMenuItem.Text = "Impression carte de fidélité"
        '
        'PanelBuy
        '
        Me.PanelBuy.BackgroundImage = CType(resources.GetObject("PanelBuy.BackgroundImage"), System.Drawing.Image)
        Me.PanelBuy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBuy.Location = New System.Drawing.Point(228, 493)
        Me.PanelBuy.Name = "PanelBuy"
        Me.PanelBuy.Size = New System.Drawing.Size(45, 25)
        Me.PanelBuy.TabIndex = 29
        '
        'FormP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(892, 547)
        Me.Controls.Add(Me.PanelBuy)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.P_Help)
        Me.Controls.Add(Me.Marketing_Infos)
        Me.Controls.Add(Me.LabelSearchMin)
        Me.Controls.Add(Me.PanelSocial)
        Me.Controls.Add(Me.PanelStart)
        Me.Controls.Add(Me.LabelSearch)
        Me.Controls.Add(Me.PanelLastContact)
        Me.Controls.Add(Me.PanelSimilaire)
        Me.Controls.Add(Me.PanelFooter)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.PanelResult)
        Me.Controls.Add(Me.GroupInfos)
        Me.Controls.Add(Me.GroupBoxL)
        Me.Controls.Add(Me.PanelBest)
        Me.Controls.Add(Me.PanelListe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WelreVel 2020 - Suivi & Fidelisation des Clients"
        Me.GroupBoxL.ResumeLayout(False)
        Me.GroupBoxL.PerformLayout()
        CType(Me.FicheClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fidelite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SendMailPerso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupInfos.ResumeLayout(False)
        Me.GroupInfos.PerformLayout()
        CType(Me.P_edit_transactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.A2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.A1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlerteImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Fidelite.ResumeLayout(False)
        Me.Panel_Fidelite.PerformLayout()
        CType(Me.GestFidelite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGroupes.ResumeLayout(False)
        CType(Me.RB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecentTouch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTendance.ResumeLayout(False)
        Me.PanelTendance.PerformLayout()
        CType(Me.T_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tendance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.navigueData.ResumeLayout(False)
        CType(Me.RightNavigue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftNavigue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaddNC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFooter.ResumeLayout(False)
        Me.PanelFooter.PerformLayout()
        CType(Me.errorpanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Badge.ResumeLayout(False)
        Me.Badge.PerformLayout()
        CType(Me.barrePurple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barreGray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Phonning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_stat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstContactNonRecent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_Menu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuA.ResumeLayout(False)
        Me.P_Help.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStart.ResumeLayout(False)
        Me.Marketing_Infos.ResumeLayout(False)
        Me.ContextMenuB.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
