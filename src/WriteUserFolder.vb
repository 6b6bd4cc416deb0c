' Prepares a per-machine working folder under ALLUSERSPROFILE, seeds its template subfolders from
' the startup folder, and stores the path in UserFolder, which the image helpers build their
' target paths from. The module also holds state shared with other code, such as the altern toggle
' and the extendmails flag that SendEmail uses. Several file helpers swallow errors and return ""
' or False instead. InitialisePathUser should run before AquerirIMG or CopieIMG, because
' UserFolder stays Nothing until it is set.
Imports System.IO
Imports System.Text
Module WriteUserFolder
    Public UserFolder As String
    Public MessagesErr As String
    Public LastTest As String
    Public errormail As Boolean = False
    ''' <summary>
    ''' Read by SendEmail: when True, a failed single-recipient send is retried with prov2 and then
    ''' prov1.
    ''' </summary>
    Public extendmails As Boolean = False
    ''' <summary>
    ''' Provider toggle for SendEmail when two SMTP users are set; 0 means mail1 goes next and 1
    ''' means mail2.
    ''' </summary>
    Public altern As Integer = 0
    Public mem_transaction As String = ""
    ''' <summary>
    ''' CreatePathUser runs outside the Try, so its exceptions reach the caller. UserFolder is set
    ''' only when the CRM folder exists afterwards; otherwise it keeps its previous value.
    ''' </summary>
    Public Sub InitialisePathUser()
        CreatePathUser()

        Try
            Dim sSource As String
            sSource = Environment.GetEnvironmentVariable("ALLUSERSPROFILE")
            sSource = sSource & "\NorvoVel\CRM"
            If Directory.Exists(sSource) Then
                UserFolder = sSource
            End If
        Catch ex As Exception
            UserFolder = ""
        End Try
    End Sub
    ''' <summary>
    ''' Builds the folder chain one level at a time, and only when the ALLUSERSPROFILE folder itself
    ''' exists. An unset variable makes the ToString call throw.
    ''' </summary>
    Public Sub CreatePathUser()
        Dim baseAllUserProfile As String = Environment.GetEnvironmentVariable("ALLUSERSPROFILE")
        Dim Value_dir As String = baseAllUserProfile.ToString
        If Directory.Exists(Value_dir) Then
            Value_dir = Value_dir & "\NorvoVel"
            If Not Directory.Exists(Value_dir) Then
                Directory.CreateDirectory(Value_dir)
            End If
            If Directory.Exists(Value_dir) Then
                Value_dir = Value_dir & "\CRM"
                If Not Directory.Exists(Value_dir) Then
                    Directory.CreateDirectory(Value_dir)
                End If
            End If
        End If
        ' The subfolders below are created whatever happened above, since
        ' Directory.CreateDirectory also creates any missing parent folders.
        Dim Folder_CRM As String = baseAllUserProfile.ToString & "\NorvoVel\CRM"


        Dim Folder_Temp As String = Folder_CRM & "\Temp"
        If Not Directory.Exists(Folder_Temp) Then Directory.CreateDirectory(Folder_Temp)

        Dim Folder_deco_stat As String = Folder_CRM & "\deco_stat"
        If Not Directory.Exists(Folder_deco_stat) Then Directory.CreateDirectory(Folder_deco_stat)

        Dim Folder_mylogo As String = Folder_CRM & "\mylogo"
        If Not Directory.Exists(Folder_mylogo) Then Directory.CreateDirectory(Folder_mylogo)


        Dim Folder_modeles As String = Folder_CRM & "\modeles"
        ' A new template folder receives only .xml, .jpg and .mod files, while an existing one is
        ' completed with .html and .css as well. Those two types therefore arrive on the next run.
        ' Files already present are never overwritten.
        If Not Directory.Exists(Folder_modeles) Then
            Directory.CreateDirectory(Folder_modeles)
            CopieRepertoire(Application.StartupPath & "\modeles", Folder_modeles)
        Else
            CompleteRepertoire(Application.StartupPath & "\modeles", Folder_modeles)
        End If

        Dim Folder_themes As String = Folder_CRM & "\themes"
        If Not Directory.Exists(Folder_themes) Then
            Directory.CreateDirectory(Folder_themes)
            CopieRepertoire(Application.StartupPath & "\themes", Folder_themes)
        Else
            CompleteRepertoire(Application.StartupPath & "\themes", Folder_themes)
        End If

        Dim Folder_nl_themes As String = Folder_CRM & "\nl_themes"
        If Not Directory.Exists(Folder_nl_themes) Then
            Directory.CreateDirectory(Folder_nl_themes)
            CopieRepertoire(Application.StartupPath & "\nl_themes", Folder_nl_themes)
        Else
            CompleteRepertoire(Application.StartupPath & "\nl_themes", Folder_nl_themes)
        End If


        Dim Folder_phoning As String = Folder_CRM & "\phoning"
        If Not Directory.Exists(Folder_phoning) Then Directory.CreateDirectory(Folder_phoning)

        Dim Folder_ExportHtmlImg As String = Folder_CRM & "\ExportHtmlImg"
        If Not Directory.Exists(Folder_ExportHtmlImg) Then Directory.CreateDirectory(Folder_ExportHtmlImg)


        Dim Folder_backup As String = Folder_CRM & "\backup"
        If Not Directory.Exists(Folder_backup) Then Directory.CreateDirectory(Folder_backup)

    End Sub

    ''' <summary>
    ''' Returns True if any writer succeeded. WriteAllText is tried first; only if it fails are the
    ''' legacy FileOpen/PrintLine writer on file number 1 and then a FileStream with UTF-8 bytes
    ''' tried. MessagesErr is reset on each call and collects failures tagged 2, 3 and 1, in that
    ''' order.
    ''' </summary>
    Public Function WriteTexte(ByVal sFile As String, ByVal texte As String) As Boolean
        MessagesErr = ""
        Dim r As Boolean
        Dim s As Boolean = False
        Try
            My.Computer.FileSystem.WriteAllText(sFile, texte, False)
            s = True
        Catch Excep As Exception
            MessagesErr = MessagesErr & "2: " & Excep.Message & vbCrLf
        End Try
        If s Then
            r = True
        Else
            Try
                FileOpen(1, sFile, OpenMode.Output)
                PrintLine(1, texte)
                FileClose(1)
                s = True
            Catch Excep As Exception
                FileClose(1)
                MessagesErr = MessagesErr & "3: " & Excep.Message & vbCrLf
            End Try
            ' Runs even when PrintLine succeeded, and File.Create starts the file afresh, so these
            ' UTF-8 bytes replace that output.
            Try
                Dim objStream As FileStream
                objStream = File.Create(sFile)
                Dim Bytes() As Byte = New UTF8Encoding(True).GetBytes(texte)
                objStream.Write(Bytes, 0, Bytes.Length)
                objStream.Close()
                s = True
            Catch Excep As Exception
                MessagesErr = MessagesErr & "1: " & Excep.Message & vbCrLf
            End Try
            If s Then r = True
        End If
        Return r
    End Function
    ''' <summary>
    ''' Reads with Encoding.Default. Any failure returns "", the same result as an empty file.
    ''' </summary>
    Public Function LireCode(ByVal [FilePath] As String) As String
        Dim strCode As String = ""
        Try
            strCode = My.Computer.FileSystem.ReadAllText([FilePath], System.Text.Encoding.Default)
        Catch ex As Exception
            strCode = ""
        End Try
        Return strCode
    End Function
    Private Sub CopieRepertoire(ByVal FolderBase As String, ByVal FolderDest As String)
        Try
            For Each dir As String In Directory.GetFileSystemEntries(FolderBase)
                ' Takes the entry's name relative to FolderBase. For FolderBase "C:\app\modeles"
                ' (14 characters) and entry "C:\app\modeles\a.xml", Mid from position 15 gives
                ' "\a.xml", and removing the backslashes leaves "a.xml".
                Dim Dir1 As String = Mid(dir, Len(FolderBase) + 1)
                Dir1 = Replace(Dir1, "\", "")
                ' The extension test is a case-sensitive substring match, so "b.xml.old" is copied
                ' but "C.JPG" is not. Folders fail File.Exists and are skipped, and a missing
                ' source folder copies nothing.
                If (File.Exists(dir) And ((Dir1.IndexOf(".xml") <> -1) Or (Dir1.IndexOf(".jpg") <> -1) Or (Dir1.IndexOf(".mod") <> -1))) Then
                    CopieFileExecute(dir, FolderDest & "\" & Dir1)
                End If
            Next dir
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies only when the destination is absent; failures are ignored.
    ''' </summary>
    Public Sub CopieFileExecute(ByVal FileBase As String, ByVal FileDest As String)
        Try
            If Not File.Exists(FileDest) Then
                FileCopy(FileBase, FileDest)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same walk as CopieRepertoire, but it also accepts .html and .css files. All errors,
    ''' including a missing source folder, are swallowed.
    ''' </summary>
    Private Sub CompleteRepertoire(ByVal FolderBase As String, ByVal FolderDest As String)
        Try
            For Each dir As String In Directory.GetFileSystemEntries(FolderBase)
                Dim Dir1 As String = Mid(dir, Len(FolderBase) + 1)
                Dir1 = Replace(Dir1, "\", "")
                If (File.Exists(dir) And ((Dir1.IndexOf(".xml") <> -1) Or (Dir1.IndexOf(".jpg") <> -1) Or (Dir1.IndexOf(".html") <> -1) Or (Dir1.IndexOf(".css") <> -1) Or (Dir1.IndexOf(".mod") <> -1))) Then
                    CopieFileExecute(dir, FolderDest & "\" & Dir1)
                End If
            Next dir
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same check-then-copy as CopieFileExecute, with failures ignored.
    ''' </summary>
    Private Sub CompleteFileExecute(ByVal FileBase As String, ByVal FileDest As String)
        Try
            If Not File.Exists(FileDest) Then
                FileCopy(FileBase, FileDest)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Trims and capitalises only the first letter, so " dUPONT " becomes "Dupont". For an empty
    ''' string, Mid gets length -1 and throws, so the emptied input is returned.
    ''' </summary>
    Public Function renametransaction(ByVal n As String) As Object
        n = n.ToLower.Trim
        Dim ln_nom As String = ""
        Try
            ln_nom = Mid(n, 1, 1).ToUpper
            ln_nom = ln_nom & Mid(n, 2, (n.Length - 1)).ToLower
        Catch ex As Exception
            Return n
        End Try
        Return ln_nom
    End Function
    Public Function LireTexte(ByVal [FilePath] As String) As String
        Dim strCode As String = ""
        Try
            strCode = My.Computer.FileSystem.ReadAllText([FilePath], System.Text.Encoding.ASCII)
            ' Folds every line ending to CRLF through a "_br" placeholder. CRLF must be replaced
            ' first; replacing LF first would leave the CR to become a second break. Any "_br"
            ' already in the text also turns into a line break, and ASCII decoding turns non-ASCII
            ' bytes into "?".
            strCode = strCode.Replace(vbCrLf, "_br")
            strCode = strCode.Replace(vbLf, "_br")
            strCode = strCode.Replace(vbCr, "_br")
            strCode = strCode.Replace("_br", vbCrLf)
        Catch ex As Exception
            strCode = ""
        End Try
        Return strCode
    End Function
    ''' <summary>
    ''' Overwrites the file without error handling, so failures reach the caller.
    ''' </summary>
    Public Sub SauverTexte(ByVal [FilePath] As String, ByVal texte As String)
        My.Computer.FileSystem.WriteAllText([FilePath], texte, False)
    End Sub
    ''' <summary>
    ''' Returns only the file name, with the resized copy stored in UserFolder\mylogo. Cancelling
    ''' returns "" and writes nothing. Any older copy is deleted first, and a failed resize is
    ''' retried once; when the retry fails too, "" is returned.
    ''' </summary>
    Public Function AquerirIMG() As String
        Dim fdlg As OpenFileDialog

        fdlg = New OpenFileDialog
        fdlg.Filter = "JPG(*.jpg)|*.jpg"
        fdlg.FileName = ""
        fdlg.Multiselect = False
        fdlg.Title = "Select image ...."
        ' The dialog result is not checked. Because FileName was cleared beforehand, a cancel
        ' leaves it "" and skips the copy.
        fdlg.ShowDialog()
        Dim retnom As String = ""
        If fdlg.FileName <> "" Then
            retnom = Nomfichier(fdlg.FileName)
            Dim copiepath As String = UserFolder
            copiepath = copiepath & "\mylogo\" & retnom
            Try
                Kill(copiepath)
            Catch ex As Exception
            End Try
            Try
                File.Delete(copiepath)
            Catch ex As Exception
            End Try
            Try
                SimplifieImageToIE(fdlg.FileName, copiepath)
            Catch ex As Exception
                Try
                    SimplifieImageToIE(fdlg.FileName, copiepath)
                Catch ex1 As Exception
                    retnom = ""
                End Try
            End Try
        End If
        fdlg.Dispose()
        Return retnom
    End Function
    Public Function Nomfichier(ByVal nomcomplet As String) As String
        ' Dir returns "" when no file matches; the code then shows a message box and returns "".
        ' Otherwise forward slashes become backslashes and the last segment is returned, so
        ' "C:/img/logo.jpg" gives "logo.jpg".
        If Dir(nomcomplet) <> "" Then
            Dim tablist() As String
            tablist = Split(nomcomplet.Replace("/", "\"), "\", -1, CompareMethod.Text)
            Return tablist(UBound(tablist))
        Else
            MsgBox("Le fichier n'existe pas : " & nomcomplet)
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Copies the file into UserFolder\Temp under NewName, deleting any older copy first and
    ''' retrying the copy once. Every failure is silent, so the caller cannot tell whether the copy
    ''' exists.
    ''' </summary>
    Public Sub CopieIMG(ByVal path As String, ByVal NewName As String)
        Dim copiepath As String = UserFolder
        copiepath = copiepath & "\Temp\" & NewName
        Try
            Kill(copiepath)
        Catch ex As Exception
        End Try
        Try
            File.Delete(copiepath)
        Catch ex As Exception
        End Try
        Try
            FileCopy(path, copiepath)
        Catch ex As Exception
            Try
                FileCopy(path, copiepath)
            Catch ex1 As Exception
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Scales images taller than 80 px to 80 px high, keeping the ratio. For example, 400x200
    ''' becomes 160x80. Image.FromFile keeps the source locked until the Dispose below. A failed
    ''' save reaches the caller.
    ''' </summary>
    Public Sub SimplifieImageToIE(ByVal FileSource As String, ByVal FileImg As String)
        Dim ImgOrig As Drawing.Image = Drawing.Image.FromFile(FileSource)
        ' Only an upper-case ".JPG" is lowercased; other casings are kept.
        FileImg = FileImg.Replace(".JPG", ".jpg")
        Dim myEncoderParameters As New Imaging.EncoderParameters(1)
        ' Save with high quality
        myEncoderParameters.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, 99L)
        Dim myImageCodecInfo As Imaging.ImageCodecInfo
        myImageCodecInfo = GetEncoderInfo("image/jpeg")

        ' Save the image as JPEG.
        Dim width As Integer = ImgOrig.Width
        Dim height As Integer = ImgOrig.Height
        ' The ratio is taken before height is replaced. For 100x300 it is about 0.333, so the
        ' result is CInt(26.67) = 27 by 80. Images up to 80 px high keep their size but are still
        ' re-encoded.
        Dim ratio As Single = width / height
        If height > 80 Then
            height = 80
            width = CInt(height * ratio)
        End If
        Dim bmp As New Bitmap(width, height)
        Dim grph As Graphics = Graphics.FromImage(bmp)
        grph.DrawImage(ImgOrig, 0, 0, width, height)
        Try
            ' Through a stream, so that MONO_IOMAP maps the path's backslashes.
            Using flux As New FileStream(FileImg, FileMode.Create)
                bmp.Save(flux, myImageCodecInfo, myEncoderParameters)
            End Using
        Finally
            grph.Dispose()
            bmp.Dispose()
            ImgOrig.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first installed encoder whose MimeType equals the argument exactly.
    ''' </summary>
    Private Function GetEncoderInfo(ByVal mimeType As String) As Imaging.ImageCodecInfo
        Dim j As Integer
        Dim encoders As Imaging.ImageCodecInfo()
        encoders = Imaging.ImageCodecInfo.GetImageEncoders()
        For j = 0 To encoders.Length
            If encoders(j).MimeType = mimeType Then
                Return encoders(j)
            End If
        Next j
        GetEncoderInfo = Nothing
    End Function
    ''' <summary>
    ''' Lower-cases and trims, strips the listed French accents and semicolons, then capitalises the
    ''' first letter, so " SAINT-ÉTIENNE; " becomes "Saint-etienne". Each double space is replaced
    ''' in one pass, so three spaces shrink to two. Empty input comes back as "", as in
    ''' renametransaction.
    ''' </summary>
    Public Function renameVille(ByVal n As String) As Object
        n = n.ToLower.Trim
        n = n.Replace("é", "e") : n = n.Replace("è", "e") : n = n.Replace("à", "a")
        n = n.Replace("â", "a") : n = n.Replace("ê", "e") : n = n.Replace("î", "i")
        n = n.Replace("ô", "o") : n = n.Replace(";", "") : n = n.Replace("  ", " ")

        Dim ln_nom As String = ""
        Try
            ln_nom = Mid(n, 1, 1).ToUpper
            ln_nom = ln_nom & Mid(n, 2, (n.Length - 1)).ToLower
        Catch ex As Exception
            Return n
        End Try
        Return ln_nom
    End Function
End Module
