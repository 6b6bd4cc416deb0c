Module ToExcel
    Public Sub SaveToExcel()
        Dim ch As String = ""
        Dim fic As New SaveFileDialog
        fic.Filter = "CSV (*.csv)|*.csv"
        fic.FileName = ""
        fic.Title = "Export to csv file"
        fic.ShowDialog()
        ' Cancelling leaves FileName empty, so nothing is written.
        If fic.FileName = "" Then Exit Sub

        Dim cli As New Cclient

        ch = ch & cli.toHeader & sl
        Dim i As Integer
        For i = 0 To translate.FoP.BaseClients.Count - 1
            cli = translate.FoP.BaseClients(i)
            ' Only clients whose issupp is 0 are exported, after the header row.
            If cli.issupp = 0 Then
                ch = ch & cli.toCvs & sl
            End If
        Next
        SauverTexte(fic.FileName, ch)
        fic.Dispose()


    End Sub

    ''' <summary>
    ''' Reads a file of the export's own format (its header line, then one customer per line) and
    ''' adds the customers as recupConnect adds those of the web site: the ones already in the base
    ''' and the mails without @ are skipped. No customer is added beyond the level's limit, PaddNC's.
    ''' </summary>
    Public Sub ImportCSV()
        If FoP.limiteAtteinte(NumberContact) Then Exit Sub

        Dim fic As New OpenFileDialog
        fic.Filter = "CSV (*.csv)|*.csv"
        fic.FileName = ""
        fic.Title = "Import a csv file"
        fic.ShowDialog()
        If fic.FileName = "" Then Exit Sub
        Dim lignes() As String = My.Computer.FileSystem.ReadAllText(fic.FileName).Replace(vbCr, "").Split(vbLf)
        fic.Dispose()

        ' The first line is the header.
        For i As Integer = 1 To lignes.Length - 1
            If lignes(i).Trim <> "" Then
                Dim champs() As String = (lignes(i) & ";;;;;;;;").Split(";"c)
                Dim c As New Cclient
                c.nom = champs(0) : c.prenom = champs(1) : c.mail = champs(2)
                c.tel = champs(3) : c.port = champs(4) : c.batiment = champs(5)
                c.adresse = champs(6) : c.codepostal = champs(7) : c.commune = champs(8)
                If Not FoP.BaseClients.isAlwaysHere(c.mail, c.nom, c.prenom) And (c.mail.Trim = "" Or c.mail.IndexOf("@") <> -1) Then
                    If FoP.limiteAtteinte(FoP.BaseClients.Count) Then Exit For
                    c.isnew = True
                    FoP.BaseClients.Add(c)
                End If
            End If
        Next

        FoP.lastSearch = ""
        FoP.modelstclient()
        SauvegardeClients(FoP.BaseClients, UserFolder & "\basecontact.xml")
        NumberContact = FoP.BaseClients.Count
    End Sub

End Module
