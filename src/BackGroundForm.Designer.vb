Partial Class BackGroundForm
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
    Friend WithEvents MyBackGround As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MyBackGround = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'MyBackGround
        '
        Me.MyBackGround.Location = New System.Drawing.Point(0, 0)
        Me.MyBackGround.Name = "MyBackGround"
        Me.MyBackGround.Size = New System.Drawing.Size(750, 500)
        Me.MyBackGround.TabIndex = 0
        Me.MyBackGround.TabStop = False
        '
        'BackGroundForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(750, 500)
        Me.ControlBox = False
        Me.Controls.Add(Me.MyBackGround)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(100, 50)
        Me.MaximumSize = New System.Drawing.Size(750, 500)
        Me.MinimumSize = New System.Drawing.Size(750, 500)
        Me.Name = "BackGroundForm"
        Me.Text = "Your Webentaion"
        Me.ResumeLayout(False)

    End Sub

End Class
