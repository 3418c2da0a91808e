Imports System.IO

''' <summary>
''' Drives Form1's small dialogs through its buttons. Each modal dialog gets the next action queued
''' with Answer, and the checks read the values Form1 keeps in private fields.
''' </summary>
Public Class DialogTests
    ''' <summary>A script that stands for the browser: xdg-open hands it the page, and it notes it.</summary>
    Friend Shared Function Browser() As String
        ' A fresh Guid for each call keeps each test's note file apart, so a note left by an
        ' earlier test can't pass for this one's page.
        Dim seen As String = Path.Combine(Home, "browser-" & Guid.NewGuid.ToString("N"))
        Dim script As String = seen & ".sh"
        ' The script writes its first argument, the page it is handed, into the note file. The
        ' vbLf line ends keep the shell from seeing a stray carriage return.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" > " & seen & vbLf)
        ' The script needs execute rights before BROWSER can name it, and WaitForExit makes sure
        ' chmod has finished first.
        Process.Start("chmod", "+x " & script).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", script)
        Return seen
    End Function

    ''' <summary>
    ''' Polls up to 100 times, 100 ms apart (about ten seconds), for the browser script's note, and
    ''' returns Nothing if it never comes.
    ''' </summary>
    Friend Shared Function Opened(ByVal seen As String) As String
        For i As Integer = 1 To 100
            ' The length check skips a note the script has created but not yet filled, and Trim
            ' drops the newline that echo adds.
            If File.Exists(seen) AndAlso File.ReadAllText(seen).Length > 0 Then Return File.ReadAllText(seen).Trim()
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Sub VideoUrlNeedsSchemeKeepsOnOkAndTestsInTheBrowser()
        Dim main = StartForm1()
        Dim seen As New List(Of String)
        ' The first OK, with a URL lacking a scheme, must raise the message box that Note answers
        ' while leaving the dialog open for the second OK with a full URL.
        Answer(Sub(d)
                   Dim v As VideoURL = d
                   v.VideoURLText.Text = "www.example.test/show"
                   Note(seen)
                   v.OKButton.PerformClick()
                   v.VideoURLText.Text = "http://media.example.test/show.flv"
                   v.OKButton.PerformClick()
               End Sub)
        main.AddVideoURL.PerformClick()
        ' Only one message is expected, so the second URL was accepted and DatVideoURL holds it.
        Assert.Equal({"You need to enter a URL in the format: HTTP://somesite.somevideo"}, seen)
        Assert.Equal("http://media.example.test/show.flv", Field(main, "DatVideoURL"))

        ' Browser points xdg-open at the note script before the Test button is pressed.
        Dim page As String = Browser()
        Answer(Sub(d)
                   Dim v As VideoURL = d
                   ' Records what the dialog shows when reopened, so the check below proves it
                   ' starts from the kept URL.
                   seen.Add(v.VideoURLText.Text)
                   v.VideoURLText.Text = "http://other.example.test/live"
                   v.TestVideoURL.PerformClick()
                   ' Cancel after typing a new URL must leave DatVideoURL unchanged, while Test
                   ' has already sent the typed URL to the browser.
                   v.CancelButton.PerformClick()
               End Sub)
        main.AddVideoURL.PerformClick()
        Assert.Equal("http://media.example.test/show.flv", seen.Last())
        Assert.Equal("http://media.example.test/show.flv", Field(main, "DatVideoURL"))
        Assert.Equal("http://other.example.test/live", Opened(page))
        main.Close()
    End Sub

    <Fact>
    Sub SlidesAreBrowsedTimedDeletedAndHandedBack()
        Dim dir As String = Path.Combine(Home, "slides")
        Dim a As String = MakeJpeg(Path.Combine(dir, "a.jpg")), b As String = MakeJpeg(Path.Combine(dir, "b.jpg")), c As String = MakeJpeg(Path.Combine(dir, "c.jpg"))
        Dim main = StartForm1()
        ' AddSlides stays disabled until slides are chosen as a component, so it is enabled
        ' directly here.
        main.AddSlides.Enabled = True
        Dim seen As New List(Of String)
        Dim listed As New List(Of String)
        Answer(Sub(d)
                   Dim s As GetSlidesForm = d
                   ' Note is queued ahead of Pick, so the price message box that OpenNewSlide
                   ' raises first takes Note's answer, and the file dialog that follows takes
                   ' Pick's.
                   Note(seen)
                   Pick(a, b, c)
                   s.OpenNewSlide.PerformClick()
                   ' Items read as a four-digit time, a space and the path, and newly added slides
                   ' start at 0000.
                   s.SlideList.SelectedItem = "0000 " & b
                   ' This answer is queued only now, after the outer ones are used up, so it goes
                   ' to the SlideTimeWindow that double-clicking the selected slide opens.
                   Answer(Sub(t)
                              CType(t, SlideTimeWindow).SlideTime.Text = "30"
                              CType(t, SlideTimeWindow).OkButton.PerformClick()
                          End Sub)
                   Raise(s.SlideList, "OnDoubleClick")
                   s.SlideList.ClearSelected()
                   ' With nothing selected, a double-click must open no time window and change no
                   ' item.
                   Raise(s.SlideList, "OnDoubleClick")
                   ' The expected order a, c, then b at 0030 shows the items kept sorted by their
                   ' time prefix.
                   listed.AddRange(s.SlideList.Items.Cast(Of String))
                   s.SlideList.SelectedItem = "0000 " & c
                   s.DeleteSlide.PerformClick()
                   ' Done hands the list back to Form1 as time^path pairs, and c is gone because
                   ' it was deleted.
                   s.Done.PerformClick()
               End Sub)
        main.AddSlides.PerformClick()
        Assert.StartsWith("For only $49.95", seen.Single())
        Assert.Equal({"0000 " & a, "0000 " & c, "0030 " & b}, listed)
        Assert.Equal("0000^" & a & "^0030^" & b, Field(main, "DatSlideNames"))

        Answer(Sub(d)
                   Dim s As GetSlidesForm = d
                   listed.Clear()
                   listed.AddRange(s.SlideList.Items.Cast(Of String))
                   ' Clearing the list and then pressing DeleteCancel must leave Form1's slide
                   ' names as they were.
                   s.SlideList.Items.Clear()
                   s.DeleteCancel.PerformClick()
               End Sub)
        main.AddSlides.PerformClick()
        Assert.Equal({"0000 " & a, "0030 " & b}, listed)
        Assert.Equal("0000^" & a & "^0030^" & b, Field(main, "DatSlideNames"))
        main.Close()
    End Sub

    ''' <summary>
    ''' Shows a GetSlidesForm without Form1, setting the slide string and empty passwords that Form1
    ''' would otherwise supply.
    ''' </summary>
    Private Shared Function Slides(ByVal names As String) As GetSlidesForm
        Dim s As New GetSlidesForm
        s.SlideNameArray = names
        s.MyPlayerPassword = ""
        s.MyPusherPassword = ""
        s.Show()
        Return s
    End Function

    <Fact>
    Sub SlideModeBoxesExcludeEachOther()
        Dim s = Slides("")
        Dim boxes = {s.SlideTimes, s.AutoSlide, s.SlowLiveSlide, s.FastLiveSlide}
        ' Checking each mode box in turn must clear the other three, set only the matching Is
        ' flag, and enable AutoSlideTime only for the automatic mode.
        For Each box As CheckBox In boxes
            box.Checked = True
            Assert.Equal({box}, boxes.Where(Function(x) x.Checked).ToArray())
            Assert.Equal({box Is s.SlideTimes, box Is s.AutoSlide, box Is s.SlowLiveSlide, box Is s.FastLiveSlide},
                         {CBool(s.IsSlideTime), CBool(s.IsAutoSlide), CBool(s.IsSlowLiveSlide), CBool(s.IsFastLiveSlide)})
            Assert.Equal(box Is s.AutoSlide, s.AutoSlideTime.Enabled)
        Next
        s.Close()
    End Sub

    <Fact>
    Sub UnregisteredDoneKeepsTheFirstFourSlides()
        ' Five slides while unregistered, so Done must warn once and keep only the first four
        ' pairs.
        Dim s = Slides("0001^a.jpg^0002^b.jpg^0003^c.jpg^0004^d.jpg^0005^e.jpg")
        Dim seen As New List(Of String)
        Note(seen)
        s.Done.PerformClick()
        Assert.StartsWith("When you purchase WebcastMaker", seen.Single())
        Assert.Equal("0001^a.jpg^0002^b.jpg^0003^c.jpg^0004^d.jpg", s.SlideNameArray)
        Assert.Equal(1, s.MyState)
    End Sub

    <Fact>
    Sub PasswordBoxOpensTheDialogAndKeepsBothPasswordsEncoded()
        Dim s = Slides("")
        Answer(Sub(d)
                   Dim p As PasswordDialog = d
                   p.PlayerPasswordTextBox.Text = "ab"
                   p.PusherPasswordTextBox.Text = "Z"
                   p.Button1.PerformClick()
               End Sub)
        ' Ticking the box opens PasswordDialog, which the queued answer fills. Each password is
        ' kept as a space plus the decimal code of each character: "ab" becomes " 97 98" and "Z"
        ' becomes " 90".
        s.CheckBox1.Checked = True
        Assert.Equal({" 97 98", " 90"}, {s.MyPlayerPassword, s.MyPusherPassword})
        ' Unticking clears both stored passwords.
        s.CheckBox1.Checked = False
        Assert.Equal({"", ""}, {s.MyPlayerPassword, s.MyPusherPassword})
        s.Close()
    End Sub

    <Fact>
    Sub TimesArePaddedToFourDigits()
        Dim s As New GetSlidesForm
        ' FormatData pads the time with zeros to four digits, reads an empty time as 0000 and
        ' leaves a longer time unchanged. PackData joins with ^ and adds a trailing ^ so that
        ' pairs can be appended.
        Assert.Equal({"0000 a.jpg", "0005 a.jpg", "0042 a.jpg", "0123 a.jpg", "12345 a.jpg"},
                     {"", "5", "42", "123", "12345"}.Select(Function(t) s.FormatData(t, "a.jpg")).ToArray())
        Dim main As New Form1
        Assert.Equal({"0000^a.jpg^", "0007^a.jpg^", "1234^a.jpg^"}, {"", "7", "1234"}.Select(Function(t) main.PackData(t, "a.jpg")).ToArray())
    End Sub

    <Fact>
    Sub BannersAreTypedOrBrowsedAndHandedBack()
        Dim picked As String = MakeJpeg(Path.Combine(Home, "banners", "second.jpg"))
        Dim main = StartForm1()
        Answer(Sub(d)
                   Dim f As BannerAdForm = d
                   ' The first banner is typed, and the second comes from the file dialog through
                   ' Banner2Browse.
                   f.BannerAd1Text.Text = "/banners/first.swf"
                   Pick(picked)
                   f.Banner2Browse.PerformClick()
                   f.OKButton.PerformClick()
               End Sub)
        main.AddBanners.PerformClick()
        Assert.Equal({"/banners/first.swf", picked}, {Field(main, "DatBanner1Image"), Field(main, "DatBanner2Image")})
        Answer(Sub(d)
                   Dim f As BannerAdForm = d
                   ' CancelButton2 must discard the typed change, so DatBanner1Image keeps the
                   ' earlier path.
                   f.BannerAd1Text.Text = "other.jpg"
                   f.CancelButton2.PerformClick()
               End Sub)
        main.AddBanners.PerformClick()
        Assert.Equal("/banners/first.swf", Field(main, "DatBanner1Image"))
        main.Close()
    End Sub
End Class
