''' <summary>
''' Dialog for editing a video URL: the caller sets VideoURLHolder before showing it and reads
''' VideoURLHolder and MyState after it closes. OK accepts only text containing "://", stores it and
''' sets MyState to 1, and Cancel sets it to 0.
''' </summary>
Public Class VideoURL

    Public VideoURLHolder
    ''' <summary>
    ''' Set to 1 only by a successful OK; Cancel resets it to 0.
    ''' </summary>
    Public MyState = 0

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        If VideoURLText.Text.IndexOf("://") < 0 Then
            MsgBox("You need to enter a URL in the format: HTTP://somesite.somevideo")
        Else
            VideoURLHolder = VideoURLText.Text
            MyState = 1
            Close()
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        MyState = 0
        Close()
    End Sub

    Private Sub VideoURL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VideoURLText.Text = VideoURLHolder
    End Sub

    Private Sub TestVideoURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestVideoURL.Click
        ' Any error raised while opening the page is ignored, and the dialog stays open.
        On Error Resume Next
        If VideoURLText.Text.IndexOf("://") < 0 Then
            MsgBox("You need to enter a URL in the format: HTTP://somesite.somevideo")
        Else
            WebCast.OpenPage(VideoURLText.Text)
        End If
    End Sub
End Class
