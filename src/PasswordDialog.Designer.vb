Partial Public Class PasswordDialog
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PlayerPasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PusherPasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PlayerPasswordTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PusherPasswordTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(539, 42)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Password protecting the Player will force the person viewing your webcast to ente" & _
        "r a password.  They will not be able to view the presentation until the correct " & _
        "password has been entered.   This password has no effect on the Slide Control Ap" & _
        "plication."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(66, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Client Player Password:"
        '
        'PlayerPasswordTextBox
        '
        Me.PlayerPasswordTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.PlayerPasswordTextBox.Location = New System.Drawing.Point(187, 54)
        Me.PlayerPasswordTextBox.MaxLength = 10
        Me.PlayerPasswordTextBox.Name = "PlayerPasswordTextBox"
        Me.PlayerPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PlayerPasswordTextBox.TabIndex = 2
        Me.PlayerPasswordTextBox.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(553, 40)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Password protecting the Slide Control application will force the user to enter th" & _
        "e correct password before they have the ability lo ""push"" a slide to the Client P" & _
        "layer.   This password will NOT stop someone from using the Client Player."
        '
        'PusherPasswordTextBox
        '
        Me.PusherPasswordTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.PusherPasswordTextBox.Location = New System.Drawing.Point(186, 129)
        Me.PusherPasswordTextBox.MaxLength = 10
        Me.PusherPasswordTextBox.Name = "PusherPasswordTextBox"
        Me.PusherPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PusherPasswordTextBox.TabIndex = 4
        Me.PusherPasswordTextBox.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(28, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Live Slide Control Application:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(430, 130)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Done"
        '
        'PasswordDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(559, 155)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PusherPasswordTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PlayerPasswordTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PasswordDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Webcast Password Protection"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
