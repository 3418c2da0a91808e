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
End Class
