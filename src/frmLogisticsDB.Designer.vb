<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogisticsDB
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogisticsDB))
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.txtOpen = New System.Windows.Forms.TextBox()
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.Serial = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Qty = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Product = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.customer = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.route = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.rt = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.lbs = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me._rma = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.pro = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TID = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ShipDate = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.transfer = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.transfer_date = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.p1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.p2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.p3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.p4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.p5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.rdy = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.pH = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbProd = New System.Windows.Forms.ComboBox()
        Me.cmbLoc = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbTran = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbRoute = New System.Windows.Forms.ComboBox()
        Me.dtETA = New System.Windows.Forms.DateTimePicker()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.ckLoad = New System.Windows.Forms.CheckBox()
        Me.ckDoorLbl = New System.Windows.Forms.CheckBox()
        Me.ckSetupLbl = New System.Windows.Forms.CheckBox()
        Me.ckDoor = New System.Windows.Forms.CheckBox()
        Me.ckSetup = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ckCombine = New System.Windows.Forms.CheckBox()
        Me.btnExpBom = New System.Windows.Forms.Button()
        Me.btnRip = New System.Windows.Forms.Button()
        Me.btnPC = New System.Windows.Forms.Button()
        Me.btnPickList = New System.Windows.Forms.Button()
        Me.btnPJ = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ckLoad2 = New System.Windows.Forms.CheckBox()
        Me.btnShipReview = New System.Windows.Forms.Button()
        Me.bM = New System.Windows.Forms.Button()
        Me.bP = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbPH = New System.Windows.Forms.ComboBox()
        Me.ckTranDt = New System.Windows.Forms.RadioButton()
        Me.ckShipDt = New System.Windows.Forms.RadioButton()
        Me.ckBuildDt = New System.Windows.Forms.RadioButton()
        Me.cmbP1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblLbs = New System.Windows.Forms.Label()
        Me.cmbBorS = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbP2 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbP3 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbP4 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbP5 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtOrder = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnView = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbRMA = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbPrj = New System.Windows.Forms.ComboBox()
        Me.rdSerial = New System.Windows.Forms.RadioButton()
        Me.rdTID = New System.Windows.Forms.RadioButton()
        Me.box1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPrintLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.box1.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.Popup.SuspendLayout
        Me.SuspendLayout
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnOpen.Location = New System.Drawing.Point(1423, 52)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(67, 26)
        Me.btnOpen.TabIndex = 20
        Me.btnOpen.Text = "Select"
        Me.btnOpen.UseVisualStyleBackColor = true
        '
        'txtOpen
        '
        Me.txtOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtOpen.Location = New System.Drawing.Point(1319, 55)
        Me.txtOpen.Name = "txtOpen"
        Me.txtOpen.Size = New System.Drawing.Size(95, 22)
        Me.txtOpen.TabIndex = 19
        '
        'LV1
        '
        Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Serial, Me.Qty, Me.Product, Me.customer, Me.route, Me.rt, Me.lbs, Me._rma, Me.pro, Me.TID, Me.ShipDate, Me.transfer, Me.transfer_date, Me.p1, Me.p2, Me.p3, Me.p4, Me.p5, Me.rdy, Me.pH})
        Me.LV1.FullRowSelect = true
        Me.LV1.Location = New System.Drawing.Point(12, 107)
        Me.LV1.MultiSelect = false
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = true
        Me.LV1.Size = New System.Drawing.Size(1278, 517)
        Me.LV1.TabIndex = 37
        Me.LV1.TabStop = false
        Me.LV1.UseCompatibleStateImageBehavior = false
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'Serial
        '
        Me.Serial.Text = "Serial Num"
        Me.Serial.Width = 70
        '
        'Qty
        '
        Me.Qty.Text = "Qty"
        Me.Qty.Width = 40
        '
        'Product
        '
        Me.Product.Text = "Product"
        Me.Product.Width = 100
        '
        'customer
        '
        Me.customer.Text = "Customer"
        Me.customer.Width = 240
        '
        'route
        '
        Me.route.Text = "Route"
        Me.route.Width = 120
        '
        'rt
        '
        Me.rt.Text = "Rt#"
        Me.rt.Width = 50
        '
        'lbs
        '
        Me.lbs.Text = "lbs"
        '
        '_rma
        '
        Me._rma.Text = "Remake"
        '
        'pro
        '
        Me.pro.Text = "Proj"
        '
        'TID
        '
        Me.TID.Text = "TID"
        Me.TID.Width = 80
        '
        'ShipDate
        '
        Me.ShipDate.Text = "Ship Date"
        Me.ShipDate.Width = 80
        '
        'transfer
        '
        Me.transfer.Text = "Trn"
        Me.transfer.Width = 20
        '
        'transfer_date
        '
        Me.transfer_date.Text = "Transfer Date"
        Me.transfer_date.Width = 80
        '
        'p1
        '
        Me.p1.Text = "1"
        Me.p1.Width = 20
        '
        'p2
        '
        Me.p2.Text = "2"
        Me.p2.Width = 20
        '
        'p3
        '
        Me.p3.Text = "3"
        Me.p3.Width = 20
        '
        'p4
        '
        Me.p4.Text = "4"
        Me.p4.Width = 20
        '
        'p5
        '
        Me.p5.Text = "5"
        Me.p5.Width = 20
        '
        'rdy
        '
        Me.rdy.DisplayIndex = 19
        Me.rdy.Text = "Ready"
        Me.rdy.Width = 120
        '
        'pH
        '
        Me.pH.DisplayIndex = 18
        Me.pH.Text = "H"
        Me.pH.Width = 23
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(547, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Product"
        '
        'cmbProd
        '
        Me.cmbProd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProd.FormattingEnabled = true
        Me.cmbProd.Items.AddRange(New Object() {"All", "Pacific Series", "Direct Glass", "Niagara", "Atlantic Series", "Atl-Hybrid Series", "Caribbean Series", "Car-Hybrid Series", "Gulf Series", "EuroBypass", "EuroGlide", "Hybrid Series"})
        Me.cmbProd.Location = New System.Drawing.Point(550, 54)
        Me.cmbProd.Name = "cmbProd"
        Me.cmbProd.Size = New System.Drawing.Size(121, 24)
        Me.cmbProd.TabIndex = 5
        '
        'cmbLoc
        '
        Me.cmbLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoc.FormattingEnabled = true
        Me.cmbLoc.Items.AddRange(New Object() {"01", "03", "04", "06", "07"})
        Me.cmbLoc.Location = New System.Drawing.Point(112, 54)
        Me.cmbLoc.Name = "cmbLoc"
        Me.cmbLoc.Size = New System.Drawing.Size(57, 24)
        Me.cmbLoc.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(477, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Transfer"
        '
        'cmbTran
        '
        Me.cmbTran.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTran.FormattingEnabled = true
        Me.cmbTran.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbTran.Location = New System.Drawing.Point(480, 54)
        Me.cmbTran.Name = "cmbTran"
        Me.cmbTran.Size = New System.Drawing.Size(59, 24)
        Me.cmbTran.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(364, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 17)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Route"
        '
        'cmbRoute
        '
        Me.cmbRoute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRoute.FormattingEnabled = true
        Me.cmbRoute.Items.AddRange(New Object() {"All"})
        Me.cmbRoute.Location = New System.Drawing.Point(313, 54)
        Me.cmbRoute.Name = "cmbRoute"
        Me.cmbRoute.Size = New System.Drawing.Size(156, 24)
        Me.cmbRoute.TabIndex = 3
        '
        'dtETA
        '
        Me.dtETA.CustomFormat = ""
        Me.dtETA.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtETA.Location = New System.Drawing.Point(178, 54)
        Me.dtETA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtETA.Name = "dtETA"
        Me.dtETA.Size = New System.Drawing.Size(113, 22)
        Me.dtETA.TabIndex = 2
        Me.dtETA.TabStop = false
        '
        'txtFolder
        '
        Me.txtFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.txtFolder.Location = New System.Drawing.Point(82, 655)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(287, 22)
        Me.txtFolder.TabIndex = 16
        Me.txtFolder.TabStop = false
        Me.ToolTip1.SetToolTip(Me.txtFolder, "Double Click to Set Folder")
        '
        'lblFolder
        '
        Me.lblFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblFolder.AutoSize = true
        Me.lblFolder.Location = New System.Drawing.Point(79, 635)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(142, 17)
        Me.lblFolder.TabIndex = 41
        Me.lblFolder.Text = "Create documents in "
        Me.ToolTip1.SetToolTip(Me.lblFolder, "Double Click to Set Folder")
        '
        'ckLoad
        '
        Me.ckLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ckLoad.Location = New System.Drawing.Point(1347, 127)
        Me.ckLoad.Name = "ckLoad"
        Me.ckLoad.Size = New System.Drawing.Size(130, 30)
        Me.ckLoad.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.ckLoad, "1 Copy")
        Me.ckLoad.UseVisualStyleBackColor = true
        '
        'ckDoorLbl
        '
        Me.ckDoorLbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ckDoorLbl.Location = New System.Drawing.Point(1347, 235)
        Me.ckDoorLbl.Name = "ckDoorLbl"
        Me.ckDoorLbl.Size = New System.Drawing.Size(130, 33)
        Me.ckDoorLbl.TabIndex = 15
        Me.ckDoorLbl.Text = "Door Label"
        Me.ckDoorLbl.UseVisualStyleBackColor = true
        '
        'ckSetupLbl
        '
        Me.ckSetupLbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ckSetupLbl.Location = New System.Drawing.Point(1347, 181)
        Me.ckSetupLbl.Name = "ckSetupLbl"
        Me.ckSetupLbl.Size = New System.Drawing.Size(130, 30)
        Me.ckSetupLbl.TabIndex = 13
        Me.ckSetupLbl.Text = "Setup Label"
        Me.ckSetupLbl.UseVisualStyleBackColor = true
        '
        'ckDoor
        '
        Me.ckDoor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ckDoor.Location = New System.Drawing.Point(1347, 208)
        Me.ckDoor.Name = "ckDoor"
        Me.ckDoor.Size = New System.Drawing.Size(130, 30)
        Me.ckDoor.TabIndex = 14
        Me.ckDoor.Text = "Door"
        Me.ckDoor.UseVisualStyleBackColor = true
        '
        'ckSetup
        '
        Me.ckSetup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ckSetup.Location = New System.Drawing.Point(1347, 154)
        Me.ckSetup.Name = "ckSetup"
        Me.ckSetup.Size = New System.Drawing.Size(130, 30)
        Me.ckSetup.TabIndex = 12
        Me.ckSetup.Text = "Setup"
        Me.ckSetup.UseVisualStyleBackColor = true
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(1319, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 26)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Create Documents"
        '
        'lblProgress
        '
        Me.lblProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblProgress.AutoSize = true
        Me.lblProgress.Location = New System.Drawing.Point(562, 657)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(65, 17)
        Me.lblProgress.TabIndex = 89
        Me.lblProgress.Text = "Progress"
        '
        'btnCreate
        '
        Me.btnCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnCreate.Enabled = false
        Me.btnCreate.Location = New System.Drawing.Point(375, 650)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(147, 30)
        Me.btnCreate.TabIndex = 18
        Me.btnCreate.Text = "Create"
        Me.btnCreate.UseVisualStyleBackColor = true
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblCount.Location = New System.Drawing.Point(1220, 630)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(70, 18)
        Me.lblCount.TabIndex = 91
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckCombine
        '
        Me.ckCombine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ckCombine.AutoSize = true
        Me.ckCombine.Location = New System.Drawing.Point(375, 686)
        Me.ckCombine.Name = "ckCombine"
        Me.ckCombine.Size = New System.Drawing.Size(156, 21)
        Me.ckCombine.TabIndex = 17
        Me.ckCombine.Text = "Merge into one PDF"
        Me.ToolTip1.SetToolTip(Me.ckCombine, "Each document type becomes a single PDF")
        Me.ckCombine.UseVisualStyleBackColor = true
        '
        'btnExpBom
        '
        Me.btnExpBom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnExpBom.Location = New System.Drawing.Point(1119, 650)
        Me.btnExpBom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnExpBom.Name = "btnExpBom"
        Me.btnExpBom.Size = New System.Drawing.Size(171, 30)
        Me.btnExpBom.TabIndex = 116
        Me.btnExpBom.Text = "Export List"
        Me.ToolTip1.SetToolTip(Me.btnExpBom, "Export to Excel")
        Me.btnExpBom.UseVisualStyleBackColor = true
        '
        'btnRip
        '
        Me.btnRip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnRip.Location = New System.Drawing.Point(1320, 508)
        Me.btnRip.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnRip.Name = "btnRip"
        Me.btnRip.Size = New System.Drawing.Size(171, 30)
        Me.btnRip.TabIndex = 118
        Me.btnRip.Text = "Ripped Metal"
        Me.ToolTip1.SetToolTip(Me.btnRip, "Export to Excel" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Report of 07 build items "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"requiring Ripped metal from 01")
        Me.btnRip.UseVisualStyleBackColor = true
        '
        'btnPC
        '
        Me.btnPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnPC.Location = New System.Drawing.Point(1319, 474)
        Me.btnPC.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnPC.Name = "btnPC"
        Me.btnPC.Size = New System.Drawing.Size(171, 30)
        Me.btnPC.TabIndex = 117
        Me.btnPC.Text = "Powder Coat"
        Me.ToolTip1.SetToolTip(Me.btnPC, "Export to Excel" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Report of Powder Coat Orders" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"for all "& _
        "locations, cut & fab in 01")
        Me.btnPC.UseVisualStyleBackColor = true
        '
        'btnPickList
        '
        Me.btnPickList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnPickList.Location = New System.Drawing.Point(1319, 623)
        Me.btnPickList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnPickList.Name = "btnPickList"
        Me.btnPickList.Size = New System.Drawing.Size(171, 30)
        Me.btnPickList.TabIndex = 139
        Me.btnPickList.Text = "Hardware PickLIst"
        Me.ToolTip1.SetToolTip(Me.btnPickList, "Export to Excel" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Report of Hardware needed for"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"configurations"& _
        " listed in viewer")
        Me.btnPickList.UseVisualStyleBackColor = true
        '
        'btnPJ
        '
        Me.btnPJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnPJ.Location = New System.Drawing.Point(1319, 542)
        Me.btnPJ.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnPJ.Name = "btnPJ"
        Me.btnPJ.Size = New System.Drawing.Size(171, 30)
        Me.btnPJ.TabIndex = 140
        Me.btnPJ.Text = "Projects on Order"
        Me.ToolTip1.SetToolTip(Me.btnPJ, "Export to Excel" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Report of Projects On Order "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"For Selected "& _
        "Location ")
        Me.btnPJ.UseVisualStyleBackColor = true
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(1168, 12)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(67, 26)
        Me.btnReset.TabIndex = 141
        Me.btnReset.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.btnReset, "Reset all filters")
        Me.btnReset.UseVisualStyleBackColor = true
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1319, 576)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(171, 30)
        Me.btnCancel.TabIndex = 147
        Me.btnCancel.Text = "Cancelled After Ordered"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Export to Excel")
        Me.btnCancel.UseVisualStyleBackColor = true
        '
        'ckLoad2
        '
        Me.ckLoad2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ckLoad2.Location = New System.Drawing.Point(1364, 127)
        Me.ckLoad2.Name = "ckLoad2"
        Me.ckLoad2.Size = New System.Drawing.Size(130, 30)
        Me.ckLoad2.TabIndex = 148
        Me.ckLoad2.Text = "Load Sheet"
        Me.ToolTip1.SetToolTip(Me.ckLoad2, "2 Copies ")
        Me.ckLoad2.UseVisualStyleBackColor = true
        '
        'btnShipReview
        '
        Me.btnShipReview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnShipReview.Location = New System.Drawing.Point(1319, 676)
        Me.btnShipReview.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnShipReview.Name = "btnShipReview"
        Me.btnShipReview.Size = New System.Drawing.Size(171, 30)
        Me.btnShipReview.TabIndex = 149
        Me.btnShipReview.Text = "Pre-Ship Review"
        Me.ToolTip1.SetToolTip(Me.btnShipReview, "Export to Excel")
        Me.btnShipReview.UseVisualStyleBackColor = true
        '
        'bM
        '
        Me.bM.Location = New System.Drawing.Point(177, 81)
        Me.bM.Name = "bM"
        Me.bM.Size = New System.Drawing.Size(20, 20)
        Me.bM.TabIndex = 150
        Me.bM.Text = "-"
        Me.bM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bM, "One Day Before")
        Me.bM.UseVisualStyleBackColor = true
        '
        'bP
        '
        Me.bP.Location = New System.Drawing.Point(271, 81)
        Me.bP.Name = "bP"
        Me.bP.Size = New System.Drawing.Size(20, 20)
        Me.bP.TabIndex = 151
        Me.bP.Text = "+"
        Me.bP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bP, "One Day After")
        Me.bP.UseVisualStyleBackColor = true
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(1210, 81)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 21)
        Me.Label22.TabIndex = 153
        Me.Label22.Text = "H"
        Me.ToolTip1.SetToolTip(Me.Label22, "Hardware PickList Printed")
        '
        'cmbPH
        '
        Me.cmbPH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPH.FormattingEnabled = true
        Me.cmbPH.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbPH.Location = New System.Drawing.Point(1227, 81)
        Me.cmbPH.Name = "cmbPH"
        Me.cmbPH.Size = New System.Drawing.Size(59, 24)
        Me.cmbPH.TabIndex = 152
        Me.ToolTip1.SetToolTip(Me.cmbPH, "Hardware PickList Printed")
        '
        'ckTranDt
        '
        Me.ckTranDt.AutoSize = true
        Me.ckTranDt.Location = New System.Drawing.Point(138, 17)
        Me.ckTranDt.Name = "ckTranDt"
        Me.ckTranDt.Size = New System.Drawing.Size(83, 21)
        Me.ckTranDt.TabIndex = 144
        Me.ckTranDt.Text = "Transfer"
        Me.ToolTip1.SetToolTip(Me.ckTranDt, "Transfer Date")
        Me.ckTranDt.UseVisualStyleBackColor = true
        '
        'ckShipDt
        '
        Me.ckShipDt.AutoSize = true
        Me.ckShipDt.Checked = true
        Me.ckShipDt.Location = New System.Drawing.Point(77, 17)
        Me.ckShipDt.Name = "ckShipDt"
        Me.ckShipDt.Size = New System.Drawing.Size(57, 21)
        Me.ckShipDt.TabIndex = 143
        Me.ckShipDt.TabStop = true
        Me.ckShipDt.Text = "Ship"
        Me.ToolTip1.SetToolTip(Me.ckShipDt, "Order Ship Date")
        Me.ckShipDt.UseVisualStyleBackColor = true
        '
        'ckBuildDt
        '
        Me.ckBuildDt.AutoSize = true
        Me.ckBuildDt.Location = New System.Drawing.Point(13, 17)
        Me.ckBuildDt.Name = "ckBuildDt"
        Me.ckBuildDt.Size = New System.Drawing.Size(60, 21)
        Me.ckBuildDt.TabIndex = 145
        Me.ckBuildDt.Text = "Build"
        Me.ToolTip1.SetToolTip(Me.ckBuildDt, "Setup Build Dats")
        Me.ckBuildDt.UseVisualStyleBackColor = true
        '
        'cmbP1
        '
        Me.cmbP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP1.FormattingEnabled = true
        Me.cmbP1.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbP1.Location = New System.Drawing.Point(903, 55)
        Me.cmbP1.Name = "cmbP1"
        Me.cmbP1.Size = New System.Drawing.Size(59, 24)
        Me.cmbP1.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(1316, 334)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 17)
        Me.Label7.TabIndex = 95
        Me.Label7.Text = "Total Weight :"
        '
        'lblLbs
        '
        Me.lblLbs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblLbs.AutoSize = true
        Me.lblLbs.Location = New System.Drawing.Point(1409, 334)
        Me.lblLbs.Name = "lblLbs"
        Me.lblLbs.Size = New System.Drawing.Size(26, 17)
        Me.lblLbs.TabIndex = 96
        Me.lblLbs.Text = "lbs"
        '
        'cmbBorS
        '
        Me.cmbBorS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBorS.FormattingEnabled = true
        Me.cmbBorS.Items.AddRange(New Object() {"Build At", "Ship From"})
        Me.cmbBorS.Location = New System.Drawing.Point(20, 54)
        Me.cmbBorS.Name = "cmbBorS"
        Me.cmbBorS.Size = New System.Drawing.Size(86, 24)
        Me.cmbBorS.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(1317, 212)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 26)
        Me.Label11.TabIndex = 101
        Me.Label11.Text = "4"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(1317, 238)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 29)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "5"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(1317, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 26)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "3"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(1317, 155)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 26)
        Me.Label9.TabIndex = 104
        Me.Label9.Text = "2"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(1317, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 26)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(887, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 17)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Printed Filters"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(887, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 18)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "1"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(968, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 18)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "2"
        '
        'cmbP2
        '
        Me.cmbP2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP2.FormattingEnabled = true
        Me.cmbP2.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbP2.Location = New System.Drawing.Point(984, 55)
        Me.cmbP2.Name = "cmbP2"
        Me.cmbP2.Size = New System.Drawing.Size(59, 24)
        Me.cmbP2.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(1049, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 18)
        Me.Label14.TabIndex = 110
        Me.Label14.Text = "3"
        '
        'cmbP3
        '
        Me.cmbP3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP3.FormattingEnabled = true
        Me.cmbP3.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbP3.Location = New System.Drawing.Point(1065, 55)
        Me.cmbP3.Name = "cmbP3"
        Me.cmbP3.Size = New System.Drawing.Size(59, 24)
        Me.cmbP3.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(1130, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 18)
        Me.Label15.TabIndex = 112
        Me.Label15.Text = "4"
        '
        'cmbP4
        '
        Me.cmbP4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP4.FormattingEnabled = true
        Me.cmbP4.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbP4.Location = New System.Drawing.Point(1146, 55)
        Me.cmbP4.Name = "cmbP4"
        Me.cmbP4.Size = New System.Drawing.Size(59, 24)
        Me.cmbP4.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(1211, 55)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 21)
        Me.Label16.TabIndex = 114
        Me.Label16.Text = "5"
        '
        'cmbP5
        '
        Me.cmbP5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP5.FormattingEnabled = true
        Me.cmbP5.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbP5.Location = New System.Drawing.Point(1227, 55)
        Me.cmbP5.Name = "cmbP5"
        Me.cmbP5.Size = New System.Drawing.Size(59, 24)
        Me.cmbP5.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Location = New System.Drawing.Point(17, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 17)
        Me.Label17.TabIndex = 115
        Me.Label17.Text = "Function"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = true
        Me.Label18.Location = New System.Drawing.Point(1319, 428)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 17)
        Me.Label18.TabIndex = 120
        Me.Label18.Text = "Report Date"
        '
        'dtOrder
        '
        Me.dtOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dtOrder.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtOrder.Location = New System.Drawing.Point(1321, 448)
        Me.dtOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtOrder.Name = "dtOrder"
        Me.dtOrder.Size = New System.Drawing.Size(113, 22)
        Me.dtOrder.TabIndex = 119
        Me.dtOrder.TabStop = false
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = true
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.Location = New System.Drawing.Point(1319, 402)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(158, 20)
        Me.Label19.TabIndex = 121
        Me.Label19.Text = "Specialty Reports"
        '
        'btnView
        '
        Me.btnView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnView.Location = New System.Drawing.Point(20, 655)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(56, 23)
        Me.btnView.TabIndex = 122
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = true
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Location = New System.Drawing.Point(679, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 17)
        Me.Label20.TabIndex = 134
        Me.Label20.Text = "Remake"
        '
        'cmbRMA
        '
        Me.cmbRMA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRMA.FormattingEnabled = true
        Me.cmbRMA.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbRMA.Location = New System.Drawing.Point(682, 54)
        Me.cmbRMA.Name = "cmbRMA"
        Me.cmbRMA.Size = New System.Drawing.Size(61, 24)
        Me.cmbRMA.TabIndex = 133
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.Location = New System.Drawing.Point(751, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 17)
        Me.Label21.TabIndex = 136
        Me.Label21.Text = "Project"
        '
        'cmbPrj
        '
        Me.cmbPrj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrj.FormattingEnabled = true
        Me.cmbPrj.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbPrj.Location = New System.Drawing.Point(754, 54)
        Me.cmbPrj.Name = "cmbPrj"
        Me.cmbPrj.Size = New System.Drawing.Size(61, 24)
        Me.cmbPrj.TabIndex = 135
        '
        'rdSerial
        '
        Me.rdSerial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.rdSerial.AutoSize = true
        Me.rdSerial.Checked = true
        Me.rdSerial.Location = New System.Drawing.Point(1, 17)
        Me.rdSerial.Name = "rdSerial"
        Me.rdSerial.Size = New System.Drawing.Size(65, 21)
        Me.rdSerial.TabIndex = 137
        Me.rdSerial.TabStop = true
        Me.rdSerial.Text = "Serial"
        Me.rdSerial.UseVisualStyleBackColor = true
        '
        'rdTID
        '
        Me.rdTID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.rdTID.AutoSize = true
        Me.rdTID.Location = New System.Drawing.Point(70, 17)
        Me.rdTID.Name = "rdTID"
        Me.rdTID.Size = New System.Drawing.Size(51, 21)
        Me.rdTID.TabIndex = 138
        Me.rdTID.Text = "TID"
        Me.rdTID.UseVisualStyleBackColor = true
        '
        'box1
        '
        Me.box1.Controls.Add(Me.ckBuildDt)
        Me.box1.Controls.Add(Me.ckShipDt)
        Me.box1.Controls.Add(Me.ckTranDt)
        Me.box1.Location = New System.Drawing.Point(126, 4)
        Me.box1.Name = "box1"
        Me.box1.Size = New System.Drawing.Size(223, 44)
        Me.box1.TabIndex = 145
        Me.box1.TabStop = false
        Me.box1.Text = "Date"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rdSerial)
        Me.GroupBox1.Controls.Add(Me.rdTID)
        Me.GroupBox1.Location = New System.Drawing.Point(1307, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(127, 44)
        Me.GroupBox1.TabIndex = 146
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Number"
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintLog, Me.mnuStatus, Me.mnuCopyCell})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(230, 76)
        '
        'mnuPrintLog
        '
        Me.mnuPrintLog.Name = "mnuPrintLog"
        Me.mnuPrintLog.Size = New System.Drawing.Size(229, 24)
        Me.mnuPrintLog.Text = "View Print Log"
        '
        'mnuStatus
        '
        Me.mnuStatus.Name = "mnuStatus"
        Me.mnuStatus.Size = New System.Drawing.Size(229, 24)
        Me.mnuStatus.Text = "View Assembly Status"
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(229, 24)
        Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
        '
        'frmLogisticsDB
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1502, 733)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cmbPH)
        Me.Controls.Add(Me.bP)
        Me.Controls.Add(Me.bM)
        Me.Controls.Add(Me.btnShipReview)
        Me.Controls.Add(Me.ckLoad2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.box1)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnPJ)
        Me.Controls.Add(Me.btnPickList)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.cmbPrj)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cmbRMA)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.dtOrder)
        Me.Controls.Add(Me.btnPC)
        Me.Controls.Add(Me.btnRip)
        Me.Controls.Add(Me.btnExpBom)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmbP5)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbP4)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbP3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbP2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbBorS)
        Me.Controls.Add(Me.lblLbs)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbP1)
        Me.Controls.Add(Me.ckCombine)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ckSetup)
        Me.Controls.Add(Me.ckDoor)
        Me.Controls.Add(Me.ckSetupLbl)
        Me.Controls.Add(Me.ckDoorLbl)
        Me.Controls.Add(Me.ckLoad)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.lblFolder)
        Me.Controls.Add(Me.dtETA)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbRoute)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbTran)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbProd)
        Me.Controls.Add(Me.cmbLoc)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.txtOpen)
        Me.Controls.Add(Me.lblCount)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Name = "frmLogisticsDB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Logistics Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.box1.ResumeLayout(false)
        Me.box1.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.Popup.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents btnOpen As Button
    Friend WithEvents txtOpen As TextBox
    Friend WithEvents LV1 As ListView
    Friend WithEvents Serial As ColumnHeader
    Friend WithEvents Qty As ColumnHeader
    Friend WithEvents Product As ColumnHeader
    Friend WithEvents customer As ColumnHeader
    Friend WithEvents route As ColumnHeader
    Friend WithEvents _rma As ColumnHeader
    Friend WithEvents TID As ColumnHeader
    Friend WithEvents ShipDate As ColumnHeader
    Friend WithEvents transfer As ColumnHeader
    Friend WithEvents transfer_date As ColumnHeader
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbProd As ComboBox
    Friend WithEvents cmbLoc As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbTran As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbRoute As ComboBox
    Friend WithEvents dtETA As DateTimePicker
    Friend WithEvents txtFolder As TextBox
    Friend WithEvents lblFolder As Label
    Friend WithEvents ckLoad As CheckBox
    Friend WithEvents ckDoorLbl As CheckBox
    Friend WithEvents ckSetupLbl As CheckBox
    Friend WithEvents ckDoor As CheckBox
    Friend WithEvents ckSetup As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lblProgress As Label
    Friend WithEvents btnCreate As Button
    Friend WithEvents lblCount As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ckCombine As CheckBox
    Friend WithEvents cmbP1 As ComboBox
    Friend WithEvents p1 As ColumnHeader
    Friend WithEvents p2 As ColumnHeader
    Friend WithEvents p3 As ColumnHeader
    Friend WithEvents p4 As ColumnHeader
    Friend WithEvents p5 As ColumnHeader
    Friend WithEvents rt As ColumnHeader
    Friend WithEvents lbs As ColumnHeader
    Friend WithEvents Label7 As Label
    Friend WithEvents lblLbs As Label
    Friend WithEvents cmbBorS As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents cmbP2 As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cmbP3 As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cmbP4 As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents cmbP5 As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents btnExpBom As Button
    Friend WithEvents btnRip As Button
    Friend WithEvents btnPC As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents dtOrder As DateTimePicker
    Friend WithEvents Label19 As Label
    Friend WithEvents btnView As Button
    Friend WithEvents Label20 As Label
    Friend WithEvents cmbRMA As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents cmbPrj As ComboBox
    Friend WithEvents pro As ColumnHeader
    Friend WithEvents rdSerial As RadioButton
    Friend WithEvents rdTID As RadioButton
    Friend WithEvents btnPickList As Button
    Friend WithEvents btnPJ As Button
    Friend WithEvents rdy As ColumnHeader
    Friend WithEvents btnReset As Button
    Friend WithEvents ckTranDt As RadioButton
    Friend WithEvents ckShipDt As RadioButton
    Friend WithEvents box1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ckLoad2 As System.Windows.Forms.CheckBox
    Friend WithEvents Popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPrintLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnShipReview As System.Windows.Forms.Button
    Friend WithEvents mnuStatus As ToolStripMenuItem
    Friend WithEvents bM As Button
    Friend WithEvents bP As Button
    Friend WithEvents pH As ColumnHeader
    Friend WithEvents Label22 As Label
    Friend WithEvents cmbPH As ComboBox
    Friend WithEvents ckBuildDt As RadioButton
    Friend WithEvents mnuCopyCell As ToolStripMenuItem
End Class
