Partial Class frmHelpSearch
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelpSearch))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.txtKeywords = New System.Windows.Forms.TextBox()
        Me.lblVideoReports = New System.Windows.Forms.Label()
        Me.lblShowReport = New System.Windows.Forms.Label()
        Me.lblTotalViews = New System.Windows.Forms.Label()
        Me.lblAllTimeTotalViews = New System.Windows.Forms.Label()
        Me.lblAllTimeVideoReports = New System.Windows.Forms.Label()
        Me.popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDeleteLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tabControl = New System.Windows.Forms.TabControl()
        Me.DocsInfoTab = New System.Windows.Forms.TabPage()
        Me.pnlHelpSearchMaint = New System.Windows.Forms.Panel()
        Me.btnFile = New System.Windows.Forms.Button()
        Me.ckInfo = New System.Windows.Forms.CheckBox()
        Me.ckHidden = New System.Windows.Forms.CheckBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.ckVideo = New System.Windows.Forms.CheckBox()
        Me.lblKeywords = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlProduct = New System.Windows.Forms.Panel()
        Me.ckCar = New System.Windows.Forms.CheckBox()
        Me.ckNiagara = New System.Windows.Forms.CheckBox()
        Me.ckCarHybrid = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ckPacific = New System.Windows.Forms.CheckBox()
        Me.ckAtl = New System.Windows.Forms.CheckBox()
        Me.ckAtlHybrid = New System.Windows.Forms.CheckBox()
        Me.ckGulf = New System.Windows.Forms.CheckBox()
        Me.ckEuroGlide = New System.Windows.Forms.CheckBox()
        Me.ckEuroBypass = New System.Windows.Forms.CheckBox()
        Me.ckDirect = New System.Windows.Forms.CheckBox()
        Me.pnlVideoCategories = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numWatchOrder = New System.Windows.Forms.NumericUpDown()
        Me.lblVidCat = New System.Windows.Forms.Label()
        Me.cmbSetCategory = New System.Windows.Forms.ComboBox()
        Me.pnlReport = New System.Windows.Forms.Panel()
        Me.cmbReportCategory = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnCloseReport = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.endDt = New System.Windows.Forms.DateTimePicker()
        Me.startDt = New System.Windows.Forms.DateTimePicker()
        Me.txtDescDisplay = New System.Windows.Forms.TextBox()
        Me.btnOpenFile = New System.Windows.Forms.Button()
        Me.btnResetSearch = New System.Windows.Forms.Button()
        Me.cmbProduct = New System.Windows.Forms.ComboBox()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblFileType = New System.Windows.Forms.Label()
        Me.cmbFileType = New System.Windows.Forms.ComboBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.Title = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.fileType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoTab = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlAutoPlay = New System.Windows.Forms.Panel()
        Me.lblAutoPlayCategory = New System.Windows.Forms.Label()
        Me.btnReplay = New System.Windows.Forms.Button()
        Me.btnStopAutoPlay = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.lblCountdown = New System.Windows.Forms.Label()
        Me.lblNextVideo = New System.Windows.Forms.Label()
        Me.btnExternal = New System.Windows.Forms.Button()
        Me.lblCategoryAndSeq = New System.Windows.Forms.Label()
        Me.btnNextVideo = New System.Windows.Forms.Button()
        Me.btnPreviousVideo = New System.Windows.Forms.Button()
        Me.lblVideoCount = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnVideoReset = New System.Windows.Forms.Button()
        Me.btnCloseVideo = New System.Windows.Forms.Button()
        Me.txtVideoDesc = New System.Windows.Forms.TextBox()
        Me.lblVideoCategory = New System.Windows.Forms.Label()
        Me.cmbVideoCategories = New System.Windows.Forms.ComboBox()
        Me.LV2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblVideoTitle = New System.Windows.Forms.Label()
        Me.VideoPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.videoPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenExternally = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.watchTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.popup.SuspendLayout()
        Me.tabControl.SuspendLayout()
        Me.DocsInfoTab.SuspendLayout()
        Me.pnlHelpSearchMaint.SuspendLayout()
        Me.pnlProduct.SuspendLayout()
        Me.pnlVideoCategories.SuspendLayout()
        CType(Me.numWatchOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReport.SuspendLayout()
        Me.VideoTab.SuspendLayout()
        Me.pnlAutoPlay.SuspendLayout()
        CType(Me.VideoPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.videoPopup.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(39, 39)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(400, 20)
        Me.txtSearch.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.txtSearch, "Caps don't matter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Separate multiple values with || (double pipes)")
        '
        'txtKeywords
        '
        Me.txtKeywords.Enabled = False
        Me.txtKeywords.Location = New System.Drawing.Point(10, 294)
        Me.txtKeywords.MaxLength = 245
        Me.txtKeywords.Multiline = True
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.Size = New System.Drawing.Size(430, 101)
        Me.txtKeywords.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtKeywords, "Enter Keywords and/or additional applicable categories" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "separated by commas " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Keyword1, Keyword2, etc...)")
        '
        'lblVideoReports
        '
        Me.lblVideoReports.AutoSize = True
        Me.lblVideoReports.ForeColor = System.Drawing.Color.Blue
        Me.lblVideoReports.Location = New System.Drawing.Point(201, 19)
        Me.lblVideoReports.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblVideoReports.Name = "lblVideoReports"
        Me.lblVideoReports.Size = New System.Drawing.Size(130, 13)
        Me.lblVideoReports.TabIndex = 86
        Me.lblVideoReports.Tag = ""
        Me.lblVideoReports.Text = "Video Watch Data Report"
        Me.lblVideoReports.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblVideoReports, "Double-Click to view report")
        '
        'lblShowReport
        '
        Me.lblShowReport.AutoSize = True
        Me.lblShowReport.ForeColor = System.Drawing.Color.Blue
        Me.lblShowReport.Location = New System.Drawing.Point(328, 13)
        Me.lblShowReport.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblShowReport.Name = "lblShowReport"
        Me.lblShowReport.Size = New System.Drawing.Size(104, 13)
        Me.lblShowReport.TabIndex = 87
        Me.lblShowReport.Tag = ""
        Me.lblShowReport.Text = "Show Reports Panel"
        Me.lblShowReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblShowReport, "Double-Click to view report")
        Me.lblShowReport.Visible = False
        '
        'lblTotalViews
        '
        Me.lblTotalViews.AutoSize = True
        Me.lblTotalViews.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalViews.Location = New System.Drawing.Point(201, 47)
        Me.lblTotalViews.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalViews.Name = "lblTotalViews"
        Me.lblTotalViews.Size = New System.Drawing.Size(96, 13)
        Me.lblTotalViews.TabIndex = 92
        Me.lblTotalViews.Tag = ""
        Me.lblTotalViews.Text = "Video View Counts"
        Me.lblTotalViews.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblTotalViews, "Double-Click to view report")
        '
        'lblAllTimeTotalViews
        '
        Me.lblAllTimeTotalViews.AutoSize = True
        Me.lblAllTimeTotalViews.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblAllTimeTotalViews.Location = New System.Drawing.Point(12, 261)
        Me.lblAllTimeTotalViews.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAllTimeTotalViews.Name = "lblAllTimeTotalViews"
        Me.lblAllTimeTotalViews.Size = New System.Drawing.Size(96, 13)
        Me.lblAllTimeTotalViews.TabIndex = 93
        Me.lblAllTimeTotalViews.Tag = ""
        Me.lblAllTimeTotalViews.Text = "Video View Counts"
        Me.lblAllTimeTotalViews.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblAllTimeTotalViews, "Double-Click to view report")
        '
        'lblAllTimeVideoReports
        '
        Me.lblAllTimeVideoReports.AutoSize = True
        Me.lblAllTimeVideoReports.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblAllTimeVideoReports.Location = New System.Drawing.Point(12, 233)
        Me.lblAllTimeVideoReports.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAllTimeVideoReports.Name = "lblAllTimeVideoReports"
        Me.lblAllTimeVideoReports.Size = New System.Drawing.Size(130, 13)
        Me.lblAllTimeVideoReports.TabIndex = 94
        Me.lblAllTimeVideoReports.Tag = ""
        Me.lblAllTimeVideoReports.Text = "Video Watch Data Report"
        Me.lblAllTimeVideoReports.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblAllTimeVideoReports, "Double-Click to view report")
        '
        'popup
        '
        Me.popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditItem, Me.MnuDeleteLink})
        Me.popup.Name = "popup"
        Me.popup.Size = New System.Drawing.Size(133, 48)
        '
        'mnuEditItem
        '
        Me.mnuEditItem.Name = "mnuEditItem"
        Me.mnuEditItem.Size = New System.Drawing.Size(132, 22)
        Me.mnuEditItem.Text = "Edit Item"
        '
        'MnuDeleteLink
        '
        Me.MnuDeleteLink.Name = "MnuDeleteLink"
        Me.MnuDeleteLink.Size = New System.Drawing.Size(132, 22)
        Me.MnuDeleteLink.Text = "Delete Link"
        '
        'Timer1
        '
        Me.Timer1.Interval = 750
        '
        'tabControl
        '
        Me.tabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabControl.Controls.Add(Me.DocsInfoTab)
        Me.tabControl.Controls.Add(Me.VideoTab)
        Me.tabControl.Location = New System.Drawing.Point(0, 0)
        Me.tabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.Padding = New System.Drawing.Point(0, 0)
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(1008, 672)
        Me.tabControl.TabIndex = 1
        '
        'DocsInfoTab
        '
        Me.DocsInfoTab.Controls.Add(Me.pnlHelpSearchMaint)
        Me.DocsInfoTab.Controls.Add(Me.pnlReport)
        Me.DocsInfoTab.Controls.Add(Me.lblShowReport)
        Me.DocsInfoTab.Controls.Add(Me.txtDescDisplay)
        Me.DocsInfoTab.Controls.Add(Me.btnOpenFile)
        Me.DocsInfoTab.Controls.Add(Me.btnResetSearch)
        Me.DocsInfoTab.Controls.Add(Me.cmbProduct)
        Me.DocsInfoTab.Controls.Add(Me.lblProduct)
        Me.DocsInfoTab.Controls.Add(Me.btnClose)
        Me.DocsInfoTab.Controls.Add(Me.lblCategory)
        Me.DocsInfoTab.Controls.Add(Me.cmbCategory)
        Me.DocsInfoTab.Controls.Add(Me.Label3)
        Me.DocsInfoTab.Controls.Add(Me.btnAdd)
        Me.DocsInfoTab.Controls.Add(Me.lblFileType)
        Me.DocsInfoTab.Controls.Add(Me.cmbFileType)
        Me.DocsInfoTab.Controls.Add(Me.lblCount)
        Me.DocsInfoTab.Controls.Add(Me.txtSearch)
        Me.DocsInfoTab.Controls.Add(Me.Label2)
        Me.DocsInfoTab.Controls.Add(Me.LV1)
        Me.DocsInfoTab.Location = New System.Drawing.Point(4, 22)
        Me.DocsInfoTab.Name = "DocsInfoTab"
        Me.DocsInfoTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DocsInfoTab.Size = New System.Drawing.Size(1000, 646)
        Me.DocsInfoTab.TabIndex = 0
        Me.DocsInfoTab.Text = "Documents/Info"
        Me.DocsInfoTab.UseVisualStyleBackColor = True
        '
        'pnlHelpSearchMaint
        '
        Me.pnlHelpSearchMaint.Controls.Add(Me.btnFile)
        Me.pnlHelpSearchMaint.Controls.Add(Me.ckInfo)
        Me.pnlHelpSearchMaint.Controls.Add(Me.ckHidden)
        Me.pnlHelpSearchMaint.Controls.Add(Me.txtName)
        Me.pnlHelpSearchMaint.Controls.Add(Me.txtTitle)
        Me.pnlHelpSearchMaint.Controls.Add(Me.txtDesc)
        Me.pnlHelpSearchMaint.Controls.Add(Me.btnSave)
        Me.pnlHelpSearchMaint.Controls.Add(Me.btnReset)
        Me.pnlHelpSearchMaint.Controls.Add(Me.lblFileName)
        Me.pnlHelpSearchMaint.Controls.Add(Me.lblTitle)
        Me.pnlHelpSearchMaint.Controls.Add(Me.lblDesc)
        Me.pnlHelpSearchMaint.Controls.Add(Me.ckVideo)
        Me.pnlHelpSearchMaint.Controls.Add(Me.txtKeywords)
        Me.pnlHelpSearchMaint.Controls.Add(Me.lblKeywords)
        Me.pnlHelpSearchMaint.Controls.Add(Me.btnCancel)
        Me.pnlHelpSearchMaint.Controls.Add(Me.pnlProduct)
        Me.pnlHelpSearchMaint.Controls.Add(Me.pnlVideoCategories)
        Me.pnlHelpSearchMaint.Location = New System.Drawing.Point(510, 13)
        Me.pnlHelpSearchMaint.Name = "pnlHelpSearchMaint"
        Me.pnlHelpSearchMaint.Size = New System.Drawing.Size(461, 598)
        Me.pnlHelpSearchMaint.TabIndex = 74
        Me.pnlHelpSearchMaint.Visible = False
        '
        'btnFile
        '
        Me.btnFile.Location = New System.Drawing.Point(240, 19)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(26, 20)
        Me.btnFile.TabIndex = 1
        Me.btnFile.Text = "..."
        Me.btnFile.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnFile.UseVisualStyleBackColor = True
        '
        'ckInfo
        '
        Me.ckInfo.AutoSize = True
        Me.ckInfo.Location = New System.Drawing.Point(83, 92)
        Me.ckInfo.Name = "ckInfo"
        Me.ckInfo.Size = New System.Drawing.Size(78, 17)
        Me.ckInfo.TabIndex = 4
        Me.ckInfo.Text = "Information"
        Me.ckInfo.UseVisualStyleBackColor = True
        '
        'ckHidden
        '
        Me.ckHidden.AutoSize = True
        Me.ckHidden.Location = New System.Drawing.Point(177, 92)
        Me.ckHidden.Name = "ckHidden"
        Me.ckHidden.Size = New System.Drawing.Size(60, 17)
        Me.ckHidden.TabIndex = 5
        Me.ckHidden.Text = "Hidden"
        Me.ckHidden.UseVisualStyleBackColor = True
        '
        'txtName
        '
        Me.txtName.Enabled = False
        Me.txtName.Location = New System.Drawing.Point(15, 19)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(222, 20)
        Me.txtName.TabIndex = 0
        '
        'txtTitle
        '
        Me.txtTitle.Enabled = False
        Me.txtTitle.Location = New System.Drawing.Point(15, 63)
        Me.txtTitle.MaxLength = 100
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(222, 20)
        Me.txtTitle.TabIndex = 2
        '
        'txtDesc
        '
        Me.txtDesc.Enabled = False
        Me.txtDesc.Location = New System.Drawing.Point(10, 134)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(430, 139)
        Me.txtDesc.TabIndex = 10
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(362, 562)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(78, 22)
        Me.btnSave.TabIndex = 22
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(193, 562)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(78, 22)
        Me.btnReset.TabIndex = 24
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(12, 3)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(54, 13)
        Me.lblFileName.TabIndex = 44
        Me.lblFileName.Text = "File Name"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(12, 47)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(27, 13)
        Me.lblTitle.TabIndex = 45
        Me.lblTitle.Text = "Title"
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Location = New System.Drawing.Point(12, 116)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(60, 13)
        Me.lblDesc.TabIndex = 46
        Me.lblDesc.Text = "Description"
        '
        'ckVideo
        '
        Me.ckVideo.AutoSize = True
        Me.ckVideo.Enabled = False
        Me.ckVideo.Location = New System.Drawing.Point(15, 92)
        Me.ckVideo.Name = "ckVideo"
        Me.ckVideo.Size = New System.Drawing.Size(53, 17)
        Me.ckVideo.TabIndex = 3
        Me.ckVideo.Text = "Video"
        Me.ckVideo.UseVisualStyleBackColor = True
        '
        'lblKeywords
        '
        Me.lblKeywords.AutoSize = True
        Me.lblKeywords.Location = New System.Drawing.Point(12, 277)
        Me.lblKeywords.Name = "lblKeywords"
        Me.lblKeywords.Size = New System.Drawing.Size(53, 13)
        Me.lblKeywords.TabIndex = 49
        Me.lblKeywords.Text = "Keywords"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(278, 562)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 22)
        Me.btnCancel.TabIndex = 23
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlProduct
        '
        Me.pnlProduct.Controls.Add(Me.ckCar)
        Me.pnlProduct.Controls.Add(Me.ckNiagara)
        Me.pnlProduct.Controls.Add(Me.ckCarHybrid)
        Me.pnlProduct.Controls.Add(Me.Label4)
        Me.pnlProduct.Controls.Add(Me.ckPacific)
        Me.pnlProduct.Controls.Add(Me.ckAtl)
        Me.pnlProduct.Controls.Add(Me.ckAtlHybrid)
        Me.pnlProduct.Controls.Add(Me.ckGulf)
        Me.pnlProduct.Controls.Add(Me.ckEuroGlide)
        Me.pnlProduct.Controls.Add(Me.ckEuroBypass)
        Me.pnlProduct.Controls.Add(Me.ckDirect)
        Me.pnlProduct.Location = New System.Drawing.Point(10, 401)
        Me.pnlProduct.Name = "pnlProduct"
        Me.pnlProduct.Size = New System.Drawing.Size(430, 114)
        Me.pnlProduct.TabIndex = 78
        '
        'ckCar
        '
        Me.ckCar.AutoSize = True
        Me.ckCar.Location = New System.Drawing.Point(206, 31)
        Me.ckCar.Name = "ckCar"
        Me.ckCar.Size = New System.Drawing.Size(74, 17)
        Me.ckCar.TabIndex = 17
        Me.ckCar.Text = "Caribbean"
        Me.ckCar.UseVisualStyleBackColor = True
        '
        'ckNiagara
        '
        Me.ckNiagara.AutoSize = True
        Me.ckNiagara.Location = New System.Drawing.Point(5, 77)
        Me.ckNiagara.Name = "ckNiagara"
        Me.ckNiagara.Size = New System.Drawing.Size(63, 17)
        Me.ckNiagara.TabIndex = 15
        Me.ckNiagara.Text = "Niagara"
        Me.ckNiagara.UseVisualStyleBackColor = True
        '
        'ckCarHybrid
        '
        Me.ckCarHybrid.AutoSize = True
        Me.ckCarHybrid.Location = New System.Drawing.Point(206, 54)
        Me.ckCarHybrid.Name = "ckCarHybrid"
        Me.ckCarHybrid.Size = New System.Drawing.Size(107, 17)
        Me.ckCarHybrid.TabIndex = 19
        Me.ckCarHybrid.Text = "Caribbean-Hybrid"
        Me.ckCarHybrid.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 13)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "Product (Check all that apply)"
        '
        'ckPacific
        '
        Me.ckPacific.AutoSize = True
        Me.ckPacific.Location = New System.Drawing.Point(5, 32)
        Me.ckPacific.Name = "ckPacific"
        Me.ckPacific.Size = New System.Drawing.Size(58, 17)
        Me.ckPacific.TabIndex = 13
        Me.ckPacific.Text = "Pacific"
        Me.ckPacific.UseVisualStyleBackColor = True
        '
        'ckAtl
        '
        Me.ckAtl.AutoSize = True
        Me.ckAtl.Location = New System.Drawing.Point(97, 32)
        Me.ckAtl.Name = "ckAtl"
        Me.ckAtl.Size = New System.Drawing.Size(61, 17)
        Me.ckAtl.TabIndex = 12
        Me.ckAtl.Text = "Atlantic"
        Me.ckAtl.UseVisualStyleBackColor = True
        '
        'ckAtlHybrid
        '
        Me.ckAtlHybrid.AutoSize = True
        Me.ckAtlHybrid.Location = New System.Drawing.Point(97, 55)
        Me.ckAtlHybrid.Name = "ckAtlHybrid"
        Me.ckAtlHybrid.Size = New System.Drawing.Size(94, 17)
        Me.ckAtlHybrid.TabIndex = 14
        Me.ckAtlHybrid.Text = "Atlantic-Hybrid"
        Me.ckAtlHybrid.UseVisualStyleBackColor = True
        '
        'ckGulf
        '
        Me.ckGulf.AutoSize = True
        Me.ckGulf.Location = New System.Drawing.Point(328, 32)
        Me.ckGulf.Name = "ckGulf"
        Me.ckGulf.Size = New System.Drawing.Size(45, 17)
        Me.ckGulf.TabIndex = 16
        Me.ckGulf.Text = "Gulf"
        Me.ckGulf.UseVisualStyleBackColor = True
        '
        'ckEuroGlide
        '
        Me.ckEuroGlide.AutoSize = True
        Me.ckEuroGlide.Location = New System.Drawing.Point(328, 54)
        Me.ckEuroGlide.Name = "ckEuroGlide"
        Me.ckEuroGlide.Size = New System.Drawing.Size(75, 17)
        Me.ckEuroGlide.TabIndex = 18
        Me.ckEuroGlide.Text = "Euro Glide"
        Me.ckEuroGlide.UseVisualStyleBackColor = True
        '
        'ckEuroBypass
        '
        Me.ckEuroBypass.AutoSize = True
        Me.ckEuroBypass.Location = New System.Drawing.Point(328, 77)
        Me.ckEuroBypass.Name = "ckEuroBypass"
        Me.ckEuroBypass.Size = New System.Drawing.Size(85, 17)
        Me.ckEuroBypass.TabIndex = 20
        Me.ckEuroBypass.Text = "Euro Bypass"
        Me.ckEuroBypass.UseVisualStyleBackColor = True
        '
        'ckDirect
        '
        Me.ckDirect.AutoSize = True
        Me.ckDirect.Location = New System.Drawing.Point(5, 54)
        Me.ckDirect.Name = "ckDirect"
        Me.ckDirect.Size = New System.Drawing.Size(83, 17)
        Me.ckDirect.TabIndex = 21
        Me.ckDirect.Text = "Direct Order"
        Me.ckDirect.UseVisualStyleBackColor = True
        '
        'pnlVideoCategories
        '
        Me.pnlVideoCategories.Controls.Add(Me.Label6)
        Me.pnlVideoCategories.Controls.Add(Me.numWatchOrder)
        Me.pnlVideoCategories.Controls.Add(Me.lblVidCat)
        Me.pnlVideoCategories.Controls.Add(Me.cmbSetCategory)
        Me.pnlVideoCategories.Location = New System.Drawing.Point(272, 18)
        Me.pnlVideoCategories.Name = "pnlVideoCategories"
        Me.pnlVideoCategories.Size = New System.Drawing.Size(168, 100)
        Me.pnlVideoCategories.TabIndex = 80
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(38, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Watch Order"
        Me.Label6.Visible = False
        '
        'numWatchOrder
        '
        Me.numWatchOrder.Location = New System.Drawing.Point(53, 75)
        Me.numWatchOrder.Name = "numWatchOrder"
        Me.numWatchOrder.Size = New System.Drawing.Size(41, 20)
        Me.numWatchOrder.TabIndex = 77
        Me.numWatchOrder.Visible = False
        '
        'lblVidCat
        '
        Me.lblVidCat.AutoSize = True
        Me.lblVidCat.Location = New System.Drawing.Point(49, 10)
        Me.lblVidCat.Name = "lblVidCat"
        Me.lblVidCat.Size = New System.Drawing.Size(49, 13)
        Me.lblVidCat.TabIndex = 76
        Me.lblVidCat.Text = "Category"
        '
        'cmbSetCategory
        '
        Me.cmbSetCategory.FormattingEnabled = True
        Me.cmbSetCategory.Items.AddRange(New Object() {"QEC - General Info.", "Configuration Guides (How To)", "Hardware / Fabrication", "Transaction/Assembly Codes", "QEP"})
        Me.cmbSetCategory.Location = New System.Drawing.Point(3, 29)
        Me.cmbSetCategory.Name = "cmbSetCategory"
        Me.cmbSetCategory.Size = New System.Drawing.Size(162, 21)
        Me.cmbSetCategory.TabIndex = 75
        '
        'pnlReport
        '
        Me.pnlReport.Controls.Add(Me.cmbReportCategory)
        Me.pnlReport.Controls.Add(Me.Label9)
        Me.pnlReport.Controls.Add(Me.Label10)
        Me.pnlReport.Controls.Add(Me.lblAllTimeVideoReports)
        Me.pnlReport.Controls.Add(Me.lblAllTimeTotalViews)
        Me.pnlReport.Controls.Add(Me.lblTotalViews)
        Me.pnlReport.Controls.Add(Me.btnCloseReport)
        Me.pnlReport.Controls.Add(Me.Label1)
        Me.pnlReport.Controls.Add(Me.Label7)
        Me.pnlReport.Controls.Add(Me.endDt)
        Me.pnlReport.Controls.Add(Me.startDt)
        Me.pnlReport.Controls.Add(Me.lblVideoReports)
        Me.pnlReport.Location = New System.Drawing.Point(485, 13)
        Me.pnlReport.Name = "pnlReport"
        Me.pnlReport.Size = New System.Drawing.Size(507, 290)
        Me.pnlReport.TabIndex = 75
        Me.pnlReport.Visible = False
        '
        'cmbReportCategory
        '
        Me.cmbReportCategory.FormattingEnabled = True
        Me.cmbReportCategory.Items.AddRange(New Object() {"All", "Getting Started", "Atlantic", "Pacific"})
        Me.cmbReportCategory.Location = New System.Drawing.Point(65, 16)
        Me.cmbReportCategory.Name = "cmbReportCategory"
        Me.cmbReportCategory.Size = New System.Drawing.Size(121, 21)
        Me.cmbReportCategory.TabIndex = 96
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "Category"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 95
        Me.Label10.Text = "All Time Reports"
        '
        'btnCloseReport
        '
        Me.btnCloseReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCloseReport.Location = New System.Drawing.Point(411, 259)
        Me.btnCloseReport.Name = "btnCloseReport"
        Me.btnCloseReport.Size = New System.Drawing.Size(75, 23)
        Me.btnCloseReport.TabIndex = 91
        Me.btnCloseReport.Text = "Close"
        Me.btnCloseReport.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 49)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Between "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 72)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "And"
        '
        'endDt
        '
        Me.endDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.endDt.Location = New System.Drawing.Point(67, 72)
        Me.endDt.Margin = New System.Windows.Forms.Padding(2)
        Me.endDt.Name = "endDt"
        Me.endDt.Size = New System.Drawing.Size(101, 20)
        Me.endDt.TabIndex = 88
        '
        'startDt
        '
        Me.startDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.startDt.Location = New System.Drawing.Point(67, 45)
        Me.startDt.Margin = New System.Windows.Forms.Padding(2)
        Me.startDt.Name = "startDt"
        Me.startDt.Size = New System.Drawing.Size(101, 20)
        Me.startDt.TabIndex = 87
        '
        'txtDescDisplay
        '
        Me.txtDescDisplay.Location = New System.Drawing.Point(46, 483)
        Me.txtDescDisplay.Multiline = True
        Me.txtDescDisplay.Name = "txtDescDisplay"
        Me.txtDescDisplay.ReadOnly = True
        Me.txtDescDisplay.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescDisplay.Size = New System.Drawing.Size(386, 99)
        Me.txtDescDisplay.TabIndex = 68
        '
        'btnOpenFile
        '
        Me.btnOpenFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpenFile.Location = New System.Drawing.Point(38, 609)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(75, 23)
        Me.btnOpenFile.TabIndex = 64
        Me.btnOpenFile.Text = "Open File"
        Me.btnOpenFile.UseVisualStyleBackColor = True
        '
        'btnResetSearch
        '
        Me.btnResetSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnResetSearch.Location = New System.Drawing.Point(119, 609)
        Me.btnResetSearch.Name = "btnResetSearch"
        Me.btnResetSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnResetSearch.TabIndex = 65
        Me.btnResetSearch.Text = "Reset"
        Me.btnResetSearch.UseVisualStyleBackColor = True
        '
        'cmbProduct
        '
        Me.cmbProduct.FormattingEnabled = True
        Me.cmbProduct.Items.AddRange(New Object() {"All", "Atlantic", "Atlantic-Hybrid", "Pacific", "Gulf", "Euro Glide", "Euro Bypass", "Caribbean", "Caribbean-Hybrid", "Niagara", "Direct Order"})
        Me.cmbProduct.Location = New System.Drawing.Point(318, 79)
        Me.cmbProduct.Name = "cmbProduct"
        Me.cmbProduct.Size = New System.Drawing.Size(121, 21)
        Me.cmbProduct.TabIndex = 59
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Location = New System.Drawing.Point(315, 63)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 13)
        Me.lblProduct.TabIndex = 74
        Me.lblProduct.Text = "Product"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(200, 609)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 66
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(39, 65)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(49, 13)
        Me.lblCategory.TabIndex = 72
        Me.lblCategory.Text = "Category"
        '
        'cmbCategory
        '
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(39, 79)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(162, 21)
        Me.cmbCategory.TabIndex = 60
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(43, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(271, 13)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Hover mouse to preview description, single-click to view"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(333, 609)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(99, 23)
        Me.btnAdd.TabIndex = 67
        Me.btnAdd.Text = "Add Help File"
        Me.btnAdd.UseVisualStyleBackColor = True
        Me.btnAdd.Visible = False
        '
        'lblFileType
        '
        Me.lblFileType.AutoSize = True
        Me.lblFileType.Location = New System.Drawing.Point(216, 65)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.Size = New System.Drawing.Size(50, 13)
        Me.lblFileType.TabIndex = 70
        Me.lblFileType.Text = "File Type"
        '
        'cmbFileType
        '
        Me.cmbFileType.FormattingEnabled = True
        Me.cmbFileType.Items.AddRange(New Object() {"All", "Documents", "Information"})
        Me.cmbFileType.Location = New System.Drawing.Point(216, 79)
        Me.cmbFileType.Name = "cmbFileType"
        Me.cmbFileType.Size = New System.Drawing.Size(87, 21)
        Me.cmbFileType.TabIndex = 61
        Me.cmbFileType.Tag = ""
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(369, 459)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(70, 18)
        Me.lblCount.TabIndex = 69
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(39, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Search"
        '
        'LV1
        '
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Title, Me.fileType})
        Me.LV1.FullRowSelect = True
        Me.LV1.HideSelection = False
        Me.LV1.Location = New System.Drawing.Point(46, 133)
        Me.LV1.MultiSelect = False
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(386, 323)
        Me.LV1.TabIndex = 63
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'Title
        '
        Me.Title.Text = "Title"
        Me.Title.Width = 285
        '
        'fileType
        '
        Me.fileType.Text = "File Type"
        Me.fileType.Width = 80
        '
        'VideoTab
        '
        Me.VideoTab.Controls.Add(Me.Label11)
        Me.VideoTab.Controls.Add(Me.Label8)
        Me.VideoTab.Controls.Add(Me.pnlAutoPlay)
        Me.VideoTab.Controls.Add(Me.btnExternal)
        Me.VideoTab.Controls.Add(Me.lblCategoryAndSeq)
        Me.VideoTab.Controls.Add(Me.btnNextVideo)
        Me.VideoTab.Controls.Add(Me.btnPreviousVideo)
        Me.VideoTab.Controls.Add(Me.lblVideoCount)
        Me.VideoTab.Controls.Add(Me.Label5)
        Me.VideoTab.Controls.Add(Me.btnVideoReset)
        Me.VideoTab.Controls.Add(Me.btnCloseVideo)
        Me.VideoTab.Controls.Add(Me.txtVideoDesc)
        Me.VideoTab.Controls.Add(Me.lblVideoCategory)
        Me.VideoTab.Controls.Add(Me.cmbVideoCategories)
        Me.VideoTab.Controls.Add(Me.LV2)
        Me.VideoTab.Controls.Add(Me.lblVideoTitle)
        Me.VideoTab.Controls.Add(Me.VideoPlayer)
        Me.VideoTab.Location = New System.Drawing.Point(4, 22)
        Me.VideoTab.Name = "VideoTab"
        Me.VideoTab.Padding = New System.Windows.Forms.Padding(3)
        Me.VideoTab.Size = New System.Drawing.Size(1000, 646)
        Me.VideoTab.TabIndex = 1
        Me.VideoTab.Text = "Videos"
        Me.VideoTab.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 627)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(498, 13)
        Me.Label8.TabIndex = 79
        Me.Label8.Text = "Double-Click the Title bar to Maximize this screen OR Double-Click the Video for " &
    "full screen Media Player"
        '
        'pnlAutoPlay
        '
        Me.pnlAutoPlay.Controls.Add(Me.lblAutoPlayCategory)
        Me.pnlAutoPlay.Controls.Add(Me.btnReplay)
        Me.pnlAutoPlay.Controls.Add(Me.btnStopAutoPlay)
        Me.pnlAutoPlay.Controls.Add(Me.btnContinue)
        Me.pnlAutoPlay.Controls.Add(Me.lblCountdown)
        Me.pnlAutoPlay.Controls.Add(Me.lblNextVideo)
        Me.pnlAutoPlay.Location = New System.Drawing.Point(126, 119)
        Me.pnlAutoPlay.Name = "pnlAutoPlay"
        Me.pnlAutoPlay.Size = New System.Drawing.Size(433, 222)
        Me.pnlAutoPlay.TabIndex = 78
        Me.pnlAutoPlay.Visible = False
        '
        'lblAutoPlayCategory
        '
        Me.lblAutoPlayCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoPlayCategory.Location = New System.Drawing.Point(0, 21)
        Me.lblAutoPlayCategory.Name = "lblAutoPlayCategory"
        Me.lblAutoPlayCategory.Size = New System.Drawing.Size(433, 42)
        Me.lblAutoPlayCategory.TabIndex = 5
        Me.lblAutoPlayCategory.Text = "Category : {Category}"
        Me.lblAutoPlayCategory.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnReplay
        '
        Me.btnReplay.Location = New System.Drawing.Point(182, 187)
        Me.btnReplay.Name = "btnReplay"
        Me.btnReplay.Size = New System.Drawing.Size(75, 23)
        Me.btnReplay.TabIndex = 4
        Me.btnReplay.Text = "Replay"
        Me.btnReplay.UseVisualStyleBackColor = True
        '
        'btnStopAutoPlay
        '
        Me.btnStopAutoPlay.Location = New System.Drawing.Point(12, 187)
        Me.btnStopAutoPlay.Name = "btnStopAutoPlay"
        Me.btnStopAutoPlay.Size = New System.Drawing.Size(75, 23)
        Me.btnStopAutoPlay.TabIndex = 3
        Me.btnStopAutoPlay.Text = "Cancel"
        Me.btnStopAutoPlay.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.AutoSize = True
        Me.btnContinue.Location = New System.Drawing.Point(333, 187)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(90, 23)
        Me.btnContinue.TabIndex = 2
        Me.btnContinue.Text = "Play next Video"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'lblCountdown
        '
        Me.lblCountdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountdown.Location = New System.Drawing.Point(0, 113)
        Me.lblCountdown.Name = "lblCountdown"
        Me.lblCountdown.Size = New System.Drawing.Size(433, 37)
        Me.lblCountdown.TabIndex = 1
        Me.lblCountdown.Text = "Playing in: 10"
        Me.lblCountdown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNextVideo
        '
        Me.lblNextVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextVideo.Location = New System.Drawing.Point(0, 80)
        Me.lblNextVideo.Name = "lblNextVideo"
        Me.lblNextVideo.Size = New System.Drawing.Size(433, 29)
        Me.lblNextVideo.TabIndex = 0
        Me.lblNextVideo.Text = "Next up: {Video Title}"
        Me.lblNextVideo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnExternal
        '
        Me.btnExternal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExternal.Location = New System.Drawing.Point(721, 617)
        Me.btnExternal.Name = "btnExternal"
        Me.btnExternal.Size = New System.Drawing.Size(119, 23)
        Me.btnExternal.TabIndex = 77
        Me.btnExternal.Text = "Open Video Externally"
        Me.btnExternal.UseVisualStyleBackColor = True
        Me.btnExternal.Visible = False
        '
        'lblCategoryAndSeq
        '
        Me.lblCategoryAndSeq.AutoSize = True
        Me.lblCategoryAndSeq.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategoryAndSeq.Location = New System.Drawing.Point(499, 8)
        Me.lblCategoryAndSeq.Name = "lblCategoryAndSeq"
        Me.lblCategoryAndSeq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCategoryAndSeq.Size = New System.Drawing.Size(174, 25)
        Me.lblCategoryAndSeq.TabIndex = 76
        Me.lblCategoryAndSeq.Text = "Category # of #"
        Me.lblCategoryAndSeq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCategoryAndSeq.Visible = False
        '
        'btnNextVideo
        '
        Me.btnNextVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextVideo.Location = New System.Drawing.Point(679, 6)
        Me.btnNextVideo.Name = "btnNextVideo"
        Me.btnNextVideo.Size = New System.Drawing.Size(38, 30)
        Me.btnNextVideo.TabIndex = 75
        Me.btnNextVideo.Text = "→"
        Me.btnNextVideo.UseVisualStyleBackColor = True
        Me.btnNextVideo.Visible = False
        '
        'btnPreviousVideo
        '
        Me.btnPreviousVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviousVideo.Location = New System.Drawing.Point(455, 7)
        Me.btnPreviousVideo.Name = "btnPreviousVideo"
        Me.btnPreviousVideo.Size = New System.Drawing.Size(38, 30)
        Me.btnPreviousVideo.TabIndex = 74
        Me.btnPreviousVideo.Text = "←"
        Me.btnPreviousVideo.UseVisualStyleBackColor = True
        Me.btnPreviousVideo.Visible = False
        '
        'lblVideoCount
        '
        Me.lblVideoCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVideoCount.Location = New System.Drawing.Point(912, 531)
        Me.lblVideoCount.Name = "lblVideoCount"
        Me.lblVideoCount.Size = New System.Drawing.Size(70, 18)
        Me.lblVideoCount.TabIndex = 73
        Me.lblVideoCount.Text = "0"
        Me.lblVideoCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(723, 531)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 52)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Single-Click title to view description" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Double-Click Title to play v" &
    "ideo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right-Cli" &
    "ck for additional options"
        '
        'btnVideoReset
        '
        Me.btnVideoReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVideoReset.Location = New System.Drawing.Point(842, 617)
        Me.btnVideoReset.Name = "btnVideoReset"
        Me.btnVideoReset.Size = New System.Drawing.Size(75, 23)
        Me.btnVideoReset.TabIndex = 71
        Me.btnVideoReset.Text = "Reset"
        Me.btnVideoReset.UseVisualStyleBackColor = True
        '
        'btnCloseVideo
        '
        Me.btnCloseVideo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseVideo.Location = New System.Drawing.Point(919, 617)
        Me.btnCloseVideo.Name = "btnCloseVideo"
        Me.btnCloseVideo.Size = New System.Drawing.Size(75, 23)
        Me.btnCloseVideo.TabIndex = 70
        Me.btnCloseVideo.Text = "Close"
        Me.btnCloseVideo.UseVisualStyleBackColor = True
        '
        'txtVideoDesc
        '
        Me.txtVideoDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVideoDesc.Location = New System.Drawing.Point(8, 530)
        Me.txtVideoDesc.Multiline = True
        Me.txtVideoDesc.Name = "txtVideoDesc"
        Me.txtVideoDesc.ReadOnly = True
        Me.txtVideoDesc.Size = New System.Drawing.Size(709, 91)
        Me.txtVideoDesc.TabIndex = 69
        '
        'lblVideoCategory
        '
        Me.lblVideoCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVideoCategory.AutoSize = True
        Me.lblVideoCategory.Location = New System.Drawing.Point(738, 43)
        Me.lblVideoCategory.Name = "lblVideoCategory"
        Me.lblVideoCategory.Size = New System.Drawing.Size(85, 13)
        Me.lblVideoCategory.TabIndex = 3
        Me.lblVideoCategory.Text = "Video Category -"
        '
        'cmbVideoCategories
        '
        Me.cmbVideoCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVideoCategories.FormattingEnabled = True
        Me.cmbVideoCategories.Location = New System.Drawing.Point(827, 39)
        Me.cmbVideoCategories.Name = "cmbVideoCategories"
        Me.cmbVideoCategories.Size = New System.Drawing.Size(141, 21)
        Me.cmbVideoCategories.TabIndex = 2
        '
        'LV2
        '
        Me.LV2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LV2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV2.FullRowSelect = True
        Me.LV2.HideSelection = False
        Me.LV2.Location = New System.Drawing.Point(723, 65)
        Me.LV2.Name = "LV2"
        Me.LV2.Size = New System.Drawing.Size(259, 457)
        Me.LV2.TabIndex = 1
        Me.LV2.UseCompatibleStateImageBehavior = False
        Me.LV2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Video Title"
        Me.ColumnHeader1.Width = 250
        '
        'lblVideoTitle
        '
        Me.lblVideoTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVideoTitle.Location = New System.Drawing.Point(11, 2)
        Me.lblVideoTitle.Name = "lblVideoTitle"
        Me.lblVideoTitle.Size = New System.Drawing.Size(330, 34)
        Me.lblVideoTitle.TabIndex = 4
        Me.lblVideoTitle.Text = "Video Title"
        Me.lblVideoTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVideoTitle.Visible = False
        '
        'VideoPlayer
        '
        Me.VideoPlayer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VideoPlayer.Enabled = True
        Me.VideoPlayer.Location = New System.Drawing.Point(8, 38)
        Me.VideoPlayer.Name = "VideoPlayer"
        Me.VideoPlayer.OcxState = CType(resources.GetObject("VideoPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.VideoPlayer.Size = New System.Drawing.Size(709, 486)
        Me.VideoPlayer.TabIndex = 0
        '
        'videoPopup
        '
        Me.videoPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenExternally})
        Me.videoPopup.Name = "videoPopup"
        Me.videoPopup.Size = New System.Drawing.Size(190, 26)
        '
        'mnuOpenExternally
        '
        Me.mnuOpenExternally.Name = "mnuOpenExternally"
        Me.mnuOpenExternally.Size = New System.Drawing.Size(189, 22)
        Me.mnuOpenExternally.Text = "Open Video Externally"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Yellow
        Me.Label11.Location = New System.Drawing.Point(723, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(248, 13)
        Me.Label11.TabIndex = 80
        Me.Label11.Text = "Yellow Highlights Indicate New/Unwatched Videos"
        Me.ToolTip1.SetToolTip(Me.Label11, "Video Watched Less than 20%")
        '
        'frmHelpSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 671)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmHelpSearch"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = ""
        Me.Text = "Help Search"
        Me.popup.ResumeLayout(False)
        Me.tabControl.ResumeLayout(False)
        Me.DocsInfoTab.ResumeLayout(False)
        Me.DocsInfoTab.PerformLayout()
        Me.pnlHelpSearchMaint.ResumeLayout(False)
        Me.pnlHelpSearchMaint.PerformLayout()
        Me.pnlProduct.ResumeLayout(False)
        Me.pnlProduct.PerformLayout()
        Me.pnlVideoCategories.ResumeLayout(False)
        Me.pnlVideoCategories.PerformLayout()
        CType(Me.numWatchOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReport.ResumeLayout(False)
        Me.pnlReport.PerformLayout()
        Me.VideoTab.ResumeLayout(False)
        Me.VideoTab.PerformLayout()
        Me.pnlAutoPlay.ResumeLayout(False)
        Me.pnlAutoPlay.PerformLayout()
        CType(Me.VideoPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.videoPopup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
