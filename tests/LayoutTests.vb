Imports System.IO

Public Class LayoutTests
    ''' <summary>
    ''' Form1 keeps its component frames in private fields, read here by name.
    ''' </summary>
    Private Shared Function Frame(ByVal main As Form1, ByVal name As String) As ComponentFrame
        Return Field(main, name)
    End Function

    <Fact>
    Sub NewWebCastResetsAndShowsBlankBackground()
        Dim main = StartForm1()
        main.WebCastName.Text = "Other"
        ' The video frame is shown first so that NewWebCast has a visible frame to hide.
        Frame(main, "VideoFrame").MdiParent = main
        Frame(main, "VideoFrame").Show()
        main.NewWebCast.PerformClick()
        Dim back As BackGroundForm = Field(main, "BackGroundImageForm")
        Assert.False(Frame(main, "VideoFrame").Visible)
        Assert.True(back.Visible)
        Assert.Same(main, back.MdiParent)
        ' The backdrop goes to a fixed place in the MDI area and has no image until one is picked.
        Assert.Equal(New Point(139, 67), back.Location)
        Assert.Null(back.MyBackGround.Image)
        ' The default name joins the unpadded day, month and year with hyphens.
        Assert.Equal("WebCast-" & Now.Day & "-" & Now.Month & "-" & Now.Year, main.WebCastName.Text)
        main.Close()
    End Sub

    <Fact>
    Sub BackgroundImageShowsTheJpegOrTheJpegBesideAFlashMovie()
        Dim dir As String = Path.Combine(Home, "In")
        Dim jpeg As String = MakeJpeg(Path.Combine(dir, "stage.jpg"))
        MakeJpeg(Path.Combine(dir, "Intro.jpg"))
        ' The .swf holds only a short header, so the 40 by 30 picture shown after picking it must
        ' come from the Intro.jpg beside it.
        File.WriteAllText(Path.Combine(dir, "Intro.swf"), "FWS")
        Dim main = StartForm1()
        For Each picked As String In {jpeg, Path.Combine(dir, "Intro.swf")}
            Pick(picked)
            main.GetBackGroundImage.PerformClick()
            Dim back As BackGroundForm = Field(main, "BackGroundImageForm")
            ' Both picks must show a 40 by 30 picture, the size MakeJpeg makes.
            Assert.Equal(New Size(40, 30), back.MyBackGround.Image.Size)
            Assert.True(back.Visible)
        Next
        Assert.True(main.ChooseComponents.Enabled)
        main.WebCastName.Text = "Flash"
        main.MakeCD.PerformClick()
        main.Close()
        Dim saved As String = SaveLoadTests.Saved("Flash")
        ' Saving must copy both the movie and its JPEG into the webcast folder byte for byte.
        For Each part As String In {"Intro.swf", "Intro.jpg"}
            Assert.Equal(File.ReadAllBytes(Path.Combine(dir, part)), File.ReadAllBytes(Path.Combine(saved, part)))
        Next
        main = StartForm1()
        ' Loading the saved css must bring the backdrop back from the copied files.
        Pick(Path.Combine(saved, "melsanex.css"))
        main.LoadWebcast.PerformClick()
        Assert.Equal(New Size(40, 30), CType(Field(main, "BackGroundImageForm"), BackGroundForm).MyBackGround.Image.Size)
        main.Close()
    End Sub

    <Fact>
    Sub ChooseComponentsShowsAndHidesFrames()
        Dim main = StartForm1()
        ' ChooseComponents starts disabled until a background is picked, so it is enabled
        ' directly.
        main.ChooseComponents.Enabled = True
        Dim ticked As New List(Of Boolean)
        Answer(Sub(d)
                   Dim list As ComponentList = d
                   ' ticked records the VideoPlayer box as each dialog opens. The expected False
                   ' then True shows the dialog reflects what is currently shown.
                   ticked.Add(list.VideoPlayer.Checked)
                   list.VideoPlayer.Checked = True
                   list.Banner1.Checked = True
                   list.Button1.PerformClick()
               End Sub)
        main.ChooseComponents.PerformClick()
        Dim video = Frame(main, "VideoFrame")
        Assert.True(video.Visible)
        ' The first showing puts the video frame at its default place, (150,125).
        Assert.Equal(New Point(150, 125), video.Location)
        Assert.True(Frame(main, "Banner1Frame").Visible)
        Assert.False(Frame(main, "SlidesFrame").Visible)
        Assert.True(main.AddVideoURL.Enabled And main.AddBanners.Enabled)
        Assert.False(main.AddSlides.Enabled)

        ' After a move, hiding the frame and showing it again must keep the moved place instead of
        ' the default.
        video.Location = New Point(160, 140)
        Answer(Sub(d)
                   Dim list As ComponentList = d
                   ticked.Add(list.VideoPlayer.Checked)
                   list.VideoPlayer.Checked = False
                   list.Button1.PerformClick()
               End Sub)
        main.ChooseComponents.PerformClick()
        Assert.False(video.Visible)
        Assert.False(main.AddVideoURL.Enabled)
        Answer(Sub(d)
                   CType(d, ComponentList).VideoPlayer.Checked = True
                   CType(d, ComponentList).Button1.PerformClick()
               End Sub)
        main.ChooseComponents.PerformClick()
        Assert.Equal(New Point(160, 140), video.Location)
        Assert.Equal({False, True}, ticked)
        main.Close()
    End Sub

    <Fact>
    Sub FrameShowsItsPlaceAndUpdateMovesIt()
        Dim main = StartForm1()
        Dim slides As ComponentFrame = Frame(main, "SlidesFrame")
        slides.MdiParent = main
        slides.Show()
        slides.LeftCoord.Text = "10"
        slides.TopCoord.Text = "20"
        slides.WidthCoord.Text = "300"
        slides.HeightCoord.Text = "200"
        slides.SetButton.PerformClick()
        ' Left 10 and top 20 land at (137,110), an offset of (127,90) that a 0,0 update later
        ' reaches exactly.
        Assert.Equal(New Rectangle(137, 110, 300, 200), slides.Bounds)
        ' The title shows (top,left)(width,height).
        Assert.Equal("(20,10)(300,200)", slides.Text)
        slides.Location = New Point(150, 100)
        ' Moving the frame maps back through the same offset: 100 minus 90 gives top 10, and 150
        ' minus 127 gives left 23.
        Assert.Equal({"10", "23"}, {slides.TopCoord.Text, slides.LeftCoord.Text})
        slides.LeftCoord.Text = "0"
        slides.TopCoord.Text = "0"
        slides.SetButton.PerformClick()
        Assert.Equal(New Point(127, 90), slides.Location)
        main.Close()
    End Sub

    ''' <summary>
    ''' Each row puts one value out of range: a negative top or left, a height of 500 or a width of
    ''' 750.
    ''' </summary>
    <Theory>
    <InlineData("-1", "5", "100", "100")>
    <InlineData("5", "5", "100", "500")>
    <InlineData("5", "-3", "100", "100")>
    <InlineData("5", "5", "750", "100")>
    Sub UpdateRefusesPlacesOutOfRange(ByVal top As String, ByVal left As String, ByVal width As String, ByVal height As String)
        Dim frame As New ComponentFrame
        frame.Show()
        ' Bounds are taken after Show, so the check compares against the real starting place.
        Dim before As Rectangle = frame.Bounds
        frame.TopCoord.Text = top
        frame.LeftCoord.Text = left
        frame.WidthCoord.Text = width
        frame.HeightCoord.Text = height
        Dim seen As New List(Of String)
        Note(seen)
        frame.SetButton.PerformClick()
        Assert.Equal("The coordinants or size ther you entered are invalid", seen.Single())
        Assert.Equal(before, frame.Bounds)
        frame.Close()
    End Sub

    <Fact>
    Sub ClickOrDoubleClickOnTheBackdropSendsItBehind()
        Dim main = StartForm1()
        main.NewWebCast.PerformClick()
        Dim back As BackGroundForm = Field(main, "BackGroundImageForm")
        Dim client As MdiClient = main.Controls.OfType(Of MdiClient).Single()
        ' A second MDI child gives the backdrop something to go behind.
        Frame(main, "ChatFrame").MdiParent = main
        Frame(main, "ChatFrame").Show()
        For Each gesture As String In {"OnClick", "OnDoubleClick"}
            ' Each gesture starts with the backdrop in front, at child index 0, and must leave it
            ' at the last index, behind every other child.
            back.BringToFront()
            Assert.Equal(0, client.Controls.GetChildIndex(back))
            Raise(back.MyBackGround, gesture)
            Assert.Equal(client.Controls.Count - 1, client.Controls.GetChildIndex(back))
        Next
        main.Close()
    End Sub
End Class
