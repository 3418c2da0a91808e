''' <summary>
''' A dialog for choosing two banner ad files: the caller sets Banner1File and Banner2File before
''' showing it, Load copies them into the two text boxes, the browse buttons fill those boxes from
''' one shared OpenFileDialog, and OK copies the boxes back and sets MyState to 1 before closing.
''' </summary>
Public Class BannerAdForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Banner1File, Banner2File
    ''' <summary>
    ''' Reads 1 only after OK, since Cancel resets it to 0, so the caller checks it after the form
    ''' closes to decide whether to use the file fields.
    ''' </summary>
    Public MyState = 0
    Private Sub BannerAdForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BannerAd1Text.Text = Banner1File
        BannerAd2Text.Text = Banner2File
    End Sub
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Banner1File = BannerAd1Text.Text
        Banner2File = BannerAd2Text.Text
        MyState = 1
        Me.Close()
    End Sub
    Private Sub Banner1Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Banner1Browse.Click
        Dim TheFilter
        TheFilter = "Image files (*.jpg)|*.jpg|"
        TheFilter = TheFilter & "Flash Movies (*.swf)|*.swf"
        OpenFileDialog1.Filter = TheFilter
        ' FilterIndex is 1-based, so 1 preselects the .jpg entry over .swf.
        OpenFileDialog1.FilterIndex = 1
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            BannerAd1Text.Text = OpenFileDialog1.FileName
        End If
    End Sub
    Private Sub Banner2Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Banner2Browse.Click
        Dim TheFilter
        TheFilter = "Image files (*.jpg)|*.jpg|"
        TheFilter = TheFilter & "Flash Movies (*.swf)|*.swf"
        OpenFileDialog1.Filter = TheFilter
        OpenFileDialog1.FilterIndex = 1
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            BannerAd2Text.Text = OpenFileDialog1.FileName
        End If


    End Sub

    Private Sub CancelButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton2.Click
        MyState = 0
        Me.Close()
    End Sub
End Class
