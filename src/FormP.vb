' Declares the fields of a Windows Forms form whose class is split over partial declarations; the
' DesignerGenerated attribute marks it as a class the Windows Forms designer manages. The first
' group holds plain state (data objects, counters, cached strings) and the second group holds the
' form's controls and menu items, each declared WithEvents so methods of the class can bind to
' their events with Handles clauses. Friend fields can be read and replaced by any code in the
' same assembly, while Private ones are reachable only from this class's own partial declarations.
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend, so code elsewhere in the assembly may swap this object out from under the form; any
    ''' code holding an earlier reference keeps the old instance.
    ''' </summary>
    Friend BaseClients As Cclients
    Friend notesSupp As Cnotes
    ''' <summary>
    ''' As an Integer field it holds 0 until something assigns it, so readers cannot tell "not yet
    ''' set" apart from an assigned 0.
    ''' </summary>
    Friend ID_Client As Integer
    Friend EditClient As Cclient
    ''' <summary>
    ''' A String field left without an initializer is Nothing until assigned, so calling a String
    ''' method on it before then throws NullReferenceException, unlike mem_suggest and mem_dossiers
    ''' below.
    ''' </summary>
    Private SurbrillantIdClient As String
    Friend transac As transactions
    ''' <summary>
    ''' Declared without WithEvents, so Handles clauses cannot bind to this object; any event wiring
    ''' for it has to go through AddHandler and be undone with RemoveHandler.
    ''' </summary>
    Friend RechercheAvanceUser As RechercheAvanceUserControl
    Friend Globaltableaudebord As tableaudebord
    ''' <summary>
    ''' Integer field that starts at 0 when the form is constructed.
    ''' </summary>
    Private posisearch As Integer
    Private myconseils As Cconseils
    Private nomprop As String
    ''' <summary>
    ''' LeftPanneaux and EcartPanneaux both start at 0 and stay there until some code assigns them.
    ''' </summary>
    Private LeftPanneaux As Integer
    Private EcartPanneaux As Integer
    Private nbContact As Integer
    ''' <summary>
    ''' A Label held outside the designer's WithEvents list, so the same AddHandler rule as
    ''' RechercheAvanceUser applies to its events.
    ''' </summary>
    Private LabelnbContact As Label
    Private RechercheAvan As RechercheAvance
    ''' <summary>
    ''' Boolean field that starts as False.
    ''' </summary>
    Private changeEnCours As Boolean
    ''' <summary>
    ''' Friend and Nothing until first assigned, so both this class and other code in the assembly
    ''' may write it, and readers must allow for Nothing.
    ''' </summary>
    Friend lastSearch As String
    ''' <summary>
    ''' Initialised to an empty string rather than left as Nothing, so comparisons, concatenation
    ''' and Length work on it and on mem_dossiers before their first real assignment.
    ''' </summary>
    Private mem_suggest As String = ""
    Private mem_dossiers As String = ""
    Private future_x As Integer

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one of them detaches
    ''' every Handles-bound handler from the old control and attaches it to the new one.
    ''' </summary>
    Friend WithEvents GroupBoxL As System.Windows.Forms.GroupBox
    Friend WithEvents T_Prenom As System.Windows.Forms.TextBox
    Friend WithEvents T_Nom As System.Windows.Forms.TextBox
    Friend WithEvents Lb_prenom As System.Windows.Forms.Label
    Friend WithEvents Lb_Nom As System.Windows.Forms.Label
    Friend WithEvents T_Code_Postal As System.Windows.Forms.TextBox
    Friend WithEvents Lb_postalcode As System.Windows.Forms.Label
    Friend WithEvents T_Mail As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Lb_phone As System.Windows.Forms.Label
    Friend WithEvents T_Tel As System.Windows.Forms.TextBox
    Friend WithEvents T_Adresse As System.Windows.Forms.TextBox
    Friend WithEvents Lb_adresse As System.Windows.Forms.Label
    Friend WithEvents T_Ville As System.Windows.Forms.TextBox
    Friend WithEvents Lb_ville As System.Windows.Forms.Label
    Friend WithEvents Lb_batiment As System.Windows.Forms.Label
    Friend WithEvents T_Bat As System.Windows.Forms.TextBox
    Friend WithEvents GroupInfos As System.Windows.Forms.GroupBox
    Friend WithEvents TextRecherche As System.Windows.Forms.TextBox
    Friend WithEvents Lb_rechercher As System.Windows.Forms.Label
    Friend WithEvents Lb_portable As System.Windows.Forms.Label
    Friend WithEvents T_port As System.Windows.Forms.TextBox
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents PanelFooter As System.Windows.Forms.Panel
    Friend WithEvents Lb_nouveauClient As System.Windows.Forms.Label
    Friend WithEvents PaddNC As System.Windows.Forms.PictureBox
    Friend WithEvents BtnAddValid As System.Windows.Forms.Button
    Friend WithEvents PanelResult As System.Windows.Forms.Panel
    Friend WithEvents LabelSearch As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents Labelcommentaire As System.Windows.Forms.Label
    Friend WithEvents TextCommentaire As System.Windows.Forms.TextBox
    Friend WithEvents tendance As System.Windows.Forms.PictureBox
    Friend WithEvents PanelTendance As System.Windows.Forms.Panel
    Friend WithEvents T_A As System.Windows.Forms.PictureBox
    Friend WithEvents T_D As System.Windows.Forms.PictureBox
    Friend WithEvents T_C As System.Windows.Forms.PictureBox
    Friend WithEvents T_B As System.Windows.Forms.PictureBox
    Friend WithEvents T_E As System.Windows.Forms.PictureBox
    Friend WithEvents T_F As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabelSuppClient As System.Windows.Forms.LinkLabel
    Friend WithEvents P_Menu As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuA As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EnvoyerDesEmails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RB As System.Windows.Forms.PictureBox
    Friend WithEvents RA As System.Windows.Forms.PictureBox
    Friend WithEvents RecentTouch As System.Windows.Forms.PictureBox
    Friend WithEvents LabelCR As System.Windows.Forms.Label
    Friend WithEvents LabelG As System.Windows.Forms.Label
    Friend WithEvents Groupes As System.Windows.Forms.Label
    Friend WithEvents PanelGroupes As System.Windows.Forms.Panel
    Friend WithEvents ListBoxGroupes As System.Windows.Forms.ListBox
    Friend WithEvents GroupAdd As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboGroupes As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents AideWelreVelTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebloquerMonWelreVel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelListe As System.Windows.Forms.Panel
    Friend WithEvents LstContactNonRecent As System.Windows.Forms.PictureBox
    Friend WithEvents PanelBest As System.Windows.Forms.Panel
    Friend WithEvents SendMailPerso As System.Windows.Forms.PictureBox
    Friend WithEvents OptionsGenerales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Fidelite As System.Windows.Forms.PictureBox
    Friend WithEvents P_Help As System.Windows.Forms.Panel
    Friend WithEvents LabelHelp As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Same UI-thread Tick behaviour as TimerSearch.
    ''' </summary>
    Friend WithEvents TimerAnim As System.Windows.Forms.Timer
    Friend WithEvents P_stat As System.Windows.Forms.PictureBox
    Friend WithEvents PanelSimilaire As System.Windows.Forms.Panel
    Friend WithEvents PanelStart As System.Windows.Forms.Panel
    Friend WithEvents LabelStart As System.Windows.Forms.Label
    Friend WithEvents Panel_Fidelite As System.Windows.Forms.Panel
    Friend WithEvents ImgPoints As System.Windows.Forms.PictureBox
    Friend WithEvents Lb_Points As System.Windows.Forms.Label
    Friend WithEvents LabelPoints As System.Windows.Forms.Label
    Friend WithEvents GestFidelite As System.Windows.Forms.PictureBox
    Friend WithEvents Marketing_Infos As System.Windows.Forms.Panel
    Friend WithEvents MarketTitle As System.Windows.Forms.Label
    Friend WithEvents Market_text As System.Windows.Forms.Label
    Friend WithEvents Phonning As System.Windows.Forms.PictureBox
    Friend WithEvents Badge As System.Windows.Forms.Panel
    Friend WithEvents P_start As System.Windows.Forms.PictureBox
    Friend WithEvents barreGray As System.Windows.Forms.PictureBox
    Friend WithEvents barrePurple As System.Windows.Forms.PictureBox
    Friend WithEvents LabelBonus As System.Windows.Forms.Label
    Friend WithEvents navigueData As System.Windows.Forms.Panel
    Friend WithEvents LeftNavigue As System.Windows.Forms.PictureBox
    Friend WithEvents LabelData As System.Windows.Forms.Label
    Friend WithEvents RightNavigue As System.Windows.Forms.PictureBox
    Friend WithEvents ImportExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecupererLesUtilisateursWeb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlerteImage As System.Windows.Forms.PictureBox
    Friend WithEvents A2 As System.Windows.Forms.PictureBox
    Friend WithEvents A1 As System.Windows.Forms.PictureBox
    Friend WithEvents P_edit_transactions As System.Windows.Forms.PictureBox
    Friend WithEvents PanelLastContact As System.Windows.Forms.Panel
    Friend WithEvents PanelSocial As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents FicheClient As System.Windows.Forms.PictureBox
    Friend WithEvents LabelSearchMin As System.Windows.Forms.Label
    Friend WithEvents RechercheAvance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboDossier As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_suivi_par As System.Windows.Forms.Label
    Friend WithEvents T_Reference As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents errorpanel As System.Windows.Forms.PictureBox
    Friend WithEvents T_DateNaissance As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Declared as a CheckBox, unlike the other Lb_ fields, which are Labels, so it carries a
    ''' Checked state and can raise CheckedChanged.
    ''' </summary>
    Friend WithEvents Lb_DateNaissance As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A second context menu alongside ContextMenuA; each ToolStripMenuItem field below is a
    ''' separate WithEvents target, so its Click handler binds through its own Handles clause.
    ''' </summary>
    Friend WithEvents ContextMenuB As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CarteDeFidélitéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelBuy As System.Windows.Forms.Panel
    Friend WithEvents ImporterUnCSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoirLesSauvegardeDeBaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
