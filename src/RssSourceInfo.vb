''' <summary>
''' RSS 源信息(rss.conf 中的一行)
''' </summary>
''' <remarks></remarks>
Public Class RssSourceInfo

    Private m_strName As String
    ''' <summary>
    ''' RSS 源名称
    ''' </summary>
    Public Property Name() As String
        Get
            Return m_strName
        End Get
        Set(ByVal value As String)
            m_strName = value
        End Set
    End Property

    Private m_strLocation As String
    ''' <summary>
    ''' RSS 源地址
    ''' </summary>
    Public Property Location() As String
        Get
            Return m_strLocation
        End Get
        Set(ByVal value As String)
            m_strLocation = value
        End Set
    End Property

End Class
