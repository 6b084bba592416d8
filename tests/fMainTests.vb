''' <summary>
''' 通过程序自身的主窗口(My.Forms 默认实例)测试各项功能
''' </summary>
Public Class fMainTests
    Implements IDisposable

    ''' <summary>
    ''' Same path that fRssManager writes and the main window reads, so tests can check the file
    ''' directly.
    ''' </summary>
    Private ReadOnly m_strConf As String = Path.Combine(Application.StartupPath, "rss.conf")
    Private ReadOnly m_strFeed As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "feed.xml")
    Private ReadOnly m_frmMain As fMain

    Public Sub New()
        ' Seeds one good source, a line with no separator, a blank line and a source pointing at a
        ' missing file; the loading test expects only the two lines containing "|" to survive.
        File.WriteAllLines(m_strConf, {"测试源|" & m_strFeed, "没有分隔符的行", "", "错误源|" & m_strFeed & ".missing"})
        ' Uses the My.Forms default instance because fRssManager talks to fMain through that same
        ' instance.
        m_frmMain = Global.RssReaderForAnime.My.Forms.fMain
        m_frmMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Assigning Nothing disposes the default form, so the next test's constructor gets a fresh
        ' main window and state is not shared between tests.
        Global.RssReaderForAnime.My.Forms.fMain = Nothing
        File.Delete(m_strConf)
    End Sub

    ''' <summary>
    ''' 执行 click，并对其间打开的模式窗口(消息框或对话框)执行 onDialog；返回该窗口
    ''' </summary>
    Private Shared Function WhileModal(ByVal click As Action, ByVal onDialog As Action(Of Form)) As Form
        ' A modal dialog blocks click() inside its own message loop, yet this WinForms timer still
        ' ticks there every 50 ms, finding the first Modal form and running onDialog once before
        ' stopping.
        Dim frmDialog As Form = Nothing
        Using objTimer As New Timer() With {.Interval = 50}
            AddHandler objTimer.Tick, Sub()
                                          frmDialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                          If frmDialog Is Nothing Then Exit Sub
                                          objTimer.Stop()
                                          onDialog(frmDialog)
                                      End Sub
            objTimer.Start()
            click()
        End Using
        ' Returned even after onDialog has closed it, so callers can still inspect its controls;
        ' Nothing if no modal form was ever seen.
        Return frmDialog
    End Function

    ''' <summary>
    ''' 执行 click 并关闭其间弹出的消息框，返回消息框中的文字(Mono 的消息框是一个窗体，文字在其私有字段中)
    ''' </summary>
    Private Shared Function MessageOf(ByVal click As Action) As String
        Dim frmBox As Form = WhileModal(click, Sub(f) f.Close())
        If frmBox Is Nothing Then Return Nothing
        ' Joins every private string field of the message box with "|", so callers match the text
        ' with Contains without knowing which field holds it.
        Return String.Join("|", From fi In frmBox.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                Where fi.FieldType Is GetType(String) Select CStr(fi.GetValue(frmBox)))
    End Function

    ''' <summary>
    ''' 选择第 index 个源并订阅，返回其间弹出的消息框中的文字(没有消息框则为 Nothing)
    ''' </summary>
    Private Function subscribe(ByVal index As Integer) As String
        ' The selection must be set before the click, since subscribing uses the currently
        ' selected source.
        m_frmMain.tscRssSources.SelectedIndex = index
        Return MessageOf(AddressOf m_frmMain.tsbSubscribeRssFeed.PerformClick)
    End Function

    <Fact>
    Public Sub LoadsSourcesFromRssConf()
        Assert.Equal({"测试源", "错误源"}, m_frmMain.RssSources.Select(Function(s) s.Name))
        Assert.Equal(m_strFeed, m_frmMain.RssSources(0).Location)
        Assert.Equal({"测试源", "错误源"}, m_frmMain.tscRssSources.Items.Cast(Of String)())
        Assert.Equal(0, m_frmMain.tscRssSources.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SubscribeListsTheFeedItems()
        ' Nothing here means no message box appeared, that is, the subscription succeeded without
        ' a warning.
        Assert.Null(subscribe(0))
        Assert.Equal(3, m_frmMain.RssItems.Count)
        Dim item As RssItemInfo = m_frmMain.RssItems(0)
        Assert.Equal("[字幕组] 星之旅人 第01话 [1080P][简体]", item.Title)
        Assert.Equal("http://127.0.0.1:8000/show/1001", item.Link)
        Assert.Equal("<p>星之旅人 <b>第01话</b></p><p>大小: 512MB</p>", item.Description)
        ' Compared in UTC so the check does not depend on the machine's time zone.
        Assert.Equal(New Date(2026, 12, 13, 2, 0, 0, DateTimeKind.Utc), item.PubDate.ToUniversalTime())
        Assert.Equal("字幕组", item.Author)
        Assert.Equal("magnet:?xt=urn:btih:0123456789abcdef0123456789abcdef01234567", item.Enclosure.URL)
        Assert.Equal("application/x-bittorrent", item.Enclosure.ItemType)
        Assert.Equal("http://127.0.0.1:8000/show/1001", item.Guid.Guid)
        Assert.True(item.Guid.IsPermaLink)
        Assert.Equal("http://127.0.0.1:8000/sort/2", item.Category.Domain)
        Assert.Equal("动画", item.Category.Text)

        Assert.Equal(3, m_frmMain.lvFeedItems.Items.Count)
        ' Expected column order of each list row: title, author, date, link and enclosure URL.
        Assert.Equal({item.Title, item.Author, item.PubDate.ToString(), item.Link, item.Enclosure.URL},
                     m_frmMain.lvFeedItems.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
        ' The copy button stays disabled until a row is selected.
        Assert.False(m_frmMain.tsbCopyLink.Enabled)
        m_frmMain.lvFeedItems.Items(0).Selected = True
        Assert.True(m_frmMain.tsbCopyLink.Enabled)
    End Sub

    <Fact>
    Public Sub SubscribeToAWrongAddressWarnsAndEmptiesTheList()
        ' Filling the list first proves that the failing subscription below actually empties it.
        subscribe(0)
        Assert.Contains("missing", subscribe(1))
        Assert.Equal(0, m_frmMain.lvFeedItems.Items.Count)
    End Sub

    <Fact>
    Public Sub CopyLinkCopiesTheEnclosureUrl()
        subscribe(0)
        m_frmMain.lvFeedItems.Items(1).Selected = True
        Assert.Contains("复制成功。", MessageOf(AddressOf m_frmMain.tsbCopyLink.PerformClick))
        ' Copying puts the enclosure URL on the clipboard, not the page Link.
        Assert.Equal(m_frmMain.RssItems(1).Enclosure.URL, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub OpenPageAndOpenLinkRefuseAnItemWithoutLink()
        subscribe(0)
        ' The third feed item has no usable link, so both buttons refuse with a message.
        m_frmMain.lvFeedItems.Items(2).Selected = True
        Assert.Contains("链接无效。", MessageOf(AddressOf m_frmMain.tsbOpenPage.PerformClick))
        Assert.Contains("链接无效。", MessageOf(AddressOf m_frmMain.tsbOpenLink.PerformClick))
    End Sub

    <Fact>
    Public Sub LoadPageOpensTheViewer()
        subscribe(0)
        m_frmMain.lvFeedItems.Items(0).Selected = True
        m_frmMain.tsbLoadPage.PerformClick()
        ' Single also asserts that exactly one viewer window was opened.
        Dim frmViewer As fPageViewer = Application.OpenForms.OfType(Of fPageViewer)().Single()
        Assert.True(frmViewer.Visible)
        frmViewer.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersion()
        ' Pressing the dialog's own OK button from inside its modal loop ends click(), after which
        ' the closed form is still readable.
        Dim frmAbout As fAbout = DirectCast(WhileModal(AddressOf m_frmMain.tsbAbout.PerformClick,
                                                       Sub(f) DirectCast(f, fAbout).btnOK.PerformClick()), fAbout)
        Assert.Equal(m_frmMain.Text, frmAbout.lblTitle.Text)
        Assert.Contains(GetType(fMain).Assembly.GetName().Version.ToString(), frmAbout.lblVersion.Text)
        Assert.False(frmAbout.Visible)
    End Sub

    <Fact>
    Public Sub RssManagerSavesCompleteRowsToRssConf()
        ' Removes the first source, changes the remaining source's address, adds a complete row
        ' and a name-only row, then saves.
        WhileModal(AddressOf m_frmMain.tsbRssSourceSettings.PerformClick,
                   Sub(f)
                       Dim dgv As DataGridView = DirectCast(f, fRssManager).dgvRssSources
                       dgv.Rows.RemoveAt(0)
                       dgv.Rows(0).Cells(1).Value = "http://127.0.0.1:8000/feed.xml"
                       dgv.Rows.Add("新的源", m_strFeed)
                       dgv.Rows.Add("只有名称", "")
                       DirectCast(f, fRssManager).btnOK.PerformClick()
                   End Sub)
        ' The name-only row is absent, showing that incomplete rows are skipped.
        Dim aryLines As String() = {"错误源|http://127.0.0.1:8000/feed.xml", "新的源|" & m_strFeed}
        Assert.Equal(aryLines, File.ReadAllLines(m_strConf))
        ' Matching the file proves that saving reloaded the main window's in-memory list from
        ' rss.conf.
        Assert.Equal(aryLines, m_frmMain.RssSources.Select(Function(s) s.Name & "|" & s.Location))
        Assert.Equal({"错误源", "新的源"}, m_frmMain.tscRssSources.Items.Cast(Of String)())
    End Sub

End Class
