Partial Public Class FTPForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtProgress As System.Windows.Forms.TextBox
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents FreeWebcast As System.Windows.Forms.CheckBox
    Friend WithEvents ftpdirectory As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtServer = New System.Windows.Forms.TextBox
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtProgress = New System.Windows.Forms.TextBox
        Me.lblProgress = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.FreeWebcast = New System.Windows.Forms.CheckBox
        Me.ftpdirectory = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "FTP Server"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Password"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Directory"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "User ID"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(96, 16)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(184, 20)
        Me.txtServer.TabIndex = 3
        Me.txtServer.Text = ""
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(96, 40)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(184, 20)
        Me.txtUser.TabIndex = 4
        Me.txtUser.Text = ""
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(96, 64)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(184, 20)
        Me.txtPassword.TabIndex = 5
        Me.txtPassword.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(104, 128)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "FTP Web Cast"
        '
        'txtProgress
        '
        Me.txtProgress.Location = New System.Drawing.Point(88, 168)
        Me.txtProgress.Name = "txtProgress"
        Me.txtProgress.Size = New System.Drawing.Size(240, 20)
        Me.txtProgress.TabIndex = 7
        Me.txtProgress.Text = ""
        '
        'lblProgress
        '
        Me.lblProgress.Location = New System.Drawing.Point(8, 168)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(80, 20)
        Me.lblProgress.TabIndex = 8
        Me.lblProgress.Text = "Progress"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(152, 200)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        '
        'FreeWebcast
        '
        Me.FreeWebcast.Location = New System.Drawing.Point(24, 232)
        Me.FreeWebcast.Name = "FreeWebcast"
        Me.FreeWebcast.Size = New System.Drawing.Size(312, 24)
        Me.FreeWebcast.TabIndex = 10
        Me.FreeWebcast.Text = "Send Webcast to WebcastMaker servers"
        '
        'ftpdirectory
        '
        Me.ftpdirectory.Location = New System.Drawing.Point(96, 88)
        Me.ftpdirectory.Name = "ftpdirectory"
        Me.ftpdirectory.Size = New System.Drawing.Size(184, 20)
        Me.ftpdirectory.TabIndex = 11
        Me.ftpdirectory.Text = ""
        '
        'FTPForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(360, 268)
        Me.Controls.Add(Me.ftpdirectory)
        Me.Controls.Add(Me.FreeWebcast)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.txtProgress)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Name = "FTPForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upload Webcast to your site"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
