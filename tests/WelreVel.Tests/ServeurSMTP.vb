Imports System.Net.Sockets

''' <summary>
''' The SMTP host: Debian's aiosmtpd on 127.0.0.1, keeping what it receives in a Maildir.
''' </summary>
Public Class ServeurSMTP
    Implements IDisposable
    ''' <summary>
    ''' Random.Next excludes the upper bound, so the port lies in 30000 to 39999.
    ''' </summary>
    Public ReadOnly Port As Integer = New Random().Next(30000, 40000)
    ''' <summary>
    ''' Each instance gets its own Maildir, so messages from different tests do not mix.
    ''' </summary>
    Private ReadOnly dossier As String = Path.Combine(Path.GetTempPath(), "welrevel-smtp-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly serveur As Process

    Public Sub New()
        serveur = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:" & Port & " -c aiosmtpd.handlers.Mailbox " & dossier) With {.UseShellExecute = False})
        ' Polls every 100 ms for up to 20 seconds until a TCP connection succeeds; only a
        ' SocketException is retried.
        Dim fin = Date.Now.AddSeconds(20)
        While Date.Now < fin
            Try
                Using c As New TcpClient("127.0.0.1", Port)
                    Exit Sub
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        End While
        Throw New TimeoutException("aiosmtpd")
    End Sub

    ''' <summary>Each message received: its To header, then its decoded body.</summary>
    Public Function Recus() As List(Of String)
        Dim liste As New List(Of String)
        ' The Maildir's "new" folder exists only once a message has arrived, so no folder means an
        ' empty result.
        If Not Directory.Exists(dossier & "/new") Then Return liste
        ' Sorting by write time lists messages in the order they were stored.
        For Each f In Directory.GetFiles(dossier & "/new").OrderBy(Function(x) File.GetLastWriteTimeUtc(x))
            ' Python prints To, Subject and the decoded body on one line, separated by spaces,
            ' falling back to UTF-8 when no charset is declared.
            Dim p = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-c ""import email,sys; m=email.message_from_file(open(sys.argv[1])); print(m['To'] + ' ' + m['Subject'] + ' ' + m.get_payload(decode=True).decode(m.get_content_charset() or 'utf-8'))"" " & f) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' The output is read to the end before waiting, so a full pipe cannot block the child.
            liste.Add(p.StandardOutput.ReadToEnd().Trim())
            p.WaitForExit()
        Next
        Return liste
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not serveur.HasExited Then serveur.Kill()
    End Sub
End Class
