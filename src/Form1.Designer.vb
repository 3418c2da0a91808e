Partial Class Form1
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
    Friend WithEvents GetBackGroundImage As System.Windows.Forms.Button
    Friend WithEvents ChooseComponents As System.Windows.Forms.Button
    Friend WithEvents AddSlides As System.Windows.Forms.Button
    Friend WithEvents AddVideoURL As System.Windows.Forms.Button
    Friend WithEvents AddBanners As System.Windows.Forms.Button
    Friend WithEvents LoadWebcast As System.Windows.Forms.Button
    Friend WithEvents Preview As System.Windows.Forms.Button
    Friend WithEvents FTPMe As System.Windows.Forms.Button
    Friend WithEvents MakeCD As System.Windows.Forms.Button
    Friend WithEvents WebCastName As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents NewWebCast As System.Windows.Forms.Button
    Friend WithEvents LoadTemplate As System.Windows.Forms.Button
    Friend WithEvents SaveAsTemplate As System.Windows.Forms.Button
    Friend WithEvents MyHelpButton As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.GetBackGroundImage = New System.Windows.Forms.Button
        Me.ChooseComponents = New System.Windows.Forms.Button
        Me.AddSlides = New System.Windows.Forms.Button
        Me.AddVideoURL = New System.Windows.Forms.Button
        Me.AddBanners = New System.Windows.Forms.Button
        Me.LoadWebcast = New System.Windows.Forms.Button
        Me.Preview = New System.Windows.Forms.Button
        Me.FTPMe = New System.Windows.Forms.Button
        Me.MakeCD = New System.Windows.Forms.Button
        Me.WebCastName = New System.Windows.Forms.TextBox
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.NewWebCast = New System.Windows.Forms.Button
        Me.LoadTemplate = New System.Windows.Forms.Button
        Me.SaveAsTemplate = New System.Windows.Forms.Button
        Me.MyHelpButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'GetBackGroundImage
        '
        Me.GetBackGroundImage.BackgroundImage = CType(resources.GetObject("GetBackGroundImage.BackgroundImage"), System.Drawing.Image)
        Me.GetBackGroundImage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GetBackGroundImage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetBackGroundImage.Location = New System.Drawing.Point(38, 187)
        Me.GetBackGroundImage.Name = "GetBackGroundImage"
        Me.GetBackGroundImage.Size = New System.Drawing.Size(100, 40)
        Me.GetBackGroundImage.TabIndex = 5
        '
        'ChooseComponents
        '
        Me.ChooseComponents.BackgroundImage = CType(resources.GetObject("ChooseComponents.BackgroundImage"), System.Drawing.Image)
        Me.ChooseComponents.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChooseComponents.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChooseComponents.Location = New System.Drawing.Point(38, 232)
        Me.ChooseComponents.Name = "ChooseComponents"
        Me.ChooseComponents.Size = New System.Drawing.Size(100, 40)
        Me.ChooseComponents.TabIndex = 6
        '
        'AddSlides
        '
        Me.AddSlides.BackgroundImage = CType(resources.GetObject("AddSlides.BackgroundImage"), System.Drawing.Image)
        Me.AddSlides.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AddSlides.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddSlides.Location = New System.Drawing.Point(38, 277)
        Me.AddSlides.Name = "AddSlides"
        Me.AddSlides.Size = New System.Drawing.Size(100, 40)
        Me.AddSlides.TabIndex = 7
        '
        'AddVideoURL
        '
        Me.AddVideoURL.BackgroundImage = CType(resources.GetObject("AddVideoURL.BackgroundImage"), System.Drawing.Image)
        Me.AddVideoURL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AddVideoURL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddVideoURL.Location = New System.Drawing.Point(38, 322)
        Me.AddVideoURL.Name = "AddVideoURL"
        Me.AddVideoURL.Size = New System.Drawing.Size(100, 40)
        Me.AddVideoURL.TabIndex = 8
        '
        'AddBanners
        '
        Me.AddBanners.BackgroundImage = CType(resources.GetObject("AddBanners.BackgroundImage"), System.Drawing.Image)
        Me.AddBanners.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AddBanners.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddBanners.Location = New System.Drawing.Point(38, 367)
        Me.AddBanners.Name = "AddBanners"
        Me.AddBanners.Size = New System.Drawing.Size(100, 40)
        Me.AddBanners.TabIndex = 8
        '
        'LoadWebcast
        '
        Me.LoadWebcast.BackgroundImage = CType(resources.GetObject("LoadWebcast.BackgroundImage"), System.Drawing.Image)
        Me.LoadWebcast.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LoadWebcast.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadWebcast.Location = New System.Drawing.Point(38, 97)
        Me.LoadWebcast.Name = "LoadWebcast"
        Me.LoadWebcast.Size = New System.Drawing.Size(100, 40)
        Me.LoadWebcast.TabIndex = 3
        '
        'Preview
        '
        Me.Preview.BackgroundImage = CType(resources.GetObject("Preview.BackgroundImage"), System.Drawing.Image)
        Me.Preview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Preview.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preview.Location = New System.Drawing.Point(38, 412)
        Me.Preview.Name = "Preview"
        Me.Preview.Size = New System.Drawing.Size(100, 40)
        Me.Preview.TabIndex = 9
        '
        'FTPMe
        '
        Me.FTPMe.BackgroundImage = CType(resources.GetObject("FTPMe.BackgroundImage"), System.Drawing.Image)
        Me.FTPMe.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.FTPMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTPMe.Location = New System.Drawing.Point(38, 547)
        Me.FTPMe.Name = "FTPMe"
        Me.FTPMe.Size = New System.Drawing.Size(100, 40)
        Me.FTPMe.TabIndex = 12
        '
        'MakeCD
        '
        Me.MakeCD.BackgroundImage = CType(resources.GetObject("MakeCD.BackgroundImage"), System.Drawing.Image)
        Me.MakeCD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MakeCD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MakeCD.Location = New System.Drawing.Point(38, 457)
        Me.MakeCD.Name = "MakeCD"
        Me.MakeCD.Size = New System.Drawing.Size(100, 40)
        Me.MakeCD.TabIndex = 10
        '
        'WebCastName
        '
        Me.WebCastName.Location = New System.Drawing.Point(232, 42)
        Me.WebCastName.Name = "WebCastName"
        Me.WebCastName.Size = New System.Drawing.Size(456, 20)
        Me.WebCastName.TabIndex = 1
        Me.WebCastName.Text = ""
        '
        'NewWebCast
        '
        Me.NewWebCast.BackgroundImage = CType(resources.GetObject("NewWebCast.BackgroundImage"), System.Drawing.Image)
        Me.NewWebCast.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.NewWebCast.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewWebCast.Location = New System.Drawing.Point(38, 51)
        Me.NewWebCast.Name = "NewWebCast"
        Me.NewWebCast.Size = New System.Drawing.Size(100, 40)
        Me.NewWebCast.TabIndex = 2
        '
        'LoadTemplate
        '
        Me.LoadTemplate.BackgroundImage = CType(resources.GetObject("LoadTemplate.BackgroundImage"), System.Drawing.Image)
        Me.LoadTemplate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LoadTemplate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadTemplate.Location = New System.Drawing.Point(38, 142)
        Me.LoadTemplate.Name = "LoadTemplate"
        Me.LoadTemplate.Size = New System.Drawing.Size(100, 40)
        Me.LoadTemplate.TabIndex = 4
        '
        'SaveAsTemplate
        '
        Me.SaveAsTemplate.BackgroundImage = CType(resources.GetObject("SaveAsTemplate.BackgroundImage"), System.Drawing.Image)
        Me.SaveAsTemplate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SaveAsTemplate.Location = New System.Drawing.Point(38, 502)
        Me.SaveAsTemplate.Name = "SaveAsTemplate"
        Me.SaveAsTemplate.Size = New System.Drawing.Size(100, 40)
        Me.SaveAsTemplate.TabIndex = 11
        '
        'MyHelpButton
        '
        Me.MyHelpButton.BackgroundImage = CType(resources.GetObject("MyHelpButton.BackgroundImage"), System.Drawing.Image)
        Me.MyHelpButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MyHelpButton.Location = New System.Drawing.Point(856, 11)
        Me.MyHelpButton.Name = "MyHelpButton"
        Me.MyHelpButton.Size = New System.Drawing.Size(32, 21)
        Me.MyHelpButton.TabIndex = 19
        Me.MyHelpButton.Visible = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(904, 638)
        Me.Controls.Add(Me.MyHelpButton)
        Me.Controls.Add(Me.SaveAsTemplate)
        Me.Controls.Add(Me.LoadTemplate)
        Me.Controls.Add(Me.NewWebCast)
        Me.Controls.Add(Me.WebCastName)
        Me.Controls.Add(Me.MakeCD)
        Me.Controls.Add(Me.FTPMe)
        Me.Controls.Add(Me.Preview)
        Me.Controls.Add(Me.AddBanners)
        Me.Controls.Add(Me.AddVideoURL)
        Me.Controls.Add(Me.AddSlides)
        Me.Controls.Add(Me.ChooseComponents)
        Me.Controls.Add(Me.GetBackGroundImage)
        Me.Controls.Add(Me.LoadWebcast)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(910, 663)
        Me.MinimumSize = New System.Drawing.Size(910, 663)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MelsaNex.com  the easiest way to Web cast"
        Me.ResumeLayout(False)

    End Sub

End Class
