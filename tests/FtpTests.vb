Imports System.IO

Public Class FtpTests
    ''' <summary>
    ''' Opens a new FTPForm from FTPMe, fills in the local server and the given password, and starts
    ''' the upload. Last picks the newest child, because forms from earlier calls stay open.
    ''' </summary>
    Private Shared Function Upload(ByVal main As Form1, ByVal password As String) As FTPForm
        main.FTPMe.PerformClick()
        Dim ftp As FTPForm = main.MdiChildren.OfType(Of FTPForm).Last()
        ftp.txtServer.Text = "127.0.0.1"
        ftp.txtUser.Text = "caster"
        ftp.txtPassword.Text = password
        ftp.Button1.PerformClick()
        Return ftp
    End Function

    ''' <summary>Debian's pyftpdlib on 127.0.0.1:21 serving the folder to caster/secret, ready for a
    ''' connect; rights "-w " lets the account write, "" keeps it read-only.</summary>
    Private Shared Function Serve(ByVal root As String, ByVal rights As String) As Process
        ' rights goes just before -d, so a non-empty value must end with a space.
        Dim start As New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 21 " & rights & "-d " & root & " -u caster -P secret") With {.UseShellExecute = False, .RedirectStandardError = True}
        Dim server As Process = Process.Start(start)
        ' Tries a TCP connect to port 21 up to 100 times, 100 ms apart, so that no upload starts
        ' before the server listens. After about ten seconds it returns the process anyway.
        For i As Integer = 1 To 100
            Try
                Using probe As New Net.Sockets.TcpClient("127.0.0.1", 21)
                End Using
                Exit For
            Catch
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return server
    End Function

    <Fact>
    Sub UploadFillsTheRemoteFolderAndAWrongPasswordFailsToConnect()
        Dim root As String = Path.Combine(Home, "ftproot")
        Directory.CreateDirectory(root)
        Using server As Process = Serve(root, "-w ")
            Try
                Dim main = StartForm1()
                main.WebCastName.Text = "Sent"
                ' MakeCD saves the webcast locally first, giving the upload a folder to send.
                main.MakeCD.PerformClick()
                Dim names = Function(dir As String) Directory.GetFiles(dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()

                Dim ftp As FTPForm = Upload(main, "secret")
                ' The remote folder is named after the webcast.
                Assert.Equal("Sent", ftp.ftpdirectory.Text)
                Assert.Equal("Transfer Complete ", ftp.txtProgress.Text)
                ' The remote folder and the saved folder must hold the same file names.
                Assert.Equal(names(SaveLoadTests.Saved("Sent")), names(Path.Combine(root, "Sent")))
                Dim seen As New List(Of String)
                Note(seen)
                ftp.FreeWebcast.Checked = True
                Assert.Equal({"Your webcast will be located at http://www.streamhost.example/webcasts/Sent/launchme.html"}, seen)

                ' A file only the server holds must be gone after the second upload, so the remote
                ' folder is emptied before files are sent.
                File.WriteAllText(Path.Combine(root, "Sent", "stale.txt"), "old")
                Assert.Equal("Transfer Complete ", Upload(main, "secret").txtProgress.Text)
                Assert.Equal(names(SaveLoadTests.Saved("Sent")), names(Path.Combine(root, "Sent")))

                ' With a wrong password the client never connects, and the form reports the
                ' connect failure instead of a transfer result.
                Assert.Equal("Connect Failure verify above values ", Upload(main, "wrong").txtProgress.Text)
                main.Close()
            Finally
                ' Killing the server in Finally frees port 21 for the next test even when an
                ' assertion throws.
                server.Kill()
                server.WaitForExit()
            End Try
        End Using
    End Sub

    <Fact>
    Sub UploadThatTheServerRefusesAfterTheConnectReportsTheFailure()
        Dim root As String = Path.Combine(Home, "ftpreadonly")
        Directory.CreateDirectory(Path.Combine(root, "Refused"))
        File.WriteAllText(Path.Combine(root, "Refused", "old.txt"), "old")
        Dim main = StartForm1()
        main.WebCastName.Text = "Refused"
        main.MakeCD.PerformClick()
        Using server As Process = Serve(root, "")
            Try
                ' The remote folder exists and its files can't be deleted; then it is missing and
                ' can't be made.
                Assert.Equal("Transfer Failed ", Upload(main, "secret").txtProgress.Text)
                Directory.Delete(Path.Combine(root, "Refused"), True)
                Assert.Equal("Transfer Failed ", Upload(main, "secret").txtProgress.Text)
                main.Close()
            Finally
                server.Kill()
                server.WaitForExit()
            End Try
        End Using
    End Sub
End Class
