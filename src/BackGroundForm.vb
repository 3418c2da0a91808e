Public Class BackGroundForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Clicking the backdrop sends it behind the other windows so they stay reachable.
    ''' </summary>
    Private Sub MyBackGround_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBackGround.Click
        SendToBack()
    End Sub

    Private Sub MyBackGround_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBackGround.DoubleClick
        SendToBack()
    End Sub
End Class
