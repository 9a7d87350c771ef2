<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HtmlEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HtmlEditor))
        ToolStrip2 = New System.Windows.Forms.ToolStrip()
        cmbFont = New FindingComboBox(components)
        cmbFontSize = New System.Windows.Forms.ToolStripComboBox()
        ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        tstBold = New System.Windows.Forms.ToolStripButton()
        tstItalic = New System.Windows.Forms.ToolStripButton()
        tstUnderline = New System.Windows.Forms.ToolStripButton()
        tstStrikeThrough = New System.Windows.Forms.ToolStripButton()
        ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        tstJustifyLeft = New System.Windows.Forms.ToolStripButton()
        tstJustifyCenter = New System.Windows.Forms.ToolStripButton()
        tstJustifyRight = New System.Windows.Forms.ToolStripButton()
        ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        tstOrderedList = New System.Windows.Forms.ToolStripButton()
        tstUnorderedList = New System.Windows.Forms.ToolStripButton()
        ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        tstIndent = New System.Windows.Forms.ToolStripButton()
        tstOutdent = New System.Windows.Forms.ToolStripButton()
        ToolStrip1 = New System.Windows.Forms.ToolStrip()
        tstUndo = New System.Windows.Forms.ToolStripButton()
        tstRedo = New System.Windows.Forms.ToolStripButton()
        ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        tstPrint = New System.Windows.Forms.ToolStripButton()
        tstPrintPreview = New System.Windows.Forms.ToolStripButton()
        toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        tstCut = New System.Windows.Forms.ToolStripButton()
        tstCopy = New System.Windows.Forms.ToolStripButton()
        tstPaste = New System.Windows.Forms.ToolStripButton()
        tstDelete = New System.Windows.Forms.ToolStripButton()
        ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        tstFind = New System.Windows.Forms.ToolStripButton()
        ToolStrip3 = New System.Windows.Forms.ToolStrip()
        tstUnlink = New System.Windows.Forms.ToolStripButton()
        tstLink = New System.Windows.Forms.ToolStripButton()
        ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        tstBreak = New System.Windows.Forms.ToolStripButton()
        tstInsertImage = New System.Windows.Forms.ToolStripButton()
        cmbInserts = New System.Windows.Forms.ToolStripComboBox()
        ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        btnProperties = New System.Windows.Forms.ToolStripButton()
        btnSetBackgrounds = New System.Windows.Forms.ToolStripButton()
        btnHighlightColor = New ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        btnFontColor = New ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(components)
        CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        InsertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        URLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        ImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        MarqueeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        TextAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        HorizontalLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        ParagraphToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        ToolStrip2.SuspendLayout()
        ToolStrip1.SuspendLayout()
        ToolStrip3.SuspendLayout()
        ContextMenuStrip1.SuspendLayout()
        CType(KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        KryptonPanel1.SuspendLayout()
        ToolStripContainer1.ContentPanel.SuspendLayout()
        ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        ToolStripContainer1.SuspendLayout()
        SuspendLayout()
        ' 
        ' ToolStrip2
        ' 
        ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        ToolStrip2.Font = New System.Drawing.Font(StringResources.ResolveString(1783977764), 8.25F)
        ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmbFont, cmbFontSize, ToolStripSeparator1, tstBold, tstItalic, tstUnderline, tstStrikeThrough, ToolStripSeparator4, ToolStripSeparator2, tstJustifyLeft, tstJustifyCenter, tstJustifyRight, ToolStripSeparator5, tstOrderedList, tstUnorderedList, ToolStripSeparator3, tstIndent, tstOutdent})
        ToolStrip2.Location = New System.Drawing.Point(3, 25)
        ToolStrip2.Name = StringResources.ResolveString(1783984515)
        ToolStrip2.Size = New System.Drawing.Size(455, 25)
        ToolStrip2.TabIndex = 5
        ToolStrip2.Text = StringResources.ResolveString(1783984515)
        ' 
        ' cmbFont
        ' 
        cmbFont.DropDownHeight = 500
        cmbFont.IntegralHeight = False
        cmbFont.Items.AddRange(New Object() {StringResources.ResolveString(1783984564), StringResources.ResolveString(1783984544), StringResources.ResolveString(1783984594), StringResources.ResolveString(1783984582), StringResources.ResolveString(1783984628), StringResources.ResolveString(1783984610), StringResources.ResolveString(1783984623), StringResources.ResolveString(1783984411), StringResources.ResolveString(1783984171)})
        cmbFont.Name = StringResources.ResolveString(1783984398)
        cmbFont.Size = New System.Drawing.Size(121, 25)
        cmbFont.Text = StringResources.ResolveString(1783984171)
        ' 
        ' cmbFontSize
        ' 
        cmbFontSize.AutoSize = False
        cmbFontSize.DropDownHeight = 150
        cmbFontSize.IntegralHeight = False
        cmbFontSize.Name = StringResources.ResolveString(1783984444)
        cmbFontSize.Size = New System.Drawing.Size(35, 21)
        ' 
        ' ToolStripSeparator1
        ' 
        ToolStripSeparator1.Name = StringResources.ResolveString(1783977853)
        ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        ' 
        ' tstBold
        ' 
        tstBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstBold.Image = ResourceImages.GetBitmap07()
        tstBold.ImageTransparentColor = System.Drawing.Color.Magenta
        tstBold.Name = StringResources.ResolveString(1783984430)
        tstBold.Size = New System.Drawing.Size(23, 22)
        tstBold.Text = StringResources.ResolveString(1783973313)
        ' 
        ' tstItalic
        ' 
        tstItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstItalic.Image = ResourceImages.GetBitmap28()
        tstItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        tstItalic.Name = StringResources.ResolveString(1783984476)
        tstItalic.Size = New System.Drawing.Size(23, 22)
        tstItalic.Text = StringResources.ResolveString(1783973324)
        ' 
        ' tstUnderline
        ' 
        tstUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstUnderline.Image = ResourceImages.GetBitmap46()
        tstUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        tstUnderline.Name = StringResources.ResolveString(1783984460)
        tstUnderline.Size = New System.Drawing.Size(23, 22)
        tstUnderline.Text = StringResources.ResolveString(1783973369)
        ' 
        ' tstStrikeThrough
        ' 
        tstStrikeThrough.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstStrikeThrough.Image = ResourceImages.GetBitmap42()
        tstStrikeThrough.ImageTransparentColor = System.Drawing.Color.Magenta
        tstStrikeThrough.Name = StringResources.ResolveString(1783984511)
        tstStrikeThrough.Size = New System.Drawing.Size(23, 22)
        tstStrikeThrough.Text = StringResources.ResolveString(1783984790)
        ' 
        ' ToolStripSeparator4
        ' 
        ToolStripSeparator4.Name = StringResources.ResolveString(1783980996)
        ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        ' 
        ' ToolStripSeparator2
        ' 
        ToolStripSeparator2.Name = StringResources.ResolveString(1783976111)
        ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        ' 
        ' tstJustifyLeft
        ' 
        tstJustifyLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstJustifyLeft.Image = ResourceImages.GetBitmap03()
        tstJustifyLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        tstJustifyLeft.Name = StringResources.ResolveString(1783984778)
        tstJustifyLeft.Size = New System.Drawing.Size(23, 22)
        tstJustifyLeft.Text = StringResources.ResolveString(1783984831)
        ' 
        ' tstJustifyCenter
        ' 
        tstJustifyCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstJustifyCenter.Image = ResourceImages.GetBitmap02()
        tstJustifyCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        tstJustifyCenter.Name = StringResources.ResolveString(1783984848)
        tstJustifyCenter.Size = New System.Drawing.Size(23, 22)
        tstJustifyCenter.Text = StringResources.ResolveString(1783984839)
        ' 
        ' tstJustifyRight
        ' 
        tstJustifyRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstJustifyRight.Image = ResourceImages.GetBitmap04()
        tstJustifyRight.ImageTransparentColor = System.Drawing.Color.Magenta
        tstJustifyRight.Name = StringResources.ResolveString(1783984890)
        tstJustifyRight.Size = New System.Drawing.Size(23, 22)
        tstJustifyRight.Text = StringResources.ResolveString(1783984656)
        ' 
        ' ToolStripSeparator5
        ' 
        ToolStripSeparator5.Name = StringResources.ResolveString(1783980850)
        ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        ' 
        ' tstOrderedList
        ' 
        tstOrderedList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstOrderedList.Image = ResourceImages.GetBitmap32()
        tstOrderedList.ImageTransparentColor = System.Drawing.Color.Magenta
        tstOrderedList.Name = StringResources.ResolveString(1783984642)
        tstOrderedList.Size = New System.Drawing.Size(23, 22)
        tstOrderedList.Text = StringResources.ResolveString(1783984695)
        ' 
        ' tstUnorderedList
        ' 
        tstUnorderedList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstUnorderedList.Image = ResourceImages.GetBitmap31()
        tstUnorderedList.ImageTransparentColor = System.Drawing.Color.Magenta
        tstUnorderedList.Name = StringResources.ResolveString(1783984679)
        tstUnorderedList.Size = New System.Drawing.Size(23, 22)
        tstUnorderedList.Text = StringResources.ResolveString(1783984734)
        ' 
        ' ToolStripSeparator3
        ' 
        ToolStripSeparator3.Name = StringResources.ResolveString(1783980775)
        ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        ' 
        ' tstIndent
        ' 
        tstIndent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstIndent.Image = ResourceImages.GetBitmap24()
        tstIndent.ImageTransparentColor = System.Drawing.Color.Magenta
        tstIndent.Name = StringResources.ResolveString(1783984716)
        tstIndent.Size = New System.Drawing.Size(23, 22)
        tstIndent.Text = StringResources.ResolveString(1783984764)
        ' 
        ' tstOutdent
        ' 
        tstOutdent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstOutdent.Image = ResourceImages.GetBitmap35()
        tstOutdent.ImageTransparentColor = System.Drawing.Color.Magenta
        tstOutdent.Name = StringResources.ResolveString(1783984745)
        tstOutdent.Size = New System.Drawing.Size(23, 22)
        tstOutdent.Text = StringResources.ResolveString(1783985050)
        ' 
        ' ToolStrip1
        ' 
        ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        ToolStrip1.Font = New System.Drawing.Font(StringResources.ResolveString(1783977764), 8.25F)
        ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {tstUndo, tstRedo, ToolStripSeparator11, tstPrint, tstPrintPreview, toolStripSeparator, tstCut, tstCopy, tstPaste, tstDelete, ToolStripSeparator6, tstFind})
        ToolStrip1.Location = New System.Drawing.Point(3, 0)
        ToolStrip1.Name = StringResources.ResolveString(1783977811)
        ToolStrip1.Size = New System.Drawing.Size(237, 25)
        ToolStrip1.TabIndex = 4
        ToolStrip1.Text = StringResources.ResolveString(1783977811)
        ' 
        ' tstUndo
        ' 
        tstUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstUndo.Image = ResourceImages.GetBitmap48()
        tstUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        tstUndo.Name = StringResources.ResolveString(1783985032)
        tstUndo.Size = New System.Drawing.Size(23, 22)
        tstUndo.Text = StringResources.ResolveString(1783973193)
        ' 
        ' tstRedo
        ' 
        tstRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstRedo.Image = ResourceImages.GetBitmap39()
        tstRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        tstRedo.Name = StringResources.ResolveString(1783985078)
        tstRedo.Size = New System.Drawing.Size(23, 22)
        tstRedo.Text = StringResources.ResolveString(1783973236)
        ' 
        ' ToolStripSeparator11
        ' 
        ToolStripSeparator11.Name = StringResources.ResolveString(1783980280)
        ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        ' 
        ' tstPrint
        ' 
        tstPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstPrint.Image = CType(resources.GetObject(StringResources.ResolveString(1783985060)), System.Drawing.Image)
        tstPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        tstPrint.Name = StringResources.ResolveString(1783985113)
        tstPrint.Size = New System.Drawing.Size(23, 22)
        tstPrint.Text = StringResources.ResolveString(1783985096)
        ' 
        ' tstPrintPreview
        ' 
        tstPrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstPrintPreview.Image = ResourceImages.GetBitmap37()
        tstPrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        tstPrintPreview.Name = StringResources.ResolveString(1783985143)
        tstPrintPreview.Size = New System.Drawing.Size(23, 22)
        tstPrintPreview.Text = StringResources.ResolveString(1783985133)
        ' 
        ' toolStripSeparator
        ' 
        toolStripSeparator.Name = StringResources.ResolveString(1783984900)
        toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        ' 
        ' tstCut
        ' 
        tstCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstCut.Image = CType(resources.GetObject(StringResources.ResolveString(1783984957)), System.Drawing.Image)
        tstCut.ImageTransparentColor = System.Drawing.Color.Magenta
        tstCut.Name = StringResources.ResolveString(1783984976)
        tstCut.Size = New System.Drawing.Size(23, 22)
        tstCut.Text = StringResources.ResolveString(1783984989)
        ' 
        ' tstCopy
        ' 
        tstCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstCopy.Image = CType(resources.GetObject(StringResources.ResolveString(1783984968)), System.Drawing.Image)
        tstCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        tstCopy.Name = StringResources.ResolveString(1783985020)
        tstCopy.Size = New System.Drawing.Size(23, 22)
        tstCopy.Text = StringResources.ResolveString(1783985002)
        ' 
        ' tstPaste
        ' 
        tstPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstPaste.Image = CType(resources.GetObject(StringResources.ResolveString(1783987350)), System.Drawing.Image)
        tstPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        tstPaste.Name = StringResources.ResolveString(1783987339)
        tstPaste.Size = New System.Drawing.Size(23, 22)
        tstPaste.Text = StringResources.ResolveString(1783987386)
        ' 
        ' tstDelete
        ' 
        tstDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstDelete.Image = ResourceImages.GetBitmap12()
        tstDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        tstDelete.Name = StringResources.ResolveString(1783987367)
        tstDelete.Size = New System.Drawing.Size(23, 22)
        tstDelete.Text = StringResources.ResolveString(1783987415)
        ' 
        ' ToolStripSeparator6
        ' 
        ToolStripSeparator6.Name = StringResources.ResolveString(1783983356)
        ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        ' 
        ' tstFind
        ' 
        tstFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstFind.Image = ResourceImages.GetBitmap19()
        tstFind.ImageTransparentColor = System.Drawing.Color.Magenta
        tstFind.Name = StringResources.ResolveString(1783987397)
        tstFind.Size = New System.Drawing.Size(23, 22)
        tstFind.Text = StringResources.ResolveString(1783987443)
        ' 
        ' ToolStrip3
        ' 
        ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        ToolStrip3.Font = New System.Drawing.Font(StringResources.ResolveString(1783977764), 8.25F)
        ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {tstUnlink, tstLink, ToolStripSeparator10, tstBreak, tstInsertImage, cmbInserts, ToolStripSeparator12, btnProperties, btnSetBackgrounds})
        ToolStrip3.Location = New System.Drawing.Point(241, 0)
        ToolStrip3.Name = StringResources.ResolveString(1783987425)
        ToolStrip3.Size = New System.Drawing.Size(374, 25)
        ToolStrip3.TabIndex = 3
        ' 
        ' tstUnlink
        ' 
        tstUnlink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstUnlink.Image = ResourceImages.GetBitmap29()
        tstUnlink.ImageTransparentColor = System.Drawing.Color.Magenta
        tstUnlink.Name = StringResources.ResolveString(1783987218)
        tstUnlink.Size = New System.Drawing.Size(23, 22)
        tstUnlink.Text = StringResources.ResolveString(1783987202)
        ' 
        ' tstLink
        ' 
        tstLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstLink.Image = ResourceImages.GetBitmap26()
        tstLink.ImageTransparentColor = System.Drawing.Color.Magenta
        tstLink.Name = StringResources.ResolveString(1783987252)
        tstLink.Size = New System.Drawing.Size(23, 22)
        tstLink.Text = StringResources.ResolveString(1783972933)
        ' 
        ' ToolStripSeparator10
        ' 
        ToolStripSeparator10.Name = StringResources.ResolveString(1783980542)
        ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        ' 
        ' tstBreak
        ' 
        tstBreak.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstBreak.Image = ResourceImages.GetBitmap22()
        tstBreak.ImageTransparentColor = System.Drawing.Color.Magenta
        tstBreak.Name = StringResources.ResolveString(1783987234)
        tstBreak.Size = New System.Drawing.Size(23, 22)
        tstBreak.Text = StringResources.ResolveString(1783987281)
        ' 
        ' tstInsertImage
        ' 
        tstInsertImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        tstInsertImage.Image = ResourceImages.GetBitmap27()
        tstInsertImage.ImageTransparentColor = System.Drawing.Color.Magenta
        tstInsertImage.Name = StringResources.ResolveString(1783987278)
        tstInsertImage.Size = New System.Drawing.Size(23, 22)
        tstInsertImage.Text = StringResources.ResolveString(1783987299)
        ' 
        ' cmbInserts
        ' 
        cmbInserts.AutoSize = False
        cmbInserts.DropDownHeight = 350
        cmbInserts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbInserts.IntegralHeight = False
        cmbInserts.Name = StringResources.ResolveString(1783987609)
        cmbInserts.Size = New System.Drawing.Size(210, 21)
        cmbInserts.ToolTipText = StringResources.ResolveString(1783987594)
        ' 
        ' ToolStripSeparator12
        ' 
        ToolStripSeparator12.Name = StringResources.ResolveString(1783987647)
        ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        ' 
        ' btnProperties
        ' 
        btnProperties.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnProperties.Image = ResourceImages.GetBitmap38()
        btnProperties.ImageTransparentColor = System.Drawing.Color.Magenta
        btnProperties.Name = StringResources.ResolveString(1783987674)
        btnProperties.Size = New System.Drawing.Size(23, 22)
        btnProperties.Text = StringResources.ResolveString(1783987662)
        ' 
        ' btnSetBackgrounds
        ' 
        btnSetBackgrounds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnSetBackgrounds.Image = ResourceImages.GetBitmap41()
        btnSetBackgrounds.ImageTransparentColor = System.Drawing.Color.Magenta
        btnSetBackgrounds.Name = StringResources.ResolveString(1783987682)
        btnSetBackgrounds.Size = New System.Drawing.Size(23, 22)
        btnSetBackgrounds.Text = StringResources.ResolveString(1783974439)
        ' 
        ' btnHighlightColor
        ' 
        btnHighlightColor.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.BreadCrumb
        btnHighlightColor.Location = New System.Drawing.Point(398, 34)
        btnHighlightColor.Name = StringResources.ResolveString(1783987482)
        btnHighlightColor.SelectedColor = System.Drawing.Color.White
        btnHighlightColor.Size = New System.Drawing.Size(44, 25)
        btnHighlightColor.Splitter = False
        btnHighlightColor.TabIndex = 2
        btnHighlightColor.Values.Image = ResourceImages.GetBitmap20()
        btnHighlightColor.Values.Text = String.Empty
        ' 
        ' btnFontColor
        ' 
        btnFontColor.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.BreadCrumb
        btnFontColor.Location = New System.Drawing.Point(348, 34)
        btnFontColor.Name = StringResources.ResolveString(1783987506)
        btnFontColor.SelectedColor = System.Drawing.Color.Black
        btnFontColor.Size = New System.Drawing.Size(44, 25)
        btnFontColor.Splitter = False
        btnFontColor.TabIndex = 0
        btnFontColor.Values.Text = String.Empty
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.Font = New System.Drawing.Font(StringResources.ResolveString(1783977764), 8.25F)
        ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {CutToolStripMenuItem, CopyToolStripMenuItem, PasteToolStripMenuItem, DeleteToolStripMenuItem, ToolStripSeparator7, InsertToolStripMenuItem, ToolStripSeparator9, SelectAllToolStripMenuItem, ToolStripSeparator8, PropertiesToolStripMenuItem})
        ContextMenuStrip1.Name = StringResources.ResolveString(1783987493)
        ContextMenuStrip1.Size = New System.Drawing.Size(134, 176)
        ' 
        ' CutToolStripMenuItem
        ' 
        CutToolStripMenuItem.Name = StringResources.ResolveString(1783987549)
        CutToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        CutToolStripMenuItem.Text = StringResources.ResolveString(1783987576)
        ' 
        ' CopyToolStripMenuItem
        ' 
        CopyToolStripMenuItem.Name = StringResources.ResolveString(1783987555)
        CopyToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        CopyToolStripMenuItem.Text = StringResources.ResolveString(1783985002)
        ' 
        ' PasteToolStripMenuItem
        ' 
        PasteToolStripMenuItem.Name = StringResources.ResolveString(1783987871)
        PasteToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        PasteToolStripMenuItem.Text = StringResources.ResolveString(1783987386)
        ' 
        ' DeleteToolStripMenuItem
        ' 
        DeleteToolStripMenuItem.Name = StringResources.ResolveString(1783987900)
        DeleteToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        DeleteToolStripMenuItem.Text = StringResources.ResolveString(1783987415)
        ' 
        ' ToolStripSeparator7
        ' 
        ToolStripSeparator7.Name = StringResources.ResolveString(1783987930)
        ToolStripSeparator7.Size = New System.Drawing.Size(130, 6)
        ' 
        ' InsertToolStripMenuItem
        ' 
        InsertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {URLToolStripMenuItem, ImageToolStripMenuItem, MarqueeToolStripMenuItem, TextAreaToolStripMenuItem, HorizontalLineToolStripMenuItem, ParagraphToolStripMenuItem})
        InsertToolStripMenuItem.Name = StringResources.ResolveString(1783987956)
        InsertToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        InsertToolStripMenuItem.Text = StringResources.ResolveString(1783987730)
        ' 
        ' URLToolStripMenuItem
        ' 
        URLToolStripMenuItem.Name = StringResources.ResolveString(1783987712)
        URLToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        URLToolStripMenuItem.Text = StringResources.ResolveString(1783987771)
        ' 
        ' ImageToolStripMenuItem
        ' 
        ImageToolStripMenuItem.Name = StringResources.ResolveString(1783987749)
        ImageToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        ImageToolStripMenuItem.Text = StringResources.ResolveString(1783979085)
        ' 
        ' MarqueeToolStripMenuItem
        ' 
        MarqueeToolStripMenuItem.Name = StringResources.ResolveString(1783987778)
        MarqueeToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        MarqueeToolStripMenuItem.Text = StringResources.ResolveString(1783987809)
        ' 
        ' TextAreaToolStripMenuItem
        ' 
        TextAreaToolStripMenuItem.Name = StringResources.ResolveString(1783987823)
        TextAreaToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        TextAreaToolStripMenuItem.Text = StringResources.ResolveString(1783988111)
        ' 
        ' HorizontalLineToolStripMenuItem
        ' 
        HorizontalLineToolStripMenuItem.Name = StringResources.ResolveString(1783988159)
        HorizontalLineToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        HorizontalLineToolStripMenuItem.Text = StringResources.ResolveString(1783988165)
        ' 
        ' ParagraphToolStripMenuItem
        ' 
        ParagraphToolStripMenuItem.Name = StringResources.ResolveString(1783988219)
        ParagraphToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        ParagraphToolStripMenuItem.Text = StringResources.ResolveString(1783987996)
        ' 
        ' ToolStripSeparator9
        ' 
        ToolStripSeparator9.Name = StringResources.ResolveString(1783980426)
        ToolStripSeparator9.Size = New System.Drawing.Size(130, 6)
        ' 
        ' SelectAllToolStripMenuItem
        ' 
        SelectAllToolStripMenuItem.Name = StringResources.ResolveString(1783987980)
        SelectAllToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        SelectAllToolStripMenuItem.Text = StringResources.ResolveString(1783988013)
        ' 
        ' ToolStripSeparator8
        ' 
        ToolStripSeparator8.Name = StringResources.ResolveString(1783980215)
        ToolStripSeparator8.Size = New System.Drawing.Size(130, 6)
        ' 
        ' PropertiesToolStripMenuItem
        ' 
        PropertiesToolStripMenuItem.Name = StringResources.ResolveString(1783988063)
        PropertiesToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        PropertiesToolStripMenuItem.Text = StringResources.ResolveString(1783988065)
        ' 
        ' KryptonPanel1
        ' 
        KryptonPanel1.Controls.Add(ToolStripContainer1)
        KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        KryptonPanel1.Name = StringResources.ResolveString(1783973398)
        KryptonPanel1.Size = New System.Drawing.Size(800, 600)
        KryptonPanel1.TabIndex = 6
        ' 
        ' ToolStripContainer1
        ' 
        ToolStripContainer1.ContentPanel.Controls.Add(btnHighlightColor)
        ToolStripContainer1.ContentPanel.Controls.Add(btnFontColor)
        ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(800, 550)
        ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        ToolStripContainer1.Name = StringResources.ResolveString(1783986323)
        ToolStripContainer1.Size = New System.Drawing.Size(800, 600)
        ToolStripContainer1.TabIndex = 6
        ToolStripContainer1.Text = StringResources.ResolveString(1783986323)
        ' 
        ' ToolStripContainer1.TopToolStripPanel
        ' 
        ToolStripContainer1.TopToolStripPanel.Controls.Add(ToolStrip3)
        ToolStripContainer1.TopToolStripPanel.Controls.Add(ToolStrip2)
        ToolStripContainer1.TopToolStripPanel.Controls.Add(ToolStrip1)
        ' 
        ' HtmlEditor
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 13.0F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Controls.Add(KryptonPanel1)
        Name = StringResources.ResolveString(1783986317)
        Size = New System.Drawing.Size(800, 600)
        ToolStrip2.ResumeLayout(False)
        ToolStrip2.PerformLayout()
        ToolStrip1.ResumeLayout(False)
        ToolStrip1.PerformLayout()
        ToolStrip3.ResumeLayout(False)
        ToolStrip3.PerformLayout()
        ContextMenuStrip1.ResumeLayout(False)
        CType(KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        KryptonPanel1.ResumeLayout(False)
        ToolStripContainer1.ContentPanel.ResumeLayout(False)
        ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        ToolStripContainer1.TopToolStripPanel.PerformLayout()
        ToolStripContainer1.ResumeLayout(False)
        ToolStripContainer1.PerformLayout()
        ResumeLayout(False)

    End Sub

    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmbFontSize As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstStrikeThrough As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstJustifyLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstJustifyCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstJustifyRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstOrderedList As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstUnorderedList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstIndent As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstOutdent As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstRedo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstCut As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstUnlink As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstLink As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstInsertImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstBreak As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHighlightColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents btnFontColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents URLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarqueeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextAreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorizontalLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParagraphToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbFont As FindingComboBox
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmbInserts As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents btnSetBackgrounds As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnProperties As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator

End Class
