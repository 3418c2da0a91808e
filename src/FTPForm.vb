Imports CHILKATFTPLib
Partial Public Class FTPForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub FTPForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtProgress.Text = "Enter Server, User and Password"
        ftpdirectory.Text = WebCast.WebName
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With On Error Resume Next, any exception in this handler moves execution to the next
        ' statement, so the outcome is judged only by IsConnected and the integer results checked
        ' below.
        On Error Resume Next
        Dim ftp As New ChilkatFTPClass
        Dim i As Long
        Dim remoteDirExists As Boolean
        Dim Failed As Boolean
        Dim remoteDirectory As String = ftpdirectory.Text

        txtProgress.Text = "Begin Transfer "
        ' Update() repaints the label right away because the transfer runs on the UI thread and
        ' blocks normal painting until the handler returns.
        txtProgress.Update()

        ' When checked, the fixed host and credentials are used and the remote path is built from
        ' WebCast.WebName; the typed server, user, password and directory fields are ignored.
        If FreeWebcast.Checked Then
            ftp.Hostname = "ftp.streamhost.example"
            ftp.Username = "<ftp-user>"
            ftp.Password = "<ftp-password>"

            remoteDirectory = "streamhost.example/webcasts/" & WebCast.WebName
        Else


            ftp.Hostname = txtServer.Text
            ftp.Username = txtUser.Text
            ftp.Password = txtPassword.Text

        End If
        ftp.Connect()
        If ftp.IsConnected Then
            txtProgress.Text = "Connected to " & ftp.Hostname
            txtProgress.Update()
            ' A result of 1 means the directory already exists, so its matching files are deleted
            ' first and the upload replaces the old contents; a negative delete result marks the
            ' transfer as failed.
            i = ftp.ChangeRemoteDir(remoteDirectory)
            If i = 1 Then
                remoteDirExists = True
                i = ftp.DeleteMatching("*.*")
                Failed = i < 0
            End If
            If remoteDirExists Then
                i = ftp.ChangeRemoteDir(remoteDirectory)
                txtProgress.Text = "Updating files for  " & WebCast.WebName
                txtProgress.Update()
            Else
                ' The create result is discarded; success is decided only by whether the following
                ' ChangeRemoteDir returns 1.
                i = ftp.CreateRemoteDir(remoteDirectory)
                i = ftp.ChangeRemoteDir(remoteDirectory)
                Failed = i <> 1
                txtProgress.Text = "Transferring Webcast (this may take a while)"
                txtProgress.Update()

            End If
            ' The upload is skipped once Failed is set, so at the check below i holds the
            ' MPutFiles result only when the upload actually ran.
            If Not Failed Then i = ftp.MPutFiles(WebCast.LocalPath("c:\melsanex\webcasts\" & WebCast.WebName & "\"))

            ftp.Disconnect()
            ' For example, if DeleteMatching returns -1, Failed is True, no files are sent, and
            ' the form reports "Transfer Failed".
            If Failed Or i < 0 Then
                txtProgress.Text = "Transfer Failed "
            Else
                txtProgress.Text = "Transfer Complete "
            End If
            txtProgress.Update()
        Else
            txtProgress.Text = "Connect Failure verify above values "
            txtProgress.Update()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FreeWebcast_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FreeWebcast.CheckedChanged
        ' The location message appears only when the box becomes checked, not when it is cleared.
        If FreeWebcast.CheckState = CheckState.Checked Then
            MsgBox("Your webcast will be located at http://www.streamhost.example/webcasts/" & WebCast.WebName & "/launchme.html")
        End If
    End Sub

End Class
