''' <summary>
''' 关于窗口，显示程序的标题、版本和说明
''' </summary>
''' <remarks></remarks>
Public Class fAbout

    ''' <summary>
    ''' Every text comes from the assembly's attributes through My.Application.Info, so the dialog
    ''' has no literals to keep in sync.
    ''' </summary>
    Private Sub fAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "关于 " & My.Application.Info.Title
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "版本 " & My.Application.Info.Version.ToString()
        lblDescription.Text = My.Application.Info.Description
    End Sub

End Class
