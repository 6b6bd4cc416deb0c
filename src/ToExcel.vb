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
            Dim found As Boolean = False

            ' Only clients whose issupp is 0 are exported, after the header row.
            If cli.issupp = 0 Then
                ch = ch & cli.toCvs & sl
            End If
        Next
        SauverTexte(fic.FileName, ch)
        fic.Dispose()


    End Sub

End Module
