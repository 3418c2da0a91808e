''' <summary>
''' A checkbox dialog for component choices held in public Boolean fields: the caller sets the
''' fields before the form loads, Load copies four of them onto the VideoPlayer, SlideShow, Banner1
''' and Banner2 boxes, and Button1 writes those box states back into the fields and closes the form,
''' so the caller reads the fields after closing.
''' </summary>
Public Class ComponentList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Set these before the form loads, since Load reads them only once to tick the boxes.
    ''' </summary>
    Public MyVideo As Boolean
    Public MySlides As Boolean
    Public MyBanner1 As Boolean
    Public MyBanner2 As Boolean
    Public MyChat As Boolean
    Private Sub Banner1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Banner1.CheckedChanged
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyVideo = False
        MySlides = False
        MyBanner1 = False
        MyBanner2 = False
        MyChat = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each field takes its box's Checked value; for example, ticking only SlideShow leaves
    ''' MySlides True and the other three False.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.VideoPlayer.Checked = True Then
            MyVideo = True
        Else : MyVideo = False
        End If

        If Me.SlideShow.Checked = True Then
            MySlides = True
        Else : MySlides = False
        End If

        If Me.Banner1.Checked = True Then
            MyBanner1 = True
        Else : MyBanner1 = False
        End If

        If Me.Banner2.Checked = True Then
            MyBanner2 = True
        Else : MyBanner2 = False
        End If
        Me.Close()
    End Sub

    Private Sub ComponentList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MyVideo = False Then VideoPlayer.CheckState = CheckState.Unchecked Else VideoPlayer.CheckState = CheckState.Checked
        If MySlides = False Then SlideShow.CheckState = CheckState.Unchecked Else SlideShow.CheckState = CheckState.Checked
        If MyBanner1 = False Then Banner1.CheckState = CheckState.Unchecked Else Banner1.CheckState = CheckState.Checked
        If MyBanner2 = False Then Banner2.CheckState = CheckState.Unchecked Else Banner2.CheckState = CheckState.Checked
    End Sub
End Class
