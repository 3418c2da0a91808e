Imports System.IO

Public Class SaveLoadTests
    ''' <summary>
    ''' The pictures a prepared webcast names, which the save tests compare byte for byte.
    ''' </summary>
    Private Shared ReadOnly Parts As String() = {"bg.jpg", "s1.jpg", "s2.jpg", "b1.jpg", "b2.jpg"}

    ''' <summary>A webcast folder as a save leaves it: its pictures and a melsanex.css naming them.</summary>
    Private Shared Function Prepared(ByVal dir As String, ByVal name As String, ByVal video As String, ByVal flags As String) As String
        ' Writes the pictures and a css of &-separated key=value pairs naming them. flags lets a
        ' test add a mode key, and it needs its own trailing &.
        For Each part As String In Parts
            MakeJpeg(Path.Combine(dir, part))
        Next
        Dim css As String = Path.Combine(dir, "melsanex.css")
        ' Slide names and their times are stored apart: slides lists s1 then s2, and slidesindex
        ' gives them 5 and 30.
        File.WriteAllText(css, "&name=" & name & "&backgroundimage=bg.jpg&banner1=b1.jpg&banner1x=300&banner1y=10&banner1w=120&banner1l=60" &
                          "&banner2=b2.jpg&banner2x=300&banner2y=80&banner2w=120&banner2l=60&videourl=" & video &
                          "&videox=10&videoy=20&videow=320&videol=240&slides=s1.jpg^s2.jpg&slidex=340&slidey=150&slidew=200&slidel=150" &
                          "&slidesindex=5^30&chatx=20&chaty=280&" & flags & "cid=MelsaNex&mid=m&eid=e&slidecoords= 97&videocoords= 98&")
        Return css
    End Function

    Friend Shared Function Saved(ByVal name As String) As String
        ' Form1 saves each webcast under HOME/melsanex/webcasts/<name>, and HOME is the temporary
        ' folder Ui sets.
        Return Path.Combine(Home, "melsanex", "webcasts", name)
    End Function

    <Fact>
    Sub FirstSaveOfANewWebcastMakesItsFolder()
        Dim picture As String = MakeJpeg(Path.Combine(Home, "fresh", "stage.jpg"))
        Dim main = StartForm1()
        main.WebCastName.Text = "Fresh"
        ' Pick answers the file dialog that GetBackGroundImage opens, and MakeCD then creates the
        ' folder, which doesn't exist yet.
        Pick(picture)
        main.GetBackGroundImage.PerformClick()
        main.MakeCD.PerformClick()
        ' The css names the background by file name only, and the picture itself is copied beside
        ' it.
        Assert.StartsWith("&name=Fresh&backgroundimage=stage.jpg&", File.ReadAllText(Path.Combine(Saved("Fresh"), "melsanex.css")))
        Assert.Equal(File.ReadAllBytes(picture), File.ReadAllBytes(Path.Combine(Saved("Fresh"), "stage.jpg")))
        Assert.True(File.Exists(Path.Combine(Saved("Fresh"), "launchme.html")))
        main.Close()
    End Sub

    <Fact>
    Sub LoadBringsBackNameFramesSlidesModesAndPasswords()
        ' The accented name checks that loading keeps non-ASCII text.
        Dim css As String = Prepared(Path.Combine(Home, "loaded"), "Café Show", "http://media.example.test/live.asf", "isslowliveslide=true&")
        Dim main = StartForm1()
        Pick(css)
        main.LoadWebcast.PerformClick()
        Assert.Equal("Café Show", main.WebCastName.Text)
        Dim back As BackGroundForm = Field(main, "BackGroundImageForm")
        Assert.Equal(New Size(40, 30), back.MyBackGround.Image.Size)
        ' Each frame lands at its css place plus the backdrop's (139,67): video at 10,20 becomes
        ' (149,87), and chat at 20,280 becomes (159,347) with a 100 by 50 size.
        Assert.Equal({New Rectangle(149, 87, 320, 240), New Rectangle(479, 217, 200, 150), New Rectangle(439, 77, 120, 60), New Rectangle(439, 147, 120, 60), New Rectangle(159, 347, 100, 50)},
                     {"VideoFrame", "SlidesFrame", "Banner1Frame", "Banner2Frame", "ChatFrame"}.Select(Function(f) CType(Field(main, f), Form).Bounds).ToArray())
        ' The loaded pairs come back padded and in reverse of the css order: s2 with 0030, then s1
        ' with 0005.
        Assert.Equal("0030^s2.jpg^0005^s1.jpg", Field(main, "DatSlideNames"))
        ' Only the mode key that the css sets reads True, and the flags are kept as strings.
        Assert.Equal({"True", "False"}, {Field(main, "IsSlowLiveSlide"), Field(main, "IsAutoSlide")})
        ' slidecoords fills DatPlayerPassword and videocoords fills DatPusherPassword, unchanged.
        Assert.Equal({" 97", " 98"}, {Field(main, "DatPlayerPassword"), Field(main, "DatPusherPassword")})
        main.Close()
    End Sub

    <Fact>
    Sub SaveOfALoadedLiveWebcastWritesEveryKeyItsFilesAndThePlayerPage()
        Dim dir As String = Path.Combine(Home, "live")
        Dim main = StartForm1()
        ' ReadDatFile loads straight from the css, without the file dialog that LoadWebcast opens.
        main.ReadDatFile(Prepared(dir, "Live", "http://media.example.test/live.asf", "isslowliveslide=true&"))
        main.WebCastName.Text = "Live Copy"
        main.MakeCD.PerformClick()
        Dim css As String = File.ReadAllText(Path.Combine(Saved("Live Copy"), "melsanex.css"))
        ' The save pads slidesindex to 0005^0030 in css order, and eid takes the new name.
        For Each key As String In {"&name=Live Copy&", "&backgroundimage=bg.jpg&", "&banner1=b1.jpg&banner1x=300&banner1y=10&banner1w=120&banner1l=60&",
                                   "&banner2=b2.jpg&banner2x=300&banner2y=80&banner2w=120&banner2l=60&", "&videourl=http://media.example.test/live.asf&videox=10&videoy=20&videow=320&videol=240&",
                                   "&slides=s1.jpg^s2.jpg&slidex=340&slidey=150&slidew=200&slidel=150&slidesindex=0005^0030&", "&chatx=20&chaty=280&",
                                   "&isslowliveslide=true&cid=MelsaNex&mid=", "&eid=Live Copy", "&slidecoords= 97&videocoords= 98&"}
            Assert.Contains(key, css)
        Next
        For Each part As String In Parts
            Assert.Equal(File.ReadAllBytes(Path.Combine(dir, part)), File.ReadAllBytes(Path.Combine(Saved("Live Copy"), part)))
        Next
        Dim player As String = File.ReadAllText(Path.Combine(Saved("Live Copy"), "masterplayer.html"))
        ' A live URL gives a MediaPlayer element at the video frame's css place and size.
        Assert.Contains("ID=""MediaPlayer"" style=""position:absolute;top:20;left:10;"" src=""http://media.example.test/live.asf"" width=""320"" height=""240""", player)
        main.Close()
    End Sub

    <Fact>
    Sub SaveOfAnFlvVideoWritesThePlayerFromMp1()
        Dim main = StartForm1()
        ' An .flv URL makes masterplayer.html a plain copy of install_files/mp1.mpf.
        main.ReadDatFile(Prepared(Path.Combine(Home, "flv"), "Flv", "http://media.example.test/show.flv", ""))
        main.MakeCD.PerformClick()
        Assert.Equal(File.ReadAllText(Path.Combine(Home, "melsanex", "install_files", "mp1.mpf")), File.ReadAllText(Path.Combine(Saved("Flv"), "masterplayer.html")))
        main.Close()
    End Sub

    <Fact>
    Sub SavingALoadedWebcastUnderItsOwnNameKeepsItsFilesWhole()
        ' The webcast is prepared inside its own save folder, so the save copies each file onto
        ' itself, and that must leave the bytes unchanged.
        Dim css As String = Prepared(Saved("Kept"), "Kept", "", "isslidetimes=true&")
        Dim before = Parts.Select(Function(p) File.ReadAllBytes(Path.Combine(Saved("Kept"), p))).ToArray()
        Dim main = StartForm1()
        main.ReadDatFile(css)
        main.MakeCD.PerformClick()
        Assert.Equal(before, Parts.Select(Function(p) File.ReadAllBytes(Path.Combine(Saved("Kept"), p))).ToArray())
        ' The rewritten css must still list the slides.
        Assert.Contains("&slides=s1.jpg^s2.jpg&", File.ReadAllText(css))
        main.Close()
    End Sub

    <Fact>
    Sub PreviewSavesThenOpensLaunchmeInTheBrowser()
        ' Browser must be set before Preview, so that the launch page reaches the note script.
        Dim page As String = DialogTests.Browser()
        Dim main = StartForm1()
        main.WebCastName.Text = "Previewed"
        main.Preview.PerformClick()
        Dim launch As String = Path.Combine(Saved("Previewed"), "launchme.html")
        ' Preview saves first and then opens launchme.html from the saved folder.
        Assert.Equal(launch, DialogTests.Opened(page))
        Assert.True(File.Exists(launch) AndAlso File.Exists(Path.Combine(Saved("Previewed"), "melsanex.css")))
        main.Close()
    End Sub
End Class
