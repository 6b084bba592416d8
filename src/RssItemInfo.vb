''' <summary>
''' RSS 项目信息(一个 item 节点)
''' </summary>
''' <remarks></remarks>
Public Class RssItemInfo

    ''' <summary>
    ''' Like the other string fields, this stays Nothing until a setter runs; the class itself
    ''' supplies no default text.
    ''' </summary>
    Private m_strTitle As String
    ''' <summary>
    ''' 标题
    ''' </summary>
    Public Property Title() As String
        Get
            Return m_strTitle
        End Get
        Set(ByVal value As String)
            m_strTitle = value
        End Set
    End Property

    Private m_strLink As String
    ''' <summary>
    ''' 源页面地址
    ''' </summary>
    Public Property Link() As String
        Get
            Return m_strLink
        End Get
        Set(ByVal value As String)
            m_strLink = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the item's HTML markup as a single string, for example
    ''' "&lt;p&gt;…&lt;/p&gt;&lt;p&gt;…&lt;/p&gt;", without decoding or sanitising it.
    ''' </summary>
    Private m_strDescription As String
    ''' <summary>
    ''' 描述(HTML 内容)
    ''' </summary>
    Public Property Description() As String
        Get
            Return m_strDescription
        End Get
        Set(ByVal value As String)
            m_strDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so an item whose date is never assigned reports Date.MinValue rather
    ''' than Nothing.
    ''' </summary>
    Private m_datPubDate As Date
    ''' <summary>
    ''' 发布日期
    ''' </summary>
    Public Property PubDate() As Date
        Get
            Return m_datPubDate
        End Get
        Set(ByVal value As Date)
            m_datPubDate = value
        End Set
    End Property

    Private m_strAuthor As String
    ''' <summary>
    ''' 作者
    ''' </summary>
    Public Property Author() As String
        Get
            Return m_strAuthor
        End Get
        Set(ByVal value As String)
            m_strAuthor = value
        End Set
    End Property

    ''' <summary>
    ''' Created together with the item, so Enclosure never returns Nothing; the property is
    ''' read-only, so callers fill in URL and ItemType on this same object instead of replacing it.
    ''' </summary>
    Private m_objEnclosure As New RssEnclosureInfo
    ''' <summary>
    ''' 附件(资源链接)
    ''' </summary>
    Public ReadOnly Property Enclosure() As RssEnclosureInfo
        Get
            Return m_objEnclosure
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as the enclosure: the guid object always exists, and only its Guid and
    ''' IsPermaLink values are set on it.
    ''' </summary>
    Private m_objGuid As New RssGuidInfo
    ''' <summary>
    ''' 唯一标识
    ''' </summary>
    Public ReadOnly Property Guid() As RssGuidInfo
        Get
            Return m_objGuid
        End Get
    End Property

    ''' <summary>
    ''' Holds only one category object, so an item carries only a single Domain and Text pair.
    ''' </summary>
    Private m_objCategory As New RssCategoryInfo
    ''' <summary>
    ''' 分类
    ''' </summary>
    Public ReadOnly Property Category() As RssCategoryInfo
        Get
            Return m_objCategory
        End Get
    End Property

End Class
