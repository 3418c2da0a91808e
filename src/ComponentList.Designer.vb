Partial Class ComponentList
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents VideoPlayer As System.Windows.Forms.CheckBox
    Friend WithEvents SlideShow As System.Windows.Forms.CheckBox
    Friend WithEvents Banner1 As System.Windows.Forms.CheckBox
    Friend WithEvents Banner2 As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.VideoPlayer = New System.Windows.Forms.CheckBox()
    Me.SlideShow = New System.Windows.Forms.CheckBox()
    Me.Banner1 = New System.Windows.Forms.CheckBox()
    Me.Banner2 = New System.Windows.Forms.CheckBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.SuspendLayout
    '
    'VideoPlayer
    '
    Me.VideoPlayer.Location = New System.Drawing.Point(40, 40)
    Me.VideoPlayer.Name = "VideoPlayer"
    Me.VideoPlayer.TabIndex = 0
    Me.VideoPlayer.Text = "Video Player"
    '
    'SlideShow
    '
    Me.SlideShow.Location = New System.Drawing.Point(40, 64)
    Me.SlideShow.Name = "SlideShow"
    Me.SlideShow.TabIndex = 1
    Me.SlideShow.Text = "Slide Show"
    '
    'Banner1
    '
    Me.Banner1.Location = New System.Drawing.Point(40, 88)
    Me.Banner1.Name = "Banner1"
    Me.Banner1.TabIndex = 2
    Me.Banner1.Text = "Banner 1"
    '
    'Banner2
    '
    Me.Banner2.Location = New System.Drawing.Point(40, 112)
    Me.Banner2.Name = "Banner2"
    Me.Banner2.Size = New System.Drawing.Size(80, 24)
    Me.Banner2.TabIndex = 3
    Me.Banner2.Text = "Banner 2"
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(8, 8)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(160, 32)
    Me.Label1.TabIndex = 5
    Me.Label1.Text = "Please check the components you want in this Web Cast"
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(48, 152)
    Me.Button1.Name = "Button1"
    Me.Button1.TabIndex = 6
    Me.Button1.Text = "OK"
    '
    'ComponentList
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(174, 194)
    Me.ControlBox = false
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.Banner2)
    Me.Controls.Add(Me.Banner1)
    Me.Controls.Add(Me.SlideShow)
    Me.Controls.Add(Me.VideoPlayer)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.MaximumSize = New System.Drawing.Size(176, 224)
    Me.MinimumSize = New System.Drawing.Size(176, 224)
    Me.Name = "ComponentList"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Choose your components"
    Me.ResumeLayout(false)

End Sub

End Class
