Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread, answers its message and input boxes, and starts it
''' the way My.MyApplication does: the splash screen, whose timer opens FormP.
''' </summary>
Public Module Essai
    Private ReadOnly taches As New BlockingCollection(Of Action)
    Private filUI As Thread
    ''' <summary>The texts of the message boxes shown since the last Demarrer.</summary>
    Public Messages As New List(Of String)
    ''' <summary>The answer given to Yes/No questions, and the text typed into an InputBox.</summary>
    Public Reponse As DialogResult = DialogResult.Yes
    Public Saisie As String = ""
    ''' <summary>Called with each other modal window (file dialogs, forms shown with ShowDialog).</summary>
    Public AutreDialogue As Action(Of Form)

    Public Sub SurUI(a As Action)
        If filUI Is Nothing Then
            filUI = New Thread(Sub()
                                   Dim minuterie As New Windows.Forms.Timer With {.Interval = 50}
                                   AddHandler minuterie.Tick, AddressOf RepondreDialogues
                                   minuterie.Start()
                                   For Each t In taches.GetConsumingEnumerable()
                                       t()
                                   Next
                               End Sub)
            filUI.IsBackground = True
            filUI.SetApartmentState(ApartmentState.STA)
            filUI.Start()
        End If
        Dim erreur As Exception = Nothing
        Dim fini As New ManualResetEventSlim
        taches.Add(Sub()
                       Try
                           a()
                       Catch ex As Exception
                           erreur = ex
                       End Try
                       fini.Set()
                   End Sub)
        If Not fini.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI thread")
        If erreur IsNot Nothing Then Throw New Exception(erreur.Message, erreur)
    End Sub

    Private Sub RepondreDialogues(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not f.Modal Then Continue For
            Dim champ = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If champ IsNot Nothing Then
                Messages.Add(CStr(champ.GetValue(f)))
                Dim boutons = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                Select Case boutons
                    Case MessageBoxButtons.OK : f.DialogResult = DialogResult.OK
                    Case MessageBoxButtons.OKCancel : f.DialogResult = If(Reponse = DialogResult.Yes, DialogResult.OK, DialogResult.Cancel)
                    Case Else : f.DialogResult = Reponse
                End Select
            ElseIf f.GetType() Is GetType(Form) Then
                ' Interaction.InputBox: a plain form with a text box and OK / Cancel.
                Dim saisieBox = f.Controls.OfType(Of TextBox).First()
                Messages.Add(f.Controls.OfType(Of Label).First().Text)
                saisieBox.Text = Saisie
                f.DialogResult = DialogResult.OK
            ElseIf AutreDialogue IsNot Nothing Then
                AutreDialogue(f)
            End If
        Next
    End Sub

    ''' <summary>The next file dialogs are answered with this path, typed and confirmed.</summary>
    Public Sub ChoisirFichier(chemin As String)
        AutreDialogue = Sub(d)
                            Dim dialogue = d.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d)
                            Dim champ = Function(nom As String) GetType(FileDialog).GetField(nom, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogue)
                            CType(champ("fileNameComboBox"), ComboBox).Text = chemin
                            CType(champ("openSaveButton"), Button).PerformClick()
                        End Sub
    End Sub

    ''' <summary>Pumps the UI thread's messages for the given time.</summary>
    Public Sub Attendre(millisecondes As Integer)
        Dim fin = Date.Now.AddMilliseconds(millisecondes)
        While Date.Now < fin
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>A new, empty user folder; ALLUSERSPROFILE points at it as the start command does.</summary>
    Public Function NouveauDossier() As String
        Dim d = Path.Combine(Path.GetTempPath(), "welrevel-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", d)
        Return d
    End Function

    Public Function CRM(dossier As String) As String
        Return Path.Combine(dossier, "NorvoVel", "CRM")
    End Function

    ''' <summary>
    ''' Starts the program as My.MyApplication does, on the UI thread, and returns the main window
    ''' once the splash screen's timer has opened it. Call it from within SurUI.
    ''' </summary>
    Public Function Demarrer() As FormP
        ' The program reads its own files (conseils.xml, deco_stat, themes, nl_themes) from
        ' Application.StartupPath, which is the test host's folder here: they are copied there.
        Dim depuis = AppDomain.CurrentDomain.BaseDirectory
        For Each fichier In {"conseils.xml"}.Concat(Directory.GetFiles(depuis, "*.*", SearchOption.AllDirectories).Where(Function(p) p.Contains("_stat/") Or p.Contains("themes/")).Select(Function(p) p.Substring(depuis.Length).TrimStart("/"c)))
            Dim vers = Path.Combine(Application.StartupPath, fichier)
            Directory.CreateDirectory(Path.GetDirectoryName(vers))
            If Not File.Exists(vers) Then File.Copy(Path.Combine(depuis, fichier), vers)
        Next
        ' The windows a failed test left open would be found by this one.
        For Each autre In Application.OpenForms.Cast(Of Form).ToList()
            autre.Close()
        Next
        ' A new process starts with the modules' first values.
        AppConfig.var_fidelitee = 2
        AppConfig.var_devise = "€"
        AppConfig.alertes = False
        AppConfig.base_distante = False
        AppConfig.edittransac = True
        AppConfig.VersionNumber = 0
        WriteUserFolder.mem_transaction = ""
        Messages.Clear()
        Reponse = DialogResult.Yes
        translate.FoP = Nothing
        Dim splash As New splashScreen
        splash.Show()
        Dim fin = Date.Now.AddSeconds(30)
        While (translate.FoP Is Nothing OrElse Not translate.FoP.Visible) And Date.Now < fin
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Attendre(200)
        Return translate.FoP
    End Function

    ''' <summary>Closes the main window as the user does; the splash screen closes with it.</summary>
    Public Sub Fermer(f As FormP)
        f.Close()
        Attendre(100)
        If translate.faP IsNot Nothing Then translate.faP.Close()
        If Not FoSplash.IsDisposed Then FoSplash.Close()
        Attendre(100)
    End Sub

    ''' <summary>A base of customers written as the program writes it, in a new user folder.</summary>
    Public Function DossierAvecClients(ParamArray clients As Cclient()) As String
        Dim d = NouveauDossier()
        WriteUserFolder.CreatePathUser()
        Dim base As New Cclients
        For Each c In clients
            base.Add(c)
        Next
        ModuleEnregistrement.SauvegardeClients(base, CRM(d) & "\basecontact.xml")
        Return d
    End Function

    Public Function Client(nom As String, prenom As String, mail As String) As Cclient
        Dim c As New Cclient With {.nom = nom, .prenom = prenom, .mail = mail}
        c.date_debut = Date.Now
        Return c
    End Function

    ''' <summary>Raises a control's event as the user does, through its protected On... method.</summary>
    Public Sub Declencher(cible As Object, evenement As String, Optional args As EventArgs = Nothing)
        Appeler(cible, "On" & evenement, If(args, EventArgs.Empty))
        Application.DoEvents()
    End Sub

    Public Function Souris() As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
    End Function

    ''' <summary>Calls a Private or Friend member of the form, as its event would.</summary>
    Public Function Appeler(cible As Object, nom As String, ParamArray args As Object()) As Object
        Dim m = cible.GetType().GetMethod(nom, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return m.Invoke(cible, args)
    End Function
End Module
