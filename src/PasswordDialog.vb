Partial Public Class PasswordDialog
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public LocalPlayerPassword As String 'Crypted password string
    Public LocalPusherPassword As String 'crypted password string

    ''' <summary>
    ''' Both encoded strings are kept in public fields, which can still be read on the form object
    ''' after Close.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'save the password
        LocalPlayerPassword = Crypto(PlayerPasswordTextBox.Text)
        LocalPusherPassword = Crypto(PusherPasswordTextBox.Text)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Joins the Str text of each character's Asc code, and Str puts a space before positive
    ''' numbers, so "AB" becomes " 65 66"; an empty password skips the loop and returns Nothing.
    ''' </summary>
    Function Crypto(ByVal ThisPassword As String)
        Dim Point As Integer
        Dim SecondLine As String = Nothing
        For Point = 0 To ThisPassword.Length - 1
            SecondLine = SecondLine + Str(Asc(ThisPassword.Chars(Point)))
        Next Point
        Return SecondLine
    End Function

    Function UnCrypto(ByVal ThisPassword)
        Return ThisPassword
    End Function
End Class
