''' <summary>
''' RSS 项目的分类(category 节点)
''' </summary>
''' <remarks></remarks>
Public Class RssCategoryInfo

    Private m_strDomain As String
    ''' <summary>
    ''' 分类的域(domain 属性)
    ''' </summary>
    Public Property Domain() As String
        Get
            Return m_strDomain
        End Get
        Set(ByVal value As String)
            m_strDomain = value
        End Set
    End Property

    Private m_strText As String
    ''' <summary>
    ''' 分类名称
    ''' </summary>
    Public Property Text() As String
        Get
            Return m_strText
        End Get
        Set(ByVal value As String)
            m_strText = value
        End Set
    End Property

End Class
