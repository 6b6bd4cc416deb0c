Public Class NewListe
    Public Sub New(ByVal t As PhoningList)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        phoningL = t

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub
    Friend phoningL As PhoningList
    Dim mem_suggest As String = ""
    Dim notags As Boolean = True




    Private Sub rechercheAllGroup()
        notags = True
        Dim monclient As Cclient

        For i As Integer = 0 To FoP.BaseClients.Count - 1
            monclient = FoP.BaseClients.Item(i)

            If monclient.issupp = 0 Then loadtagstosuggest(monclient.tags)

        Next
        ' This disables group selection when no active contact has any tag.
        If notags Then
            RadioChoice2.Enabled = False
            ListBoxGroupes.Enabled = False
        End If
    End Sub
    Private Sub loadtagstosuggest(ByVal tags As String)
        If tags <> " " And tags <> "" Then
            Dim mytags As String() = tags.Split(" "c)
            For Each element As String In mytags
                ' The leading space makes each test a whole-tag match against the space-terminated
                ' list, e.g. " vip client " holds " vip " but not " vi ". The test is
                ' case-sensitive.
                If element <> "" And element <> " " And (" " & mem_suggest).IndexOf(" " & element & " ") = -1 Then
                    ListBoxGroupes.Items.Add(element)
                    notags = False
                    mem_suggest = mem_suggest & element.Trim & " "
                End If
            Next
        End If
    End Sub

    Private Sub NewListe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rechercheAllGroup()
        traductionChamps()
    End Sub


    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Dim leclientsel As New Cclients
        Dim leclient As Cclient
        Dim groupeChoisi As String = ""

        'selection du tags
        If RadioChoice2.Checked Then
            'quand le tag est vide 
            Try
                ' With no group selected, SelectedItem is Nothing and the call throws. groupeChoisi
                ' then stays empty, so every active contact is taken.
                groupeChoisi = ListBoxGroupes.SelectedItem.ToString.ToLower
            Catch ex As Exception
                groupeChoisi = ""
            End Try
        End If

        'chargegment du phoning 
        For i As Integer = 0 To FoP.BaseClients.Count - 1
            leclient = FoP.BaseClients.Item(i)
            ' This writes back into the shared BaseClients entry so that ToLower cannot fail on
            ' Nothing.
            If leclient.tags Is Nothing Then leclient.tags = ""
            If leclient.issupp = 0 Then
                ' An empty filter takes all contacts. Otherwise it is a case-insensitive whole-tag
                ' test on the space-separated tags.
                If groupeChoisi = "" Or (" " & leclient.tags.ToLower & " ").IndexOf(" " & groupeChoisi & " ") <> -1 Then
                    Dim monc As New Cclient
                    monc.ID = leclient.ID
                    monc.IDB = leclient.IDB
                    monc.intouch = 0
                    monc.commentaire = ""
                    leclientsel.Add(monc)
                End If
            End If
        Next
        'cherche le nom du nouveau phoning
        Dim Quoi As String = TextName.Text
        Dim Quoi2 As String = TextName.Text
        Dim LeFichier As String = UserFolder & "\phoning\" & Quoi & ".xml"
        If System.IO.File.Exists(LeFichier) Then
            Quoi2 = Quoi & "-2"
            LeFichier = UserFolder & "\phoning\" & Quoi2 & ".xml"
            If System.IO.File.Exists(LeFichier) Then
                ' The parts are not zero-padded, so day 5 at 14:07:09 gives "_514709". This name
                ' is not checked for existence.
                Quoi2 = Quoi & "_" & Date.Now.Day & Date.Now.Hour & Date.Now.Minute & Date.Now.Second
                LeFichier = UserFolder & "\phoning\" & Quoi2 & ".xml"
            End If
        End If

        SauvegardePhoningList(leclientsel, LeFichier)

        'maj de table phoning form
        If phoningL IsNot Nothing Then
            ' This keeps the name the file was really saved under, which may carry a suffix.
            var_phoning = Quoi2
            phoningL.ListePhoning()
        End If


        Me.Close()

    End Sub

    Private Sub BtnFermer_Click(sender As Object, e As EventArgs) Handles BtnFermer.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' traduction des message dans le programme
    ''' </summary>
    Private Sub traductionChamps()
        'langage de base
        If LangageApplication = "fr-FR" Then
            ' French keeps the texts set in the designer.
            Exit Sub
        End If
        'langage d'usage
        Me.Text = " New call list"
        Lb_nouvelle_liste.Text = "Name of phoning :"
        BtnOK.Text = "OK"
        BtnFermer.Text = "Close"
        'langage suivant
        If LangageApplication = "it-IT" Then
            Me.Text = "  Nuova lista di chiamata"
            Lb_nouvelle_liste.Text = "Nome di telefonare :"
            BtnOK.Text = "OK"
            BtnFermer.Text = "Chiudere"
        End If
        If LangageApplication = "base" Then
            Me.Text = "  Nouvelle liste d'appel"
            Lb_nouvelle_liste.Text = "Name of phoning :"
            BtnOK.Text = "OK"
            BtnFermer.Text = "Fermer"
        End If
    End Sub


End Class
