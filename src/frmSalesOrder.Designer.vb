Partial Class frmSalesOrder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesOrder))
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnCustomer = New System.Windows.Forms.Button()
        Me.txtBom = New System.Windows.Forms.TextBox()
        Me.lblT = New System.Windows.Forms.Label()
        Me.txtAssembly = New System.Windows.Forms.TextBox()
        Me.tBuilder = New System.Windows.Forms.TextBox()
        Me.tPO = New System.Windows.Forms.TextBox()
        Me.tTracking = New System.Windows.Forms.TextBox()
        Me.tDescription = New System.Windows.Forms.TextBox()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDelCh = New System.Windows.Forms.Label()
        Me.txtDelCh = New System.Windows.Forms.TextBox()
        Me.lblRmaNote = New System.Windows.Forms.Label()
        Me.txtRmaNote = New System.Windows.Forms.TextBox()
        Me.cmbAltShip = New System.Windows.Forms.ComboBox()
        Me.lblAltShipping = New System.Windows.Forms.Label()
        Me.btnMinus = New System.Windows.Forms.Button()
        Me.btnPlus = New System.Windows.Forms.Button()
        Me.txtLeadTimeDays = New QE_Creator.cIntegerBox(Me.components)
        Me.pnlTemper = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dtGlassProd = New System.Windows.Forms.DateTimePicker()
        Me.dtBranchDel = New System.Windows.Forms.DateTimePicker()
        Me.RMA_id = New System.Windows.Forms.Label()
        Me.lblRMA = New System.Windows.Forms.Label()
        Me.txtRMA = New System.Windows.Forms.TextBox()
        Me.ckRMA = New System.Windows.Forms.CheckBox()
        Me.ckProject = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtInternal = New System.Windows.Forms.TextBox()
        Me.cmbAddon2 = New System.Windows.Forms.ComboBox()
        Me.cmbAddon1 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbAddon3 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtManifest = New System.Windows.Forms.TextBox()
        Me.tLoc = New System.Windows.Forms.ComboBox()
        Me.btnApprove = New System.Windows.Forms.Button()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.cmbPrice = New System.Windows.Forms.ComboBox()
        Me.lblNS = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblTracking = New System.Windows.Forms.Label()
        Me.txtShipTo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.cmbShipTo = New System.Windows.Forms.ComboBox()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblETA = New System.Windows.Forms.Label()
        Me.lblTransfer = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtHolidays = New System.Windows.Forms.TextBox()
        Me.txtDeliveryDays = New System.Windows.Forms.TextBox()
        Me.cmbLeadtimeAddon = New System.Windows.Forms.ComboBox()
        Me.cmbPriority = New System.Windows.Forms.ComboBox()
        Me.dtTransfer = New System.Windows.Forms.DateTimePicker()
        Me.dtETA = New System.Windows.Forms.DateTimePicker()
        Me.dtOrderDate = New System.Windows.Forms.DateTimePicker()
        Me.cmbTransfer = New System.Windows.Forms.ComboBox()
        Me.lblLeadTime = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbOrderType3 = New System.Windows.Forms.ComboBox()
        Me.cmbOrderType2 = New System.Windows.Forms.ComboBox()
        Me.cmbOrderType1 = New System.Windows.Forms.ComboBox()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tItemMaster = New System.Windows.Forms.TextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Status1 = New System.Windows.Forms.StatusStrip()
        Me.ssName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssRole = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssEmail = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLocation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssSO = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.pnlTemper.SuspendLayout()
        Me.Status1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCustomer
        '
        Me.txtCustomer.Enabled = False
        Me.txtCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomer.Location = New System.Drawing.Point(804, 107)
        Me.txtCustomer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(63, 22)
        Me.txtCustomer.TabIndex = 16
        Me.txtCustomer.TabStop = False
        Me.txtCustomer.Text = "119"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Gainsboro
        Me.TextBox1.Location = New System.Drawing.Point(632, 462)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(544, 98)
        Me.TextBox1.TabIndex = 95
        Me.TextBox1.TabStop = False
        '
        'btnCustomer
        '
        Me.btnCustomer.Location = New System.Drawing.Point(632, 431)
        Me.btnCustomer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCustomer.Name = "btnCustomer"
        Me.btnCustomer.Size = New System.Drawing.Size(101, 27)
        Me.btnCustomer.TabIndex = 7
        Me.btnCustomer.TabStop = False
        Me.btnCustomer.Text = "Get customer"
        Me.btnCustomer.UseVisualStyleBackColor = True
        '
        'txtBom
        '
        Me.txtBom.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBom.ForeColor = System.Drawing.Color.Gainsboro
        Me.txtBom.Location = New System.Drawing.Point(9, 462)
        Me.txtBom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBom.Multiline = True
        Me.txtBom.Name = "txtBom"
        Me.txtBom.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBom.Size = New System.Drawing.Size(544, 98)
        Me.txtBom.TabIndex = 11
        Me.txtBom.TabStop = False
        '
        'lblT
        '
        Me.lblT.Location = New System.Drawing.Point(563, 468)
        Me.lblT.Name = "lblT"
        Me.lblT.Size = New System.Drawing.Size(64, 18)
        Me.lblT.TabIndex = 12
        Me.lblT.Text = "timer"
        '
        'txtAssembly
        '
        Me.txtAssembly.Enabled = False
        Me.txtAssembly.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssembly.Location = New System.Drawing.Point(11, 436)
        Me.txtAssembly.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAssembly.Name = "txtAssembly"
        Me.txtAssembly.Size = New System.Drawing.Size(127, 22)
        Me.txtAssembly.TabIndex = 14
        Me.txtAssembly.TabStop = False
        Me.txtAssembly.Text = "Assembly ID"
        '
        'tBuilder
        '
        Me.tBuilder.Location = New System.Drawing.Point(28, 89)
        Me.tBuilder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tBuilder.MaxLength = 50
        Me.tBuilder.Name = "tBuilder"
        Me.tBuilder.Size = New System.Drawing.Size(319, 22)
        Me.tBuilder.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tBuilder, "Builter - Lot - Subdivision")
        '
        'tPO
        '
        Me.tPO.Location = New System.Drawing.Point(28, 44)
        Me.tPO.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tPO.MaxLength = 45
        Me.tPO.Name = "tPO"
        Me.tPO.Size = New System.Drawing.Size(319, 22)
        Me.tPO.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tPO, "Purchase Order")
        '
        'tTracking
        '
        Me.tTracking.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTracking.Location = New System.Drawing.Point(143, 18)
        Me.tTracking.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tTracking.MaxLength = 50
        Me.tTracking.Name = "tTracking"
        Me.tTracking.Size = New System.Drawing.Size(185, 27)
        Me.tTracking.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tTracking, "Tracking ID")
        '
        'tDescription
        '
        Me.tDescription.Location = New System.Drawing.Point(28, 175)
        Me.tDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tDescription.Name = "tDescription"
        Me.tDescription.Size = New System.Drawing.Size(952, 22)
        Me.tDescription.TabIndex = 4
        Me.tDescription.TabStop = False
        Me.ToolTip1.SetToolTip(Me.tDescription, "Unit Description")
        '
        'lblPrice
        '
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.ForeColor = System.Drawing.Color.Red
        Me.lblPrice.Location = New System.Drawing.Point(987, 175)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice.Size = New System.Drawing.Size(107, 22)
        Me.lblPrice.TabIndex = 58
        Me.lblPrice.Tag = ""
        Me.lblPrice.Text = "Price"
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblDelCh)
        Me.Panel1.Controls.Add(Me.txtDelCh)
        Me.Panel1.Controls.Add(Me.lblRmaNote)
        Me.Panel1.Controls.Add(Me.txtRmaNote)
        Me.Panel1.Controls.Add(Me.cmbAltShip)
        Me.Panel1.Controls.Add(Me.lblAltShipping)
        Me.Panel1.Controls.Add(Me.btnMinus)
        Me.Panel1.Controls.Add(Me.btnPlus)
        Me.Panel1.Controls.Add(Me.txtLeadTimeDays)
        Me.Panel1.Controls.Add(Me.pnlTemper)
        Me.Panel1.Controls.Add(Me.RMA_id)
        Me.Panel1.Controls.Add(Me.lblRMA)
        Me.Panel1.Controls.Add(Me.txtRMA)
        Me.Panel1.Controls.Add(Me.ckRMA)
        Me.Panel1.Controls.Add(Me.ckProject)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.txtInternal)
        Me.Panel1.Controls.Add(Me.cmbAddon2)
        Me.Panel1.Controls.Add(Me.cmbAddon1)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.cmbAddon3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtManifest)
        Me.Panel1.Controls.Add(Me.tLoc)
        Me.Panel1.Controls.Add(Me.btnApprove)
        Me.Panel1.Controls.Add(Me.txtPrice)
        Me.Panel1.Controls.Add(Me.cmbPrice)
        Me.Panel1.Controls.Add(Me.lblNS)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.lblTracking)
        Me.Panel1.Controls.Add(Me.txtShipTo)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.lblCustomer)
        Me.Panel1.Controls.Add(Me.cmbShipTo)
        Me.Panel1.Controls.Add(Me.btnImport)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.tTracking)
        Me.Panel1.Controls.Add(Me.lblETA)
        Me.Panel1.Controls.Add(Me.lblTransfer)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtHolidays)
        Me.Panel1.Controls.Add(Me.txtDeliveryDays)
        Me.Panel1.Controls.Add(Me.cmbLeadtimeAddon)
        Me.Panel1.Controls.Add(Me.cmbPriority)
        Me.Panel1.Controls.Add(Me.dtTransfer)
        Me.Panel1.Controls.Add(Me.dtETA)
        Me.Panel1.Controls.Add(Me.dtOrderDate)
        Me.Panel1.Controls.Add(Me.cmbTransfer)
        Me.Panel1.Controls.Add(Me.lblLeadTime)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cmbOrderType3)
        Me.Panel1.Controls.Add(Me.cmbOrderType2)
        Me.Panel1.Controls.Add(Me.cmbOrderType1)
        Me.Panel1.Controls.Add(Me.txtAssembly)
        Me.Panel1.Controls.Add(Me.lblT)
        Me.Panel1.Controls.Add(Me.txtBom)
        Me.Panel1.Controls.Add(Me.txtCustomer)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.btnCustomer)
        Me.Panel1.Location = New System.Drawing.Point(28, 217)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1188, 562)
        Me.Panel1.TabIndex = 6
        '
        'lblDelCh
        '
        Me.lblDelCh.AutoSize = True
        Me.lblDelCh.Location = New System.Drawing.Point(982, 279)
        Me.lblDelCh.Name = "lblDelCh"
        Me.lblDelCh.Size = New System.Drawing.Size(109, 17)
        Me.lblDelCh.TabIndex = 125
        Me.lblDelCh.Text = "Delivery Charge"
        Me.ToolTip1.SetToolTip(Me.lblDelCh, "Jobsite Delivery Charge" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter zero for no-charge")
        Me.lblDelCh.Visible = False
        '
        'txtDelCh
        '
        Me.txtDelCh.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelCh.Location = New System.Drawing.Point(1093, 278)
        Me.txtDelCh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDelCh.Name = "txtDelCh"
        Me.txtDelCh.Size = New System.Drawing.Size(51, 22)
        Me.txtDelCh.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.txtDelCh, "Jobsite Delivery Charge" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter zero for no-charge")
        Me.txtDelCh.Visible = False
        '
        'lblRmaNote
        '
        Me.lblRmaNote.AutoSize = True
        Me.lblRmaNote.Location = New System.Drawing.Point(687, 375)
        Me.lblRmaNote.Name = "lblRmaNote"
        Me.lblRmaNote.Size = New System.Drawing.Size(113, 17)
        Me.lblRmaNote.TabIndex = 123
        Me.lblRmaNote.Text = "Remake Reason"
        Me.lblRmaNote.Visible = False
        '
        'txtRmaNote
        '
        Me.txtRmaNote.Location = New System.Drawing.Point(804, 372)
        Me.txtRmaNote.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRmaNote.MaxLength = 50
        Me.txtRmaNote.Name = "txtRmaNote"
        Me.txtRmaNote.Size = New System.Drawing.Size(315, 22)
        Me.txtRmaNote.TabIndex = 110
        Me.txtRmaNote.Visible = False
        '
        'cmbAltShip
        '
        Me.cmbAltShip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAltShip.DropDownWidth = 140
        Me.cmbAltShip.FormattingEnabled = True
        Me.cmbAltShip.Items.AddRange(New Object() {"Std Route", "Customer Pick Up"})
        Me.cmbAltShip.Location = New System.Drawing.Point(323, 193)
        Me.cmbAltShip.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbAltShip.Name = "cmbAltShip"
        Me.cmbAltShip.Size = New System.Drawing.Size(89, 24)
        Me.cmbAltShip.TabIndex = 121
        '
        'lblAltShipping
        '
        Me.lblAltShipping.AutoSize = True
        Me.lblAltShipping.Location = New System.Drawing.Point(313, 172)
        Me.lblAltShipping.Name = "lblAltShipping"
        Me.lblAltShipping.Size = New System.Drawing.Size(114, 17)
        Me.lblAltShipping.TabIndex = 120
        Me.lblAltShipping.Text = "Shipping Method"
        '
        'btnMinus
        '
        Me.btnMinus.Location = New System.Drawing.Point(5, 242)
        Me.btnMinus.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Size = New System.Drawing.Size(25, 26)
        Me.btnMinus.TabIndex = 118
        Me.btnMinus.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnMinus, "Minus 1 Day")
        Me.btnMinus.UseVisualStyleBackColor = True
        '
        'btnPlus
        '
        Me.btnPlus.Location = New System.Drawing.Point(107, 242)
        Me.btnPlus.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(25, 26)
        Me.btnPlus.TabIndex = 117
        Me.btnPlus.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnPlus, "Plus 1 Day")
        Me.btnPlus.UseVisualStyleBackColor = True
        '
        'txtLeadTimeDays
        '
        Me.txtLeadTimeDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtLeadTimeDays.ForeColor = System.Drawing.Color.Black
        Me.txtLeadTimeDays.Location = New System.Drawing.Point(35, 241)
        Me.txtLeadTimeDays.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtLeadTimeDays.Name = "txtLeadTimeDays"
        Me.txtLeadTimeDays.Size = New System.Drawing.Size(65, 27)
        Me.txtLeadTimeDays.TabIndex = 8
        Me.txtLeadTimeDays.Text = "0"
        '
        'pnlTemper
        '
        Me.pnlTemper.Controls.Add(Me.Label22)
        Me.pnlTemper.Controls.Add(Me.Label23)
        Me.pnlTemper.Controls.Add(Me.dtGlassProd)
        Me.pnlTemper.Controls.Add(Me.dtBranchDel)
        Me.pnlTemper.Location = New System.Drawing.Point(611, 161)
        Me.pnlTemper.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlTemper.Name = "pnlTemper"
        Me.pnlTemper.Size = New System.Drawing.Size(165, 107)
        Me.pnlTemper.TabIndex = 116
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 17)
        Me.Label22.TabIndex = 113
        Me.Label22.Text = "Glass Production Date"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 58)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(142, 17)
        Me.Label23.TabIndex = 115
        Me.Label23.Text = "Branch Delivery Date"
        '
        'dtGlassProd
        '
        Me.dtGlassProd.Enabled = False
        Me.dtGlassProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtGlassProd.Location = New System.Drawing.Point(5, 32)
        Me.dtGlassProd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtGlassProd.Name = "dtGlassProd"
        Me.dtGlassProd.Size = New System.Drawing.Size(148, 22)
        Me.dtGlassProd.TabIndex = 72
        Me.dtGlassProd.TabStop = False
        '
        'dtBranchDel
        '
        Me.dtBranchDel.Enabled = False
        Me.dtBranchDel.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtBranchDel.Location = New System.Drawing.Point(5, 79)
        Me.dtBranchDel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtBranchDel.Name = "dtBranchDel"
        Me.dtBranchDel.Size = New System.Drawing.Size(148, 22)
        Me.dtBranchDel.TabIndex = 114
        Me.dtBranchDel.TabStop = False
        '
        'RMA_id
        '
        Me.RMA_id.AutoSize = True
        Me.RMA_id.Location = New System.Drawing.Point(917, 327)
        Me.RMA_id.Name = "RMA_id"
        Me.RMA_id.Size = New System.Drawing.Size(55, 17)
        Me.RMA_id.TabIndex = 111
        Me.RMA_id.Text = "RMA ID"
        Me.RMA_id.Visible = False
        '
        'lblRMA
        '
        Me.lblRMA.AutoSize = True
        Me.lblRMA.Location = New System.Drawing.Point(801, 327)
        Me.lblRMA.Name = "lblRMA"
        Me.lblRMA.Size = New System.Drawing.Size(91, 17)
        Me.lblRMA.TabIndex = 110
        Me.lblRMA.Text = "Related RMA"
        Me.ToolTip1.SetToolTip(Me.lblRMA, "RMA Number only !" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: RMA01-123")
        Me.lblRMA.Visible = False
        '
        'txtRMA
        '
        Me.txtRMA.Location = New System.Drawing.Point(804, 346)
        Me.txtRMA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRMA.Name = "txtRMA"
        Me.txtRMA.Size = New System.Drawing.Size(315, 22)
        Me.txtRMA.TabIndex = 109
        Me.ToolTip1.SetToolTip(Me.txtRMA, "RMA Number only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example: RMA01-123")
        Me.txtRMA.Visible = False
        '
        'ckRMA
        '
        Me.ckRMA.AutoSize = True
        Me.ckRMA.Location = New System.Drawing.Point(804, 297)
        Me.ckRMA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckRMA.Name = "ckRMA"
        Me.ckRMA.Size = New System.Drawing.Size(137, 21)
        Me.ckRMA.TabIndex = 108
        Me.ckRMA.Text = "Order Is Remake"
        Me.ckRMA.UseVisualStyleBackColor = True
        '
        'ckProject
        '
        Me.ckProject.AutoSize = True
        Me.ckProject.Location = New System.Drawing.Point(804, 278)
        Me.ckProject.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckProject.Name = "ckProject"
        Me.ckProject.Size = New System.Drawing.Size(115, 21)
        Me.ckProject.TabIndex = 107
        Me.ckProject.Text = "Project Order"
        Me.ToolTip1.SetToolTip(Me.ckProject, "Allows manual override of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ship & Transfer dates")
        Me.ckProject.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(23, 85)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 17)
        Me.Label21.TabIndex = 106
        Me.Label21.Text = "Internal note"
        '
        'txtInternal
        '
        Me.txtInternal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInternal.Location = New System.Drawing.Point(143, 82)
        Me.txtInternal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtInternal.MaxLength = 50
        Me.txtInternal.Name = "txtInternal"
        Me.txtInternal.Size = New System.Drawing.Size(293, 22)
        Me.txtInternal.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtInternal, "3rd Party Hardware PO, ect" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not seen by customers")
        '
        'cmbAddon2
        '
        Me.cmbAddon2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAddon2.DropDownWidth = 175
        Me.cmbAddon2.FormattingEnabled = True
        Me.cmbAddon2.Items.AddRange(New Object() {"", "3rd Party Hardware Required", "Powder Coating Required", "RMA"})
        Me.cmbAddon2.Location = New System.Drawing.Point(512, 309)
        Me.cmbAddon2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbAddon2.Name = "cmbAddon2"
        Me.cmbAddon2.Size = New System.Drawing.Size(136, 24)
        Me.cmbAddon2.TabIndex = 14
        '
        'cmbAddon1
        '
        Me.cmbAddon1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAddon1.DropDownWidth = 175
        Me.cmbAddon1.FormattingEnabled = True
        Me.cmbAddon1.Items.AddRange(New Object() {"", "3rd Party Hardware Required", "Powder Coating Required", "RMA"})
        Me.cmbAddon1.Location = New System.Drawing.Point(512, 279)
        Me.cmbAddon1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbAddon1.Name = "cmbAddon1"
        Me.cmbAddon1.Size = New System.Drawing.Size(136, 24)
        Me.cmbAddon1.TabIndex = 13
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(351, 342)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(155, 17)
        Me.Label20.TabIndex = 104
        Me.Label20.Text = "Add-on Product Type 3"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(351, 313)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(155, 17)
        Me.Label19.TabIndex = 103
        Me.Label19.Text = "Add-on Product Type 2"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(351, 282)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(155, 17)
        Me.Label18.TabIndex = 102
        Me.Label18.Text = "Add-on Product Type 1"
        '
        'cmbAddon3
        '
        Me.cmbAddon3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAddon3.DropDownWidth = 175
        Me.cmbAddon3.FormattingEnabled = True
        Me.cmbAddon3.Items.AddRange(New Object() {"", "3rd Party Hardware Required", "Powder Coating Required", "RMA"})
        Me.cmbAddon3.Location = New System.Drawing.Point(512, 338)
        Me.cmbAddon3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbAddon3.Name = "cmbAddon3"
        Me.cmbAddon3.Size = New System.Drawing.Size(136, 24)
        Me.cmbAddon3.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 17)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "Manifest note"
        '
        'txtManifest
        '
        Me.txtManifest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtManifest.Location = New System.Drawing.Point(143, 54)
        Me.txtManifest.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtManifest.MaxLength = 50
        Me.txtManifest.Name = "txtManifest"
        Me.txtManifest.Size = New System.Drawing.Size(293, 22)
        Me.txtManifest.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtManifest, "Prints on Customer facing paperwork")
        '
        'tLoc
        '
        Me.tLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tLoc.DropDownWidth = 100
        Me.tLoc.FormattingEnabled = True
        Me.tLoc.Items.AddRange(New Object() {"01 - Sarasota", "06 - Albemarle", "07 - Port Orange"})
        Me.tLoc.Location = New System.Drawing.Point(335, 22)
        Me.tLoc.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tLoc.Name = "tLoc"
        Me.tLoc.Size = New System.Drawing.Size(101, 24)
        Me.tLoc.TabIndex = 1
        '
        'btnApprove
        '
        Me.btnApprove.Location = New System.Drawing.Point(1093, 17)
        Me.btnApprove.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnApprove.Name = "btnApprove"
        Me.btnApprove.Size = New System.Drawing.Size(81, 27)
        Me.btnApprove.TabIndex = 21
        Me.btnApprove.TabStop = False
        Me.btnApprove.Text = "Approve"
        Me.btnApprove.UseVisualStyleBackColor = True
        Me.btnApprove.Visible = False
        '
        'txtPrice
        '
        Me.txtPrice.Enabled = False
        Me.txtPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(1020, 18)
        Me.txtPrice.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(67, 22)
        Me.txtPrice.TabIndex = 20
        Me.txtPrice.TabStop = False
        Me.txtPrice.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtPrice, "Numeric Entry" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "no dollar signs or comma")
        '
        'cmbPrice
        '
        Me.cmbPrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrice.FormattingEnabled = True
        Me.cmbPrice.Items.AddRange(New Object() {"Use Calculated Net Price", "Enter Project Pricing", "Enter Previously Quoted Price", "Non-RMA Remake (zero cost)"})
        Me.cmbPrice.Location = New System.Drawing.Point(757, 18)
        Me.cmbPrice.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPrice.Name = "cmbPrice"
        Me.cmbPrice.Size = New System.Drawing.Size(257, 24)
        Me.cmbPrice.TabIndex = 19
        '
        'lblNS
        '
        Me.lblNS.AutoSize = True
        Me.lblNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNS.ForeColor = System.Drawing.Color.Red
        Me.lblNS.Location = New System.Drawing.Point(763, 433)
        Me.lblNS.Name = "lblNS"
        Me.lblNS.Size = New System.Drawing.Size(77, 18)
        Me.lblNS.TabIndex = 90
        Me.lblNS.Text = "NetSuite."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(873, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 17)
        Me.Label16.TabIndex = 89
        Me.Label16.Text = "Ship To Address"
        '
        'lblTracking
        '
        Me.lblTracking.AutoSize = True
        Me.lblTracking.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTracking.Location = New System.Drawing.Point(21, 22)
        Me.lblTracking.Name = "lblTracking"
        Me.lblTracking.Size = New System.Drawing.Size(95, 20)
        Me.lblTracking.TabIndex = 89
        Me.lblTracking.Text = "Tracking ID"
        '
        'txtShipTo
        '
        Me.txtShipTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShipTo.ForeColor = System.Drawing.Color.Black
        Me.txtShipTo.Location = New System.Drawing.Point(804, 158)
        Me.txtShipTo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtShipTo.Multiline = True
        Me.txtShipTo.Name = "txtShipTo"
        Me.txtShipTo.ReadOnly = True
        Me.txtShipTo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtShipTo.Size = New System.Drawing.Size(340, 111)
        Me.txtShipTo.TabIndex = 88
        Me.txtShipTo.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(443, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 17)
        Me.Label15.TabIndex = 88
        Me.Label15.Text = "Build Location"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.Location = New System.Drawing.Point(803, 83)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(82, 20)
        Me.lblCustomer.TabIndex = 87
        Me.lblCustomer.Text = "Customer"
        '
        'cmbShipTo
        '
        Me.cmbShipTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShipTo.FormattingEnabled = True
        Me.cmbShipTo.Location = New System.Drawing.Point(871, 130)
        Me.cmbShipTo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbShipTo.Name = "cmbShipTo"
        Me.cmbShipTo.Size = New System.Drawing.Size(273, 24)
        Me.cmbShipTo.TabIndex = 15
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.Location = New System.Drawing.Point(963, 430)
        Me.btnImport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(213, 27)
        Me.btnImport.TabIndex = 17
        Me.btnImport.Text = "Create Sales Order"
        Me.ToolTip1.SetToolTip(Me.btnImport, "One line sales order of master assembly item at Net price" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sub-assembly items build from BOM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Added t" & _
        "o master assembly ")
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(28, 174)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 17)
        Me.Label13.TabIndex = 83
        Me.Label13.Text = "Transfer"
        Me.ToolTip1.SetToolTip(Me.Label13, "Adds 1 Day lead time")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(161, 172)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 17)
        Me.Label12.TabIndex = 82
        Me.Label12.Text = "Shipping Turnaround"
        Me.ToolTip1.SetToolTip(Me.Label12, "Rush drops 2 days lead time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Project adds 5 days lead time")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(161, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 17)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "Lead Time Add-On"
        Me.ToolTip1.SetToolTip(Me.Label11, "NORREVO add 1 day to lead time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Oversized adds 2 days to lead time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Powdercoat ad" & _
        "ds 14 days to lead time")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(28, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 17)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "Date Order Received"
        Me.ToolTip1.SetToolTip(Me.Label10, "Plus or minus 5 days allowed")
        '
        'lblETA
        '
        Me.lblETA.AutoSize = True
        Me.lblETA.Location = New System.Drawing.Point(435, 172)
        Me.lblETA.Name = "lblETA"
        Me.lblETA.Size = New System.Drawing.Size(159, 17)
        Me.lblETA.TabIndex = 79
        Me.lblETA.Text = "Estimated Delivery Date"
        '
        'lblTransfer
        '
        Me.lblTransfer.AutoSize = True
        Me.lblTransfer.Location = New System.Drawing.Point(435, 220)
        Me.lblTransfer.Name = "lblTransfer"
        Me.lblTransfer.Size = New System.Drawing.Size(116, 17)
        Me.lblTransfer.TabIndex = 78
        Me.lblTransfer.Text = "Transfer By Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(193, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 17)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "Delivery Days"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(291, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 17)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "Holidays"
        '
        'txtHolidays
        '
        Me.txtHolidays.Enabled = False
        Me.txtHolidays.Location = New System.Drawing.Point(293, 130)
        Me.txtHolidays.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtHolidays.Name = "txtHolidays"
        Me.txtHolidays.Size = New System.Drawing.Size(251, 22)
        Me.txtHolidays.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtHolidays, "Purchase Order")
        '
        'txtDeliveryDays
        '
        Me.txtDeliveryDays.Location = New System.Drawing.Point(195, 130)
        Me.txtDeliveryDays.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDeliveryDays.MaxLength = 5
        Me.txtDeliveryDays.Name = "txtDeliveryDays"
        Me.txtDeliveryDays.Size = New System.Drawing.Size(92, 22)
        Me.txtDeliveryDays.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtDeliveryDays, "Location")
        '
        'cmbLeadtimeAddon
        '
        Me.cmbLeadtimeAddon.FormattingEnabled = True
        Me.cmbLeadtimeAddon.Items.AddRange(New Object() {"None", "NORREVO Application", "Oversized Glass", "Powder Coat"})
        Me.cmbLeadtimeAddon.Location = New System.Drawing.Point(164, 240)
        Me.cmbLeadtimeAddon.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbLeadtimeAddon.Name = "cmbLeadtimeAddon"
        Me.cmbLeadtimeAddon.Size = New System.Drawing.Size(139, 24)
        Me.cmbLeadtimeAddon.TabIndex = 9
        Me.cmbLeadtimeAddon.Text = "None"
        Me.ToolTip1.SetToolTip(Me.cmbLeadtimeAddon, "NORREVO add 1 day to lead time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Oversized adds 2 days to lead time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Powdercoat ad" & _
        "ds 14 days to lead time")
        '
        'cmbPriority
        '
        Me.cmbPriority.FormattingEnabled = True
        Me.cmbPriority.Items.AddRange(New Object() {"Regular Priority", "Rush / Expedited", "Project Quantity", "Rush Glass Delivery"})
        Me.cmbPriority.Location = New System.Drawing.Point(164, 193)
        Me.cmbPriority.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Size = New System.Drawing.Size(139, 24)
        Me.cmbPriority.TabIndex = 7
        Me.cmbPriority.Text = "Regular Priority"
        Me.ToolTip1.SetToolTip(Me.cmbPriority, "Rush drops 2 days lead time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Project adds 5 days lead time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rush " & _
        "Glass drops 1 day from glass turn around ")
        '
        'dtTransfer
        '
        Me.dtTransfer.Enabled = False
        Me.dtTransfer.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTransfer.Location = New System.Drawing.Point(436, 240)
        Me.dtTransfer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtTransfer.Name = "dtTransfer"
        Me.dtTransfer.Size = New System.Drawing.Size(148, 22)
        Me.dtTransfer.TabIndex = 71
        Me.dtTransfer.TabStop = False
        '
        'dtETA
        '
        Me.dtETA.Enabled = False
        Me.dtETA.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtETA.Location = New System.Drawing.Point(436, 193)
        Me.dtETA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtETA.Name = "dtETA"
        Me.dtETA.Size = New System.Drawing.Size(148, 22)
        Me.dtETA.TabIndex = 70
        Me.dtETA.TabStop = False
        '
        'dtOrderDate
        '
        Me.dtOrderDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtOrderDate.Location = New System.Drawing.Point(31, 130)
        Me.dtOrderDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtOrderDate.Name = "dtOrderDate"
        Me.dtOrderDate.Size = New System.Drawing.Size(148, 22)
        Me.dtOrderDate.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.dtOrderDate, "Plus or minus 5 days allowed")
        '
        'cmbTransfer
        '
        Me.cmbTransfer.FormattingEnabled = True
        Me.cmbTransfer.Items.AddRange(New Object() {"Y", "N"})
        Me.cmbTransfer.Location = New System.Drawing.Point(35, 193)
        Me.cmbTransfer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbTransfer.Name = "cmbTransfer"
        Me.cmbTransfer.Size = New System.Drawing.Size(87, 24)
        Me.cmbTransfer.TabIndex = 6
        Me.cmbTransfer.Text = "N"
        Me.ToolTip1.SetToolTip(Me.cmbTransfer, "Adds 1 Day lead time")
        '
        'lblLeadTime
        '
        Me.lblLeadTime.AutoSize = True
        Me.lblLeadTime.Location = New System.Drawing.Point(28, 220)
        Me.lblLeadTime.Name = "lblLeadTime"
        Me.lblLeadTime.Size = New System.Drawing.Size(111, 17)
        Me.lblLeadTime.TabIndex = 67
        Me.lblLeadTime.Text = "Lead Time Days"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 279)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 17)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Product Type 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 306)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 17)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Product Type 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 337)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 17)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Product Type 3"
        '
        'cmbOrderType3
        '
        Me.cmbOrderType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderType3.DropDownWidth = 175
        Me.cmbOrderType3.FormattingEnabled = True
        Me.cmbOrderType3.Items.AddRange(New Object() {"N/A", "Pacific Series", "Atlantic Series", "Atlantic Hybrid", "Atlantic Panel", "Caribbean Series", "Standard Gulf Series", "Specialty Gulf Series", "Tempered Glass only", "Pacific Hardware only", "Atlantic Hardware only", "Standard Gulf Hardware", "Specialty Gulf Hardware"})
        Me.cmbOrderType3.Location = New System.Drawing.Point(152, 338)
        Me.cmbOrderType3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbOrderType3.Name = "cmbOrderType3"
        Me.cmbOrderType3.Size = New System.Drawing.Size(136, 24)
        Me.cmbOrderType3.TabIndex = 12
        '
        'cmbOrderType2
        '
        Me.cmbOrderType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderType2.DropDownWidth = 175
        Me.cmbOrderType2.FormattingEnabled = True
        Me.cmbOrderType2.Items.AddRange(New Object() {"N/A", "Pacific Series", "Atlantic Series", "Atlantic Hybrid", "Atlantic Panel", "Caribbean Series", "Standard Gulf Series", "Specialty Gulf Series", "Tempered Glass only", "Pacific Hardware only", "Atlantic Hardware only", "Standard Gulf Hardware", "Specialty Gulf Hardware"})
        Me.cmbOrderType2.Location = New System.Drawing.Point(152, 309)
        Me.cmbOrderType2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbOrderType2.Name = "cmbOrderType2"
        Me.cmbOrderType2.Size = New System.Drawing.Size(136, 24)
        Me.cmbOrderType2.TabIndex = 11
        '
        'cmbOrderType1
        '
        Me.cmbOrderType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderType1.DropDownWidth = 175
        Me.cmbOrderType1.FormattingEnabled = True
        Me.cmbOrderType1.Items.AddRange(New Object() {"N/A", "Pacific Series", "Atlantic Series", "Atlantic Hybrid", "Atlantic Panel", "Caribbean Series", "Standard Gulf Series", "Specialty Gulf Series", "Tempered Glass only", "Pacific Hardware only", "Atlantic Hardware only", "Standard Gulf Hardware", "Specialty Gulf Hardware"})
        Me.cmbOrderType1.Location = New System.Drawing.Point(152, 279)
        Me.cmbOrderType1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbOrderType1.Name = "cmbOrderType1"
        Me.cmbOrderType1.Size = New System.Drawing.Size(136, 24)
        Me.cmbOrderType1.TabIndex = 10
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(1099, 171)
        Me.btnSubmit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(117, 28)
        Me.btnSubmit.TabIndex = 5
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Location = New System.Drawing.Point(717, 44)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(499, 74)
        Me.txtNote.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtNote, "Notes to communicate a customer Need or Request")
        '
        'tItemMaster
        '
        Me.tItemMaster.Location = New System.Drawing.Point(28, 146)
        Me.tItemMaster.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tItemMaster.Name = "tItemMaster"
        Me.tItemMaster.Size = New System.Drawing.Size(319, 22)
        Me.tItemMaster.TabIndex = 3
        Me.tItemMaster.TabStop = False
        Me.ToolTip1.SetToolTip(Me.tItemMaster, "Item Master")
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Location = New System.Drawing.Point(715, 25)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(160, 17)
        Me.lblNote.TabIndex = 15
        Me.lblNote.Text = "Customers Notes to PRINEMEX:"
        Me.ToolTip1.SetToolTip(Me.lblNote, "Customer communication message")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(25, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 17)
        Me.Label8.TabIndex = 86
        Me.Label8.Text = "PO Number"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(29, 127)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 17)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "Item ID - Description"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(25, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(224, 17)
        Me.Label17.TabIndex = 90
        Me.Label17.Text = "Builder - Subdivision - Lot Number"
        '
        'Status1
        '
        Me.Status1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Status1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssName, Me.ssRole, Me.ssEmail, Me.ssLocation, Me.ssSO, Me.ssVersion})
        Me.Status1.Location = New System.Drawing.Point(0, 782)
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(1237, 25)
        Me.Status1.TabIndex = 91
        Me.Status1.Text = "StatusStrip1"
        '
        'ssName
        '
        Me.ssName.Name = "ssName"
        Me.ssName.Size = New System.Drawing.Size(203, 20)
        Me.ssName.Spring = True
        Me.ssName.Text = "Name"
        '
        'ssRole
        '
        Me.ssRole.Name = "ssRole"
        Me.ssRole.Size = New System.Drawing.Size(203, 20)
        Me.ssRole.Spring = True
        Me.ssRole.Text = "Role"
        '
        'ssEmail
        '
        Me.ssEmail.Name = "ssEmail"
        Me.ssEmail.Size = New System.Drawing.Size(203, 20)
        Me.ssEmail.Spring = True
        '
        'ssLocation
        '
        Me.ssLocation.Name = "ssLocation"
        Me.ssLocation.Size = New System.Drawing.Size(203, 20)
        Me.ssLocation.Spring = True
        Me.ssLocation.Text = "Status: "
        Me.ssLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ssSO
        '
        Me.ssSO.Name = "ssSO"
        Me.ssSO.Size = New System.Drawing.Size(203, 20)
        Me.ssSO.Spring = True
        Me.ssSO.Text = "Ready"
        Me.ssSO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssVersion
        '
        Me.ssVersion.Name = "ssVersion"
        Me.ssVersion.Size = New System.Drawing.Size(203, 20)
        Me.ssVersion.Spring = True
        '
        'frmSalesOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1237, 807)
        Me.Controls.Add(Me.Status1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.tItemMaster)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.tDescription)
        Me.Controls.Add(Me.tBuilder)
        Me.Controls.Add(Me.tPO)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmSalesOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sales Order Import"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlTemper.ResumeLayout(False)
        Me.pnlTemper.PerformLayout()
        Me.Status1.ResumeLayout(False)
        Me.Status1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
