''' <summary>
''' RSS 项目的唯一标识(guid 节点)
''' </summary>
''' <remarks></remarks>
Public Class RssGuidInfo

    Private m_strGuid As String
    ''' <summary>
    ''' 唯一标识
    ''' </summary>
    Public Property Guid() As String
        Get
            Return m_strGuid
        End Get
        Set(ByVal value As String)
            m_strGuid = value
        End Set
    End Property

    Private m_blnIsPermaLink As Boolean
    ''' <summary>
    ''' 唯一标识是否为永久链接(isPermaLink 属性)
    ''' </summary>
    Public Property IsPermaLink() As Boolean
        Get
            Return m_blnIsPermaLink
        End Get
        Set(ByVal value As Boolean)
            m_blnIsPermaLink = value
        End Set
    End Property

End Class
