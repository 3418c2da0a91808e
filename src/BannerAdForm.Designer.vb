Partial Class BannerAdForm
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Banner1Browse As System.Windows.Forms.Button
    Friend WithEvents Banner2Browse As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents BannerAd1Text As System.Windows.Forms.TextBox
    Friend WithEvents BannerAd2Text As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.BannerAd1Text = New System.Windows.Forms.TextBox
        Me.BannerAd2Text = New System.Windows.Forms.TextBox
        Me.Banner1Browse = New System.Windows.Forms.Button
        Me.Banner2Browse = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.OKButton = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.CancelButton2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter the image or Flash movie you want as Banner #1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(288, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Enter the image or Flash movie you want as Banner #2"
        '
        'BannerAd1Text
        '
        Me.BannerAd1Text.Location = New System.Drawing.Point(72, 40)
        Me.BannerAd1Text.Name = "BannerAd1Text"
        Me.BannerAd1Text.Size = New System.Drawing.Size(312, 20)
        Me.BannerAd1Text.TabIndex = 2
        Me.BannerAd1Text.Text = ""
        '
        'BannerAd2Text
        '
        Me.BannerAd2Text.Location = New System.Drawing.Point(72, 104)
        Me.BannerAd2Text.Name = "BannerAd2Text"
        Me.BannerAd2Text.Size = New System.Drawing.Size(312, 20)
        Me.BannerAd2Text.TabIndex = 3
        Me.BannerAd2Text.Text = ""
        '
        'Banner1Browse
        '
        Me.Banner1Browse.Location = New System.Drawing.Point(312, 8)
        Me.Banner1Browse.Name = "Banner1Browse"
        Me.Banner1Browse.TabIndex = 4
        Me.Banner1Browse.Text = "Browse"
        '
        'Banner2Browse
        '
        Me.Banner2Browse.Location = New System.Drawing.Point(312, 72)
        Me.Banner2Browse.Name = "Banner2Browse"
        Me.Banner2Browse.TabIndex = 5
        Me.Banner2Browse.Text = "Browse"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 23)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Banner 1:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 23)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Banner 2:"
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(224, 136)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.TabIndex = 9
        Me.OKButton.Text = "OK"
        '
        'CancelButton2
        '
        Me.CancelButton2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton2.Location = New System.Drawing.Point(304, 136)
        Me.CancelButton2.Name = "CancelButton2"
        Me.CancelButton2.TabIndex = 8
        Me.CancelButton2.Text = "Cancel"
        '
        'BannerAdForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.CancelButton2
        Me.ClientSize = New System.Drawing.Size(408, 174)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.CancelButton2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Banner2Browse)
        Me.Controls.Add(Me.Banner1Browse)
        Me.Controls.Add(Me.BannerAd2Text)
        Me.Controls.Add(Me.BannerAd1Text)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "BannerAdForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Banner Ads"
        Me.ResumeLayout(False)

    End Sub

End Class
