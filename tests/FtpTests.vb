Imports System.IO

Public Class FtpTests
    Private Shared Function Upload(ByVal main As Form1, ByVal password As String) As FTPForm
        main.FTPMe.PerformClick()
        Dim ftp As FTPForm = main.MdiChildren.OfType(Of FTPForm).Last()
        ftp.txtServer.Text = "127.0.0.1"
        ftp.txtUser.Text = "caster"
        ftp.txtPassword.Text = password
        ftp.Button1.PerformClick()
        Return ftp
    End Function

    <Fact>
    Sub UploadFillsTheRemoteFolderAndAWrongPasswordFailsToConnect()
        Dim root As String = Path.Combine(Home, "ftproot")
        Directory.CreateDirectory(root)
        Dim start As New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 21 -w -d " & root & " -u caster -P secret") With {.UseShellExecute = False, .RedirectStandardError = True}
        Using server As Process = Process.Start(start)
            Try
                For i As Integer = 1 To 100
                    Try
                        Using probe As New Net.Sockets.TcpClient("127.0.0.1", 21)
                        End Using
                        Exit For
                    Catch
                        Threading.Thread.Sleep(100)
                    End Try
                Next
                Dim main = StartForm1()
                main.WebCastName.Text = "Sent"
                main.MakeCD.PerformClick()
                Dim names = Function(dir As String) Directory.GetFiles(dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()

                Dim ftp As FTPForm = Upload(main, "secret")
                Assert.Equal("Sent", ftp.ftpdirectory.Text)
                Assert.Equal("Transfer Complete ", ftp.txtProgress.Text)
                Assert.Equal(names(SaveLoadTests.Saved("Sent")), names(Path.Combine(root, "Sent")))
                Dim seen As New List(Of String)
                Note(seen)
                ftp.FreeWebcast.Checked = True
                Assert.Equal({"Your webcast will be located at http://www.streamhost.example/webcasts/Sent/launchme.html"}, seen)

                File.WriteAllText(Path.Combine(root, "Sent", "stale.txt"), "old")
                Assert.Equal("Transfer Complete ", Upload(main, "secret").txtProgress.Text)
                Assert.Equal(names(SaveLoadTests.Saved("Sent")), names(Path.Combine(root, "Sent")))

                Assert.Equal("Connect Failure verify above values ", Upload(main, "wrong").txtProgress.Text)
                main.Close()
            Finally
                server.Kill()
            End Try
        End Using
    End Sub
End Class
