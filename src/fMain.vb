Option Strict On

Imports System.Xml
Imports System.IO
Imports System.Text

''' <summary>
''' Main window: fills a combo box from rss.conf, parses the chosen feed into RssItemInfo objects
''' and lists them, and acts on the selected row. m_colRssSources and m_colRssItems run parallel to
''' the combo box and the list view, so a selected index is used directly as a list index.
''' </summary>
Public Class fMain

    ''' <summary>
    ''' Row i of lvFeedItems is element i of this list, because loadRssXml clears both and fills
    ''' them in the same order; every toolbar handler relies on this when it indexes with
    ''' SelectedIndices(0).
    ''' </summary>
    Private m_colRssItems As New List(Of RssItemInfo)
    ''' <summary>
    ''' Returns the live list rather than a copy, so changes made through it fall out of step with
    ''' the rows in lvFeedItems.
    ''' </summary>
    Public ReadOnly Property RssItems() As List(Of RssItemInfo)
        Get
            Return m_colRssItems
        End Get
    End Property

    ''' <summary>
    ''' Element i matches item i of tscRssSources, which lets the subscribe handler turn the combo's
    ''' SelectedIndex into a feed Location.
    ''' </summary>
    Private m_colRssSources As New List(Of RssSourceInfo)
    Public ReadOnly Property RssSources() As List(Of RssSourceInfo)
        Get
            Return m_colRssSources
        End Get
    End Property

    ''' <summary>
    ''' Sources load before the columns are set up; initializeControls then disables the toolbar
    ''' because the list starts empty.
    ''' </summary>
    Private Sub fMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Reader

        ' 加载所有 RSS 源
        LoadRssSources()

        ' 初始化控件
        initializeControls()
    End Sub

    ''' <summary>
    ''' 读取 RSS 源列表到内存中
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadRssSources()
        ' Both are cleared so that calling this public method again does not duplicate entries or
        ' break the index match.
        m_colRssSources.Clear()
        tscRssSources.Items.Clear()

        Try
            ' If the file is missing, both lists simply stay empty and no message is shown.
            If FileIO.FileSystem.FileExists(Path.Combine(Application.StartupPath, "rss.conf")) Then

                ' The file is decoded with Encoding.Default, so its bytes must match what that
                ' property returns on this runtime.
                Using objFileReader As StreamReader = FileIO.FileSystem.OpenTextFileReader(Path.Combine(Application.StartupPath, "rss.conf"), System.Text.Encoding.Default)
                    While Not objFileReader.EndOfStream
                        Dim strline As String = objFileReader.ReadLine()

                        ' 开始解析一行内容

                        If Not String.IsNullOrEmpty(strline) Then

                            ' 以 | 符号分隔两部分

                            Dim aryParts As String() = strline.Split("|"c)
                            ' Example: "News|feed.xml" gives Name "News" and Location "feed.xml".
                            ' With "A|B|C" only "A" and "B" are used, so a location containing "|"
                            ' is cut short. Lines without "|" are skipped, and nothing is trimmed.
                            If aryParts.Length > 1 Then

                                ' 第一部分为 RSS 源名称
                                ' 第二部分为 RSS 源地址

                                m_colRssSources.Add(New RssSourceInfo() With {.Name = aryParts(0), _
                                                                              .Location = aryParts(1)})
                            End If
                        End If
                    End While
                End Using
            End If
        Catch ex As Exception
            ' Sources parsed before the error stay in the list and are still shown below.
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' 加载到窗体中

        For Each info As RssSourceInfo In m_colRssSources
            ' Items are added in list order to keep the index mapping.
            tscRssSources.Items.Add(info.Name)
        Next

        ' 选择第一项

        If tscRssSources.Items.Count > 0 Then
            ' Only selects the source; the feed itself is not fetched until the subscribe button
            ' is clicked.
            tscRssSources.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' 根据当前状态设置 Toolstrip 按钮是否可用(与当前列表中所选项目有关)
    ''' </summary>
    ''' <param name="enabled">true 为可用</param>
    ''' <remarks></remarks>
    Private Sub enableToolStripButtons(ByVal enabled As Boolean)
        ' All four buttons act on the selected row, so they switch on and off together.
        tsbLoadPage.Enabled = enabled
        tsbOpenPage.Enabled = enabled
        tsbCopyLink.Enabled = enabled
        tsbOpenLink.Enabled = enabled
    End Sub

    ''' <summary>
    ''' 初始化控件
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initializeControls()

        ' 初始化列表框

        With lvFeedItems
            ' The column order must match the SubItems order in loadRssXml: title, author, date,
            ' Link, then enclosure URL.
            .View = View.Details
            .Columns.Add("标题")
            .Columns.Add("作者")
            .Columns.Add("发布日期")
            .Columns.Add("页面")
            .Columns.Add("链接")
            ' MultiSelect off guarantees SelectedIndices(0) is the only selection. HideSelection
            ' off keeps the row highlighted while focus is on the toolbar.
            .HeaderStyle = ColumnHeaderStyle.Nonclickable
            .MultiSelect = False
            .FullRowSelect = True
            .HideSelection = False
        End With

        ' 如果列表没有选择项目，则设置按钮不可用（适用于第一次加载窗体）

        enableToolStripButtons(lvFeedItems.SelectedItems.Count > 0)
    End Sub

    ''' <summary>
    ''' 加载 RSS 内容到列表控件中
    ''' </summary>
    ''' <param name="filename">RSS xml 文档的路径或地址</param>
    ''' <remarks></remarks>
    Private Sub loadRssXml(ByVal filename As String)

        ' 首先清空所有内容

        lvFeedItems.Items.Clear()
        ' Cleared together with the rows so that index i still means the same item in both.
        m_colRssItems.Clear()

        ' 初始化 xml 解析器

        Dim reader As XmlReader = Nothing

        Try
            ' Create accepts either a local path or a URI, so Location from rss.conf can be
            ' either.
            reader = XmlReader.Create(filename)

            If reader.EOF Then Exit Try

            ' 移动到第一个 item 节点

            reader.ReadToFollowing("item")

            ' If no item exists, ReadToFollowing leaves the reader at EOF and the loop never runs.
            ' Each pass reads one item, and the inner loop walks its children up to </item>.
            While Not reader.EOF
                ' 每一个 Rss Item 读取开始

                reader.ReadStartElement("item")

                ' Each field is overwritten by later children of the same name, so with two
                ' category elements only the last is kept.
                Dim itmRss As New RssItemInfo()

                ' 一个 item 读取开始

                While reader.NodeType <> XmlNodeType.EndElement

                    'ない場合はすっ飛ばす
                    reader.MoveToContent()
                    ' MoveToContent skips whitespace and comments; every case below must leave the
                    ' reader on the child's end tag, or on the empty element itself, so the block
                    ' at the end can step past it.
                    If reader.NodeType <> XmlNodeType.EndElement Then

                        ' 获取节点名

                        Select Case reader.Name.ToLower()
                            ' Names are lowercased, so "pubDate" matches "pubdate". Prefixed names
                            ' such as "dc:creator" keep their prefix and fall to Case Else.
                            Case "title"
                                reader.ReadStartElement()
                                ' For <title>Hi</title>: ReadStartElement moves onto the text,
                                ' ReadContentAsString returns "Hi" and stops on </title>, and
                                ' ReadEndElement below consumes that end tag.
                                itmRss.Title = reader.ReadContentAsString()

                            Case "link"
                                reader.ReadStartElement()
                                itmRss.Link = reader.ReadContentAsString()

                            Case "description"
                                reader.ReadStartElement()
                                itmRss.Description = reader.ReadContentAsString()

                            Case "pubdate"
                                reader.ReadStartElement()
                                ' Parsing uses the current culture. A value it cannot parse
                                ' throws, which ends the whole feed at the outer Catch; items
                                ' already added are kept and shown.
                                itmRss.PubDate = DateTime.Parse(reader.ReadContentAsString())

                            Case "enclosure"
                                ' Attributes are read before moving, because GetAttribute works
                                ' only while positioned on the element; a missing attribute yields
                                ' Nothing.
                                itmRss.Enclosure.URL = reader.GetAttribute("url")
                                itmRss.Enclosure.ItemType = reader.GetAttribute("type")
                                If Not reader.IsEmptyElement Then reader.ReadStartElement()

                            Case "author"
                                reader.ReadStartElement()
                                itmRss.Author = reader.ReadContentAsString()

                            Case "guid"
                                Try
                                    ' Boolean.Parse throws on a missing attribute or on text other
                                    ' than true/false (any case), and the exception is swallowed,
                                    ' leaving IsPermaLink unchanged.
                                    itmRss.Guid.IsPermaLink = Boolean.Parse(reader.GetAttribute("isPermaLink"))
                                Catch ex As Exception

                                End Try
                                reader.ReadStartElement()
                                itmRss.Guid.Guid = reader.ReadContentAsString()

                            Case "category"
                                itmRss.Category.Domain = reader.GetAttribute("domain")
                                reader.ReadStartElement()
                                itmRss.Category.Text = reader.ReadContentAsString()

                            Case Else
                                If Not reader.IsEmptyElement Then
                                    ' 跳过未知节点及其子节点，停在其结束标记上
                                    reader.ReadSubtree().Close()
                                End If
                        End Select

                        If reader.IsEmptyElement Then
                            ' An empty element has no end tag, so a plain Read moves past it.
                            reader.Read()
                        Else
                            ' 读取结束
                            reader.ReadEndElement()
                        End If
                    End If  ' Not reader.NodeType = XmlNodeType.EndElement 结束
                End While   ' Not reader.NodeType = XmlNodeType.EndElement 循环结束

                ' 读取完毕添加到集合中
                m_colRssItems.Add(itmRss)

                ' 如果 item 数量大于1，则需要将 reader 指针移到下个 item 节点位置
                If Not reader.EOF Then reader.ReadToFollowing("item")
                ' 每一个 Rss Item 读取完毕

            End While


        Catch ex As Exception
            ' The message is shown, but the items parsed so far are still listed below.
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on success, error or Exit Try, so the file or connection is always released.
            If reader IsNot Nothing Then reader.Close()
        End Try

        ' 将解析后得到的数据加载到列表中

        For Each item As RssItemInfo In m_colRssItems
            ' SubItems follow the column order set in initializeControls.
            Dim lvi As New ListViewItem()

            lvi.Text = item.Title
            lvi.SubItems.Add(item.Author)
            lvi.SubItems.Add(item.PubDate.ToString())
            lvi.SubItems.Add(item.Link)
            lvi.SubItems.Add(item.Enclosure.URL)
            lvFeedItems.Items.Add(lvi)
        Next

        ' 调整自动列宽

        lvFeedItems.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)

        ' Toolstrip 按钮是否可用(与当前列表中所选项目有关)

        enableToolStripButtons(lvFeedItems.SelectedItems.Count > 0)
    End Sub

    ''' <summary>
    ''' IsAvailable only reports whether any network connection exists, so a Location that is a
    ''' local file is also refused while offline.
    ''' </summary>
    Private Sub tsbSubscribeRssFeed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSubscribeRssFeed.Click

        ' 检查是否连接到了互联网

        If My.Computer.Network.IsAvailable Then
            If tscRssSources.SelectedIndex >= 0 Then
                loadRssXml(m_colRssSources(tscRssSources.SelectedIndex).Location)
            End If
        Else
            MessageBox.Show("您还未连接网络。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub tsbLoadPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbLoadPage.Click
        If lvFeedItems.SelectedItems.Count > 0 Then
            ' The description is HTML from the feed; it is sanitized before the viewer's browser
            ' renders it.
            fPageViewer.Show()
            ' 去掉描述中的脚本等活动内容，链接协议与 isWebLink 相同
            Dim objSanitizer As New Ganss.Xss.HtmlSanitizer()
            ' The sanitizer's defaults are extended with ftp and magnet so the links it keeps
            ' match what isWebLink accepts.
            objSanitizer.AllowedSchemes.Add(Uri.UriSchemeFtp)
            objSanitizer.AllowedSchemes.Add("magnet")
            fPageViewer.Browser.DocumentText = objSanitizer.Sanitize(m_colRssItems(lvFeedItems.SelectedIndices(0)).Description)
            fPageViewer.Browser.Refresh()
        End If
    End Sub

    Private Sub tsbOpenPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOpenPage.Click
        If lvFeedItems.SelectedItems.Count > 0 Then
            ' Validation comes first because with UseShellExecute the shell opens whatever the
            ' string names, not only web pages.
            Dim strLink As String = m_colRssItems(lvFeedItems.SelectedIndices(0)).Link
            If Not isWebLink(strLink) Then
                MessageBox.Show("链接无效。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim pi As New ProcessStartInfo()
            pi.FileName = strLink
            pi.UseShellExecute = True
            Process.Start(pi)
        End If
    End Sub

    ''' <summary>
    ''' 判断地址是否为可在浏览器或下载工具中打开的网络链接
    ''' </summary>
    Private Shared Function isWebLink(ByVal url As String) As Boolean
        Dim objUri As Uri = Nothing
        If String.IsNullOrEmpty(url) OrElse Not Uri.TryCreate(url, UriKind.Absolute, objUri) Then Return False
        Return objUri.Scheme = Uri.UriSchemeHttp OrElse objUri.Scheme = Uri.UriSchemeHttps OrElse _
               objUri.Scheme = Uri.UriSchemeFtp OrElse objUri.Scheme = "magnet"
    End Function

    Private Sub tsbCopyLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCopyLink.Click
        If lvFeedItems.SelectedItems.Count > 0 Then
            Try
                ' Copies the enclosure URL, not the page Link. Clipboard.SetText throws on Nothing
                ' or an empty string, and that lands in the Catch.
                Clipboard.SetText(m_colRssItems(lvFeedItems.SelectedIndices(0)).Enclosure.URL)
                MessageBox.Show("复制成功。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    Private Sub tsbOpenLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbOpenLink.Click
        If lvFeedItems.SelectedItems.Count > 0 Then
            ' Opens the enclosure rather than the page, under the same scheme check as
            ' tsbOpenPage_Click.
            Dim strLink As String = m_colRssItems(lvFeedItems.SelectedIndices(0)).Enclosure.URL
            If Not isWebLink(strLink) Then
                MessageBox.Show("链接无效。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim pi As New ProcessStartInfo()
            pi.FileName = strLink
            pi.UseShellExecute = True
            Process.Start(pi)
        End If
    End Sub

    Private Sub fMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        With lvFeedItems
            ' The list fills the client area below the toolbar: with ClientSize height 400,
            ' toolbar bottom 25 and margins of 3, Top is 28 and Height is 400 - 28 - 3 = 369.
            .Top = ToolStrip1.Bottom + .Margin.Top
            .Left = .Margin.Left
            .Width = Me.ClientSize.Width - .Margin.Left - .Margin.Right
            .Height = Me.ClientSize.Height - .Top - .Margin.Bottom
        End With
    End Sub

    ''' <summary>
    ''' Keeps the toolbar in step when the selection is cleared or changed by the user.
    ''' </summary>
    Private Sub lvFeedItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFeedItems.SelectedIndexChanged
        ' 检测是否有选定项目
        enableToolStripButtons(lvFeedItems.SelectedItems.Count > 0)
    End Sub

    Private Sub tsbRssSourceSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRssSourceSettings.Click
        ' The dialog is modal; this handler does not call LoadRssSources after it closes.
        fRssManager.ShowDialog()
    End Sub

    Private Sub tsbAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAbout.Click
        ' The About box is modal, so the main window waits until it is closed.
        fAbout.ShowDialog()
    End Sub

End Class
