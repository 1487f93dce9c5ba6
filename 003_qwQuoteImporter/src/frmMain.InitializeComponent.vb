Partial Public Class frmMain
    Inherits Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.KryptonPanel = New Krypton.Toolkit.KryptonPanel()
        Me.KryptonHeaderGroup2 = New Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnClear = New Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.btnPaste = New Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.btnOpenFile = New Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.txtHTML = New System.Windows.Forms.WebBrowser()
        Me.KryptonHeaderGroup1 = New Krypton.Toolkit.KryptonHeaderGroup()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabGettingStarted = New DevExpress.XtraTab.XtraTabPage()
        Me.KryptonHeader4 = New Krypton.Toolkit.KryptonHeader()
        Me.KryptonGroup4 = New Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel23 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton1 = New Krypton.Toolkit.KryptonButton()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel16 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel24 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel25 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup3 = New Krypton.Toolkit.KryptonGroup()
        Me.KryptonButton5 = New Krypton.Toolkit.KryptonButton()
        Me.KryptonButton2 = New Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel15 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel18 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel20 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup2 = New Krypton.Toolkit.KryptonGroup()
        Me.KryptonButton4 = New Krypton.Toolkit.KryptonButton()
        Me.KryptonButton3 = New Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel19 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel14 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel13 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel10 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New Krypton.Toolkit.KryptonLabel()
        Me.tabDellImporter = New DevExpress.XtraTab.XtraTabPage()
        Me.KryptonHeader3 = New Krypton.Toolkit.KryptonHeader()
        Me.chkDellIncludePictures = New Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel9 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup1 = New Krypton.Toolkit.KryptonGroup()
        Me.chkMakeGroupMembersCommentLines = New Krypton.Toolkit.KryptonCheckBox()
        Me.chkPrintGroupMembers = New Krypton.Toolkit.KryptonCheckBox()
        Me.chkPlaceDescriptiveText = New Krypton.Toolkit.KryptonCheckBox()
        Me.radCustomMemo = New Krypton.Toolkit.KryptonComboBox()
        Me.radGroup = New Krypton.Toolkit.KryptonRadioButton()
        Me.radSingleLineItem = New Krypton.Toolkit.KryptonRadioButton()
        Me.chkPartInVendor = New Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel()
        Me.chkItemIdentifierinQWField = New Krypton.Toolkit.KryptonCheckBox()
        Me.chkPartInManufacturer = New Krypton.Toolkit.KryptonCheckBox()
        Me.cboIdentifier = New Krypton.Toolkit.KryptonComboBox()
        Me.chkDellQuoteNumber = New Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel3 = New Krypton.Toolkit.KryptonLabel()
        Me.ChkRemoveDellPartFromDescription = New Krypton.Toolkit.KryptonCheckBox()
        Me.cboDellQuoteNumber = New Krypton.Toolkit.KryptonComboBox()
        Me.txtVendor = New Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New Krypton.Toolkit.KryptonLabel()
        Me.chkIdentifierToDescription = New Krypton.Toolkit.KryptonCheckBox()
        Me.tabCisco = New DevExpress.XtraTab.XtraTabPage()
        Me.chkLineNoAttribute = New Krypton.Toolkit.KryptonCheckBox()
        Me.cboCiscoIncludedItem = New Krypton.Toolkit.KryptonComboBox()
        Me.chkCiscoIncludedItem = New Krypton.Toolkit.KryptonCheckBox()
        Me.cboCiscoLeadTime = New Krypton.Toolkit.KryptonComboBox()
        Me.chkCiscoLeadTime = New Krypton.Toolkit.KryptonCheckBox()
        Me.cboCiscoCCW = New Krypton.Toolkit.KryptonComboBox()
        Me.chkCiscoCCW = New Krypton.Toolkit.KryptonCheckBox()
        Me.pnlServiceDuration = New System.Windows.Forms.Panel()
        Me.KryptonLabel32 = New Krypton.Toolkit.KryptonLabel()
        Me.cboServiceDuration = New Krypton.Toolkit.KryptonComboBox()
        Me.chkServiceDurationCustomFieldText = New Krypton.Toolkit.KryptonCheckBox()
        Me.chkServiceDuration = New Krypton.Toolkit.KryptonCheckBox()
        Me.cboServiceDurationCustomFieldText = New Krypton.Toolkit.KryptonComboBox()
        Me.chkCiscoDiscountField = New Krypton.Toolkit.KryptonCheckBox()
        Me.cboCiscoDiscountField = New Krypton.Toolkit.KryptonComboBox()
        Me.chkBlankSubTotalLines = New Krypton.Toolkit.KryptonCheckBox()
        Me.chkHidePrice = New Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel17 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonHeader2 = New Krypton.Toolkit.KryptonHeader()
        Me.chkIncludeCiscoPictures = New Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel7 = New Krypton.Toolkit.KryptonLabel()
        Me.radCustomCiscoSection = New Krypton.Toolkit.KryptonComboBox()
        Me.chkPlaceCiscoSectionText = New Krypton.Toolkit.KryptonCheckBox()
        Me.radCustomCiscoSite = New Krypton.Toolkit.KryptonComboBox()
        Me.chkPlaceCiscoSiteText = New Krypton.Toolkit.KryptonCheckBox()
        Me.radPromoDateCisco = New Krypton.Toolkit.KryptonComboBox()
        Me.chkPlaceCiscoPromoDateText = New Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel2 = New Krypton.Toolkit.KryptonLabel()
        Me.chkCiscoQuoteNumber = New Krypton.Toolkit.KryptonCheckBox()
        Me.cboCiscoQuoteNumber = New Krypton.Toolkit.KryptonComboBox()
        Me.txtCiscoVendor = New Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel8 = New Krypton.Toolkit.KryptonLabel()
        Me.tabHP = New DevExpress.XtraTab.XtraTabPage()
        Me.lblDownloadingQuote = New Krypton.Toolkit.KryptonLabel()
        Me.cmdDownloadQuote = New Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel22 = New Krypton.Toolkit.KryptonLabel()
        Me.txtHPQuote = New Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel21 = New Krypton.Toolkit.KryptonLabel()
        Me.txtHPEmail = New Krypton.Toolkit.KryptonTextBox()
        Me.KryptonHeader5 = New Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader1 = New Krypton.Toolkit.KryptonHeader()
        Me.radHPClassText = New Krypton.Toolkit.KryptonComboBox()
        Me.chkHPClassText = New Krypton.Toolkit.KryptonCheckBox()
        Me.chkHPDescriptionText = New Krypton.Toolkit.KryptonCheckBox()
        Me.radHPDescriptionText = New Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel11 = New Krypton.Toolkit.KryptonLabel()
        Me.txtHPVendor = New Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel12 = New Krypton.Toolkit.KryptonLabel()
        Me.tabNetFormx = New DevExpress.XtraTab.XtraTabPage()
        Me.radNetFCategoryText = New Krypton.Toolkit.KryptonComboBox()
        Me.chkNFXCategory = New Krypton.Toolkit.KryptonCheckBox()
        Me.radNetFPlatformType = New Krypton.Toolkit.KryptonComboBox()
        Me.chkNFXPlatformType = New Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonHeader6 = New Krypton.Toolkit.KryptonHeader()
        Me.radNetFModelName = New Krypton.Toolkit.KryptonComboBox()
        Me.chkNFXModelName = New Krypton.Toolkit.KryptonCheckBox()
        Me.radNetFProductId = New Krypton.Toolkit.KryptonComboBox()
        Me.chkNFXProductId = New Krypton.Toolkit.KryptonCheckBox()
        Me.radNetFDrawingName = New Krypton.Toolkit.KryptonComboBox()
        Me.chkNFXDrawingName = New Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel27 = New Krypton.Toolkit.KryptonLabel()
        Me.txtNetFormXVendor = New Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel28 = New Krypton.Toolkit.KryptonLabel()
        Me.tabTest = New DevExpress.XtraTab.XtraTabPage()
        Me.KryptonLabel31 = New Krypton.Toolkit.KryptonLabel()
        Me.txtXML = New Krypton.Toolkit.KryptonTextBox()
        Me.btnFetchXML = New Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel30 = New Krypton.Toolkit.KryptonLabel()
        Me.txtGUID = New Krypton.Toolkit.KryptonTextBox()
        Me.btnImportIntoQW = New Krypton.Toolkit.KryptonButton()
        Me.btnOpenURL = New Krypton.Toolkit.KryptonButton()
        Me.txtPassword = New Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel29 = New Krypton.Toolkit.KryptonLabel()
        Me.txtLogin = New Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel26 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel1 = New Krypton.Toolkit.KryptonPanel()
        Me.cmdStart = New Krypton.Toolkit.KryptonButton()
        Me.chkCloseAfterImport = New Krypton.Toolkit.KryptonCheckBox()
        Me.linkQuoteWerks = New Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonManager = New Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonPanel2 = New Krypton.Toolkit.KryptonPanel()
        Me.picQW = New System.Windows.Forms.PictureBox()
        Me.chkStayOnTop = New Krypton.Toolkit.KryptonCheckBox()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.ButtonSpecHeaderGroup1 = New Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup3 = New Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel33 = New Krypton.Toolkit.KryptonLabel()
        Me.txtHPManufacturer = New Krypton.Toolkit.KryptonTextBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabGettingStarted.SuspendLayout()
        CType(Me.KryptonGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup4.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup4.Panel.SuspendLayout()
        Me.KryptonGroup4.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup3.Panel.SuspendLayout()
        Me.KryptonGroup3.SuspendLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.KryptonGroup2.SuspendLayout()
        Me.tabDellImporter.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.radCustomMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboIdentifier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDellQuoteNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCisco.SuspendLayout()
        CType(Me.cboCiscoIncludedItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCiscoLeadTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCiscoCCW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlServiceDuration.SuspendLayout()
        CType(Me.cboServiceDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboServiceDurationCustomFieldText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCiscoDiscountField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radCustomCiscoSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radCustomCiscoSite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radPromoDateCisco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCiscoQuoteNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabHP.SuspendLayout()
        CType(Me.radHPClassText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radHPDescriptionText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNetFormx.SuspendLayout()
        CType(Me.radNetFCategoryText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radNetFPlatformType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radNetFModelName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radNetFProductId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radNetFDrawingName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTest.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.picQW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonHeaderGroup2)
        Me.KryptonPanel.Controls.Add(Me.KryptonHeaderGroup1)
        Me.KryptonPanel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 102)
        Me.KryptonPanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(1368, 1320)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.AutoCollapseArrow = False
        Me.KryptonHeaderGroup2.ButtonSpecs.AddRange(New Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnClear, Me.btnPaste, Me.btnOpenFile})
        Me.KryptonHeaderGroup2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeaderGroup2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.txtHTML)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(1368, 480)
        Me.KryptonHeaderGroup2.StateCommon.HeaderSecondary.Back.Draw = Krypton.Toolkit.InheritBool.[False]
        Me.KryptonHeaderGroup2.StateCommon.HeaderSecondary.Border.Draw = Krypton.Toolkit.InheritBool.[False]
        Me.KryptonHeaderGroup2.StateCommon.HeaderSecondary.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeaderGroup2.TabIndex = 420
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = "Paste HTML quote to import"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup2.ValuesPrimary.Image"), System.Drawing.Image)
        Me.KryptonHeaderGroup2.ValuesSecondary.Heading = ""
        '
        'btnClear
        '
        Me.btnClear.Image = My.Resources.Resources.clear
        Me.btnClear.Text = "Clear Quote"
        Me.btnClear.UniqueName = "8D2C5AB21F3C4EA86A923A5E8D32ED91"
        '
        'btnPaste
        '
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.Text = "Paste from Clipboard"
        Me.btnPaste.UniqueName = "6B126C50B65D4FE46F8DC1DF2ED89F16"
        '
        'btnOpenFile
        '
        Me.btnOpenFile.Image = CType(resources.GetObject("btnOpenFile.Image"), System.Drawing.Image)
        Me.btnOpenFile.Text = "Open File"
        Me.btnOpenFile.UniqueName = "5502D0FD87194C43D8AE360554B942BA"
        '
        'txtHTML
        '
        Me.txtHTML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHTML.Location = New System.Drawing.Point(0, 0)
        Me.txtHTML.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtHTML.MinimumSize = New System.Drawing.Size(30, 31)
        Me.txtHTML.Name = "txtHTML"
        Me.txtHTML.ScriptErrorsSuppressed = True
        Me.txtHTML.Size = New System.Drawing.Size(1366, 432)
        Me.txtHTML.TabIndex = 1
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.AutoCollapseArrow = False
        Me.KryptonHeaderGroup1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(0, 480)
        Me.KryptonHeaderGroup1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.XtraTabControl1)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(1368, 785)
        Me.KryptonHeaderGroup1.StateCommon.HeaderSecondary.Back.Draw = Krypton.Toolkit.InheritBool.[False]
        Me.KryptonHeaderGroup1.StateCommon.HeaderSecondary.Border.Draw = Krypton.Toolkit.InheritBool.[False]
        Me.KryptonHeaderGroup1.StateCommon.HeaderSecondary.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeaderGroup1.TabIndex = 418
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = "Options"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = ""
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraTabControl1.Appearance.Options.UseBackColor = True
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 9)
        Me.XtraTabControl1.LookAndFeel.SkinName = "ZalreVo"
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.PaintStyleName = "Skin"
        Me.XtraTabControl1.SelectedTabPage = Me.tabGettingStarted
        Me.XtraTabControl1.Size = New System.Drawing.Size(1366, 751)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabGettingStarted, Me.tabDellImporter, Me.tabCisco, Me.tabHP, Me.tabNetFormx, Me.tabTest})
        '
        'tabGettingStarted
        '
        Me.tabGettingStarted.Controls.Add(Me.KryptonHeader4)
        Me.tabGettingStarted.Controls.Add(Me.KryptonGroup4)
        Me.tabGettingStarted.Controls.Add(Me.KryptonGroup3)
        Me.tabGettingStarted.Controls.Add(Me.KryptonGroup2)
        Me.tabGettingStarted.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabGettingStarted.Name = "tabGettingStarted"
        Me.tabGettingStarted.Size = New System.Drawing.Size(1356, 709)
        Me.tabGettingStarted.Text = "Getting Started"
        '
        'KryptonHeader4
        '
        Me.KryptonHeader4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeader4.AutoSize = False
        Me.KryptonHeader4.HeaderStyle = Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeader4.Location = New System.Drawing.Point(6, 8)
        Me.KryptonHeader4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonHeader4.Name = "KryptonHeader4"
        Me.KryptonHeader4.Size = New System.Drawing.Size(4063, 72)
        Me.KryptonHeader4.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeader4.StateCommon.Border.Rounding = 5
        Me.KryptonHeader4.StateCommon.Content.Draw = Krypton.Toolkit.InheritBool.[True]
        Me.KryptonHeader4.StateCommon.Content.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader4.StateCommon.Content.LongText.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonHeader4.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader4.TabIndex = 460
        Me.KryptonHeader4.Values.Description = ""
        Me.KryptonHeader4.Values.Heading = "Using the QuoteWerks QuoteImporter"
        Me.KryptonHeader4.Values.Image = My.Resources.Resources.info
        '
        'KryptonGroup4
        '
        Me.KryptonGroup4.Location = New System.Drawing.Point(26, 438)
        Me.KryptonGroup4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonGroup4.Name = "KryptonGroup4"
        '
        'KryptonGroup4.Panel
        '
        Me.KryptonGroup4.Panel.Controls.Add(Me.KryptonLabel23)
        Me.KryptonGroup4.Panel.Controls.Add(Me.KryptonButton1)
        Me.KryptonGroup4.Panel.Controls.Add(Me.PictureBox8)
        Me.KryptonGroup4.Panel.Controls.Add(Me.KryptonLabel16)
        Me.KryptonGroup4.Panel.Controls.Add(Me.KryptonLabel24)
        Me.KryptonGroup4.Panel.Controls.Add(Me.KryptonLabel25)
        Me.KryptonGroup4.Size = New System.Drawing.Size(1304, 106)
        Me.KryptonGroup4.TabIndex = 463
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel23.AutoSize = False
        Me.KryptonLabel23.Location = New System.Drawing.Point(428, 6)
        Me.KryptonLabel23.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(112, 31)
        Me.KryptonLabel23.TabIndex = 468
        Me.KryptonLabel23.Values.Text = "area above"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(300, 46)
        Me.KryptonButton1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(135, 38)
        Me.KryptonButton1.TabIndex = 467
        Me.KryptonButton1.Values.Text = "Import"
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(382, 5)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(38, 37)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 466
        Me.PictureBox8.TabStop = False
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel16.Location = New System.Drawing.Point(207, 46)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(81, 29)
        Me.KryptonLabel16.TabIndex = 465
        Me.KryptonLabel16.Values.Text = "2)  Press  "
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel24.AutoSize = False
        Me.KryptonLabel24.Location = New System.Drawing.Point(207, 6)
        Me.KryptonLabel24.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(190, 31)
        Me.KryptonLabel24.TabIndex = 1
        Me.KryptonLabel24.Values.Text = "1)  Drag file into the"
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel25.Location = New System.Drawing.Point(9, 5)
        Me.KryptonLabel25.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(161, 42)
        Me.KryptonLabel25.StateCommon.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel25.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel25.TabIndex = 0
        Me.KryptonLabel25.Values.Text = "Method 3:"
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.Location = New System.Drawing.Point(26, 295)
        Me.KryptonGroup3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        '
        'KryptonGroup3.Panel
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonButton5)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonButton2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonLabel15)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonLabel18)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonLabel20)
        Me.KryptonGroup3.Size = New System.Drawing.Size(1304, 123)
        Me.KryptonGroup3.TabIndex = 462
        '
        'KryptonButton5
        '
        Me.KryptonButton5.Location = New System.Drawing.Point(300, 6)
        Me.KryptonButton5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.Size = New System.Drawing.Size(135, 38)
        Me.KryptonButton5.StateCommon.Back.ImageStyle = Krypton.Toolkit.PaletteImageStyle.TileFlipY
        Me.KryptonButton5.StateCommon.Content.Image.ImageH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton5.TabIndex = 467
        Me.KryptonButton5.Values.Image = My.Resources.Resources.folder2
        Me.KryptonButton5.Values.Text = "Open File"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Location = New System.Drawing.Point(300, 54)
        Me.KryptonButton2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(135, 38)
        Me.KryptonButton2.TabIndex = 466
        Me.KryptonButton2.Values.Text = "Import"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel15.Location = New System.Drawing.Point(207, 54)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(81, 29)
        Me.KryptonLabel15.TabIndex = 463
        Me.KryptonLabel15.Values.Text = "2)  Press  "
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel18.Location = New System.Drawing.Point(207, 6)
        Me.KryptonLabel18.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(81, 29)
        Me.KryptonLabel18.TabIndex = 1
        Me.KryptonLabel18.Values.Text = "1)  Press "
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel20.Location = New System.Drawing.Point(9, 5)
        Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(161, 42)
        Me.KryptonLabel20.StateCommon.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel20.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel20.TabIndex = 0
        Me.KryptonLabel20.Values.Text = "Method 2:"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Location = New System.Drawing.Point(26, 94)
        Me.KryptonGroup2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonButton4)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonButton3)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel19)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel14)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel13)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup2.Size = New System.Drawing.Size(1304, 183)
        Me.KryptonGroup2.TabIndex = 461
        '
        'KryptonButton4
        '
        Me.KryptonButton4.Location = New System.Drawing.Point(300, 69)
        Me.KryptonButton4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.Size = New System.Drawing.Size(220, 38)
        Me.KryptonButton4.TabIndex = 465
        Me.KryptonButton4.Values.Image = My.Resources.Resources.paste
        Me.KryptonButton4.Values.Text = "Paste from Clipboard"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(300, 117)
        Me.KryptonButton3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(135, 38)
        Me.KryptonButton3.TabIndex = 464
        Me.KryptonButton3.Values.Text = "Import"
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel19.Location = New System.Drawing.Point(207, 117)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(81, 29)
        Me.KryptonLabel19.TabIndex = 463
        Me.KryptonLabel19.Values.Text = "4)  Press  "
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel14.Location = New System.Drawing.Point(207, 68)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(81, 29)
        Me.KryptonLabel14.TabIndex = 3
        Me.KryptonLabel14.Values.Text = "3)  Press  "
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel13.Location = New System.Drawing.Point(207, 37)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(220, 29)
        Me.KryptonLabel13.TabIndex = 2
        Me.KryptonLabel13.Values.Text = "2)  Copy the selected text"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel10.Location = New System.Drawing.Point(207, 6)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(200, 29)
        Me.KryptonLabel10.TabIndex = 1
        Me.KryptonLabel10.Values.Text = "1)  Select all quote text"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel6.Location = New System.Drawing.Point(9, 5)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(161, 42)
        Me.KryptonLabel6.StateCommon.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.TabIndex = 0
        Me.KryptonLabel6.Values.Text = "Method 1:"
        '
        'tabDellImporter
        '
        Me.tabDellImporter.Controls.Add(Me.KryptonHeader3)
        Me.tabDellImporter.Controls.Add(Me.chkDellIncludePictures)
        Me.tabDellImporter.Controls.Add(Me.KryptonLabel9)
        Me.tabDellImporter.Controls.Add(Me.KryptonLabel4)
        Me.tabDellImporter.Controls.Add(Me.KryptonGroup1)
        Me.tabDellImporter.Controls.Add(Me.chkPartInVendor)
        Me.tabDellImporter.Controls.Add(Me.KryptonLabel1)
        Me.tabDellImporter.Controls.Add(Me.chkItemIdentifierinQWField)
        Me.tabDellImporter.Controls.Add(Me.chkPartInManufacturer)
        Me.tabDellImporter.Controls.Add(Me.cboIdentifier)
        Me.tabDellImporter.Controls.Add(Me.chkDellQuoteNumber)
        Me.tabDellImporter.Controls.Add(Me.KryptonLabel3)
        Me.tabDellImporter.Controls.Add(Me.ChkRemoveDellPartFromDescription)
        Me.tabDellImporter.Controls.Add(Me.cboDellQuoteNumber)
        Me.tabDellImporter.Controls.Add(Me.txtVendor)
        Me.tabDellImporter.Controls.Add(Me.KryptonLabel5)
        Me.tabDellImporter.Controls.Add(Me.chkIdentifierToDescription)
        Me.tabDellImporter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabDellImporter.Name = "tabDellImporter"
        Me.tabDellImporter.Size = New System.Drawing.Size(1356, 709)
        Me.tabDellImporter.Text = "Dell Importer"
        '
        'KryptonHeader3
        '
        Me.KryptonHeader3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeader3.AutoSize = False
        Me.KryptonHeader3.HeaderStyle = Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeader3.Location = New System.Drawing.Point(6, 8)
        Me.KryptonHeader3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonHeader3.Name = "KryptonHeader3"
        Me.KryptonHeader3.Size = New System.Drawing.Size(4062, 72)
        Me.KryptonHeader3.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeader3.StateCommon.Border.Rounding = 5
        Me.KryptonHeader3.StateCommon.Content.Draw = Krypton.Toolkit.InheritBool.[True]
        Me.KryptonHeader3.StateCommon.Content.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader3.StateCommon.Content.LongText.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonHeader3.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader3.TabIndex = 459
        Me.KryptonHeader3.Values.Description = ""
        Me.KryptonHeader3.Values.Heading = "Import all types of Dell quotes into QuoteWerks.  " & vbCrLf & "Select the entire quote document, copy and press the 'Paste from Clipboard' button or drag the quote file into the blank area above."
        Me.KryptonHeader3.Values.Image = My.Resources.Resources.info
        '
        'chkDellIncludePictures
        '
        Me.chkDellIncludePictures.Checked = True
        Me.chkDellIncludePictures.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDellIncludePictures.Location = New System.Drawing.Point(36, 654)
        Me.chkDellIncludePictures.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkDellIncludePictures.Name = "chkDellIncludePictures"
        Me.chkDellIncludePictures.Size = New System.Drawing.Size(292, 29)
        Me.chkDellIncludePictures.TabIndex = 446
        Me.chkDellIncludePictures.Values.Text = "Include pictures (when available)"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(16, 620)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(73, 23)
        Me.KryptonLabel9.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel9.TabIndex = 445
        Me.KryptonLabel9.Values.Text = "Pictures"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(10, 91)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(126, 29)
        Me.KryptonLabel4.TabIndex = 403
        Me.KryptonLabel4.Values.Text = "Set Vendor as"
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Location = New System.Drawing.Point(40, 432)
        Me.KryptonGroup1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkMakeGroupMembersCommentLines)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkPrintGroupMembers)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkPlaceDescriptiveText)
        Me.KryptonGroup1.Panel.Controls.Add(Me.radCustomMemo)
        Me.KryptonGroup1.Panel.Controls.Add(Me.radGroup)
        Me.KryptonGroup1.Panel.Controls.Add(Me.radSingleLineItem)
        Me.KryptonGroup1.Size = New System.Drawing.Size(645, 175)
        Me.KryptonGroup1.TabIndex = 419
        '
        'chkMakeGroupMembersCommentLines
        '
        Me.chkMakeGroupMembersCommentLines.Location = New System.Drawing.Point(26, 65)
        Me.chkMakeGroupMembersCommentLines.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkMakeGroupMembersCommentLines.Name = "chkMakeGroupMembersCommentLines"
        Me.chkMakeGroupMembersCommentLines.Size = New System.Drawing.Size(341, 29)
        Me.chkMakeGroupMembersCommentLines.TabIndex = 425
        Me.chkMakeGroupMembersCommentLines.Values.Text = "Make Group Members Comment Lines"
        '
        'chkPrintGroupMembers
        '
        Me.chkPrintGroupMembers.Checked = True
        Me.chkPrintGroupMembers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrintGroupMembers.Location = New System.Drawing.Point(26, 35)
        Me.chkPrintGroupMembers.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPrintGroupMembers.Name = "chkPrintGroupMembers"
        Me.chkPrintGroupMembers.Size = New System.Drawing.Size(202, 29)
        Me.chkPrintGroupMembers.TabIndex = 424
        Me.chkPrintGroupMembers.Values.Text = "Print Group Members"
        '
        'chkPlaceDescriptiveText
        '
        Me.chkPlaceDescriptiveText.Checked = True
        Me.chkPlaceDescriptiveText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlaceDescriptiveText.Location = New System.Drawing.Point(26, 129)
        Me.chkPlaceDescriptiveText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPlaceDescriptiveText.Name = "chkPlaceDescriptiveText"
        Me.chkPlaceDescriptiveText.Size = New System.Drawing.Size(370, 29)
        Me.chkPlaceDescriptiveText.TabIndex = 423
        Me.chkPlaceDescriptiveText.Values.Text = "Place Descriptive text in QuoteWerks Field"
        '
        'radCustomMemo
        '
        Me.radCustomMemo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radCustomMemo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radCustomMemo.DropDownWidth = 121
        Me.radCustomMemo.IntegralHeight = False
        Me.radCustomMemo.Items.AddRange(New Object() {"CustomMemo01", "CustomMemo02", "Description"})
        Me.radCustomMemo.Location = New System.Drawing.Point(438, 128)
        Me.radCustomMemo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radCustomMemo.Name = "radCustomMemo"
        Me.radCustomMemo.Size = New System.Drawing.Size(182, 29)
        Me.radCustomMemo.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radCustomMemo.TabIndex = 422
        '
        'radGroup
        '
        Me.radGroup.Checked = True
        Me.radGroup.Location = New System.Drawing.Point(4, 5)
        Me.radGroup.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radGroup.Name = "radGroup"
        Me.radGroup.Size = New System.Drawing.Size(156, 29)
        Me.radGroup.TabIndex = 420
        Me.radGroup.Values.Text = "Create as Group"
        '
        'radSingleLineItem
        '
        Me.radSingleLineItem.Location = New System.Drawing.Point(4, 97)
        Me.radSingleLineItem.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radSingleLineItem.Name = "radSingleLineItem"
        Me.radSingleLineItem.Size = New System.Drawing.Size(235, 29)
        Me.radSingleLineItem.TabIndex = 421
        Me.radSingleLineItem.Values.Text = "Create as Single Line Item"
        '
        'chkPartInVendor
        '
        Me.chkPartInVendor.Checked = True
        Me.chkPartInVendor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPartInVendor.Location = New System.Drawing.Point(39, 234)
        Me.chkPartInVendor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPartInVendor.Name = "chkPartInVendor"
        Me.chkPartInVendor.Size = New System.Drawing.Size(581, 29)
        Me.chkPartInVendor.TabIndex = 412
        Me.chkPartInVendor.Values.Text = "Place Dell Part Number in Vendor Part Number Field in QuoteWerks"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(16, 398)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(156, 23)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 418
        Me.KryptonLabel1.Values.Text = "Computer Systems"
        '
        'chkItemIdentifierinQWField
        '
        Me.chkItemIdentifierinQWField.AutoSize = False
        Me.chkItemIdentifierinQWField.Checked = True
        Me.chkItemIdentifierinQWField.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkItemIdentifierinQWField.Location = New System.Drawing.Point(39, 358)
        Me.chkItemIdentifierinQWField.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkItemIdentifierinQWField.Name = "chkItemIdentifierinQWField"
        Me.chkItemIdentifierinQWField.Size = New System.Drawing.Size(426, 31)
        Me.chkItemIdentifierinQWField.TabIndex = 411
        Me.chkItemIdentifierinQWField.Values.Text = "Place Category Description in QuoteWerks Field"
        '
        'chkPartInManufacturer
        '
        Me.chkPartInManufacturer.Checked = True
        Me.chkPartInManufacturer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPartInManufacturer.Location = New System.Drawing.Point(39, 260)
        Me.chkPartInManufacturer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPartInManufacturer.Name = "chkPartInManufacturer"
        Me.chkPartInManufacturer.Size = New System.Drawing.Size(631, 29)
        Me.chkPartInManufacturer.TabIndex = 413
        Me.chkPartInManufacturer.Values.Text = "Place Dell Part Number in Manufacturer Part Number Field In QuoteWerks"
        '
        'cboIdentifier
        '
        Me.cboIdentifier.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboIdentifier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIdentifier.DropDownWidth = 121
        Me.cboIdentifier.IntegralHeight = False
        Me.cboIdentifier.Items.AddRange(New Object() {"CustomText01", "CustomText02", "CustomText03", "CustomText04", "CustomText05", "CustomText06", "CustomText07", "CustomText08", "CustomText09", "CustomText10"})
        Me.cboIdentifier.Location = New System.Drawing.Point(474, 357)
        Me.cboIdentifier.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboIdentifier.Name = "cboIdentifier"
        Me.cboIdentifier.Size = New System.Drawing.Size(182, 29)
        Me.cboIdentifier.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cboIdentifier.TabIndex = 417
        '
        'chkDellQuoteNumber
        '
        Me.chkDellQuoteNumber.Checked = True
        Me.chkDellQuoteNumber.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDellQuoteNumber.Location = New System.Drawing.Point(15, 134)
        Me.chkDellQuoteNumber.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkDellQuoteNumber.Name = "chkDellQuoteNumber"
        Me.chkDellQuoteNumber.Size = New System.Drawing.Size(404, 29)
        Me.chkDellQuoteNumber.TabIndex = 409
        Me.chkDellQuoteNumber.Values.Text = "Place Dell Quote Number in QuoteWerks Field"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(10, 174)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(117, 23)
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel3.TabIndex = 402
        Me.KryptonLabel3.Values.Text = "Part Numbers"
        '
        'ChkRemoveDellPartFromDescription
        '
        Me.ChkRemoveDellPartFromDescription.Checked = True
        Me.ChkRemoveDellPartFromDescription.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRemoveDellPartFromDescription.Location = New System.Drawing.Point(39, 208)
        Me.ChkRemoveDellPartFromDescription.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkRemoveDellPartFromDescription.Name = "ChkRemoveDellPartFromDescription"
        Me.ChkRemoveDellPartFromDescription.Size = New System.Drawing.Size(381, 29)
        Me.ChkRemoveDellPartFromDescription.TabIndex = 414
        Me.ChkRemoveDellPartFromDescription.Values.Text = "Remove Dell Part Number from Description"
        '
        'cboDellQuoteNumber
        '
        Me.cboDellQuoteNumber.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboDellQuoteNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDellQuoteNumber.DropDownWidth = 121
        Me.cboDellQuoteNumber.IntegralHeight = False
        Me.cboDellQuoteNumber.Items.AddRange(New Object() {"CustomText01", "CustomText02", "CustomText03", "CustomText04", "CustomText05", "CustomText06", "CustomText07", "CustomText08", "CustomText09", "CustomText10"})
        Me.cboDellQuoteNumber.Location = New System.Drawing.Point(474, 132)
        Me.cboDellQuoteNumber.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboDellQuoteNumber.Name = "cboDellQuoteNumber"
        Me.cboDellQuoteNumber.Size = New System.Drawing.Size(182, 29)
        Me.cboDellQuoteNumber.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cboDellQuoteNumber.TabIndex = 416
        '
        'txtVendor
        '
        Me.txtVendor.Location = New System.Drawing.Point(148, 91)
        Me.txtVendor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(266, 32)
        Me.txtVendor.TabIndex = 408
        Me.txtVendor.Text = "Dell"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 300)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(179, 23)
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel5.TabIndex = 407
        Me.KryptonLabel5.Values.Text = "Category Descriptions"
        '
        'chkIdentifierToDescription
        '
        Me.chkIdentifierToDescription.Checked = True
        Me.chkIdentifierToDescription.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIdentifierToDescription.Location = New System.Drawing.Point(39, 334)
        Me.chkIdentifierToDescription.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkIdentifierToDescription.Name = "chkIdentifierToDescription"
        Me.chkIdentifierToDescription.Size = New System.Drawing.Size(462, 29)
        Me.chkIdentifierToDescription.TabIndex = 415
        Me.chkIdentifierToDescription.Values.Text = "Insert Category Description at the start of Description"
        '
        'tabCisco
        '
        Me.tabCisco.Controls.Add(Me.chkLineNoAttribute)
        Me.tabCisco.Controls.Add(Me.cboCiscoIncludedItem)
        Me.tabCisco.Controls.Add(Me.chkCiscoIncludedItem)
        Me.tabCisco.Controls.Add(Me.cboCiscoLeadTime)
        Me.tabCisco.Controls.Add(Me.chkCiscoLeadTime)
        Me.tabCisco.Controls.Add(Me.cboCiscoCCW)
        Me.tabCisco.Controls.Add(Me.chkCiscoCCW)
        Me.tabCisco.Controls.Add(Me.pnlServiceDuration)
        Me.tabCisco.Controls.Add(Me.chkCiscoDiscountField)
        Me.tabCisco.Controls.Add(Me.cboCiscoDiscountField)
        Me.tabCisco.Controls.Add(Me.chkBlankSubTotalLines)
        Me.tabCisco.Controls.Add(Me.chkHidePrice)
        Me.tabCisco.Controls.Add(Me.KryptonLabel17)
        Me.tabCisco.Controls.Add(Me.KryptonHeader2)
        Me.tabCisco.Controls.Add(Me.chkIncludeCiscoPictures)
        Me.tabCisco.Controls.Add(Me.KryptonLabel7)
        Me.tabCisco.Controls.Add(Me.radCustomCiscoSection)
        Me.tabCisco.Controls.Add(Me.chkPlaceCiscoSectionText)
        Me.tabCisco.Controls.Add(Me.radCustomCiscoSite)
        Me.tabCisco.Controls.Add(Me.chkPlaceCiscoSiteText)
        Me.tabCisco.Controls.Add(Me.radPromoDateCisco)
        Me.tabCisco.Controls.Add(Me.chkPlaceCiscoPromoDateText)
        Me.tabCisco.Controls.Add(Me.KryptonLabel2)
        Me.tabCisco.Controls.Add(Me.chkCiscoQuoteNumber)
        Me.tabCisco.Controls.Add(Me.cboCiscoQuoteNumber)
        Me.tabCisco.Controls.Add(Me.txtCiscoVendor)
        Me.tabCisco.Controls.Add(Me.KryptonLabel8)
        Me.tabCisco.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabCisco.Name = "tabCisco"
        Me.tabCisco.Size = New System.Drawing.Size(1356, 709)
        Me.tabCisco.Text = "Cisco Importer"
        '
        'chkLineNoAttribute
        '
        Me.chkLineNoAttribute.Checked = True
        Me.chkLineNoAttribute.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLineNoAttribute.Location = New System.Drawing.Point(39, 451)
        Me.chkLineNoAttribute.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkLineNoAttribute.Name = "chkLineNoAttribute"
        Me.chkLineNoAttribute.Size = New System.Drawing.Size(345, 29)
        Me.chkLineNoAttribute.TabIndex = 476
        Me.chkLineNoAttribute.Values.Text = "Print Line=No Attribute for $0.00 totals"
        '
        'cboCiscoIncludedItem
        '
        Me.cboCiscoIncludedItem.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboCiscoIncludedItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCiscoIncludedItem.DropDownWidth = 121
        Me.cboCiscoIncludedItem.IntegralHeight = False
        Me.cboCiscoIncludedItem.Location = New System.Drawing.Point(1146, 240)
        Me.cboCiscoIncludedItem.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboCiscoIncludedItem.Name = "cboCiscoIncludedItem"
        Me.cboCiscoIncludedItem.Size = New System.Drawing.Size(202, 29)
        Me.cboCiscoIncludedItem.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cboCiscoIncludedItem.TabIndex = 475
        '
        'chkCiscoIncludedItem
        '
        Me.chkCiscoIncludedItem.Checked = True
        Me.chkCiscoIncludedItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCiscoIncludedItem.Location = New System.Drawing.Point(711, 242)
        Me.chkCiscoIncludedItem.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkCiscoIncludedItem.Name = "chkCiscoIncludedItem"
        Me.chkCiscoIncludedItem.Size = New System.Drawing.Size(392, 29)
        Me.chkCiscoIncludedItem.TabIndex = 474
        Me.chkCiscoIncludedItem.Values.Text = "Place Included Item text in QuoteWerks Field"
        '
        'cboCiscoLeadTime
        '
        Me.cboCiscoLeadTime.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboCiscoLeadTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCiscoLeadTime.DropDownWidth = 121
        Me.cboCiscoLeadTime.IntegralHeight = False
        Me.cboCiscoLeadTime.Location = New System.Drawing.Point(1146, 200)
        Me.cboCiscoLeadTime.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboCiscoLeadTime.Name = "cboCiscoLeadTime"
        Me.cboCiscoLeadTime.Size = New System.Drawing.Size(202, 29)
        Me.cboCiscoLeadTime.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cboCiscoLeadTime.TabIndex = 473
        '
        'chkCiscoLeadTime
        '
        Me.chkCiscoLeadTime.Checked = True
        Me.chkCiscoLeadTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCiscoLeadTime.Location = New System.Drawing.Point(711, 202)
        Me.chkCiscoLeadTime.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkCiscoLeadTime.Name = "chkCiscoLeadTime"
        Me.chkCiscoLeadTime.Size = New System.Drawing.Size(363, 29)
        Me.chkCiscoLeadTime.TabIndex = 472
        Me.chkCiscoLeadTime.Values.Text = "Place Lead Time text in QuoteWerks Field"
        '
        'cboCiscoCCW
        '
        Me.cboCiscoCCW.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboCiscoCCW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCiscoCCW.DropDownWidth = 121
        Me.cboCiscoCCW.IntegralHeight = False
        Me.cboCiscoCCW.Location = New System.Drawing.Point(1146, 280)
        Me.cboCiscoCCW.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboCiscoCCW.Name = "cboCiscoCCW"
        Me.cboCiscoCCW.Size = New System.Drawing.Size(202, 29)
        Me.cboCiscoCCW.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cboCiscoCCW.TabIndex = 471
        '
        'chkCiscoCCW
        '
        Me.chkCiscoCCW.Checked = True
        Me.chkCiscoCCW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCiscoCCW.Location = New System.Drawing.Point(711, 282)
        Me.chkCiscoCCW.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkCiscoCCW.Name = "chkCiscoCCW"
        Me.chkCiscoCCW.Size = New System.Drawing.Size(423, 29)
        Me.chkCiscoCCW.TabIndex = 470
        Me.chkCiscoCCW.Values.Text = "Place CCW line number text in QuoteWerks Field"
        '
        'pnlServiceDuration
        '
        Me.pnlServiceDuration.Controls.Add(Me.KryptonLabel32)
        Me.pnlServiceDuration.Controls.Add(Me.cboServiceDuration)
        Me.pnlServiceDuration.Controls.Add(Me.chkServiceDurationCustomFieldText)
        Me.pnlServiceDuration.Controls.Add(Me.chkServiceDuration)
        Me.pnlServiceDuration.Controls.Add(Me.cboServiceDurationCustomFieldText)
        Me.pnlServiceDuration.Location = New System.Drawing.Point(15, 565)
        Me.pnlServiceDuration.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlServiceDuration.Name = "pnlServiceDuration"
        Me.pnlServiceDuration.Size = New System.Drawing.Size(670, 122)
        Me.pnlServiceDuration.TabIndex = 469
        '
        'KryptonLabel32
        '
        Me.KryptonLabel32.Location = New System.Drawing.Point(0, 0)
        Me.KryptonLabel32.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel32.Name = "KryptonLabel32"
        Me.KryptonLabel32.Size = New System.Drawing.Size(138, 23)
        Me.KryptonLabel32.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel32.TabIndex = 464
        Me.KryptonLabel32.Values.Text = "Service Duration"
        '
        'cboServiceDuration
        '
        Me.cboServiceDuration.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboServiceDuration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServiceDuration.DropDownWidth = 121
        Me.cboServiceDuration.IntegralHeight = False
        Me.cboServiceDuration.Items.AddRange(New Object() {"QtyMultiplier1", "QtyMultiplier2", "QtyMultiplier3", "QtyMultiplier4"})
        Me.cboServiceDuration.Location = New System.Drawing.Point(464, 77)
        Me.cboServiceDuration.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboServiceDuration.Name = "cboServiceDuration"
        Me.cboServiceDuration.Size = New System.Drawing.Size(202, 29)
        Me.cboServiceDuration.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cboServiceDuration.TabIndex = 468
        '
        'chkServiceDurationCustomFieldText
        '
        Me.chkServiceDurationCustomFieldText.Checked = True
        Me.chkServiceDurationCustomFieldText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkServiceDurationCustomFieldText.Location = New System.Drawing.Point(24, 37)
        Me.chkServiceDurationCustomFieldText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkServiceDurationCustomFieldText.Name = "chkServiceDurationCustomFieldText"
        Me.chkServiceDurationCustomFieldText.Size = New System.Drawing.Size(414, 29)
        Me.chkServiceDurationCustomFieldText.TabIndex = 465
        Me.chkServiceDurationCustomFieldText.Values.Text = "Place Service Duration text in QuoteWerks Field"
        '
        'chkServiceDuration
        '
        Me.chkServiceDuration.Checked = True
        Me.chkServiceDuration.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkServiceDuration.Location = New System.Drawing.Point(24, 77)
        Me.chkServiceDuration.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkServiceDuration.Name = "chkServiceDuration"
        Me.chkServiceDuration.Size = New System.Drawing.Size(378, 29)
        Me.chkServiceDuration.TabIndex = 467
        Me.chkServiceDuration.Values.Text = "Place Service Duration in QuoteWerks Field"
        '
        'cboServiceDurationCustomFieldText
        '
        Me.cboServiceDurationCustomFieldText.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboServiceDurationCustomFieldText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServiceDurationCustomFieldText.DropDownWidth = 121
        Me.cboServiceDurationCustomFieldText.IntegralHeight = False
        Me.cboServiceDurationCustomFieldText.Location = New System.Drawing.Point(464, 37)
        Me.cboServiceDurationCustomFieldText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboServiceDurationCustomFieldText.Name = "cboServiceDurationCustomFieldText"
        Me.cboServiceDurationCustomFieldText.Size = New System.Drawing.Size(202, 29)
        Me.cboServiceDurationCustomFieldText.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cboServiceDurationCustomFieldText.TabIndex = 466
        '
        'chkCiscoDiscountField
        '
        Me.chkCiscoDiscountField.AutoSize = False
        Me.chkCiscoDiscountField.Checked = True
        Me.chkCiscoDiscountField.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCiscoDiscountField.Location = New System.Drawing.Point(39, 418)
        Me.chkCiscoDiscountField.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkCiscoDiscountField.Name = "chkCiscoDiscountField"
        Me.chkCiscoDiscountField.Size = New System.Drawing.Size(411, 31)
        Me.chkCiscoDiscountField.TabIndex = 462
        Me.chkCiscoDiscountField.Values.Text = "Place Discount in QuoteWerks Field"
        '
        'cboCiscoDiscountField
        '
        Me.cboCiscoDiscountField.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboCiscoDiscountField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCiscoDiscountField.DropDownWidth = 121
        Me.cboCiscoDiscountField.IntegralHeight = False
        Me.cboCiscoDiscountField.Items.AddRange(New Object() {"CostModifier", "PriceModifier"})
        Me.cboCiscoDiscountField.Location = New System.Drawing.Point(474, 417)
        Me.cboCiscoDiscountField.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboCiscoDiscountField.Name = "cboCiscoDiscountField"
        Me.cboCiscoDiscountField.Size = New System.Drawing.Size(207, 29)
        Me.cboCiscoDiscountField.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cboCiscoDiscountField.TabIndex = 463
        '
        'chkBlankSubTotalLines
        '
        Me.chkBlankSubTotalLines.Checked = True
        Me.chkBlankSubTotalLines.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBlankSubTotalLines.Location = New System.Drawing.Point(39, 318)
        Me.chkBlankSubTotalLines.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkBlankSubTotalLines.Name = "chkBlankSubTotalLines"
        Me.chkBlankSubTotalLines.Size = New System.Drawing.Size(383, 29)
        Me.chkBlankSubTotalLines.TabIndex = 461
        Me.chkBlankSubTotalLines.Values.Text = "Have Subtotal lines be blank comment lines"
        '
        'chkHidePrice
        '
        Me.chkHidePrice.Checked = True
        Me.chkHidePrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHidePrice.Location = New System.Drawing.Point(39, 386)
        Me.chkHidePrice.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkHidePrice.Name = "chkHidePrice"
        Me.chkHidePrice.Size = New System.Drawing.Size(312, 29)
        Me.chkHidePrice.TabIndex = 460
        Me.chkHidePrice.Values.Text = "Hide price attribute for $0.00 totals"
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(15, 352)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(51, 23)
        Me.KryptonLabel17.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel17.TabIndex = 459
        Me.KryptonLabel17.Values.Text = "Price"
        '
        'KryptonHeader2
        '
        Me.KryptonHeader2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeader2.AutoSize = False
        Me.KryptonHeader2.HeaderStyle = Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeader2.Location = New System.Drawing.Point(6, 8)
        Me.KryptonHeader2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonHeader2.Name = "KryptonHeader2"
        Me.KryptonHeader2.Size = New System.Drawing.Size(4062, 72)
        Me.KryptonHeader2.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeader2.StateCommon.Border.Rounding = 5
        Me.KryptonHeader2.StateCommon.Content.Draw = Krypton.Toolkit.InheritBool.[True]
        Me.KryptonHeader2.StateCommon.Content.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader2.StateCommon.Content.LongText.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonHeader2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader2.TabIndex = 458
        Me.KryptonHeader2.Values.Description = ""
        Me.KryptonHeader2.Values.Heading = "Works with the Cisco Quick Pricing Tool (QPT), Cisco Multiline Configurator and more"
        Me.KryptonHeader2.Values.Image = My.Resources.Resources.info
        '
        'chkIncludeCiscoPictures
        '
        Me.chkIncludeCiscoPictures.Checked = True
        Me.chkIncludeCiscoPictures.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeCiscoPictures.Location = New System.Drawing.Point(39, 525)
        Me.chkIncludeCiscoPictures.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkIncludeCiscoPictures.Name = "chkIncludeCiscoPictures"
        Me.chkIncludeCiscoPictures.Size = New System.Drawing.Size(155, 29)
        Me.chkIncludeCiscoPictures.TabIndex = 444
        Me.chkIncludeCiscoPictures.Values.Text = "Include pictures"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(15, 491)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(73, 23)
        Me.KryptonLabel7.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel7.TabIndex = 443
        Me.KryptonLabel7.Values.Text = "Pictures"
        '
        'radCustomCiscoSection
        '
        Me.radCustomCiscoSection.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radCustomCiscoSection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radCustomCiscoSection.DropDownWidth = 121
        Me.radCustomCiscoSection.IntegralHeight = False
        Me.radCustomCiscoSection.Location = New System.Drawing.Point(474, 240)
        Me.radCustomCiscoSection.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radCustomCiscoSection.Name = "radCustomCiscoSection"
        Me.radCustomCiscoSection.Size = New System.Drawing.Size(207, 29)
        Me.radCustomCiscoSection.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radCustomCiscoSection.TabIndex = 442
        '
        'chkPlaceCiscoSectionText
        '
        Me.chkPlaceCiscoSectionText.Checked = True
        Me.chkPlaceCiscoSectionText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlaceCiscoSectionText.Location = New System.Drawing.Point(39, 242)
        Me.chkPlaceCiscoSectionText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPlaceCiscoSectionText.Name = "chkPlaceCiscoSectionText"
        Me.chkPlaceCiscoSectionText.Size = New System.Drawing.Size(340, 29)
        Me.chkPlaceCiscoSectionText.TabIndex = 441
        Me.chkPlaceCiscoSectionText.Values.Text = "Place Section text in QuoteWerks Field"
        '
        'radCustomCiscoSite
        '
        Me.radCustomCiscoSite.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radCustomCiscoSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radCustomCiscoSite.DropDownWidth = 121
        Me.radCustomCiscoSite.IntegralHeight = False
        Me.radCustomCiscoSite.Location = New System.Drawing.Point(474, 200)
        Me.radCustomCiscoSite.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radCustomCiscoSite.Name = "radCustomCiscoSite"
        Me.radCustomCiscoSite.Size = New System.Drawing.Size(207, 29)
        Me.radCustomCiscoSite.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radCustomCiscoSite.TabIndex = 440
        '
        'chkPlaceCiscoSiteText
        '
        Me.chkPlaceCiscoSiteText.Checked = True
        Me.chkPlaceCiscoSiteText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlaceCiscoSiteText.Location = New System.Drawing.Point(39, 202)
        Me.chkPlaceCiscoSiteText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPlaceCiscoSiteText.Name = "chkPlaceCiscoSiteText"
        Me.chkPlaceCiscoSiteText.Size = New System.Drawing.Size(310, 29)
        Me.chkPlaceCiscoSiteText.TabIndex = 439
        Me.chkPlaceCiscoSiteText.Values.Text = "Place Site text in QuoteWerks Field"
        '
        'radPromoDateCisco
        '
        Me.radPromoDateCisco.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radPromoDateCisco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radPromoDateCisco.DropDownWidth = 121
        Me.radPromoDateCisco.IntegralHeight = False
        Me.radPromoDateCisco.Location = New System.Drawing.Point(474, 280)
        Me.radPromoDateCisco.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radPromoDateCisco.Name = "radPromoDateCisco"
        Me.radPromoDateCisco.Size = New System.Drawing.Size(207, 29)
        Me.radPromoDateCisco.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radPromoDateCisco.TabIndex = 438
        '
        'chkPlaceCiscoPromoDateText
        '
        Me.chkPlaceCiscoPromoDateText.Checked = True
        Me.chkPlaceCiscoPromoDateText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlaceCiscoPromoDateText.Location = New System.Drawing.Point(39, 282)
        Me.chkPlaceCiscoPromoDateText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPlaceCiscoPromoDateText.Name = "chkPlaceCiscoPromoDateText"
        Me.chkPlaceCiscoPromoDateText.Size = New System.Drawing.Size(373, 29)
        Me.chkPlaceCiscoPromoDateText.TabIndex = 437
        Me.chkPlaceCiscoPromoDateText.Values.Text = "Place PromoDate text in QuoteWerks Field"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(10, 85)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(126, 29)
        Me.KryptonLabel2.TabIndex = 421
        Me.KryptonLabel2.Values.Text = "Set Vendor as"
        '
        'chkCiscoQuoteNumber
        '
        Me.chkCiscoQuoteNumber.Checked = True
        Me.chkCiscoQuoteNumber.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCiscoQuoteNumber.Location = New System.Drawing.Point(15, 128)
        Me.chkCiscoQuoteNumber.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkCiscoQuoteNumber.Name = "chkCiscoQuoteNumber"
        Me.chkCiscoQuoteNumber.Size = New System.Drawing.Size(416, 29)
        Me.chkCiscoQuoteNumber.TabIndex = 424
        Me.chkCiscoQuoteNumber.Values.Text = "Place Cisco Quote Number in QuoteWerks Field"
        '
        'cboCiscoQuoteNumber
        '
        Me.cboCiscoQuoteNumber.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboCiscoQuoteNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCiscoQuoteNumber.DropDownWidth = 121
        Me.cboCiscoQuoteNumber.IntegralHeight = False
        Me.cboCiscoQuoteNumber.Location = New System.Drawing.Point(474, 126)
        Me.cboCiscoQuoteNumber.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboCiscoQuoteNumber.Name = "cboCiscoQuoteNumber"
        Me.cboCiscoQuoteNumber.Size = New System.Drawing.Size(207, 29)
        Me.cboCiscoQuoteNumber.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cboCiscoQuoteNumber.TabIndex = 430
        '
        'txtCiscoVendor
        '
        Me.txtCiscoVendor.Location = New System.Drawing.Point(147, 85)
        Me.txtCiscoVendor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtCiscoVendor.Name = "txtCiscoVendor"
        Me.txtCiscoVendor.Size = New System.Drawing.Size(266, 32)
        Me.txtCiscoVendor.TabIndex = 423
        Me.txtCiscoVendor.Text = "Cisco"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(10, 168)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(179, 23)
        Me.KryptonLabel8.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel8.TabIndex = 422
        Me.KryptonLabel8.Values.Text = "Category Descriptions"
        '
        'tabHP
        '
        Me.tabHP.Controls.Add(Me.KryptonLabel33)
        Me.tabHP.Controls.Add(Me.txtHPManufacturer)
        Me.tabHP.Controls.Add(Me.lblDownloadingQuote)
        Me.tabHP.Controls.Add(Me.cmdDownloadQuote)
        Me.tabHP.Controls.Add(Me.KryptonLabel22)
        Me.tabHP.Controls.Add(Me.txtHPQuote)
        Me.tabHP.Controls.Add(Me.KryptonLabel21)
        Me.tabHP.Controls.Add(Me.txtHPEmail)
        Me.tabHP.Controls.Add(Me.KryptonHeader5)
        Me.tabHP.Controls.Add(Me.KryptonHeader1)
        Me.tabHP.Controls.Add(Me.radHPClassText)
        Me.tabHP.Controls.Add(Me.chkHPClassText)
        Me.tabHP.Controls.Add(Me.chkHPDescriptionText)
        Me.tabHP.Controls.Add(Me.radHPDescriptionText)
        Me.tabHP.Controls.Add(Me.KryptonLabel11)
        Me.tabHP.Controls.Add(Me.txtHPVendor)
        Me.tabHP.Controls.Add(Me.KryptonLabel12)
        Me.tabHP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabHP.Name = "tabHP"
        Me.tabHP.Size = New System.Drawing.Size(1356, 709)
        Me.tabHP.Text = "HP iQuote Importer"
        '
        'lblDownloadingQuote
        '
        Me.lblDownloadingQuote.Location = New System.Drawing.Point(510, 512)
        Me.lblDownloadingQuote.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblDownloadingQuote.Name = "lblDownloadingQuote"
        Me.lblDownloadingQuote.Size = New System.Drawing.Size(190, 29)
        Me.lblDownloadingQuote.TabIndex = 463
        Me.lblDownloadingQuote.Values.Text = "Downloading Quote..."
        Me.lblDownloadingQuote.Visible = False
        '
        'cmdDownloadQuote
        '
        Me.cmdDownloadQuote.Location = New System.Drawing.Point(306, 503)
        Me.cmdDownloadQuote.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdDownloadQuote.Name = "cmdDownloadQuote"
        Me.cmdDownloadQuote.Size = New System.Drawing.Size(158, 38)
        Me.cmdDownloadQuote.TabIndex = 422
        Me.cmdDownloadQuote.Values.Text = "Download Quote"
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(10, 459)
        Me.KryptonLabel22.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(87, 29)
        Me.KryptonLabel22.TabIndex = 461
        Me.KryptonLabel22.Values.Text = "Quote ID"
        '
        'txtHPQuote
        '
        Me.txtHPQuote.Location = New System.Drawing.Point(142, 459)
        Me.txtHPQuote.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtHPQuote.Name = "txtHPQuote"
        Me.txtHPQuote.Size = New System.Drawing.Size(322, 31)
        Me.txtHPQuote.TabIndex = 462
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(10, 411)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(56, 29)
        Me.KryptonLabel21.TabIndex = 459
        Me.KryptonLabel21.Values.Text = "Email"
        '
        'txtHPEmail
        '
        Me.txtHPEmail.Location = New System.Drawing.Point(142, 412)
        Me.txtHPEmail.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtHPEmail.Name = "txtHPEmail"
        Me.txtHPEmail.Size = New System.Drawing.Size(322, 31)
        Me.txtHPEmail.TabIndex = 460
        '
        'KryptonHeader5
        '
        Me.KryptonHeader5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeader5.AutoSize = False
        Me.KryptonHeader5.HeaderStyle = Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeader5.Location = New System.Drawing.Point(6, 328)
        Me.KryptonHeader5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonHeader5.Name = "KryptonHeader5"
        Me.KryptonHeader5.Size = New System.Drawing.Size(4062, 72)
        Me.KryptonHeader5.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeader5.StateCommon.Border.Rounding = 5
        Me.KryptonHeader5.StateCommon.Content.Draw = Krypton.Toolkit.InheritBool.[True]
        Me.KryptonHeader5.StateCommon.Content.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader5.StateCommon.Content.LongText.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonHeader5.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader5.TabIndex = 458
        Me.KryptonHeader5.Values.Description = "Retrieve your HP iQuote with your Email and Quote ID.  Press 'Download Quote' to load the quote"
        Me.KryptonHeader5.Values.Heading = ""
        Me.KryptonHeader5.Values.Image = My.Resources.Resources.info
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeader1.AutoSize = False
        Me.KryptonHeader1.HeaderStyle = Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeader1.Location = New System.Drawing.Point(6, 8)
        Me.KryptonHeader1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(4062, 72)
        Me.KryptonHeader1.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeader1.StateCommon.Border.Rounding = 5
        Me.KryptonHeader1.StateCommon.Content.Draw = Krypton.Toolkit.InheritBool.[True]
        Me.KryptonHeader1.StateCommon.Content.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.StateCommon.Content.LongText.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonHeader1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.TabIndex = 457
        Me.KryptonHeader1.Values.Description = "Select the entire HP iQuote XML, copy and press the 'Paste from Clipboard' button or drag the quote file into the blank area above."
        Me.KryptonHeader1.Values.Heading = ""
        Me.KryptonHeader1.Values.Image = My.Resources.Resources.info
        '
        'radHPClassText
        '
        Me.radHPClassText.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radHPClassText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radHPClassText.DropDownWidth = 121
        Me.radHPClassText.IntegralHeight = False
        Me.radHPClassText.Location = New System.Drawing.Point(474, 257)
        Me.radHPClassText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radHPClassText.Name = "radHPClassText"
        Me.radHPClassText.Size = New System.Drawing.Size(182, 29)
        Me.radHPClassText.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radHPClassText.TabIndex = 456
        '
        'chkHPClassText
        '
        Me.chkHPClassText.Checked = True
        Me.chkHPClassText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHPClassText.Location = New System.Drawing.Point(39, 259)
        Me.chkHPClassText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkHPClassText.Name = "chkHPClassText"
        Me.chkHPClassText.Size = New System.Drawing.Size(321, 29)
        Me.chkHPClassText.TabIndex = 455
        Me.chkHPClassText.Values.Text = "Place Class text in QuoteWerks Field"
        '
        'chkHPDescriptionText
        '
        Me.chkHPDescriptionText.Checked = True
        Me.chkHPDescriptionText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHPDescriptionText.Location = New System.Drawing.Point(39, 219)
        Me.chkHPDescriptionText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkHPDescriptionText.Name = "chkHPDescriptionText"
        Me.chkHPDescriptionText.Size = New System.Drawing.Size(373, 29)
        Me.chkHPDescriptionText.TabIndex = 451
        Me.chkHPDescriptionText.Values.Text = "Place Description text in QuoteWerks Field"
        '
        'radHPDescriptionText
        '
        Me.radHPDescriptionText.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radHPDescriptionText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radHPDescriptionText.DropDownWidth = 121
        Me.radHPDescriptionText.IntegralHeight = False
        Me.radHPDescriptionText.Location = New System.Drawing.Point(474, 217)
        Me.radHPDescriptionText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radHPDescriptionText.Name = "radHPDescriptionText"
        Me.radHPDescriptionText.Size = New System.Drawing.Size(182, 29)
        Me.radHPDescriptionText.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radHPDescriptionText.TabIndex = 450
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(10, 91)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(126, 29)
        Me.KryptonLabel11.TabIndex = 445
        Me.KryptonLabel11.Values.Text = "Set Vendor as"
        '
        'txtHPVendor
        '
        Me.txtHPVendor.Location = New System.Drawing.Point(194, 88)
        Me.txtHPVendor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtHPVendor.Name = "txtHPVendor"
        Me.txtHPVendor.Size = New System.Drawing.Size(266, 32)
        Me.txtHPVendor.TabIndex = 447
        Me.txtHPVendor.Text = "HP"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(10, 185)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(179, 23)
        Me.KryptonLabel12.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel12.TabIndex = 446
        Me.KryptonLabel12.Values.Text = "Category Descriptions"
        '
        'tabNetFormx
        '
        Me.tabNetFormx.Controls.Add(Me.radNetFCategoryText)
        Me.tabNetFormx.Controls.Add(Me.chkNFXCategory)
        Me.tabNetFormx.Controls.Add(Me.radNetFPlatformType)
        Me.tabNetFormx.Controls.Add(Me.chkNFXPlatformType)
        Me.tabNetFormx.Controls.Add(Me.KryptonHeader6)
        Me.tabNetFormx.Controls.Add(Me.radNetFModelName)
        Me.tabNetFormx.Controls.Add(Me.chkNFXModelName)
        Me.tabNetFormx.Controls.Add(Me.radNetFProductId)
        Me.tabNetFormx.Controls.Add(Me.chkNFXProductId)
        Me.tabNetFormx.Controls.Add(Me.radNetFDrawingName)
        Me.tabNetFormx.Controls.Add(Me.chkNFXDrawingName)
        Me.tabNetFormx.Controls.Add(Me.KryptonLabel27)
        Me.tabNetFormx.Controls.Add(Me.txtNetFormXVendor)
        Me.tabNetFormx.Controls.Add(Me.KryptonLabel28)
        Me.tabNetFormx.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabNetFormx.Name = "tabNetFormx"
        Me.tabNetFormx.Size = New System.Drawing.Size(1356, 709)
        Me.tabNetFormx.Text = "NetFormX"
        '
        'radNetFCategoryText
        '
        Me.radNetFCategoryText.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radNetFCategoryText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radNetFCategoryText.DropDownWidth = 121
        Me.radNetFCategoryText.IntegralHeight = False
        Me.radNetFCategoryText.Location = New System.Drawing.Point(474, 326)
        Me.radNetFCategoryText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radNetFCategoryText.Name = "radNetFCategoryText"
        Me.radNetFCategoryText.Size = New System.Drawing.Size(182, 29)
        Me.radNetFCategoryText.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radNetFCategoryText.TabIndex = 482
        '
        'chkNFXCategory
        '
        Me.chkNFXCategory.Checked = True
        Me.chkNFXCategory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFXCategory.Location = New System.Drawing.Point(39, 328)
        Me.chkNFXCategory.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkNFXCategory.Name = "chkNFXCategory"
        Me.chkNFXCategory.Size = New System.Drawing.Size(354, 29)
        Me.chkNFXCategory.TabIndex = 481
        Me.chkNFXCategory.Values.Text = "Place Category text in QuoteWerks Field"
        '
        'radNetFPlatformType
        '
        Me.radNetFPlatformType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radNetFPlatformType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radNetFPlatformType.DropDownWidth = 121
        Me.radNetFPlatformType.IntegralHeight = False
        Me.radNetFPlatformType.Location = New System.Drawing.Point(474, 286)
        Me.radNetFPlatformType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radNetFPlatformType.Name = "radNetFPlatformType"
        Me.radNetFPlatformType.Size = New System.Drawing.Size(182, 29)
        Me.radNetFPlatformType.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radNetFPlatformType.TabIndex = 480
        '
        'chkNFXPlatformType
        '
        Me.chkNFXPlatformType.Checked = True
        Me.chkNFXPlatformType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFXPlatformType.Location = New System.Drawing.Point(39, 288)
        Me.chkNFXPlatformType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkNFXPlatformType.Name = "chkNFXPlatformType"
        Me.chkNFXPlatformType.Size = New System.Drawing.Size(389, 29)
        Me.chkNFXPlatformType.TabIndex = 479
        Me.chkNFXPlatformType.Values.Text = "Place PlatformType text in QuoteWerks Field"
        '
        'KryptonHeader6
        '
        Me.KryptonHeader6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeader6.AutoSize = False
        Me.KryptonHeader6.HeaderStyle = Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeader6.Location = New System.Drawing.Point(6, 8)
        Me.KryptonHeader6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonHeader6.Name = "KryptonHeader6"
        Me.KryptonHeader6.Size = New System.Drawing.Size(4060, 72)
        Me.KryptonHeader6.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeader6.StateCommon.Border.Rounding = 5
        Me.KryptonHeader6.StateCommon.Content.Draw = Krypton.Toolkit.InheritBool.[True]
        Me.KryptonHeader6.StateCommon.Content.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader6.StateCommon.Content.LongText.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonHeader6.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader6.TabIndex = 475
        Me.KryptonHeader6.Values.Description = ""
        Me.KryptonHeader6.Values.Heading = "Works with the NetFormX XML quotes.  " & vbCrLf & "Select the entire quote document, copy and press the 'Paste from Clipboard' button or drag the quote file into the blank area above."
        Me.KryptonHeader6.Values.Image = My.Resources.Resources.info
        '
        'radNetFModelName
        '
        Me.radNetFModelName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radNetFModelName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radNetFModelName.DropDownWidth = 121
        Me.radNetFModelName.IntegralHeight = False
        Me.radNetFModelName.Location = New System.Drawing.Point(474, 206)
        Me.radNetFModelName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radNetFModelName.Name = "radNetFModelName"
        Me.radNetFModelName.Size = New System.Drawing.Size(182, 29)
        Me.radNetFModelName.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radNetFModelName.TabIndex = 472
        '
        'chkNFXModelName
        '
        Me.chkNFXModelName.Checked = True
        Me.chkNFXModelName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFXModelName.Location = New System.Drawing.Point(39, 208)
        Me.chkNFXModelName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkNFXModelName.Name = "chkNFXModelName"
        Me.chkNFXModelName.Size = New System.Drawing.Size(381, 29)
        Me.chkNFXModelName.TabIndex = 471
        Me.chkNFXModelName.Values.Text = "Place ModelName text in QuoteWerks Field"
        '
        'radNetFProductId
        '
        Me.radNetFProductId.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radNetFProductId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radNetFProductId.DropDownWidth = 121
        Me.radNetFProductId.IntegralHeight = False
        Me.radNetFProductId.Location = New System.Drawing.Point(474, 166)
        Me.radNetFProductId.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radNetFProductId.Name = "radNetFProductId"
        Me.radNetFProductId.Size = New System.Drawing.Size(182, 29)
        Me.radNetFProductId.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radNetFProductId.TabIndex = 470
        '
        'chkNFXProductId
        '
        Me.chkNFXProductId.Checked = True
        Me.chkNFXProductId.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFXProductId.Location = New System.Drawing.Point(39, 168)
        Me.chkNFXProductId.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkNFXProductId.Name = "chkNFXProductId"
        Me.chkNFXProductId.Size = New System.Drawing.Size(393, 29)
        Me.chkNFXProductId.TabIndex = 469
        Me.chkNFXProductId.Values.Text = "Place NFXProductId text in QuoteWerks Field"
        '
        'radNetFDrawingName
        '
        Me.radNetFDrawingName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.radNetFDrawingName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.radNetFDrawingName.DropDownWidth = 121
        Me.radNetFDrawingName.IntegralHeight = False
        Me.radNetFDrawingName.Location = New System.Drawing.Point(474, 246)
        Me.radNetFDrawingName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.radNetFDrawingName.Name = "radNetFDrawingName"
        Me.radNetFDrawingName.Size = New System.Drawing.Size(182, 29)
        Me.radNetFDrawingName.StateCommon.ComboBox.Content.TextH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.radNetFDrawingName.TabIndex = 468
        '
        'chkNFXDrawingName
        '
        Me.chkNFXDrawingName.Checked = True
        Me.chkNFXDrawingName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFXDrawingName.Location = New System.Drawing.Point(39, 248)
        Me.chkNFXDrawingName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkNFXDrawingName.Name = "chkNFXDrawingName"
        Me.chkNFXDrawingName.Size = New System.Drawing.Size(397, 29)
        Me.chkNFXDrawingName.TabIndex = 467
        Me.chkNFXDrawingName.Values.Text = "Place DrawingName text in QuoteWerks Field"
        '
        'KryptonLabel27
        '
        Me.KryptonLabel27.Location = New System.Drawing.Point(9, 89)
        Me.KryptonLabel27.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.Size = New System.Drawing.Size(126, 29)
        Me.KryptonLabel27.TabIndex = 462
        Me.KryptonLabel27.Values.Text = "Set Vendor as"
        '
        'txtNetFormXVendor
        '
        Me.txtNetFormXVendor.Location = New System.Drawing.Point(146, 89)
        Me.txtNetFormXVendor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNetFormXVendor.Name = "txtNetFormXVendor"
        Me.txtNetFormXVendor.Size = New System.Drawing.Size(266, 32)
        Me.txtNetFormXVendor.TabIndex = 464
        Me.txtNetFormXVendor.Text = "Cisco"
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.Location = New System.Drawing.Point(10, 134)
        Me.KryptonLabel28.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.Size = New System.Drawing.Size(179, 23)
        Me.KryptonLabel28.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel28.TabIndex = 463
        Me.KryptonLabel28.Values.Text = "Category Descriptions"
        '
        'tabTest
        '
        Me.tabTest.Controls.Add(Me.KryptonLabel31)
        Me.tabTest.Controls.Add(Me.txtXML)
        Me.tabTest.Controls.Add(Me.btnFetchXML)
        Me.tabTest.Controls.Add(Me.KryptonLabel30)
        Me.tabTest.Controls.Add(Me.txtGUID)
        Me.tabTest.Controls.Add(Me.btnImportIntoQW)
        Me.tabTest.Controls.Add(Me.btnOpenURL)
        Me.tabTest.Controls.Add(Me.txtPassword)
        Me.tabTest.Controls.Add(Me.KryptonLabel29)
        Me.tabTest.Controls.Add(Me.txtLogin)
        Me.tabTest.Controls.Add(Me.KryptonLabel26)
        Me.tabTest.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tabTest.Name = "tabTest"
        Me.tabTest.PageEnabled = False
        Me.tabTest.PageVisible = False
        Me.tabTest.Size = New System.Drawing.Size(1356, 709)
        Me.tabTest.Text = "Test"
        '
        'KryptonLabel31
        '
        Me.KryptonLabel31.Location = New System.Drawing.Point(160, 248)
        Me.KryptonLabel31.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel31.Name = "KryptonLabel31"
        Me.KryptonLabel31.Size = New System.Drawing.Size(628, 29)
        Me.KryptonLabel31.TabIndex = 10
        Me.KryptonLabel31.Values.Text = "We can compare the returned Dell XML to the XML I generate for accurracy"
        '
        'txtXML
        '
        Me.txtXML.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtXML.Location = New System.Drawing.Point(378, 288)
        Me.txtXML.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtXML.Multiline = True
        Me.txtXML.Name = "txtXML"
        Me.txtXML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtXML.Size = New System.Drawing.Size(3657, 1717)
        Me.txtXML.TabIndex = 9
        '
        'btnFetchXML
        '
        Me.btnFetchXML.Location = New System.Drawing.Point(164, 334)
        Me.btnFetchXML.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnFetchXML.Name = "btnFetchXML"
        Me.btnFetchXML.Size = New System.Drawing.Size(206, 38)
        Me.btnFetchXML.TabIndex = 8
        Me.btnFetchXML.Values.Text = "Fetch Dell XML"
        '
        'KryptonLabel30
        '
        Me.KryptonLabel30.Location = New System.Drawing.Point(88, 285)
        Me.KryptonLabel30.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel30.Name = "KryptonLabel30"
        Me.KryptonLabel30.Size = New System.Drawing.Size(60, 29)
        Me.KryptonLabel30.TabIndex = 7
        Me.KryptonLabel30.Values.Text = "GUID:"
        '
        'txtGUID
        '
        Me.txtGUID.Location = New System.Drawing.Point(160, 288)
        Me.txtGUID.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtGUID.Name = "txtGUID"
        Me.txtGUID.Size = New System.Drawing.Size(208, 31)
        Me.txtGUID.TabIndex = 6
        '
        'btnImportIntoQW
        '
        Me.btnImportIntoQW.Location = New System.Drawing.Point(378, 155)
        Me.btnImportIntoQW.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImportIntoQW.Name = "btnImportIntoQW"
        Me.btnImportIntoQW.Size = New System.Drawing.Size(206, 38)
        Me.btnImportIntoQW.TabIndex = 5
        Me.btnImportIntoQW.Values.Text = "Import Into QW"
        '
        'btnOpenURL
        '
        Me.btnOpenURL.Location = New System.Drawing.Point(160, 155)
        Me.btnOpenURL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnOpenURL.Name = "btnOpenURL"
        Me.btnOpenURL.Size = New System.Drawing.Size(208, 38)
        Me.btnOpenURL.TabIndex = 4
        Me.btnOpenURL.Values.Text = "Open PunchOut Link"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(160, 102)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(208, 31)
        Me.txtPassword.TabIndex = 3
        '
        'KryptonLabel29
        '
        Me.KryptonLabel29.Location = New System.Drawing.Point(54, 102)
        Me.KryptonLabel29.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel29.Name = "KryptonLabel29"
        Me.KryptonLabel29.Size = New System.Drawing.Size(94, 29)
        Me.KryptonLabel29.TabIndex = 2
        Me.KryptonLabel29.Values.Text = "Password:"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(160, 54)
        Me.txtLogin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(208, 32)
        Me.txtLogin.TabIndex = 1
        Me.txtLogin.Text = "YOUR_NETWORK_ID"
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(46, 54)
        Me.KryptonLabel26.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(102, 29)
        Me.KryptonLabel26.TabIndex = 0
        Me.KryptonLabel26.Values.Text = "NetworkId:"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.cmdStart)
        Me.KryptonPanel1.Controls.Add(Me.chkCloseAfterImport)
        Me.KryptonPanel1.Controls.Add(Me.linkQuoteWerks)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 1265)
        Me.KryptonPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(1368, 55)
        Me.KryptonPanel1.TabIndex = 420
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStart.Location = New System.Drawing.Point(1233, 8)
        Me.cmdStart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(135, 38)
        Me.cmdStart.TabIndex = 421
        Me.cmdStart.Values.Text = "Import"
        '
        'chkCloseAfterImport
        '
        Me.chkCloseAfterImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCloseAfterImport.Location = New System.Drawing.Point(1048, 8)
        Me.chkCloseAfterImport.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkCloseAfterImport.Name = "chkCloseAfterImport"
        Me.chkCloseAfterImport.Size = New System.Drawing.Size(176, 29)
        Me.chkCloseAfterImport.TabIndex = 410
        Me.chkCloseAfterImport.Values.Text = "Close After Import"
        '
        'linkQuoteWerks
        '
        Me.linkQuoteWerks.Location = New System.Drawing.Point(-6, 8)
        Me.linkQuoteWerks.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.linkQuoteWerks.Name = "linkQuoteWerks"
        Me.linkQuoteWerks.Size = New System.Drawing.Size(255, 33)
        Me.linkQuoteWerks.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkQuoteWerks.TabIndex = 420
        Me.linkQuoteWerks.Values.Text = "www.quotingsuite.example"
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.picQW)
        Me.KryptonPanel2.Controls.Add(Me.chkStayOnTop)
        Me.KryptonPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.PanelBackStyle = CType(28, Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel2.Size = New System.Drawing.Size(1368, 102)
        Me.KryptonPanel2.TabIndex = 421
        '
        'picQW
        '
        Me.picQW.BackColor = System.Drawing.Color.White
        Me.picQW.Image = My.Resources.Resources.QuoteWerks_Inline_2018_Medium
        Me.picQW.Location = New System.Drawing.Point(2, 0)
        Me.picQW.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picQW.Name = "picQW"
        Me.picQW.Size = New System.Drawing.Size(312, 98)
        Me.picQW.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picQW.TabIndex = 412
        Me.picQW.TabStop = False
        '
        'chkStayOnTop
        '
        Me.chkStayOnTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkStayOnTop.Location = New System.Drawing.Point(1241, 5)
        Me.chkStayOnTop.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkStayOnTop.Name = "chkStayOnTop"
        Me.chkStayOnTop.Size = New System.Drawing.Size(126, 29)
        Me.chkStayOnTop.TabIndex = 411
        Me.chkStayOnTop.Values.Text = "Stay On Top"
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.Image = CType(resources.GetObject("ButtonSpecHeaderGroup1.Image"), System.Drawing.Image)
        Me.ButtonSpecHeaderGroup1.Text = "Open File"
        Me.ButtonSpecHeaderGroup1.UniqueName = "5502D0FD87194C43D8AE360554B942BA"
        '
        'ButtonSpecHeaderGroup2
        '
        Me.ButtonSpecHeaderGroup2.Image = CType(resources.GetObject("ButtonSpecHeaderGroup2.Image"), System.Drawing.Image)
        Me.ButtonSpecHeaderGroup2.Text = "Paste from Clipboard"
        Me.ButtonSpecHeaderGroup2.UniqueName = "6B126C50B65D4FE46F8DC1DF2ED89F16"
        '
        'ButtonSpecHeaderGroup3
        '
        Me.ButtonSpecHeaderGroup3.Image = CType(resources.GetObject("ButtonSpecHeaderGroup3.Image"), System.Drawing.Image)
        Me.ButtonSpecHeaderGroup3.Text = "Paste from Clipboard"
        Me.ButtonSpecHeaderGroup3.UniqueName = "6B126C50B65D4FE46F8DC1DF2ED89F16"
        '
        'KryptonLabel33
        '
        Me.KryptonLabel33.Location = New System.Drawing.Point(10, 133)
        Me.KryptonLabel33.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.KryptonLabel33.Name = "KryptonLabel33"
        Me.KryptonLabel33.Size = New System.Drawing.Size(176, 29)
        Me.KryptonLabel33.TabIndex = 464
        Me.KryptonLabel33.Values.Text = "Set Manufacturer as"
        '
        'txtHPManufacturer
        '
        Me.txtHPManufacturer.Location = New System.Drawing.Point(194, 130)
        Me.txtHPManufacturer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtHPManufacturer.Name = "txtHPManufacturer"
        Me.txtHPManufacturer.Size = New System.Drawing.Size(266, 32)
        Me.txtHPManufacturer.TabIndex = 465
        Me.txtHPManufacturer.Text = "Hewlett Packard Enterprise"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1368, 1422)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Controls.Add(Me.KryptonPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmMain"
        Me.Text = "QuoteWerks: QuoteImporter"
        Me.TextExtra = "v1.40"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabGettingStarted.ResumeLayout(False)
        CType(Me.KryptonGroup4.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup4.Panel.ResumeLayout(False)
        Me.KryptonGroup4.Panel.PerformLayout()
        CType(Me.KryptonGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup4.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.ResumeLayout(False)
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.ResumeLayout(False)
        Me.tabDellImporter.ResumeLayout(False)
        Me.tabDellImporter.PerformLayout()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.radCustomMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboIdentifier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDellQuoteNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCisco.ResumeLayout(False)
        Me.tabCisco.PerformLayout()
        CType(Me.cboCiscoIncludedItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCiscoLeadTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCiscoCCW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlServiceDuration.ResumeLayout(False)
        Me.pnlServiceDuration.PerformLayout()
        CType(Me.cboServiceDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboServiceDurationCustomFieldText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCiscoDiscountField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radCustomCiscoSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radCustomCiscoSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radPromoDateCisco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCiscoQuoteNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHP.ResumeLayout(False)
        Me.tabHP.PerformLayout()
        CType(Me.radHPClassText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radHPDescriptionText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNetFormx.ResumeLayout(False)
        Me.tabNetFormx.PerformLayout()
        CType(Me.radNetFCategoryText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radNetFPlatformType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radNetFModelName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radNetFProductId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radNetFDrawingName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTest.ResumeLayout(False)
        Me.tabTest.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        CType(Me.picQW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
