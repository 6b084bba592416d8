Imports System.IO

''' <summary>
''' RSS 源管理窗口，编辑 rss.conf 中的 RSS 源列表
''' </summary>
''' <remarks></remarks>
Public Class fRssManager

    ''' <summary>
    ''' 每次显示窗口时，将主窗口内存中的 RSS 源加载到表格中
    ''' </summary>
    Private Sub fRssManager_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged also fires when the window is hidden, so the grid is rebuilt only when
        ' the window becomes visible.
        If Not Me.Visible Then Exit Sub

        ' Clearing first stops rows from piling up as duplicates each time the window is reopened.
        dgvRssSources.Rows.Clear()
        ' Copies from the main window's in-memory list, not from rss.conf, so edits that were
        ' never saved are dropped on the next showing.
        For Each info As RssSourceInfo In fMain.RssSources
            dgvRssSources.Rows.Add(info.Name, info.Location)
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' 写入 rss.conf，每行一个 RSS 源: 名称|地址，跳过名称或地址为空的行

        Try
            ' Passing False truncates the file, so the grid becomes the entire source list, and
            ' the file is written in the system's default ANSI encoding.
            Using objFileWriter As StreamWriter = FileIO.FileSystem.OpenTextFileWriter(Path.Combine(Application.StartupPath, "rss.conf"), False, System.Text.Encoding.Default)
                For Each row As DataGridViewRow In dgvRssSources.Rows
                    ' CStr of an empty cell gives Nothing, so the grid's blank new-row line and
                    ' any half-filled row fail the check below and are not written.
                    Dim strName As String = CStr(row.Cells(colName.Index).Value)
                    Dim strLocation As String = CStr(row.Cells(colLocation.Index).Value)
                    If Not String.IsNullOrEmpty(strName) AndAlso Not String.IsNullOrEmpty(strLocation) Then
                        objFileWriter.WriteLine(strName & "|" & strLocation)
                    End If
                Next
            End Using
        Catch ex As Exception
            ' On failure the window stays open and the main window keeps its old list, so the user
            ' can retry without losing edits.
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        ' 重新加载主窗口中的 RSS 源列表

        fMain.LoadRssSources()
        ' Closing only happens after the reload, so the main window already shows the saved list
        ' when this window disappears.
        Me.Close()
    End Sub

End Class
