Partial Class ComponentFrame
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
    Friend WithEvents SetButton As System.Windows.Forms.Button
    Friend WithEvents TopCoord As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents WidthCoord As System.Windows.Forms.TextBox
    Friend WithEvents HeightCoord As System.Windows.Forms.TextBox
    Friend WithEvents LeftCoord As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.SetButton = New System.Windows.Forms.Button
        Me.TopCoord = New System.Windows.Forms.TextBox
        Me.LeftCoord = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.WidthCoord = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.HeightCoord = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Top:"
        '
        'SetButton
        '
        Me.SetButton.Location = New System.Drawing.Point(64, 56)
        Me.SetButton.Name = "SetButton"
        Me.SetButton.Size = New System.Drawing.Size(56, 24)
        Me.SetButton.TabIndex = 1
        Me.SetButton.Text = "Update"
        '
        'TopCoord
        '
        Me.TopCoord.Location = New System.Drawing.Point(40, 8)
        Me.TopCoord.Name = "TopCoord"
        Me.TopCoord.Size = New System.Drawing.Size(40, 20)
        Me.TopCoord.TabIndex = 2
        Me.TopCoord.Text = ""
        '
        'LeftCoord
        '
        Me.LeftCoord.Location = New System.Drawing.Point(40, 32)
        Me.LeftCoord.Name = "LeftCoord"
        Me.LeftCoord.Size = New System.Drawing.Size(40, 20)
        Me.LeftCoord.TabIndex = 4
        Me.LeftCoord.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Left"
        '
        'WidthCoord
        '
        Me.WidthCoord.Location = New System.Drawing.Point(128, 8)
        Me.WidthCoord.Name = "WidthCoord"
        Me.WidthCoord.Size = New System.Drawing.Size(40, 20)
        Me.WidthCoord.TabIndex = 6
        Me.WidthCoord.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(88, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Width"
        '
        'HeightCoord
        '
        Me.HeightCoord.Location = New System.Drawing.Point(128, 32)
        Me.HeightCoord.Name = "HeightCoord"
        Me.HeightCoord.Size = New System.Drawing.Size(40, 20)
        Me.HeightCoord.TabIndex = 8
        Me.HeightCoord.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(80, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Height"
        '
        'ComponentFrame
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(176, 86)
        Me.ControlBox = False
        Me.Controls.Add(Me.HeightCoord)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.WidthCoord)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LeftCoord)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TopCoord)
        Me.Controls.Add(Me.SetButton)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(140, 40)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ComponentFrame"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Video"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
