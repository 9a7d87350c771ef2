<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MainStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.PercentLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ThirdStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MessageLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FifthStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.OpenDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AdsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemplateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewButton = New System.Windows.Forms.ToolStripButton()
        Me.CloseButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveAsDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondTemplateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebsiteDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.OnlineHelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebsiteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebsiteSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdatesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatesSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EbayMemberIdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebsiteSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.MyImagesUrlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyImagesSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SkinMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2010BlueMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2010SilverMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2010BlackMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkinSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Office2007BlueMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2007SilverMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2007BlackMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThemeSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.Office2003MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThemeSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.SparkleBlueMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SparkleOrangeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SparklePurpleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThemeSeparatorThree = New System.Windows.Forms.ToolStripSeparator()
        Me.SystemMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolbarSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.UndoAllButton = New System.Windows.Forms.ToolStripButton()
        Me.MainSplitContainer = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.EditorGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.CleanHtmlButton = New PaddedButton(Me.components)
        Me.PreviewButton = New PaddedButton(Me.components)
        Me.MyImagesButton = New PaddedButton(Me.components)
        Me.ChangeTemplateButton = New PaddedButton(Me.components)
        Me.ViewHtmlButton = New PaddedButton(Me.components)
        Me.OffRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.OnRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.MainStatusStrip.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        CType(Me.EditorGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EditorGroup.Panel.SuspendLayout()
        Me.EditorGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainStatusStrip
        '
        Me.MainStatusStrip.Font = New System.Drawing.Font(StringResources.ResolveString(1783977764), 8.25!)
        Me.MainStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ProgressBar, Me.PercentLabel, Me.ThirdStatusLabel, Me.MessageLabel, Me.FifthStatusLabel})
        Me.MainStatusStrip.Location = New System.Drawing.Point(0, 544)
        Me.MainStatusStrip.Name = StringResources.ResolveString(1783975969)
        Me.MainStatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.MainStatusStrip.Size = New System.Drawing.Size(792, 22)
        Me.MainStatusStrip.TabIndex = 0
        Me.MainStatusStrip.Text = StringResources.ResolveString(1783975969)
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = StringResources.ResolveString(1783976020)
        Me.StatusLabel.Size = New System.Drawing.Size(38, 17)
        Me.StatusLabel.Text = StringResources.ResolveString(1783973631)
        '
        'ProgressBar
        '
        Me.ProgressBar.Name = StringResources.ResolveString(1783976004)
        Me.ProgressBar.Size = New System.Drawing.Size(100, 16)
        '
        'PercentLabel
        '
        Me.PercentLabel.Name = StringResources.ResolveString(1783976055)
        Me.PercentLabel.Size = New System.Drawing.Size(16, 17)
        Me.PercentLabel.Text = StringResources.ResolveString(1783973623)
        '
        'ThirdStatusLabel
        '
        Me.ThirdStatusLabel.Name = StringResources.ResolveString(1783976373)
        Me.ThirdStatusLabel.Size = New System.Drawing.Size(310, 17)
        Me.ThirdStatusLabel.Spring = True
        '
        'MessageLabel
        '
        Me.MessageLabel.Name = StringResources.ResolveString(1783976324)
        Me.MessageLabel.Size = New System.Drawing.Size(0, 17)
        '
        'FifthStatusLabel
        '
        Me.FifthStatusLabel.Name = StringResources.ResolveString(1783981792)
        Me.FifthStatusLabel.Size = New System.Drawing.Size(310, 17)
        Me.FifthStatusLabel.Spring = True
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Font = New System.Drawing.Font(StringResources.ResolveString(1783977764), 8.25!)
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainToolStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenDropDownButton, Me.NewButton, Me.CloseButton, Me.ToolbarSeparatorTwo, Me.SaveButton, Me.SaveAsDropDownButton, Me.WebsiteDropDownButton, Me.SettingsButton, Me.ToolbarSeparatorOne, Me.UndoAllButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = StringResources.ResolveString(1783977811)
        Me.MainToolStrip.Size = New System.Drawing.Size(792, 39)
        Me.MainToolStrip.TabIndex = 1
        Me.MainToolStrip.Text = StringResources.ResolveString(1783977811)
        '
        'OpenDropDownButton
        '
        Me.OpenDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdsMenuItem, Me.TemplateMenuItem})
        Me.OpenDropDownButton.Image = ResourceImages.GetBitmap16()
        Me.OpenDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenDropDownButton.Name = StringResources.ResolveString(1783981596)
        Me.OpenDropDownButton.Size = New System.Drawing.Size(81, 36)
        Me.OpenDropDownButton.Text = StringResources.ResolveString(1783981578)
        '
        'AdsMenuItem
        '
        Me.AdsMenuItem.Name = StringResources.ResolveString(1783981622)
        Me.AdsMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.AdsMenuItem.Text = StringResources.ResolveString(1783981649)
        '
        'TemplateMenuItem
        '
        Me.TemplateMenuItem.Name = StringResources.ResolveString(1783981658)
        Me.TemplateMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.TemplateMenuItem.Text = StringResources.ResolveString(1783981690)
        '
        'NewButton
        '
        Me.NewButton.Image = ResourceImages.GetBitmap15()
        Me.NewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewButton.Name = StringResources.ResolveString(1783981673)
        Me.NewButton.Size = New System.Drawing.Size(66, 36)
        Me.NewButton.Text = StringResources.ResolveString(1783981974)
        '
        'CloseButton
        '
        Me.CloseButton.Enabled = False
        Me.CloseButton.Image = ResourceImages.GetBitmap13()
        Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseButton.Name = StringResources.ResolveString(1783981953)
        Me.CloseButton.Size = New System.Drawing.Size(71, 36)
        Me.CloseButton.Text = StringResources.ResolveString(1783982000)
        '
        'ToolbarSeparatorTwo
        '
        Me.ToolbarSeparatorTwo.Name = StringResources.ResolveString(1783976111)
        Me.ToolbarSeparatorTwo.Size = New System.Drawing.Size(6, 39)
        '
        'SaveButton
        '
        Me.SaveButton.Enabled = False
        Me.SaveButton.Image = ResourceImages.GetBitmap17()
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = StringResources.ResolveString(1783982013)
        Me.SaveButton.Size = New System.Drawing.Size(66, 36)
        Me.SaveButton.Text = StringResources.ResolveString(1783981995)
        '
        'SaveAsDropDownButton
        '
        Me.SaveAsDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdMenuItem, Me.SecondTemplateMenuItem})
        Me.SaveAsDropDownButton.Enabled = False
        Me.SaveAsDropDownButton.Image = ResourceImages.GetBitmap18()
        Me.SaveAsDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveAsDropDownButton.Name = StringResources.ResolveString(1783982039)
        Me.SaveAsDropDownButton.Size = New System.Drawing.Size(90, 36)
        Me.SaveAsDropDownButton.Text = StringResources.ResolveString(1783982023)
        '
        'AdMenuItem
        '
        Me.AdMenuItem.Name = StringResources.ResolveString(1783982070)
        Me.AdMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.AdMenuItem.Text = StringResources.ResolveString(1783981649)
        '
        'SecondTemplateMenuItem
        '
        Me.SecondTemplateMenuItem.Name = StringResources.ResolveString(1783981840)
        Me.SecondTemplateMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.SecondTemplateMenuItem.Text = StringResources.ResolveString(1783981690)
        '
        'WebsiteDropDownButton
        '
        Me.WebsiteDropDownButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.WebsiteDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineHelpMenuItem, Me.WebsiteMenuItem, Me.WebsiteSeparatorOne, Me.CheckForUpdatesMenuItem, Me.UpdatesSeparator, Me.AboutMenuItem})
        Me.WebsiteDropDownButton.Image = ResourceImages.GetBitmap55()
        Me.WebsiteDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WebsiteDropDownButton.Name = StringResources.ResolveString(1783981873)
        Me.WebsiteDropDownButton.Size = New System.Drawing.Size(76, 36)
        Me.WebsiteDropDownButton.Text = StringResources.ResolveString(1783981858)
        '
        'OnlineHelpMenuItem
        '
        Me.OnlineHelpMenuItem.Name = StringResources.ResolveString(1783981870)
        Me.OnlineHelpMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.OnlineHelpMenuItem.Text = StringResources.ResolveString(1783981936)
        '
        'WebsiteMenuItem
        '
        Me.WebsiteMenuItem.Name = StringResources.ResolveString(1783981923)
        Me.WebsiteMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.WebsiteMenuItem.Text = StringResources.ResolveString(1783980162)
        '
        'WebsiteSeparatorOne
        '
        Me.WebsiteSeparatorOne.Name = StringResources.ResolveString(1783980215)
        Me.WebsiteSeparatorOne.Size = New System.Drawing.Size(189, 6)
        '
        'CheckForUpdatesMenuItem
        '
        Me.CheckForUpdatesMenuItem.Name = StringResources.ResolveString(1783980241)
        Me.CheckForUpdatesMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CheckForUpdatesMenuItem.Text = StringResources.ResolveString(1783973712)
        '
        'UpdatesSeparator
        '
        Me.UpdatesSeparator.Name = StringResources.ResolveString(1783980280)
        Me.UpdatesSeparator.Size = New System.Drawing.Size(189, 6)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = StringResources.ResolveString(1783980051)
        Me.AboutMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.AboutMenuItem.Text = StringResources.ResolveString(1783980080)
        '
        'SettingsButton
        '
        Me.SettingsButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.SettingsButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EbayMemberIdMenuItem, Me.WebsiteSeparatorTwo, Me.MyImagesUrlMenuItem, Me.MyImagesSeparator, Me.SkinMenuItem})
        Me.SettingsButton.Image = ResourceImages.GetBitmap45()
        Me.SettingsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SettingsButton.Name = StringResources.ResolveString(1783980075)
        Me.SettingsButton.Size = New System.Drawing.Size(94, 36)
        Me.SettingsButton.Text = StringResources.ResolveString(1783980125)
        '
        'EbayMemberIdMenuItem
        '
        Me.EbayMemberIdMenuItem.Name = StringResources.ResolveString(1783980109)
        Me.EbayMemberIdMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.EbayMemberIdMenuItem.Text = StringResources.ResolveString(1783980433)
        '
        'WebsiteSeparatorTwo
        '
        Me.WebsiteSeparatorTwo.Name = StringResources.ResolveString(1783980426)
        Me.WebsiteSeparatorTwo.Size = New System.Drawing.Size(170, 6)
        '
        'MyImagesUrlMenuItem
        '
        Me.MyImagesUrlMenuItem.Name = StringResources.ResolveString(1783980452)
        Me.MyImagesUrlMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.MyImagesUrlMenuItem.Text = StringResources.ResolveString(1783980487)
        '
        'MyImagesSeparator
        '
        Me.MyImagesSeparator.Name = StringResources.ResolveString(1783980542)
        Me.MyImagesSeparator.Size = New System.Drawing.Size(170, 6)
        '
        'SkinMenuItem
        '
        Me.SkinMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Office2010BlueMenuItem, Me.Office2010SilverMenuItem, Me.Office2010BlackMenuItem, Me.SkinSeparator, Me.Office2007BlueMenuItem, Me.Office2007SilverMenuItem, Me.Office2007BlackMenuItem, Me.ThemeSeparatorOne, Me.Office2003MenuItem, Me.ThemeSeparatorTwo, Me.SparkleBlueMenuItem, Me.SparkleOrangeMenuItem, Me.SparklePurpleMenuItem, Me.ThemeSeparatorThree, Me.SystemMenuItem})
        Me.SkinMenuItem.Name = StringResources.ResolveString(1783980313)
        Me.SkinMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SkinMenuItem.Text = StringResources.ResolveString(1783980341)
        '
        'Office2010BlueMenuItem
        '
        Me.Office2010BlueMenuItem.Name = StringResources.ResolveString(1783980321)
        Me.Office2010BlueMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.Office2010BlueMenuItem.Text = StringResources.ResolveString(1783980359)
        '
        'Office2010SilverMenuItem
        '
        Me.Office2010SilverMenuItem.Name = StringResources.ResolveString(1783980385)
        Me.Office2010SilverMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.Office2010SilverMenuItem.Text = StringResources.ResolveString(1783980681)
        '
        'Office2010BlackMenuItem
        '
        Me.Office2010BlackMenuItem.Name = StringResources.ResolveString(1783980709)
        Me.Office2010BlackMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.Office2010BlackMenuItem.Text = StringResources.ResolveString(1783980748)
        '
        'SkinSeparator
        '
        Me.SkinSeparator.Name = StringResources.ResolveString(1783980775)
        Me.SkinSeparator.Size = New System.Drawing.Size(173, 6)
        '
        'Office2007BlueMenuItem
        '
        Me.Office2007BlueMenuItem.Name = StringResources.ResolveString(1783980545)
        Me.Office2007BlueMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.Office2007BlueMenuItem.Text = StringResources.ResolveString(1783980583)
        '
        'Office2007SilverMenuItem
        '
        Me.Office2007SilverMenuItem.Name = StringResources.ResolveString(1783980608)
        Me.Office2007SilverMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.Office2007SilverMenuItem.Text = StringResources.ResolveString(1783980648)
        '
        'Office2007BlackMenuItem
        '
        Me.Office2007BlackMenuItem.Name = StringResources.ResolveString(1783980931)
        Me.Office2007BlackMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.Office2007BlackMenuItem.Text = StringResources.ResolveString(1783980970)
        '
        'ThemeSeparatorOne
        '
        Me.ThemeSeparatorOne.Name = StringResources.ResolveString(1783980996)
        Me.ThemeSeparatorOne.Size = New System.Drawing.Size(173, 6)
        '
        'Office2003MenuItem
        '
        Me.Office2003MenuItem.Name = StringResources.ResolveString(1783981054)
        Me.Office2003MenuItem.Size = New System.Drawing.Size(176, 22)
        Me.Office2003MenuItem.Text = StringResources.ResolveString(1783980800)
        '
        'ThemeSeparatorTwo
        '
        Me.ThemeSeparatorTwo.Name = StringResources.ResolveString(1783980850)
        Me.ThemeSeparatorTwo.Size = New System.Drawing.Size(173, 6)
        '
        'SparkleBlueMenuItem
        '
        Me.SparkleBlueMenuItem.Name = StringResources.ResolveString(1783980844)
        Me.SparkleBlueMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SparkleBlueMenuItem.Text = StringResources.ResolveString(1783980879)
        '
        'SparkleOrangeMenuItem
        '
        Me.SparkleOrangeMenuItem.Name = StringResources.ResolveString(1783980900)
        Me.SparkleOrangeMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SparkleOrangeMenuItem.Text = StringResources.ResolveString(1783983241)
        '
        'SparklePurpleMenuItem
        '
        Me.SparklePurpleMenuItem.Name = StringResources.ResolveString(1783983264)
        Me.SparklePurpleMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SparklePurpleMenuItem.Text = StringResources.ResolveString(1783983301)
        '
        'ThemeSeparatorThree
        '
        Me.ThemeSeparatorThree.Name = StringResources.ResolveString(1783983356)
        Me.ThemeSeparatorThree.Size = New System.Drawing.Size(173, 6)
        '
        'SystemMenuItem
        '
        Me.SystemMenuItem.Name = StringResources.ResolveString(1783983126)
        Me.SystemMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SystemMenuItem.Text = StringResources.ResolveString(1783983156)
        '
        'ToolbarSeparatorOne
        '
        Me.ToolbarSeparatorOne.Name = StringResources.ResolveString(1783977853)
        Me.ToolbarSeparatorOne.Size = New System.Drawing.Size(6, 39)
        '
        'UndoAllButton
        '
        Me.UndoAllButton.Enabled = False
        Me.UndoAllButton.Image = ResourceImages.GetBitmap47()
        Me.UndoAllButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UndoAllButton.Name = StringResources.ResolveString(1783983137)
        Me.UndoAllButton.Size = New System.Drawing.Size(75, 36)
        Me.UndoAllButton.Text = StringResources.ResolveString(1783983186)
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Cursor = System.Windows.Forms.Cursors.Default
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitContainer.Location = New System.Drawing.Point(0, 39)
        Me.MainSplitContainer.Name = StringResources.ResolveString(1783983168)
        Me.MainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.EditorGroup)
        Me.MainSplitContainer.Size = New System.Drawing.Size(792, 505)
        Me.MainSplitContainer.SplitterDistance = 29
        Me.MainSplitContainer.SplitterWidth = 1
        Me.MainSplitContainer.TabIndex = 2
        '
        'EditorGroup
        '
        Me.EditorGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EditorGroup.GroupBackStyle = CType(57, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.EditorGroup.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.EditorGroup.Location = New System.Drawing.Point(0, 0)
        Me.EditorGroup.Name = StringResources.ResolveString(1783973704)
        '
        'EditorGroup.Panel
        '
        Me.EditorGroup.Panel.Controls.Add(Me.CleanHtmlButton)
        Me.EditorGroup.Panel.Controls.Add(Me.PreviewButton)
        Me.EditorGroup.Panel.Controls.Add(Me.MyImagesButton)
        Me.EditorGroup.Panel.Controls.Add(Me.ChangeTemplateButton)
        Me.EditorGroup.Panel.Controls.Add(Me.ViewHtmlButton)
        Me.EditorGroup.Panel.Controls.Add(Me.OffRadioButton)
        Me.EditorGroup.Panel.Controls.Add(Me.OnRadioButton)
        Me.EditorGroup.Size = New System.Drawing.Size(792, 29)
        Me.EditorGroup.TabIndex = 0
        '
        'CleanHtmlButton
        '
        Me.CleanHtmlButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CleanHtmlButton.Enabled = False
        Me.CleanHtmlButton.Location = New System.Drawing.Point(373, 0)
        Me.CleanHtmlButton.Name = StringResources.ResolveString(1783983229)
        Me.CleanHtmlButton.Size = New System.Drawing.Size(134, 25)
        Me.CleanHtmlButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.CleanHtmlButton.TabIndex = 8
        Me.CleanHtmlButton.Values.Image = ResourceImages.GetBitmap10()
        Me.CleanHtmlButton.Values.Text = StringResources.ResolveString(1783972991)
        '
        'PreviewButton
        '
        Me.PreviewButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreviewButton.Enabled = False
        Me.PreviewButton.Location = New System.Drawing.Point(513, 0)
        Me.PreviewButton.Name = StringResources.ResolveString(1783983504)
        Me.PreviewButton.Size = New System.Drawing.Size(134, 25)
        Me.PreviewButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.PreviewButton.TabIndex = 7
        Me.PreviewButton.Values.Image = ResourceImages.GetBitmap36()
        Me.PreviewButton.Values.Text = StringResources.ResolveString(1783983489)
        '
        'MyImagesButton
        '
        Me.MyImagesButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyImagesButton.Location = New System.Drawing.Point(233, 0)
        Me.MyImagesButton.Name = StringResources.ResolveString(1783983546)
        Me.MyImagesButton.Size = New System.Drawing.Size(134, 25)
        Me.MyImagesButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.MyImagesButton.TabIndex = 6
        Me.MyImagesButton.Values.Image = ResourceImages.GetBitmap23()
        Me.MyImagesButton.Values.Text = StringResources.ResolveString(1783983532)
        '
        'ChangeTemplateButton
        '
        Me.ChangeTemplateButton.Enabled = False
        Me.ChangeTemplateButton.Location = New System.Drawing.Point(1, 0)
        Me.ChangeTemplateButton.Name = StringResources.ResolveString(1783983580)
        Me.ChangeTemplateButton.Size = New System.Drawing.Size(123, 25)
        Me.ChangeTemplateButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.ChangeTemplateButton.TabIndex = 4
        Me.ChangeTemplateButton.Values.Image = ResourceImages.GetBitmap43()
        Me.ChangeTemplateButton.Values.Text = StringResources.ResolveString(1783983604)
        '
        'ViewHtmlButton
        '
        Me.ViewHtmlButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewHtmlButton.Enabled = False
        Me.ViewHtmlButton.Location = New System.Drawing.Point(653, 0)
        Me.ViewHtmlButton.Name = StringResources.ResolveString(1783983594)
        Me.ViewHtmlButton.Size = New System.Drawing.Size(134, 25)
        Me.ViewHtmlButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.ViewHtmlButton.TabIndex = 3
        Me.ViewHtmlButton.Values.Image = ResourceImages.GetBitmap44()
        Me.ViewHtmlButton.Values.Text = StringResources.ResolveString(1783983388)
        '
        'OffRadioButton
        '
        Me.OffRadioButton.Checked = True
        Me.OffRadioButton.LabelStyle = CType(2, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.OffRadioButton.Location = New System.Drawing.Point(53, 3)
        Me.OffRadioButton.Name = StringResources.ResolveString(1783983409)
        Me.OffRadioButton.Size = New System.Drawing.Size(38, 19)
        Me.OffRadioButton.TabIndex = 2
        Me.OffRadioButton.Values.Text = StringResources.ResolveString(1783983422)
        '
        'OnRadioButton
        '
        Me.OnRadioButton.LabelStyle = CType(2, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.OnRadioButton.Location = New System.Drawing.Point(10, 3)
        Me.OnRadioButton.Name = StringResources.ResolveString(1783983400)
        Me.OnRadioButton.Size = New System.Drawing.Size(37, 19)
        Me.OnRadioButton.TabIndex = 1
        Me.OnRadioButton.Values.Text = StringResources.ResolveString(1783983444)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.MainSplitContainer)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.MainStatusStrip)
        Me.Icon = CType(resources.GetObject(StringResources.ResolveString(1783973756)), System.Drawing.Icon)
        Me.Name = StringResources.ResolveString(1783983453)
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResources.ResolveString(1783983433)
        Me.MainStatusStrip.ResumeLayout(False)
        Me.MainStatusStrip.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.EditorGroup.Panel.ResumeLayout(False)
        Me.EditorGroup.Panel.PerformLayout()
        CType(Me.EditorGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EditorGroup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainSplitContainer As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents NewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditorGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents OffRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents OnRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ChangeTemplateButton As PaddedButton
    Friend WithEvents ViewHtmlButton As PaddedButton
    Friend WithEvents ToolbarSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UndoAllButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AdsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TemplateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AdMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondTemplateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents PercentLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ThirdStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MessageLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FifthStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SettingsButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EbayMemberIdMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkinMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2010BlueMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2010SilverMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2010BlackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkinSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Office2007BlueMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2007SilverMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2007BlackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemeSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Office2003MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemeSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SparkleBlueMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SparkleOrangeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SparklePurpleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemeSeparatorThree As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SystemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebsiteDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OnlineHelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents WebsiteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyImagesButton As PaddedButton
    Friend WithEvents PreviewButton As PaddedButton
    Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WebsiteSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WebsiteSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MyImagesUrlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyImagesSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckForUpdatesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatesSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CleanHtmlButton As PaddedButton
End Class
