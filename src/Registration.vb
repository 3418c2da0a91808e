''' <summary>
''' Checks a registration code against a web page and, when the page answers with exactly OK, saves
''' a success marker in the settings store and closes. Button1 runs the check through LoadTextFile,
''' which returns the whole response body. Button2 closes without checking, and the form centres
''' itself on load.
''' </summary>
Public Class Registration

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim URL As String


        ' The code text is appended to the query string exactly as typed.
        URL = "http://registration.example/webcastmaker_registration/register.asp?id=" & RegistrationTextBox.Text

        ' The whole body must equal OK, so any extra text or a returned Nothing ends in the error
        ' message.
        If LoadTextFile(URL) = "OK" Then
            SaveSetting("microgames", "wishlist", "mylist", "AOK")
            MsgBox("Thanks for Registering WebcastMaker.  You can now preview and save your Webcasts", vbOKOnly, "Thank you for Purchasing WebcastMaker")
            Me.Close()
        Else
            MsgBox("There seems to be a problem.  Please check the registration code you entered.  Also make sure this computer is connected to the internet.  If you continue to have problems contact WebcastMaker at registration@webcastmaker.example", vbOKOnly, "Registration error")

        End If

    End Sub
    Function LoadTextFile(ByVal Url As String) As String
        ' Any failure resumes at the next line, so sTempTextFile stays Nothing and is returned
        ' instead of an exception.
        On Error Resume Next

        Dim sReader As System.IO.StreamReader
        Dim sTempTextFile As String

        Dim NewRequest As System.Net.WebRequest
        Dim NewResponse As System.Net.HttpWebResponse

        NewRequest = System.Net.WebRequest.Create(Url)
        NewResponse = CType(NewRequest.GetResponse, System.Net.HttpWebResponse)
        sReader = New System.IO.StreamReader(NewResponse.GetResponseStream)
        sTempTextFile = sReader.ReadToEnd
        sReader.Close() : NewResponse.Close()

        Return sTempTextFile

    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Registration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
End Class
