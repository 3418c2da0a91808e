' Builds a webcast layout in an MDI workspace. A background picture is shown in a child form
' placed at 139, 67, and up to five movable frames (video, slides, two banners and chat) sit over
' it. Form-level string fields hold the whole webcast state. ReadDatFile fills them from a file of
' key=value pieces joined by &, and SetUpWebentation turns them into visible frames; the editing
' dialogs write back into the same fields. SaveAndPreview goes the other way: it creates the event
' folder, copies player files and media into it, reads each frame's place back relative to the
' background, and writes the file ReadDatFile parses. InitEverything runs before each load, so
' values missing from a file keep their defaults instead of earlier ones.
Imports Microsoft.Win32.Registry
Imports System.IO

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Makes the folder with System.IO in place of kernel32's CreateDirectoryA, which only Windows
    ''' has. Like that call it returns 0 for a folder that already exists; the security attributes
    ''' are not used.
    ''' </summary>
    Private Function CreateDirectory(ByVal lpPathName As String, ByVal lpSecurityAttributes As Long) As Long
        If Directory.Exists(lpPathName) Then Return 0
        Directory.CreateDirectory(lpPathName)
        Return 1
    End Function

    'GLOBALS
    Dim CID As String = "MelsaNex"
    Dim EID As String = ""
    Dim MID As String = ""
    Dim BackgroundImageName
    ''' <summary>
    ''' The five frames are created once with the form and afterwards only shown or hidden, so their
    ''' positions persist between dialogs. Visible is the flag that ChooseComponents and
    ''' SaveAndPreview use to decide whether a component is part of the webcast.
    ''' </summary>
    Dim VideoFrame As New ComponentFrame
    Dim SlidesFrame As New ComponentFrame
    Dim Banner1Frame As New ComponentFrame
    Dim Banner2Frame As New ComponentFrame
    Dim ChatFrame As New ComponentFrame
    ''' <summary>
    ''' This form is replaced, not reused, whenever a new background is picked or the layout is
    ''' cleared.
    ''' </summary>
    Dim BackGroundImageForm As New BackGroundForm
    Dim MyFTPForm As New FTPForm
    'DatStuff
    Dim DatEventName As String
    ''' <summary>
    ''' The Dat fields are strings even where they hold numbers: Visual Basic converts on assignment
    ''' and CInt converts back. Coordinates in them have two meanings. As read from or written to
    ''' the file they are relative to the background corner (139, 67), while ChooseComponents stores
    ''' raw child-form positions.
    ''' </summary>
    Dim DatEventID As String
    Dim DatBackgroundImage As String
    Dim DatVideoURL As String
    Dim DatVideoLeft As String
    Dim DatVideoTop As String
    Dim DatVideoWidth As String
    Dim DatVideoHeight As String
    Dim DatSlideNames As String
    Dim DatSlideLeft As String
    Dim DatSlideTop As String
    Dim DatSlideWidth As String
    Dim DatSlideHeight As String
    ''' <summary>
    ''' These flags hold the text True or False, set from Boolean values, and are read back with
    ''' CBool.
    ''' </summary>
    Dim IsFastLiveSlide As String
    Dim IsSlowLiveSlide As String
    Dim IsFLV As String
    Dim IsAutoSlide As String
    Dim IsSlideTimes As String
    Dim AutoSlideTime As String
    Dim DatBanner1Image As String
    Dim DatBanner1Left As String
    Dim DatBanner1Top As String
    Dim DatBanner1Width As String
    Dim DatBanner1Height As String
    Dim DatBanner2Image As String
    Dim DatBanner2Left As String
    Dim DatBanner2Top As String
    Dim DatBanner2Width As String
    Dim DatBanner2Height As String
    Dim DatChatLeft As String
    Dim DatChatTop As String
    ''' <summary>
    ''' The player password is saved under the key slidecoords and the pusher password under
    ''' videocoords.
    ''' </summary>
    Dim DatPlayerPassword As String
    Dim DatPusherPassword As String

    ''' <summary>
    ''' Lets the user pick a background and shows it as the layout base. ChooseComponents is enabled
    ''' only once a picture or movie has been shown.
    ''' </summary>
    Private Sub GetBackGroundImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetBackGroundImage.Click
        'SETUP FILTER
        Dim FILTER
        FILTER = "Image files (*.jpg)|*.jpg|"
        FILTER = FILTER & "Flash Movies (*.swf)|*.swf"
        'TRigger Dialog
        OpenFileDialog.Filter = FILTER
        OpenFileDialog.FilterIndex = 1
        ' On cancel nothing changes, DatBackgroundImage included.
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            DatBackgroundImage = OpenFileDialog.FileName
            'If Image Then DO Display
            If InStr(LCase(DatBackgroundImage), ".jpg") > 0 Or InStr(LCase(DatBackgroundImage), ".swf") > 0 Then
                'SHOW Image
                BackGroundImageForm.Close()
                BackGroundImageForm = New BackGroundForm
                BackGroundImageForm.MdiParent = Me
                BackGroundImageForm.Show()
                BackGroundImageForm.Text = "Video Frame"
                ' 139, 67 is the corner that file coordinates are measured from: SetUpWebentation
                ' adds it and SaveAndPreview subtracts it.
                BackGroundImageForm.Left = 139
                BackGroundImageForm.Top = 67
                ' Image.FromFile can't draw a Flash movie, so a .jpg of the same name beside it is
                ' shown instead. The replace ignores case, so Intro.SWF gives Intro.jpg.
                ' SaveAndPreview copies both files.
                If DatBackgroundImage.ToLower.IndexOf(".swf") > -1 Then
                    Dim tmpimage As String
                    tmpimage = Replace(DatBackgroundImage, ".swf", ".jpg", Compare:=CompareMethod.Text)
                    BackGroundImageForm.MyBackGround.Image = Image.FromFile(tmpimage)
                Else
                    BackGroundImageForm.MyBackGround.Image = Image.FromFile(DatBackgroundImage)
                End If
                ChooseComponents.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The layout is cleared first, so cancelling the dialog leaves a blank webcast rather than the
    ''' previous one.
    ''' </summary>
    Private Sub LoadWebcast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadWebcast.Click
        Dim Filter
        InitEverything(True)
        Filter = "MelsaNex Files (*.css)|*.css|*.wdf"
        Filter = Filter & "Flash Movies (*.swf)|*.swf"
        OpenFileDialog.InitialDirectory = WebCast.LocalPath("c:\melsanex\webcasts")
        OpenFileDialog.Filter = Filter
        OpenFileDialog.FilterIndex = 1
        'Display DIalog
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            'Fill Vars
            ReadDatFile(OpenFileDialog.FileName)
            'Create Screen
        End If

    End Sub
    ''' <summary>
    ''' Passes the current set of visible frames to the ComponentList dialog, then shows, places or
    ''' hides each frame to match its ticks. The positions of visible frames are saved first, so a
    ''' frame that stays on keeps the place the user dragged it to.
    ''' </summary>
    Private Sub ChooseComponents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChooseComponents.Click
        Dim WholeDeal As New ComponentList
        'SAVE OFF Positions
        If VideoFrame.Visible = True Then
            WholeDeal.MyVideo = True
            DatVideoTop = VideoFrame.Top
            DatVideoLeft = VideoFrame.Left
        End If
        If SlidesFrame.Visible = True Then
            DatSlideTop = SlidesFrame.Top
            DatSlideLeft = SlidesFrame.Left
            WholeDeal.MySlides = True
        End If
        If Banner1Frame.Visible = True Then
            DatBanner1Top = Banner1Frame.Top
            DatBanner1Left = Banner1Frame.Left
            WholeDeal.MyBanner1 = True
        End If

        If Banner2Frame.Visible = True Then
            DatBanner2Top = Banner2Frame.Top
            DatBanner2Left = Banner2Frame.Left
            WholeDeal.MyBanner2 = True
        End If

        If ChatFrame.Visible = True Then
            DatChatTop = ChatFrame.Top
            DatChatLeft = ChatFrame.Left
            WholeDeal.MyChat = True
        End If
        'DO Dialog
        WholeDeal.ShowDialog()
        'Parse Back
        If WholeDeal.MyVideo = True And VideoFrame.Visible = True Then
            VideoFrame.MdiParent = Me
            DatVideoLeft = VideoFrame.Left
            DatVideoTop = VideoFrame.Top
            VideoFrame.Show()
            VideoFrame.Text = "Video Frame"
            AddVideoURL.Enabled = True
        ElseIf WholeDeal.MyVideo = True And VideoFrame.Visible = False Then
            ' A frame being turned on takes its last saved position. InitEverything,
            ' SetUpWebentation and SaveAndPreview give every hidden frame a default.
            VideoFrame.MdiParent = Me
            VideoFrame.Left = DatVideoLeft
            VideoFrame.Top = DatVideoTop
            VideoFrame.Show()
            VideoFrame.Text = "Video Frame"
            AddVideoURL.Enabled = True
        Else
            ' An unticked frame is hidden, not closed, so it can be turned on again later, and its
            ' add button is disabled.
            VideoFrame.Hide()
            AddVideoURL.Enabled = False
        End If
        If WholeDeal.MySlides = True And SlidesFrame.Visible = True Then
            SlidesFrame.MdiParent = Me
            DatSlideLeft = SlidesFrame.Left
            DatSlideTop = SlidesFrame.Top
            SlidesFrame.Show()
            SlidesFrame.Text = "Slides Frame"
            AddSlides.Enabled = True
        ElseIf WholeDeal.MySlides = True And SlidesFrame.Visible = False Then
            SlidesFrame.MdiParent = Me
            SlidesFrame.Left = DatSlideLeft
            SlidesFrame.Top = DatSlideTop
            SlidesFrame.Show()
            SlidesFrame.Text = "Slide Frame"
            AddSlides.Enabled = True
        Else
            SlidesFrame.Hide()
            AddSlides.Enabled = False
        End If

        If WholeDeal.MyBanner1 = True And Banner1Frame.Visible = True Then
            Banner1Frame.MdiParent = Me
            DatBanner1Left = Banner1Frame.Left
            DatBanner1Top = Banner1Frame.Top
            Banner1Frame.Show()
            Banner1Frame.Text = "Banner1 Frame"
        ElseIf WholeDeal.MyBanner1 = True And Banner1Frame.Visible = False Then
            Banner1Frame.MdiParent = Me
            Banner1Frame.Left = DatBanner1Left
            Banner1Frame.Top = DatBanner1Top
            Banner1Frame.Show()
            Banner1Frame.Text = "Banner1 Frame"
        Else
            Banner1Frame.Hide()
        End If

        If WholeDeal.MyBanner2 = True And Banner2Frame.Visible = True Then
            Banner2Frame.MdiParent = Me
            DatBanner2Left = Banner2Frame.Left
            DatBanner2Top = Banner2Frame.Top
            Banner2Frame.Show()
            Banner2Frame.Text = "Banner2 Frame"
        ElseIf WholeDeal.MyBanner2 = True And Banner2Frame.Visible = False Then
            Banner2Frame.MdiParent = Me
            Banner2Frame.Left = DatBanner2Left
            Banner2Frame.Top = DatBanner2Top
            Banner2Frame.Show()
            Banner2Frame.Text = "Banner2 Frame"
        Else
            Banner2Frame.Hide()
        End If
        'TURN ON OR OFF Banner Add Button
        If WholeDeal.MyBanner1 = True Or WholeDeal.MyBanner2 = True Then
            AddBanners.Enabled = True
        Else
            AddBanners.Enabled = False
        End If

        If WholeDeal.MyChat = True And ChatFrame.Visible = True Then
            ChatFrame.MdiParent = Me
            DatChatLeft = ChatFrame.Left
            DatChatTop = ChatFrame.Top
            ChatFrame.Show()
            ChatFrame.Text = "Chat Frame"
        ElseIf WholeDeal.MyChat = True And ChatFrame.Visible = False Then
            ChatFrame.MdiParent = Me
            ChatFrame.Left = DatChatLeft
            ChatFrame.Top = DatChatTop
            ChatFrame.Show()
            ChatFrame.Text = "Chat Frame"
        Else
            ChatFrame.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Hands the current slide list, flags and passwords to GetSlidesForm and takes them back. The
    ''' passwords are copied back before the result is checked, so they change even when the dialog
    ''' is not confirmed. Everything else changes only when MyState is 1.
    ''' </summary>
    Private Sub AddSlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddSlides.Click
        'Create Frame
        Dim GetFiles As New GetSlidesForm
        ' DatSlideNames uses the packed form built in ReadDatFile: a padded time, ^, a file path,
        ' repeated.
        GetFiles.SlideNameArray = DatSlideNames
        GetFiles.IsFastLiveSlide = IsFastLiveSlide
        GetFiles.IsSlowLiveSlide = IsSlowLiveSlide
        GetFiles.IsAutoSlide = IsAutoSlide
        GetFiles.IsSlideTime = IsSlideTimes
        GetFiles.AutoSlideTime.Text = AutoSlideTime
        GetFiles.MyPlayerPassword = DatPlayerPassword
        GetFiles.MyPusherPassword = DatPusherPassword
        'Display Files

        GetFiles.ShowDialog()
        DatPlayerPassword = GetFiles.MyPlayerPassword
        DatPusherPassword = GetFiles.MyPusherPassword
        'Save Resulted Array
        If GetFiles.MyState <> 1 Then
            Exit Sub
        Else
            DatSlideNames = GetFiles.SlideNameArray
        End If
        ' CBool accepts the True or False text the dialog returns, and storing a Boolean here puts
        ' the same text back into the string field.
        If CBool(GetFiles.IsSlowLiveSlide) = True Then
            IsSlowLiveSlide = True
        Else
            IsSlowLiveSlide = False
        End If
        If CBool(GetFiles.IsFastLiveSlide) = True Then
            IsFastLiveSlide = True
        Else
            IsFastLiveSlide = False
        End If
        If CBool(GetFiles.IsAutoSlide) = True Then
            IsAutoSlide = True
            ' The time is copied only while auto slide is on, so turning it off keeps the previous
            ' time for later.
            AutoSlideTime = GetFiles.AutoSlideTime.Text
        Else
            IsAutoSlide = False
        End If
        If CBool(GetFiles.IsSlideTime) = True Then
            IsSlideTimes = True
        Else
            IsSlideTimes = False
        End If
    End Sub

    ''' <summary>
    ''' Edits the video address. The field changes only when VideoURL reports MyState 1.
    ''' </summary>
    Private Sub AddVideoURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddVideoURL.Click
        'Stuff to pass
        'Display
        Dim VideoHolder As New VideoURL
        VideoHolder.VideoURLHolder = DatVideoURL
        VideoHolder.ShowDialog()
        If VideoHolder.MyState <> 1 Then
            Exit Sub
        Else
            'Save Resulted Values
            DatVideoURL = VideoHolder.VideoURLHolder
        End If
    End Sub

    ''' <summary>
    ''' Shows the Registration dialog unless the stored setting reads AOK. InitEverything(False)
    ''' then resets the state but keeps the field's unshown background form instead of making a new
    ''' one.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FirstTime As New Registration
        Dim RowKey As Object
        RowKey = LocalMachine.GetValue("MicrosoftLiveware")
        If GetSetting("microgames", "wishlist", "mylist") <> "AOK" Then FirstTime.ShowDialog()
        InitEverything(False)
    End Sub

    ''' <summary>
    ''' Edits both banner file names together. They are replaced only when the dialog returns
    ''' MyState 1.
    ''' </summary>
    Private Sub AddBanners_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddBanners.Click
        Dim MyBannerAdForm As New BannerAdForm
        'Pass Vars
        MyBannerAdForm.Banner1File = DatBanner1Image
        MyBannerAdForm.Banner2File = DatBanner2Image
        'Show Diaalog
        MyBannerAdForm.ShowDialog()
        If MyBannerAdForm.MyState <> 1 Then
            Exit Sub
        Else
            DatBanner1Image = MyBannerAdForm.Banner1File
            DatBanner2Image = MyBannerAdForm.Banner2File
        End If
        'Getting values pack
    End Sub

    ''' <summary>
    ''' Parses a saved data file into the Dat fields and lays out the screen. Callers run
    ''' InitEverything first: keys missing from the file leave the reset values in place, and flags
    ''' are only ever set to True here, so an absent flag stays False.
    ''' </summary>
    Sub ReadDatFile(ByVal FileName As String)
        Dim MyString As String
        Dim NewString As String
        'Open File
        Dim TestSlideNames As String = ""
        Dim arrSlideNames As Array
        Dim TestSlideTimes As String = ""
        Dim arrSlideTimes As Array
        Dim FileNumber As Integer = FreeFile()

        Dim bytBuffer() As Byte
        FileOpen(FileNumber, FileName, OpenMode.Binary)
        ' LOF gives the byte length, so the buffer holds the whole file, and FileGet fills it in
        ' one read.
        ReDim bytBuffer((LOF(FileNumber) - 1))
        FileGet(FileNumber, bytBuffer)

        ' SaveAndPreview writes the file with File.CreateText, which is UTF-8, so it is read back
        ' as UTF-8.
        MyString = System.Text.Encoding.UTF8.GetString(bytBuffer)
        FileClose(FileNumber)
        ' The file names its background, slides and banners by name alone: they are found in its
        ' folder, as a Windows open dialog leaves it the current one.
        Directory.SetCurrentDirectory(Path.GetDirectoryName(Path.GetFullPath(FileName)))
        'NOW Set IT
        For Each NewString In MyString.Split("&")
            'NOW Get '&" and YOU KNOW WHAT TO DO
            If NewString.IndexOf("eid=") > -1 Then
                DatEventID = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("name=") > -1 Then
                DatEventName = NewString.Substring(NewString.IndexOf("=") + 1)
                WebCast.WebName = NewString.Substring(NewString.IndexOf("=") + 1)
                WebCastName.Text = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("backgroundimage=") > -1 Then
                DatBackgroundImage = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("videourl=") > -1 Then
                DatVideoURL = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("videoy=") > -1 Then
                DatVideoTop = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("videox=") > -1 Then
                DatVideoLeft = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("videow=") > -1 Then
                DatVideoWidth = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("videol=") > -1 Then
                DatVideoHeight = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner1=") > -1 Then
                DatBanner1Image = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner1y=") > -1 Then
                DatBanner1Top = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner1x=") > -1 Then
                DatBanner1Left = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner1w=") > -1 Then
                DatBanner1Width = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner1l=") > -1 Then
                DatBanner1Height = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner2=") > -1 Then
                DatBanner2Image = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner2y=") > -1 Then
                DatBanner2Top = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner2x=") > -1 Then
                DatBanner2Left = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner2w=") > -1 Then
                DatBanner2Width = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("banner2l=") > -1 Then
                DatBanner2Height = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("slides=") > -1 Then
                TestSlideNames = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("slidesindex=") > -1 Then
                TestSlideTimes = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("slidey=") > -1 Then
                DatSlideTop = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("slidex=") > -1 Then
                DatSlideLeft = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("slidew=") > -1 Then
                DatSlideWidth = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("slidel=") > -1 Then
                DatSlideHeight = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("chaty=") > -1 Then
                DatChatTop = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("chatx=") > -1 Then
                DatChatLeft = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            ' Flags are written only when true, so only the true form is looked for.
            If NewString.IndexOf("isslowliveslide=true") > -1 Then
                IsSlowLiveSlide = True
            End If
            If NewString.IndexOf("isfastliveslide=true") > -1 Then
                IsFastLiveSlide = True
            End If
            If NewString.IndexOf("isautoslide=true") > -1 Then
                IsAutoSlide = True
            End If
            ' Both spellings are accepted; SaveAndPreview writes isslidetimes.
            If NewString.IndexOf("isslidetime=true") > -1 Or NewString.IndexOf("isslidetimes=true") > -1 Then
                IsSlideTimes = True
            End If
            ' This key and the two below are matched without their = sign.
            If NewString.IndexOf("autoslidetime") > -1 Then
                AutoSlideTime = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("slidecoords") > -1 Then
                DatPlayerPassword = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
            If NewString.IndexOf("videocoords") > -1 Then
                DatPusherPassword = NewString.Substring(NewString.IndexOf("=") + 1)
            End If
        Next
        'NOW Create Slide Array
        If TestSlideTimes.Length > 0 Then
            DatSlideNames = ""
            arrSlideTimes = TestSlideTimes.Split("^")
            Array.Reverse(arrSlideTimes)
            arrSlideNames = TestSlideNames.Split("^")
            Array.Reverse(arrSlideNames)
            Dim X As Integer
            ' The loop runs over the times, so each time is paired with the name at the same
            ' position.
            For X = 0 To arrSlideTimes.Length - 1
                DatSlideNames = DatSlideNames & PackData(arrSlideTimes(X), arrSlideNames(X))
            Next
            ' PackData ends every pair with ^, and the last one is cut off here.
            If DatSlideNames.IndexOf("^") > -1 Then DatSlideNames = DatSlideNames.Substring(0, DatSlideNames.Length - 1)
        End If
        ' The frames are laid out only after every key has been read.
        SetUpWebentation()

    End Sub
    'DAT File
    Sub WriteDatFile()

    End Sub


    ''' <summary>
    ''' Shows the background and every frame whose top in the file is above 0, turning the file's
    ''' background-relative coordinates into workspace ones by adding 139 and 67. A frame with a top
    ''' of 0 or less, which is what SaveAndPreview writes for hidden frames, stays hidden. Its Dat
    ''' position gets the same default InitEverything uses, so ChooseComponents can place it later.
    ''' </summary>
    Sub SetUpWebentation()
        'ON ERROR Ignore
        On Error Resume Next
        'NOW Setup Video
        If DatBackgroundImage.Length > 0 Then
            BackGroundImageForm.MdiParent = Me
            BackGroundImageForm.Show()
            BackGroundImageForm.Text = "Video Frame"
            BackGroundImageForm.Left = 139
            BackGroundImageForm.Top = 67
            If DatBackgroundImage.ToLower.IndexOf(".swf") > -1 Then
                Dim tmpimage As String
                tmpimage = Replace(DatBackgroundImage, ".swf", ".jpg", Compare:=CompareMethod.Text)
                BackGroundImageForm.MyBackGround.Image = Image.FromFile(tmpimage)
            Else
                BackGroundImageForm.MyBackGround.Image = Image.FromFile(DatBackgroundImage)
            End If
            ChooseComponents.Enabled = True
        End If
        'IF VIDEO Then DO It
        If CInt(DatVideoTop) > 0 Then
            VideoFrame.MdiParent = Me
            VideoFrame.Text = "Video Frame"
            ' Example: videox=150 and videoy=125 place the frame at 289, 192.
            VideoFrame.SetBounds(CInt(DatVideoLeft) + 139, CInt(DatVideoTop) + 67, CInt(DatVideoWidth), CInt(DatVideoHeight))
            VideoFrame.Show()
            AddVideoURL.Enabled = True
        Else
            DatVideoTop = 125
            DatVideoLeft = 150
        End If
        'IF Slides Then DO IT
        If CInt(DatSlideTop) > 0 Then
            SlidesFrame.MdiParent = Me
            SlidesFrame.SetBounds(CInt(DatSlideLeft) + 139, CInt(DatSlideTop) + 67, CInt(DatSlideWidth), CInt(DatSlideHeight))
            SlidesFrame.Show()
            SlidesFrame.Text = "Slide Frame"
            AddSlides.Enabled = True
        Else
            DatSlideTop = 150
            DatSlideLeft = 175
        End If

        If CInt(DatBanner1Top) > 0 Then
            Banner1Frame.MdiParent = Me
            Banner1Frame.SetBounds(CInt(DatBanner1Left) + 139, CInt(DatBanner1Top) + 67, CInt(DatBanner1Width), CInt(DatBanner1Height))
            Banner1Frame.Show()
            Banner1Frame.Text = "Banner 1"
            AddBanners.Enabled = True
        Else
            DatBanner1Top = 175
            DatBanner1Left = 200
        End If

        If CInt(DatBanner2Top) > 0 Then
            Banner2Frame.MdiParent = Me
            Banner2Frame.SetBounds(CInt(DatBanner2Left) + 139, CInt(DatBanner2Top) + 67, CInt(DatBanner2Width), CInt(DatBanner2Height))
            Banner2Frame.Show()
            Banner2Frame.Text = "Banner 2"
            AddBanners.Enabled = True
        Else
            DatBanner2Top = 200
            DatBanner2Left = 225
        End If

        If CInt(DatChatTop) > 0 Then
            ChatFrame.MdiParent = Me
            ' The chat frame has no stored size; it is always 100 by 50.
            ChatFrame.SetBounds(CInt(DatChatLeft) + 139, CInt(DatChatTop) + 67, 100, 50)
            ChatFrame.Show()
            ChatFrame.Text = "Chat Frame"
        Else
            DatChatTop = 225
            DatChatLeft = 250
        End If
    End Sub
    ''' <summary>
    ''' Left-pads a time with zeros to four characters and returns it with the slide name as
    ''' time^name^. For 5 and a.jpg it returns 0005^a.jpg^. A time of four or more characters is
    ''' kept unchanged.
    ''' </summary>
    Function PackData(ByVal TimePart As String, ByVal SlidePart As String) As String
        If TimePart.Length = 0 Then
            TimePart = "0000"
        ElseIf TimePart.Length = 1 Then
            TimePart = "000" & TimePart
        ElseIf TimePart.Length = 2 Then
            TimePart = "00" & TimePart
        ElseIf TimePart.Length = 3 Then
            TimePart = "0" & TimePart
        End If
        PackData = TimePart & "^" & SlidePart & "^"
    End Function

    ''' <summary>
    ''' Does the same save as Preview, without opening the page.
    ''' </summary>
    Private Sub MakeCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeCD.Click
        SaveAndPreview()
    End Sub

    ''' <summary>
    ''' Returns the text after the last backslash or slash, or the whole string when there is none. Example:
    ''' "C:\a\b.jpg" gives "b.jpg".
    ''' </summary>
    Private Function GetFileName(ByVal thefullfilename As String) As String
        Dim portions

        ' Forward slashes become backslashes first, so both separators split. An empty string
        ' gives one empty part, and so an empty name.
        portions = Split(thefullfilename.Replace("/", "\"), "\")
        GetFileName = portions(UBound(portions))
    End Function

    ''' <summary>
    ''' Each level is created in turn. A folder that already exists makes the call fail, and the
    ''' result is not checked. SaveAndPreview sets the event name from the name box first.
    ''' </summary>
    Private Function VBCreateDir()
        Me.Cursor = Cursors.WaitCursor
        Dim PathName As String

        PathName = "C:\melsanex"
        CreateDirectory(WebCast.LocalPath(PathName), 0)

        PathName = "C:\melsanex\webcasts\"
        CreateDirectory(WebCast.LocalPath(PathName), 0)

        ' With an empty event name this level is the webcasts folder itself.
        PathName = "C:\melsanex\webcasts\" & DatEventName
        CreateDirectory(WebCast.LocalPath(PathName), 0)

        Me.Cursor = Cursors.Default

    End Function

    ''' <summary>
    ''' Copies a file into the webcast folder under the given name. A file already in its place, as
    ''' when a loaded webcast is saved again under its own name, is left alone.
    ''' </summary>
    Private Sub CopyIntoWebcast(ByVal Source As String, ByVal Name As String)
        ' The event folder comes from DatEventName, so SaveAndPreview sets the name and creates
        ' the folders before any copy.
        Dim Target As String = WebCast.LocalPath("c:\melsanex\webcasts\" & DatEventName & "\" & Name)
        ' Comparing full paths also catches a relative source that resolves into the target
        ' folder. An existing target is overwritten.
        If Path.GetFullPath(Source) <> Path.GetFullPath(Target) Then System.IO.File.Copy(Source, Target, True)
    End Sub

    ''' <summary>
    ''' Saves, then opens the copied launch page. Errors are skipped, so the page is still opened
    ''' with whatever the save managed to write.
    ''' </summary>
    Private Sub Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preview.Click
        'Save
        On Error Resume Next
        SaveAndPreview()
        WebCast.OpenPage(WebCast.LocalPath("c:\melsanex\webcasts\" & DatEventName & "\launchme.html"))
    End Sub

    ''' <summary>
    ''' Publishes the current layout into the folder named by the name box. It creates the folders,
    ''' copies the player files and media, converts each visible frame's position to
    ''' background-relative numbers, writes the data file ReadDatFile reads, and rewrites the player
    ''' page when needed. A hidden frame is written with all of its numbers set to 0.
    ''' </summary>
    Sub SaveAndPreview()

        Me.Cursor = Cursors.WaitCursor

        'NOW SAVE and MAKE CD
        'Write Them
        Dim WriteDataFile As System.IO.StreamWriter
        Dim CurrentData As String = ""

        DatEventName = WebCastName.Text
        WebCast.WebName = WebCastName.Text
        VBCreateDir()
        ' From here every error is skipped, so a missing install file or media file doesn't stop
        ' the rest of the save.
        On Error Resume Next
        CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\launch.swf"), "launch.swf")
        CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\webentation.swf"), "webentation.swf")
        CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\webentationsplus.swf"), "webentationsplus.swf")
        CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\launchme.html"), "launchme.html")
        CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\masterplayer.html"), "masterplayer.html")
        CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\miniloader.swf"), "miniloader.swf")
        ' The live-slide server pages, chat files and database are copied only when a live-slide
        ' mode is on.
        If CBool(IsSlowLiveSlide) = True Or CBool(IsFastLiveSlide) = True Then
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\flashchatpoll.asp"), "flashchatpoll.asp")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\getcurrentslide.asp"), "getcurrentslide.asp")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\getslide.asp"), "getslide.asp")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\loadconfiguration.asp"), "loadconfiguration.asp")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\loadslideinfo.asp"), "loadslideinfo.asp")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\sendslide.asp"), "sendslide.asp")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\slideshowdata.asp"), "slideshowdata.asp")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\webchatpoll.asp"), "webchatpoll.asp")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\webchatsend.asp"), "webchatsend.asp")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\liveslide.swf"), "liveslide.swf")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\webchat.swf"), "webchat.swf")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\webchat.html"), "webchat.html")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\LiveSlideControl.html"), "LiveSlideControl.html")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\webentations.mdb"), "webentations.mdb")
            CopyIntoWebcast(WebCast.LocalPath("c:\melsanex\install_files\miniloader.swf"), "miniloader.swf")
        End If

        Dim MyCounter As Integer

        ' For a Flash background, its .jpg twin, found by the same case-insensitive replace, is
        ' copied too.
        If DatBackgroundImage.ToLower.IndexOf(".swf") > -1 Then
            Dim tmpimage As String
            tmpimage = Replace(DatBackgroundImage, ".swf", ".jpg", Compare:=CompareMethod.Text)
            CopyIntoWebcast(tmpimage, GetFileName(tmpimage))
            CopyIntoWebcast(DatBackgroundImage, GetFileName(DatBackgroundImage))
        Else
            CopyIntoWebcast(DatBackgroundImage, GetFileName(DatBackgroundImage))
        End If
        ' The packed list alternates time and path, so the paths sit at the odd indices 1, 3, 5
        ' and so on.
        Dim SlideNameArray As String() = DatSlideNames.Split("^")

        'ALL New files get copied to file
        For MyCounter = 1 To SlideNameArray.Length - 1 Step 2
            CopyIntoWebcast(SlideNameArray(MyCounter), GetFileName(SlideNameArray(MyCounter)))
        Next MyCounter
        'Banners Copied
        CopyIntoWebcast(DatBanner1Image, GetFileName(DatBanner1Image))
        CopyIntoWebcast(DatBanner2Image, GetFileName(DatBanner2Image))

        'Now Publish Values

        'Banners
        If Banner1Frame.Visible = True Then
            DatBanner1Top = Banner1Frame.Top - 67
            DatBanner1Left = Banner1Frame.Left - 139
            DatBanner1Width = Banner1Frame.Width
            DatBanner1Height = Banner1Frame.Height
        Else
            DatBanner1Top = 0
            DatBanner1Left = 0
            DatBanner1Width = 0
            DatBanner1Height = 0
        End If

        If Banner2Frame.Visible = True Then
            DatBanner2Top = Banner2Frame.Top - 67
            DatBanner2Left = Banner2Frame.Left - 139
            DatBanner2Width = Banner2Frame.Width
            DatBanner2Height = Banner2Frame.Height
        Else
            DatBanner2Top = 0
            DatBanner2Left = 0
            DatBanner2Width = 0
            DatBanner2Height = 0
        End If
        'VIDEO
        If VideoFrame.Visible = True Then
            DatVideoTop = VideoFrame.Top - 67
            DatVideoLeft = VideoFrame.Left - 139
            DatVideoWidth = VideoFrame.Width
            DatVideoHeight = VideoFrame.Height
        Else
            DatVideoTop = 0
            DatVideoLeft = 0
            DatVideoWidth = 0
            DatVideoHeight = 0
        End If

        If SlidesFrame.Visible = True Then
            DatSlideTop = SlidesFrame.Top - 67
            DatSlideLeft = SlidesFrame.Left - 139
            DatSlideWidth = SlidesFrame.Width
            DatSlideHeight = SlidesFrame.Height
        Else
            DatSlideTop = 0
            DatSlideLeft = 0
            DatSlideWidth = 0
            DatSlideHeight = 0
        End If

        If ChatFrame.Visible = True Then
            DatChatTop = ChatFrame.Top - 67
            DatChatLeft = ChatFrame.Left - 139
        Else
            DatChatTop = 0
            DatChatLeft = 0
        End If
        'NOW MAKE FILE

        CurrentData = CurrentData & "&name="
        CurrentData = CurrentData & DatEventName
        CurrentData = CurrentData & "&backgroundimage="
        CurrentData = CurrentData & GetFileName(DatBackgroundImage)

        'Banners
        CurrentData = CurrentData & "&banner1="
        ' banner1 gets its file name in both cases, while banner2 below gets its name only when
        ' its frame is shown.
        If Banner1Frame.Visible = True Then
            CurrentData = CurrentData & GetFileName(DatBanner1Image)
        Else
            CurrentData = CurrentData & GetFileName(DatBanner1Image)
        End If
        CurrentData = CurrentData & "&banner1x="
        CurrentData = CurrentData & DatBanner1Left
        CurrentData = CurrentData & "&banner1y="
        CurrentData = CurrentData & DatBanner1Top
        CurrentData = CurrentData & "&banner1w="
        CurrentData = CurrentData & DatBanner1Width
        CurrentData = CurrentData & "&banner1l="
        CurrentData = CurrentData & DatBanner1Height

        CurrentData = CurrentData & "&banner2="
        If Banner2Frame.Visible = True Then
            CurrentData = CurrentData & GetFileName(DatBanner2Image)
        Else
            CurrentData = CurrentData & ""
        End If
        CurrentData = CurrentData & "&banner2x="
        CurrentData = CurrentData & DatBanner2Left
        CurrentData = CurrentData & "&banner2y="
        CurrentData = CurrentData & DatBanner2Top
        CurrentData = CurrentData & "&banner2w="
        CurrentData = CurrentData & DatBanner2Width
        CurrentData = CurrentData & "&banner2l="
        CurrentData = CurrentData & DatBanner2Height

        CurrentData = CurrentData & "&videourl="
        ' A video address containing .flv also replaces the player page with the plain template.
        If VideoFrame.Visible = True Then
            CurrentData = CurrentData & DatVideoURL
            If DatVideoURL.IndexOf(".flv") > -1 Then UpdateFLV()
        Else
            CurrentData = CurrentData & ""
        End If
        CurrentData = CurrentData & "&videox="
        CurrentData = CurrentData & DatVideoLeft
        CurrentData = CurrentData & "&videoy="
        CurrentData = CurrentData & DatVideoTop
        CurrentData = CurrentData & "&videow="
        CurrentData = CurrentData & DatVideoWidth
        CurrentData = CurrentData & "&videol="
        CurrentData = CurrentData & DatVideoHeight

        Dim SlideStuff As String = ""
        Dim TimeStuff As String = ""

        ' Reversing the packed list puts each path before its time, so paths land on even indices
        ' and times on odd ones. Only the file names go into slides, because the media were copied
        ' into the event folder above. Example: 0120^b.jpg^0005^a.jpg becomes slides=a.jpg^b.jpg
        ' and slidesindex=0005^0120.
        If SlidesFrame.Visible = True Then
            Array.Reverse(SlideNameArray)


            For MyCounter = 0 To SlideNameArray.Length - 1 Step 2
                SlideStuff = SlideStuff & GetFileName(SlideNameArray(MyCounter)) & "^"
            Next
            For MyCounter = 1 To SlideNameArray.Length - 1 Step 2
                TimeStuff = TimeStuff & SlideNameArray(MyCounter) & "^"
            Next
            ' Each loop leaves a trailing ^, which is cut off here.
            If TimeStuff.IndexOf("^") > -1 Then TimeStuff = TimeStuff.Substring(0, TimeStuff.Length - 1)
            If SlideStuff.IndexOf("^") > -1 Then SlideStuff = SlideStuff.Substring(0, SlideStuff.Length - 1)
        Else
            SlideStuff = ""
            TimeStuff = ""
        End If

        CurrentData = CurrentData & "&slides="
        CurrentData = CurrentData & SlideStuff
        CurrentData = CurrentData & "&slidex="
        CurrentData = CurrentData & DatSlideLeft
        CurrentData = CurrentData & "&slidey="
        CurrentData = CurrentData & DatSlideTop
        CurrentData = CurrentData & "&slidew="
        CurrentData = CurrentData & DatSlideWidth
        CurrentData = CurrentData & "&slidel="
        CurrentData = CurrentData & DatSlideHeight
        CurrentData = CurrentData & "&slidesindex="
        CurrentData = CurrentData & TimeStuff

        CurrentData = CurrentData & "&chatx="
        CurrentData = CurrentData & DatChatLeft
        CurrentData = CurrentData & "&chaty="
        CurrentData = CurrentData & DatChatTop
        CurrentData = CurrentData & "&"


        ' Either live mode also rewrites the player page from its template. This runs after
        ' UpdateFLV, so its page replaces the .flv one. With both modes on it runs twice with the
        ' same result.
        If CBool(IsSlowLiveSlide) = True Then
            CurrentData = CurrentData & "isslowliveslide=true&"
            UpdateMasterPlayer()
        End If
        If CBool(IsFastLiveSlide) = True Then
            CurrentData = CurrentData & "isfastliveslide=true&"
            UpdateMasterPlayer()
        End If
        If CBool(IsAutoSlide) = True Then
            CurrentData = CurrentData & "isautoslide=true&"
            CurrentData = CurrentData & "autoslidetime=" & AutoSlideTime & "&"
        End If
        If CBool(IsSlideTimes) = True Then
            CurrentData = CurrentData & "isslidetimes=true&"
        End If
        ' cid is the fixed CID value. mid is a per-machine id kept in the registry.
        CurrentData = CurrentData & "cid=" & CID & "&"
        Dim RowKey As Object
        RowKey = LocalMachine.GetValue("melsanex")
        ' A missing value, or one shorter than 20 characters, is replaced by a new GUID. The
        ' 36-character GUID text passes this test on later saves, so the same id is reused.
        If Len(RowKey) < 20 Then

            LocalMachine.SetValue("melsanex", Guid.NewGuid.ToString)
            RowKey = LocalMachine.GetValue("melsanex")
        End If
        CurrentData = CurrentData & "mid=" + RowKey + "&"
        ' eid is the name box text followed by the current time, so each save gives a new value.
        CurrentData = CurrentData + "eid=" + WebCastName.Text + Now.ToString + "&"
        CurrentData = CurrentData & "slidecoords=" + DatPlayerPassword + "&"
        CurrentData = CurrentData & "videocoords=" + DatPusherPassword + "&"

        ' CreateText replaces any earlier data file in the event folder.
        WriteDataFile = System.IO.File.CreateText(WebCast.LocalPath("c:\melsanex\webcasts\" & DatEventName & "\melsanex.css"))

        WriteDataFile.Write(CurrentData)
        WriteDataFile.Close()
        ' A hidden frame was written as 0: it takes its default place again, as in InitEverything.
        If VideoFrame.Visible = False Then DatVideoTop = 125 : DatVideoLeft = 150
        If SlidesFrame.Visible = False Then DatSlideTop = 150 : DatSlideLeft = 175
        If Banner1Frame.Visible = False Then DatBanner1Top = 175 : DatBanner1Left = 200
        If Banner2Frame.Visible = False Then DatBanner2Top = 200 : DatBanner2Left = 225
        If ChatFrame.Visible = False Then DatChatTop = 225 : DatChatLeft = 250
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Clears every field and replaces the background with a blank form.
    ''' </summary>
    Private Sub NewWebCast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewWebCast.Click
        'NOW Figure into Dats
        'NOW Initialize Everything
        InitEverything(True)
    End Sub

    ''' <summary>
    ''' Resets every Dat field to the defaults for a new webcast and hides all frames. With
    ''' MakeBlank true, a new empty background form is shown before the old one is closed, so the
    ''' workspace always has one. Default frame places step by 25, from 150, 125 for the video to
    ''' 250, 225 for the chat, and each default size is 100 by 100.
    ''' </summary>
    Sub InitEverything(ByVal MakeBlank)

        'Make Frames invisible Delete Vars
        On Error Resume Next
        VideoFrame.Visible = False
        SlidesFrame.Visible = False
        Banner1Frame.Visible = False
        Banner2Frame.Visible = False
        ChatFrame.Visible = False
        DatBackgroundImage = ""
        IsFastLiveSlide = False
        IsSlowLiveSlide = False
        AutoSlideTime = 0
        IsAutoSlide = False
        IsSlideTimes = False
        If CBool(MakeBlank) = True Then
            Dim NewBackgroundImageForm As New BackGroundForm
            NewBackgroundImageForm.MdiParent = Me
            NewBackgroundImageForm.Show()
            NewBackgroundImageForm.Text = "Frame"
            NewBackgroundImageForm.Left = 139
            NewBackgroundImageForm.Top = 67
            NewBackgroundImageForm.Refresh()
            BackGroundImageForm.Close()
            BackGroundImageForm = NewBackgroundImageForm
        End If


        DatVideoURL = ""
        DatVideoLeft = 150
        DatVideoTop = 125
        DatVideoWidth = 100
        DatVideoHeight = 100

        DatSlideLeft = 175
        DatSlideTop = 150
        DatSlideWidth = 100
        DatSlideHeight = 100

        DatBanner1Image = ""
        DatBanner1Left = 200
        DatBanner1Top = 175
        DatBanner1Width = 100
        DatBanner1Height = 100

        DatBanner2Image = ""
        DatBanner2Left = 225
        DatBanner2Top = 200
        DatBanner2Width = 100
        DatBanner2Height = 100

        DatChatLeft = 250
        DatChatTop = 225

        DatEventName = ""
        DatEventID = ""
        DatBanner1Image = ""
        DatBanner2Image = ""
        ' The default name puts day, month and year, unpadded, after WebCast-.
        WebCastName.Text = "WebCast-" & Now.Day.ToString & "-" & Now.Month.ToString & "-" & Now.Year.ToString
        DatSlideNames = ""
        DatPlayerPassword = ""
        DatPusherPassword = ""
        WebCastName.Select()

    End Sub

    ''' <summary>
    ''' Opens a new FTP window in the workspace on every click. The MyFTPForm field is not used
    ''' here.
    ''' </summary>
    Private Sub FTPMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTPMe.Click
        Dim MyFTPForm As New FTPForm
        MyFTPForm.MdiParent = Me
        MyFTPForm.Show()
    End Sub

    ''' <summary>
    ''' Works like LoadWebcast but starts in the templates folder. Multiselect is turned on, yet
    ''' only FileName, the first selected file, is read.
    ''' </summary>
    Private Sub LoadTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadTemplate.Click
        Dim Filter
        InitEverything(True)
        Filter = "Webentation Files (*.css)|*.css|*.wdf"
        Filter = Filter & "Flash Movies (*.swf)|*.swf"
        OpenFileDialog.InitialDirectory = WebCast.LocalPath("c:\melsanex\templates")
        OpenFileDialog.Multiselect = True
        OpenFileDialog.Filter = Filter
        OpenFileDialog.FilterIndex = 1

        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            'Fill Vars
            ReadDatFile(OpenFileDialog.FileName)
            'Create Screen
        End If
    End Sub


    ''' <summary>
    ''' Opens the support page with the system's default handler.
    ''' </summary>
    Private Sub MyHelpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyHelpButton.Click
        Process.Start("http://www.melsanex.example/support")
    End Sub

    ''' <summary>
    ''' Saves exactly as MakeCD and Preview do, into the event folder.
    ''' </summary>
    Private Sub SaveAsTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsTemplate.Click
        SaveAndPreview()
    End Sub


    ''' <summary>
    ''' Rebuilds the event's player page from the mp2.mpf template. It fills the placeholders with
    ''' the video address and size and inserts the video's top and left into the MediaPlayer
    ''' element's style. These are the already converted, background-relative values, for example
    ''' top:125;left:150;.
    ''' </summary>
    Sub UpdateMasterPlayer()
        Dim FileObject1 As StreamReader
        Dim FileObject As StreamWriter
        Dim CurrentData As String
        ' A missing template or a page that can't be written is skipped without a message.
        On Error Resume Next
        FileObject1 = New StreamReader(WebCast.LocalPath("c:\melsanex\install_files\mp2.mpf"))
        CurrentData = FileObject1.ReadToEnd()
        FileObject1.Close()
        CurrentData = CurrentData.Replace("REPLACE-ME-SCR", DatVideoURL)
        CurrentData = CurrentData.Replace("REPLACE-ME-WIDTH", DatVideoWidth)
        CurrentData = CurrentData.Replace("REPLACE-ME-HEIGHT", DatVideoHeight)
        CurrentData = CurrentData.Replace("ID=""MediaPlayer"" style=""position:absolute;", "ID=""MediaPlayer"" style=""position:absolute;top:" & DatVideoTop & ";left:" & DatVideoLeft & ";")
        FileObject = New StreamWriter(WebCast.LocalPath("c:\melsanex\webcasts\" & DatEventName & "\masterplayer.html"))
        FileObject.Write(CurrentData)
        FileObject.Close()


    End Sub
    'FLV THING
    Sub UpdateFLV()
        ' Overwrites the event's player page with the mp1.mpf template as it is, with no values
        ' filled in. SaveAndPreview calls it for .flv video.
        Dim FileObject As StreamWriter
        Dim FileObject1 As StreamReader
        Dim CurrentData As String
        On Error Resume Next
        FileObject1 = New StreamReader(WebCast.LocalPath("c:\melsanex\install_files\mp1.mpf"))
        CurrentData = FileObject1.ReadToEnd()
        FileObject1.Close()
        FileObject = New StreamWriter(WebCast.LocalPath("c:\melsanex\webcasts\" & DatEventName & "\masterplayer.html"))
        FileObject.Write(CurrentData)
        FileObject.Close()
    End Sub

End Class
