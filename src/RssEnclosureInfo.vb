''' <summary>
''' RSS 项目的附件(enclosure 节点)
''' </summary>
''' <remarks></remarks>
Public Class RssEnclosureInfo

    Private m_strURL As String
    ''' <summary>
    ''' 附件地址(url 属性)
    ''' </summary>
    Public Property URL() As String
        Get
            Return m_strURL
        End Get
        Set(ByVal value As String)
            m_strURL = value
        End Set
    End Property

    Private m_strItemType As String
    ''' <summary>
    ''' 附件类型(type 属性)
    ''' </summary>
    Public Property ItemType() As String
        Get
            Return m_strItemType
        End Get
        Set(ByVal value As String)
            m_strItemType = value
        End Set
    End Property

End Class
