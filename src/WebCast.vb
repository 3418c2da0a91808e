Public Class WebCast
    private shared  m_sWebName as string
    
    Public Shared Property WebName() As String
        Get
            Return m_sWebName
        End Get
        Set(ByVal value As String)
            m_sWebName = value
        End Set
    End Property

    ''' <summary>
    ''' Turns one of the program's Windows paths into this machine's: unchanged on Windows;
    ''' elsewhere "c:\" stands for the user's home folder and each "\" for "/".
    ''' </summary>
    Public Shared Function LocalPath(ByVal WindowsPath As String) As String
        If System.IO.Path.DirectorySeparatorChar = "\"c Then Return WindowsPath
        If WindowsPath.ToLower.StartsWith("c:\") Then WindowsPath = Environment.GetEnvironmentVariable("HOME") & WindowsPath.Substring(2)
        Return WindowsPath.Replace("\", "/")
    End Function

    ''' <summary>
    ''' Opens a page or URL in the browser: Process.Start on Windows, xdg-open elsewhere.
    ''' </summary>
    Public Shared Sub OpenPage(ByVal Page As String)
        If System.IO.Path.DirectorySeparatorChar = "\"c Then
            Process.Start(Page)
        Else
            Process.Start("xdg-open", """" & Page & """")
        End If
    End Sub
End Class
