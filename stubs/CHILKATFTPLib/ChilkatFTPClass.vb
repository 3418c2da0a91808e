' Stand-in for the Chilkat FTP COM component (CHILKATFTPLib), which can't be had here: just the
' members FTPForm calls, doing the real work through the FluentFTP package on port 21.
Imports System.IO
Imports FluentFTP

Namespace CHILKATFTPLib
    Public Class ChilkatFTPClass
        Private client As FtpClient
        Public Hostname As String
        Public Username As String
        Public Password As String

        ''' <summary>Logs in; a host that can't be reached or a refused login leaves IsConnected False.</summary>
        Public Sub Connect()
            client = New FtpClient(Hostname, Username, Password, 21)
            Try
                client.Connect()
            Catch
            End Try
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return client IsNot Nothing AndAlso client.IsConnected AndAlso client.IsAuthenticated
            End Get
        End Property

        ''' <summary>Returns 1 when the remote folder is now the current one, 0 otherwise.</summary>
        Public Function ChangeRemoteDir(ByVal dir As String) As Integer
            Try
                client.SetWorkingDirectory(dir)
                Return 1
            Catch
                Return 0
            End Try
        End Function

        Public Function CreateRemoteDir(ByVal dir As String) As Integer
            Try
                Return If(client.CreateDirectory(dir), 1, 0)
            Catch
                Return 0
            End Try
        End Function

        ''' <summary>Deletes the files of the current remote folder whose names match the wildcard;
        ''' returns how many, or -1 when the server refuses.</summary>
        Public Function DeleteMatching(ByVal pattern As String) As Integer
            Dim count As Integer = 0
            Try
                For Each item As FtpListItem In client.GetListing()
                    If item.Type = FtpObjectType.File AndAlso LCase(item.Name) Like LCase(pattern) Then
                        client.DeleteFile(item.FullName)
                        count += 1
                    End If
                Next
            Catch
                Return -1
            End Try
            Return count
        End Function

        ''' <summary>Uploads the local files that match the path into the current remote folder; a
        ''' path ending in a separator means all the files of that folder. Returns how many, or -1 when
        ''' a file fails.</summary>
        Public Function MPutFiles(ByVal localPattern As String) As Integer
            Dim pattern As String = Path.GetFileName(localPattern)
            If pattern = "" Then pattern = "*"
            Dim count As Integer = 0
            Try
                For Each file As String In Directory.GetFiles(Path.GetDirectoryName(localPattern), pattern)
                    If client.UploadFile(file, Path.GetFileName(file), FtpRemoteExists.Overwrite) <> FtpStatus.Success Then Return -1
                    count += 1
                Next
            Catch
                Return -1
            End Try
            Return count
        End Function

        Public Sub Disconnect()
            client.Disconnect()
        End Sub
    End Class
End Namespace
