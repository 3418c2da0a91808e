''' <summary>
''' Checks the start and registration. Showing Form1 opens only the Registration dialog, which
''' "Register Later" passes, and leaves an MDI window with the dated default name. Register Now with
''' an unreachable server shows an error, keeps the dialog open and stores no AOK setting.
''' </summary>
Public Class StartTests
    <Fact>
    Sub StartShowsRegistrationThenMainWindowWithDefaultName()
        Dim dialogs As New List(Of String)
        Dim main As New Form1
        Answer(Sub(d)
                   dialogs.Add(d.GetType().Name)
                   Click(d, "Register Later")
               End Sub)
        main.Show()
        Assert.Equal({"Registration"}, dialogs)
        Assert.True(main.Visible AndAlso main.IsMdiContainer)
        Assert.Equal("WebCast-" & Now.Day & "-" & Now.Month & "-" & Now.Year, main.WebCastName.Text)
        main.Close()
    End Sub

    <Fact>
    Sub RegisterNowWithoutTheServerGivesTheErrorAndStaysUnregistered()
        Dim seen As New List(Of String)
        Dim reg As New Registration
        reg.Show()
        reg.RegistrationTextBox.Text = "CODE-1234"
        Note(seen)
        reg.Button1.PerformClick()
        Assert.StartsWith("There seems to be a problem", seen.Single())
        Assert.True(reg.Visible)
        Assert.NotEqual("AOK", GetSetting("microgames", "wishlist", "mylist"))
        reg.Close()
    End Sub
End Class
