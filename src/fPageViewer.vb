''' <summary>
''' 显示 RSS 项目描述(HTML 内容)的页面窗口
''' </summary>
''' <remarks></remarks>
Public Class fPageViewer

End Class
