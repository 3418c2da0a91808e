Partial Class Registration
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents RegistrationTextBox As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.RegistrationTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(422, 84)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "To complete the installation, WebcastMaker needs you to enter the registration co" & _
        "de that you received in an email when you completed your order.   You will not b" & _
        "e able to add more that 4 slides until you enter your registration code.  Please" & _
        " enter your Registration Code below."
        '
        'RegistrationTextBox
        '
        Me.RegistrationTextBox.Location = New System.Drawing.Point(139, 100)
        Me.RegistrationTextBox.Name = "RegistrationTextBox"
        Me.RegistrationTextBox.Size = New System.Drawing.Size(170, 20)
        Me.RegistrationTextBox.TabIndex = 1
        Me.RegistrationTextBox.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Registration Code:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(71, 135)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 25)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Register Now"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(221, 135)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(130, 25)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Register Later"
        '
        'Registration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(431, 171)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RegistrationTextBox)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Registration"
        Me.Text = "Order WebcastMaker from www.webcastmaker.example"
        Me.ResumeLayout(False)

    End Sub

End Class
