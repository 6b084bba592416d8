<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMain
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tscRssSources = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbSubscribeRssFeed = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbLoadPage = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpenPage = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopyLink = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpenLink = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRssSourceSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAbout = New System.Windows.Forms.ToolStripButton()
        Me.lvFeedItems = New System.Windows.Forms.ListView()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscRssSources, Me.tsbSubscribeRssFeed, Me.ToolStripSeparator2, Me.tsbLoadPage, Me.tsbOpenPage, Me.tsbCopyLink, Me.tsbOpenLink, Me.ToolStripSeparator3, Me.tsbRssSourceSettings, Me.ToolStripSeparator1, Me.tsbAbout})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(730, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tscRssSources
        '
        Me.tscRssSources.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscRssSources.Items.AddRange(New Object() {"C:\Users\demo\Desktop\rss.xml", "C:\Users\demo\Desktop\rss-sort-12.xml"})
        Me.tscRssSources.Name = "tscRssSources"
        Me.tscRssSources.Size = New System.Drawing.Size(400, 25)
        '
        'tsbSubscribeRssFeed
        '
        Me.tsbSubscribeRssFeed.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSubscribeRssFeed.Image = My.Resources.Resources.RSS_Feed
        Me.tsbSubscribeRssFeed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSubscribeRssFeed.Name = "tsbSubscribeRssFeed"
        Me.tsbSubscribeRssFeed.Size = New System.Drawing.Size(23, 22)
        Me.tsbSubscribeRssFeed.Text = "订阅"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbLoadPage
        '
        Me.tsbLoadPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLoadPage.Image = My.Resources.Resources.Doc___Google_Docs
        Me.tsbLoadPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLoadPage.Name = "tsbLoadPage"
        Me.tsbLoadPage.Size = New System.Drawing.Size(23, 22)
        Me.tsbLoadPage.Text = "加载 RSS 页面"
        '
        'tsbOpenPage
        '
        Me.tsbOpenPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpenPage.Image = My.Resources.Resources.Internet_Explorer_10
        Me.tsbOpenPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpenPage.Name = "tsbOpenPage"
        Me.tsbOpenPage.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpenPage.Text = "打开源页面"
        '
        'tsbCopyLink
        '
        Me.tsbCopyLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopyLink.Image = My.Resources.Resources.Share
        Me.tsbCopyLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopyLink.Name = "tsbCopyLink"
        Me.tsbCopyLink.Size = New System.Drawing.Size(23, 22)
        Me.tsbCopyLink.Text = "复制链接"
        '
        'tsbOpenLink
        '
        Me.tsbOpenLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpenLink.Image = My.Resources.Resources.Shortcuts
        Me.tsbOpenLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpenLink.Name = "tsbOpenLink"
        Me.tsbOpenLink.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpenLink.Text = "打开链接"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbRssSourceSettings
        '
        Me.tsbRssSourceSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRssSourceSettings.Image = My.Resources.Resources.Configure
        Me.tsbRssSourceSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRssSourceSettings.Name = "tsbRssSourceSettings"
        Me.tsbRssSourceSettings.Size = New System.Drawing.Size(23, 22)
        Me.tsbRssSourceSettings.Text = "RSS 源管理"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAbout
        '
        Me.tsbAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAbout.Image = My.Resources.Resources.Info
        Me.tsbAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAbout.Name = "tsbAbout"
        Me.tsbAbout.Size = New System.Drawing.Size(23, 22)
        Me.tsbAbout.Text = "关于"
        '
        'lvFeedItems
        '
        Me.lvFeedItems.Location = New System.Drawing.Point(12, 28)
        Me.lvFeedItems.Name = "lvFeedItems"
        Me.lvFeedItems.Size = New System.Drawing.Size(709, 460)
        Me.lvFeedItems.TabIndex = 7
        Me.lvFeedItems.UseCompatibleStateImageBehavior = False
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(730, 498)
        Me.Controls.Add(Me.lvFeedItems)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "fMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "动漫资源 RSS Feed 阅读器"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tscRssSources As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbSubscribeRssFeed As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRssSourceSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvFeedItems As System.Windows.Forms.ListView
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbLoadPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCopyLink As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpenLink As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpenPage As System.Windows.Forms.ToolStripButton

End Class
