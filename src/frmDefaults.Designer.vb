Partial Class frmDefaults
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefaults))
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblWallDist = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmbGTW_Offset = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cmbGTW_Standard = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtClipEdge = New QE_Creator.DimensionBox(Me.components)
        Me.txtHngBtm = New QE_Creator.DimensionBox(Me.components)
        Me.txtHngTop = New QE_Creator.DimensionBox(Me.components)
        Me.btnFabDetail = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lblRec5 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lblRec1 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblRec4 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblRec2 = New System.Windows.Forms.Label()
        Me.lblRec3 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtPrev = New QE_Creator.DimensionBox(Me.components)
        Me.txtMin1 = New QE_Creator.DimensionBox(Me.components)
        Me.txtMin0 = New QE_Creator.DimensionBox(Me.components)
        Me.txtMin2 = New QE_Creator.DimensionBox(Me.components)
        Me.txtMin3 = New QE_Creator.DimensionBox(Me.components)
        Me.ckAutoClamp = New System.Windows.Forms.CheckBox()
        Me.txtEdge1 = New QE_Creator.DimensionBox(Me.components)
        Me.txtEdge2 = New QE_Creator.DimensionBox(Me.components)
        Me.txtEdge3 = New QE_Creator.DimensionBox(Me.components)
        Me.Label43 = New System.Windows.Forms.Label()
        Me.tCust1 = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.tCust2 = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.ckCompressClips = New System.Windows.Forms.CheckBox()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.txtPB = New QE_Creator.DimensionBox(Me.components)
        Me.txtPE = New QE_Creator.DimensionBox(Me.components)
        Me.ckTwoPoints = New System.Windows.Forms.CheckBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.cmbHandle = New System.Windows.Forms.ComboBox()
        Me.cmbStdHeavy = New System.Windows.Forms.ComboBox()
        Me.cmbHingePivot = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.cmbPanelInstallW = New System.Windows.Forms.ComboBox()
        Me.cmbOptionTop = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.cmbPanelInstallB = New System.Windows.Forms.ComboBox()
        Me.cmbOptionGL = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.ckOptExcludeHinge = New System.Windows.Forms.CheckBox()
        Me.cmbBlockOption = New System.Windows.Forms.ComboBox()
        Me.cmbGTWoption = New System.Windows.Forms.ComboBox()
        Me.cmbChanFab = New System.Windows.Forms.ComboBox()
        Me.cmbHdrFab = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbOptionKD = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbDrDam = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbDrSweep = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmbDrStrike = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbHngSeal = New System.Windows.Forms.ComboBox()
        Me.ckHDMM = New System.Windows.Forms.CheckBox()
        Me.cmbDefaultHinge = New System.Windows.Forms.ComboBox()
        Me.ckMiter90 = New System.Windows.Forms.CheckBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.cmbWHD = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.cmbPV = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.cmbBNO = New System.Windows.Forms.ComboBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbTCP = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbTCL = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbTHI = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbBCP = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbBCL = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbBLO = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbBHI = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbWCP = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbWCL = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbWLO = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbWHI = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbWNO = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbDD = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbSW = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbSL = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbHS = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbStr = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTop = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbBtmH = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbOb = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSB = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbFB = New System.Windows.Forms.ComboBox()
        Me.ckOutside = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TwoWall = New System.Windows.Forms.RadioButton()
        Me.TwoBtm = New System.Windows.Forms.RadioButton()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.frmHandle = New System.Windows.Forms.Panel()
        Me.cmbHole = New System.Windows.Forms.ComboBox()
        Me.cmbHandlePositioning = New System.Windows.Forms.ComboBox()
        Me.TwoBtmAndWall = New System.Windows.Forms.RadioButton()
        Me.cmbDefaultPivot = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbBtmP = New System.Windows.Forms.ComboBox()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.frmHandle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(21, 9)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(320, 17)
        Me.Label42.TabIndex = 130
        Me.Label42.Text = "Vertical Hinge, Clamp && Clip Position Rules"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(299, 43)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(110, 17)
        Me.Label41.TabIndex = 70
        Me.Label41.Text = "Inches from Top"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(19, 43)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(121, 17)
        Me.Label40.TabIndex = 71
        Me.Label40.Text = "Hinges positioned"
        '
        'lblWallDist
        '
        Me.lblWallDist.AutoSize = True
        Me.lblWallDist.Location = New System.Drawing.Point(299, 106)
        Me.lblWallDist.Name = "lblWallDist"
        Me.lblWallDist.Size = New System.Drawing.Size(110, 17)
        Me.lblWallDist.TabIndex = 73
        Me.lblWallDist.Text = "Inches from Top"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(20, 106)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(170, 17)
        Me.Label38.TabIndex = 74
        Me.Label38.Text = "Clamps && Clips positioned"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(299, 74)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(129, 17)
        Me.Label37.TabIndex = 76
        Me.Label37.Text = "Inches from Bottom"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmbGTW_Offset)
        Me.Panel2.Controls.Add(Me.Label68)
        Me.Panel2.Controls.Add(Me.cmbGTW_Standard)
        Me.Panel2.Controls.Add(Me.Label69)
        Me.Panel2.Controls.Add(Me.txtClipEdge)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.txtHngBtm)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.lblWallDist)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.txtHngTop)
        Me.Panel2.Controls.Add(Me.btnFabDetail)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Location = New System.Drawing.Point(19, 356)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(620, 208)
        Me.Panel2.TabIndex = 1
        '
        'cmbGTW_Offset
        '
        Me.cmbGTW_Offset.FormattingEnabled = True
        Me.cmbGTW_Offset.Items.AddRange(New Object() {"U-Notch", "V-Notch", "FabHole", "F - U Notch", "G - U Notch", "Q - U Notch", "N - U Notch", "O - U Notch", "P - U Notch", "L - U Notch", "I - V Notch", "J - V Notch"})
        Me.cmbGTW_Offset.Location = New System.Drawing.Point(200, 170)
        Me.cmbGTW_Offset.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbGTW_Offset.Name = "cmbGTW_Offset"
        Me.cmbGTW_Offset.Size = New System.Drawing.Size(121, 24)
        Me.cmbGTW_Offset.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbGTW_Offset, "Offset Back GTW (SGC037) Clamps")
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(21, 176)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(165, 17)
        Me.Label68.TabIndex = 91
        Me.Label68.Text = "GTW Clamp Offset Back "
        Me.ToolTip1.SetToolTip(Me.Label68, "Offset Back GTW (SGC037) Clamps")
        '
        'cmbGTW_Standard
        '
        Me.cmbGTW_Standard.FormattingEnabled = True
        Me.cmbGTW_Standard.Items.AddRange(New Object() {"U-Notch", "V-Notch", "FabHole", "F - U Notch", "G - U Notch", "Q - U Notch", "N - U Notch", "O - U Notch", "P - U Notch", "L - U Notch", "I - V Notch", "J - V Notch"})
        Me.cmbGTW_Standard.Location = New System.Drawing.Point(200, 140)
        Me.cmbGTW_Standard.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbGTW_Standard.Name = "cmbGTW_Standard"
        Me.cmbGTW_Standard.Size = New System.Drawing.Size(121, 24)
        Me.cmbGTW_Standard.TabIndex = 3
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(20, 143)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(158, 17)
        Me.Label69.TabIndex = 89
        Me.Label69.Text = "GTW Clamp Fabrication"
        '
        'txtClipEdge
        '
        Me.txtClipEdge.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtClipEdge.ForeColor = System.Drawing.Color.Black
        Me.txtClipEdge.Location = New System.Drawing.Point(200, 100)
        Me.txtClipEdge.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtClipEdge.Name = "txtClipEdge"
        Me.txtClipEdge.Size = New System.Drawing.Size(85, 27)
        Me.txtClipEdge.TabIndex = 2
        Me.txtClipEdge.Text = "0"
        '
        'txtHngBtm
        '
        Me.txtHngBtm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtHngBtm.ForeColor = System.Drawing.Color.Black
        Me.txtHngBtm.Location = New System.Drawing.Point(200, 69)
        Me.txtHngBtm.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtHngBtm.Name = "txtHngBtm"
        Me.txtHngBtm.Size = New System.Drawing.Size(85, 27)
        Me.txtHngBtm.TabIndex = 1
        Me.txtHngBtm.Text = "0"
        '
        'txtHngTop
        '
        Me.txtHngTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtHngTop.ForeColor = System.Drawing.Color.Black
        Me.txtHngTop.Location = New System.Drawing.Point(200, 38)
        Me.txtHngTop.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtHngTop.Name = "txtHngTop"
        Me.txtHngTop.Size = New System.Drawing.Size(85, 27)
        Me.txtHngTop.TabIndex = 0
        Me.txtHngTop.Text = "0"
        '
        'btnFabDetail
        '
        Me.btnFabDetail.Location = New System.Drawing.Point(380, 156)
        Me.btnFabDetail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnFabDetail.Name = "btnFabDetail"
        Me.btnFabDetail.Size = New System.Drawing.Size(213, 31)
        Me.btnFabDetail.TabIndex = 5
        Me.btnFabDetail.Text = "Glass Cutout Fabrication"
        Me.btnFabDetail.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(59, 170)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(162, 17)
        Me.Label57.TabIndex = 41
        Me.Label57.Text = "Panel width greater than"
        '
        'lblRec5
        '
        Me.lblRec5.AutoSize = True
        Me.lblRec5.Location = New System.Drawing.Point(333, 170)
        Me.lblRec5.Name = "lblRec5"
        Me.lblRec5.Size = New System.Drawing.Size(70, 17)
        Me.lblRec5.TabIndex = 43
        Me.lblRec5.Text = "receive 2 "
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(17, 46)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(213, 17)
        Me.Label55.TabIndex = 44
        Me.Label55.Text = "Panel width less than or equal to"
        '
        'lblRec1
        '
        Me.lblRec1.AutoSize = True
        Me.lblRec1.Location = New System.Drawing.Point(333, 46)
        Me.lblRec1.Name = "lblRec1"
        Me.lblRec1.Size = New System.Drawing.Size(90, 17)
        Me.lblRec1.TabIndex = 46
        Me.lblRec1.Text = "receive none"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(511, 170)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(83, 17)
        Me.Label53.TabIndex = 47
        Me.Label53.Text = "Inches inset"
        '
        'lblRec4
        '
        Me.lblRec4.AutoSize = True
        Me.lblRec4.Location = New System.Drawing.Point(333, 139)
        Me.lblRec4.Name = "lblRec4"
        Me.lblRec4.Size = New System.Drawing.Size(70, 17)
        Me.lblRec4.TabIndex = 51
        Me.lblRec4.Text = "receive 2 "
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(511, 139)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(83, 17)
        Me.Label51.TabIndex = 52
        Me.Label51.Text = "Inches inset"
        '
        'lblRec2
        '
        Me.lblRec2.AutoSize = True
        Me.lblRec2.Location = New System.Drawing.Point(333, 78)
        Me.lblRec2.Name = "lblRec2"
        Me.lblRec2.Size = New System.Drawing.Size(126, 17)
        Me.lblRec2.TabIndex = 56
        Me.lblRec2.Text = "receive 1 centered"
        '
        'lblRec3
        '
        Me.lblRec3.AutoSize = True
        Me.lblRec3.Location = New System.Drawing.Point(333, 108)
        Me.lblRec3.Name = "lblRec3"
        Me.lblRec3.Size = New System.Drawing.Size(70, 17)
        Me.lblRec3.TabIndex = 61
        Me.lblRec3.Text = "receive 2 "
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(511, 108)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(83, 17)
        Me.Label48.TabIndex = 62
        Me.Label48.Text = "Inches inset"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(17, 78)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(213, 17)
        Me.Label47.TabIndex = 66
        Me.Label47.Text = "Panel width less than or equal to"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(17, 108)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(213, 17)
        Me.Label46.TabIndex = 67
        Me.Label46.Text = "Panel width less than or equal to"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(17, 139)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(213, 17)
        Me.Label45.TabIndex = 68
        Me.Label45.Text = "Panel width less than or equal to"
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(8, 194)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(587, 70)
        Me.Label44.TabIndex = 71
        Me.Label44.Text = resources.GetString("Label44.Text")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtPrev)
        Me.Panel1.Controls.Add(Me.txtMin1)
        Me.Panel1.Controls.Add(Me.txtMin0)
        Me.Panel1.Controls.Add(Me.txtMin2)
        Me.Panel1.Controls.Add(Me.txtMin3)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.ckAutoClamp)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.txtEdge1)
        Me.Panel1.Controls.Add(Me.txtEdge2)
        Me.Panel1.Controls.Add(Me.txtEdge3)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.lblRec3)
        Me.Panel1.Controls.Add(Me.lblRec2)
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.lblRec4)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.lblRec1)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.lblRec5)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Location = New System.Drawing.Point(19, 575)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(620, 267)
        Me.Panel1.TabIndex = 2
        '
        'txtPrev
        '
        Me.txtPrev.Enabled = False
        Me.txtPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPrev.ForeColor = System.Drawing.Color.Black
        Me.txtPrev.Location = New System.Drawing.Point(236, 164)
        Me.txtPrev.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtPrev.Name = "txtPrev"
        Me.txtPrev.Size = New System.Drawing.Size(85, 27)
        Me.txtPrev.TabIndex = 4
        Me.txtPrev.Text = "0"
        '
        'txtMin1
        '
        Me.txtMin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtMin1.ForeColor = System.Drawing.Color.Black
        Me.txtMin1.Location = New System.Drawing.Point(236, 71)
        Me.txtMin1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtMin1.Name = "txtMin1"
        Me.txtMin1.Size = New System.Drawing.Size(85, 27)
        Me.txtMin1.TabIndex = 1
        Me.txtMin1.Text = "0"
        '
        'txtMin0
        '
        Me.txtMin0.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtMin0.ForeColor = System.Drawing.Color.Black
        Me.txtMin0.Location = New System.Drawing.Point(236, 41)
        Me.txtMin0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtMin0.Name = "txtMin0"
        Me.txtMin0.Size = New System.Drawing.Size(85, 27)
        Me.txtMin0.TabIndex = 0
        Me.txtMin0.Text = "0"
        '
        'txtMin2
        '
        Me.txtMin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtMin2.ForeColor = System.Drawing.Color.Black
        Me.txtMin2.Location = New System.Drawing.Point(236, 103)
        Me.txtMin2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtMin2.Name = "txtMin2"
        Me.txtMin2.Size = New System.Drawing.Size(85, 27)
        Me.txtMin2.TabIndex = 2
        Me.txtMin2.Text = "0"
        '
        'txtMin3
        '
        Me.txtMin3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtMin3.ForeColor = System.Drawing.Color.Black
        Me.txtMin3.Location = New System.Drawing.Point(236, 134)
        Me.txtMin3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtMin3.Name = "txtMin3"
        Me.txtMin3.Size = New System.Drawing.Size(85, 27)
        Me.txtMin3.TabIndex = 3
        Me.txtMin3.Text = "0"
        '
        'ckAutoClamp
        '
        Me.ckAutoClamp.AutoSize = True
        Me.ckAutoClamp.Location = New System.Drawing.Point(456, 34)
        Me.ckAutoClamp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckAutoClamp.Name = "ckAutoClamp"
        Me.ckAutoClamp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckAutoClamp.Size = New System.Drawing.Size(156, 21)
        Me.ckAutoClamp.TabIndex = 8
        Me.ckAutoClamp.Text = "&Auto Locate Clamps"
        Me.ckAutoClamp.UseVisualStyleBackColor = True
        '
        'txtEdge1
        '
        Me.txtEdge1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtEdge1.ForeColor = System.Drawing.Color.Black
        Me.txtEdge1.Location = New System.Drawing.Point(411, 103)
        Me.txtEdge1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtEdge1.Name = "txtEdge1"
        Me.txtEdge1.Size = New System.Drawing.Size(85, 27)
        Me.txtEdge1.TabIndex = 5
        Me.txtEdge1.Text = "0"
        '
        'txtEdge2
        '
        Me.txtEdge2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtEdge2.ForeColor = System.Drawing.Color.Black
        Me.txtEdge2.Location = New System.Drawing.Point(411, 134)
        Me.txtEdge2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtEdge2.Name = "txtEdge2"
        Me.txtEdge2.Size = New System.Drawing.Size(85, 27)
        Me.txtEdge2.TabIndex = 6
        Me.txtEdge2.Text = "0"
        '
        'txtEdge3
        '
        Me.txtEdge3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtEdge3.ForeColor = System.Drawing.Color.Black
        Me.txtEdge3.Location = New System.Drawing.Point(411, 165)
        Me.txtEdge3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtEdge3.Name = "txtEdge3"
        Me.txtEdge3.Size = New System.Drawing.Size(85, 27)
        Me.txtEdge3.TabIndex = 7
        Me.txtEdge3.Text = "0"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(17, 11)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(287, 17)
        Me.Label43.TabIndex = 133
        Me.Label43.Text = "Horizontal Clamp && Clip Position Rules"
        '
        'tCust1
        '
        Me.tCust1.Enabled = False
        Me.tCust1.Location = New System.Drawing.Point(1019, 31)
        Me.tCust1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tCust1.Name = "tCust1"
        Me.tCust1.Size = New System.Drawing.Size(60, 22)
        Me.tCust1.TabIndex = 157
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(1389, 802)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tCust2
        '
        Me.tCust2.Enabled = False
        Me.tCust2.Location = New System.Drawing.Point(1084, 31)
        Me.tCust2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tCust2.Name = "tCust2"
        Me.tCust2.Size = New System.Drawing.Size(251, 22)
        Me.tCust2.TabIndex = 158
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(1307, 802)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 30)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(1065, 308)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(143, 18)
        Me.Label73.TabIndex = 196
        Me.Label73.Text = "Setting Block Option"
        Me.ToolTip1.SetToolTip(Me.Label73, "Half Moon Metal Dam for Door Opening ")
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(1069, 276)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(139, 18)
        Me.Label72.TabIndex = 195
        Me.Label72.Text = "GTW Clamp Option"
        Me.ToolTip1.SetToolTip(Me.Label72, "Half Moon Metal Dam for Door Opening ")
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(1080, 244)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(128, 18)
        Me.Label70.TabIndex = 194
        Me.Label70.Text = "U-Channel Cutting"
        Me.ToolTip1.SetToolTip(Me.Label70, "Half Moon Metal Dam for Door Opening ")
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(1101, 212)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(106, 18)
        Me.Label71.TabIndex = 193
        Me.Label71.Text = "Header Cutting"
        Me.ToolTip1.SetToolTip(Me.Label71, "Half Moon Metal Dam for Door Opening ")
        '
        'ckCompressClips
        '
        Me.ckCompressClips.AutoSize = True
        Me.ckCompressClips.Location = New System.Drawing.Point(757, 65)
        Me.ckCompressClips.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckCompressClips.Name = "ckCompressClips"
        Me.ckCompressClips.Size = New System.Drawing.Size(187, 38)
        Me.ckCompressClips.TabIndex = 185
        Me.ckCompressClips.Text = "Panel Clips w/set screws " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when No-Fab selected"
        Me.ToolTip1.SetToolTip(Me.ckCompressClips, "C-NFCLAMP- " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "No Fab Clips with Set Screws" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "W" &
        "hen Clips Selected")
        Me.ckCompressClips.UseVisualStyleBackColor = True
        '
        'btnDefault
        '
        Me.btnDefault.Location = New System.Drawing.Point(1341, 31)
        Me.btnDefault.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(27, 23)
        Me.btnDefault.TabIndex = 262
        Me.ToolTip1.SetToolTip(Me.btnDefault, "Green if Customer Defaults Used")
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'txtPB
        '
        Me.txtPB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPB.ForeColor = System.Drawing.Color.Black
        Me.txtPB.Location = New System.Drawing.Point(164, 32)
        Me.txtPB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPB.Name = "txtPB"
        Me.txtPB.Size = New System.Drawing.Size(75, 24)
        Me.txtPB.TabIndex = 269
        Me.txtPB.Text = "31"
        Me.ToolTip1.SetToolTip(Me.txtPB, "Distance From Bottom of Door to Lower Hole ")
        '
        'txtPE
        '
        Me.txtPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPE.ForeColor = System.Drawing.Color.Black
        Me.txtPE.Location = New System.Drawing.Point(164, 4)
        Me.txtPE.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPE.Name = "txtPE"
        Me.txtPE.Size = New System.Drawing.Size(75, 24)
        Me.txtPE.TabIndex = 268
        Me.txtPE.Text = "3"
        Me.ToolTip1.SetToolTip(Me.txtPE, "Distance From Edge of Door")
        '
        'ckTwoPoints
        '
        Me.ckTwoPoints.AutoSize = True
        Me.ckTwoPoints.Location = New System.Drawing.Point(757, 40)
        Me.ckTwoPoints.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckTwoPoints.Name = "ckTwoPoints"
        Me.ckTwoPoints.Size = New System.Drawing.Size(147, 21)
        Me.ckTwoPoints.TabIndex = 275
        Me.ckTwoPoints.Text = "Override Mounting"
        Me.ToolTip1.SetToolTip(Me.ckTwoPoints, "Override Error recommending " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "two mechanical points of contact " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for pane" &
        "l installation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.ckTwoPoints.UseVisualStyleBackColor = True
        Me.ckTwoPoints.Visible = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(487, 186)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(54, 18)
        Me.Label67.TabIndex = 175
        Me.Label67.Text = "Handle"
        '
        'cmbHandle
        '
        Me.cmbHandle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHandle.DropDownWidth = 145
        Me.cmbHandle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHandle.FormattingEnabled = True
        Me.cmbHandle.Items.AddRange(New Object() {"8 C-Pull", "8 Ladder Pull", "8 Traditional", "8 Square Pul", "8 Mitered Pull", "8 Arched Pull", "6 C-Pull", "6 Ladder Pull", "6 Traditional", "6 Square Pul", "6 Mitered Pull", "6 Arched Pull", "8- 20 C-pull Combo"})
        Me.cmbHandle.Location = New System.Drawing.Point(589, 183)
        Me.cmbHandle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.Size = New System.Drawing.Size(126, 26)
        Me.cmbHandle.TabIndex = 166
        '
        'cmbStdHeavy
        '
        Me.cmbStdHeavy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStdHeavy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStdHeavy.FormattingEnabled = True
        Me.cmbStdHeavy.Items.AddRange(New Object() {"Standard", "Heavy Duty"})
        Me.cmbStdHeavy.Location = New System.Drawing.Point(1256, 86)
        Me.cmbStdHeavy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbStdHeavy.Name = "cmbStdHeavy"
        Me.cmbStdHeavy.Size = New System.Drawing.Size(171, 26)
        Me.cmbStdHeavy.TabIndex = 165
        Me.cmbStdHeavy.Visible = False
        '
        'cmbHingePivot
        '
        Me.cmbHingePivot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHingePivot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHingePivot.FormattingEnabled = True
        Me.cmbHingePivot.Items.AddRange(New Object() {"Hinge", "Pivot"})
        Me.cmbHingePivot.Location = New System.Drawing.Point(22, 146)
        Me.cmbHingePivot.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbHingePivot.Name = "cmbHingePivot"
        Me.cmbHingePivot.Size = New System.Drawing.Size(147, 26)
        Me.cmbHingePivot.TabIndex = 164
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(1253, 65)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(82, 18)
        Me.Label59.TabIndex = 174
        Me.Label59.Text = "STD or HD"
        Me.Label59.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(18, 121)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(151, 18)
        Me.Label60.TabIndex = 173
        Me.Label60.Text = "Default Hinge or Pivot"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(517, 85)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(37, 18)
        Me.Label61.TabIndex = 172
        Me.Label61.Text = "Wall"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(519, 54)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(35, 18)
        Me.Label62.TabIndex = 171
        Me.Label62.Text = "Btm"
        '
        'cmbPanelInstallW
        '
        Me.cmbPanelInstallW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPanelInstallW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPanelInstallW.FormattingEnabled = True
        Me.cmbPanelInstallW.Items.AddRange(New Object() {"Hi Channel", "Low Channel", "Panel Clamps (fab)", "Panel Clips (no fab)", "Nothing"})
        Me.cmbPanelInstallW.Location = New System.Drawing.Point(560, 82)
        Me.cmbPanelInstallW.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPanelInstallW.Name = "cmbPanelInstallW"
        Me.cmbPanelInstallW.Size = New System.Drawing.Size(176, 26)
        Me.cmbPanelInstallW.TabIndex = 163
        '
        'cmbOptionTop
        '
        Me.cmbOptionTop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptionTop.DropDownWidth = 155
        Me.cmbOptionTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOptionTop.FormattingEnabled = True
        Me.cmbOptionTop.Items.AddRange(New Object() {"To Header", "Open Top - No Header", "Open Top With Sleeve-Over  "})
        Me.cmbOptionTop.Location = New System.Drawing.Point(327, 50)
        Me.cmbOptionTop.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbOptionTop.Name = "cmbOptionTop"
        Me.cmbOptionTop.Size = New System.Drawing.Size(176, 26)
        Me.cmbOptionTop.TabIndex = 160
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(324, 30)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(96, 18)
        Me.Label63.TabIndex = 170
        Me.Label63.Text = "Build Options"
        '
        'cmbPanelInstallB
        '
        Me.cmbPanelInstallB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPanelInstallB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPanelInstallB.FormattingEnabled = True
        Me.cmbPanelInstallB.Items.AddRange(New Object() {"Hi Channel", "Low Channel", "Panel Clamps (fab)", "Panel Clips (no fab)"})
        Me.cmbPanelInstallB.Location = New System.Drawing.Point(560, 50)
        Me.cmbPanelInstallB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPanelInstallB.Name = "cmbPanelInstallB"
        Me.cmbPanelInstallB.Size = New System.Drawing.Size(176, 26)
        Me.cmbPanelInstallB.TabIndex = 162
        '
        'cmbOptionGL
        '
        Me.cmbOptionGL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptionGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOptionGL.FormattingEnabled = True
        Me.cmbOptionGL.Items.AddRange(New Object() {"3/8 Unit", "1/2 Unit", "3/8 Door - 1/2 Panels", "1/2 Panels Hinge side"})
        Me.cmbOptionGL.Location = New System.Drawing.Point(327, 82)
        Me.cmbOptionGL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbOptionGL.Name = "cmbOptionGL"
        Me.cmbOptionGL.Size = New System.Drawing.Size(176, 26)
        Me.cmbOptionGL.TabIndex = 161
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(557, 30)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(129, 18)
        Me.Label64.TabIndex = 169
        Me.Label64.Text = "Panel Preferences"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(16, 86)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(88, 18)
        Me.Label65.TabIndex = 168
        Me.Label65.Text = "Glass Color"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(16, 55)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(113, 18)
        Me.Label66.TabIndex = 167
        Me.Label66.Text = "Hardware Color"
        '
        'cmbColor
        '
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.DropDownWidth = 145
        Me.cmbColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Items.AddRange(New Object() {"Silver", "Polished Nickel", "Brushed Nickel", "Oil-Rubbed Bronze", "Matte Black"})
        Me.cmbColor.Location = New System.Drawing.Point(144, 50)
        Me.cmbColor.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(171, 26)
        Me.cmbColor.TabIndex = 158
        '
        'cmbGlass
        '
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Items.AddRange(New Object() {"Clear", "Low Iron", "Rain", "Acid/Satin Etched", "Clear Shower Guard", "Low Iron Shower Guard"})
        Me.cmbGlass.Location = New System.Drawing.Point(144, 82)
        Me.cmbGlass.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(171, 26)
        Me.cmbGlass.TabIndex = 159
        '
        'ckNORREVO
        '
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckNORREVO.Location = New System.Drawing.Point(16, 22)
        Me.ckNORREVO.Margin = New System.Windows.Forms.Padding(4)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckNORREVO.Size = New System.Drawing.Size(168, 22)
        Me.ckNORREVO.TabIndex = 157
        Me.ckNORREVO.Text = "NORREVO Glass &Protection"
        Me.ckNORREVO.UseVisualStyleBackColor = True
        '
        'ckOptExcludeHinge
        '
        Me.ckOptExcludeHinge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckOptExcludeHinge.AutoSize = True
        Me.ckOptExcludeHinge.Location = New System.Drawing.Point(1229, 170)
        Me.ckOptExcludeHinge.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckOptExcludeHinge.Name = "ckOptExcludeHinge"
        Me.ckOptExcludeHinge.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckOptExcludeHinge.Size = New System.Drawing.Size(239, 21)
        Me.ckOptExcludeHinge.TabIndex = 187
        Me.ckOptExcludeHinge.Text = "Customer Supplied Hinges/Pivots"
        Me.ckOptExcludeHinge.UseVisualStyleBackColor = True
        '
        'cmbBlockOption
        '
        Me.cmbBlockOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBlockOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBlockOption.FormattingEnabled = True
        Me.cmbBlockOption.Items.AddRange(New Object() {"1/8"" Setting Blocks", "1/4"" Setting Blocks", "No Setting Blocks"})
        Me.cmbBlockOption.Location = New System.Drawing.Point(1228, 305)
        Me.cmbBlockOption.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBlockOption.Name = "cmbBlockOption"
        Me.cmbBlockOption.Size = New System.Drawing.Size(240, 26)
        Me.cmbBlockOption.TabIndex = 184
        '
        'cmbGTWoption
        '
        Me.cmbGTWoption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGTWoption.DropDownWidth = 300
        Me.cmbGTWoption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGTWoption.FormattingEnabled = True
        Me.cmbGTWoption.Items.AddRange(New Object() {"Standard 2x2", "Offset Back 2x2 (SGC037) Wall only", "HD Offset Back 3x2 (2 hole) Wall only", "HD Offset Back 3x2 (2 hole) Hinge Side Wall", "HD Offset Back 3x2 (1 hole) Wall only", "HD Offset Back 3x2 (1 hole) Hinge Side Wall", "Offset Back 2x2 (SGC037) Wall & Btm"})
        Me.cmbGTWoption.Location = New System.Drawing.Point(1228, 273)
        Me.cmbGTWoption.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbGTWoption.Name = "cmbGTWoption"
        Me.cmbGTWoption.Size = New System.Drawing.Size(240, 26)
        Me.cmbGTWoption.TabIndex = 183
        '
        'cmbChanFab
        '
        Me.cmbChanFab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChanFab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChanFab.FormattingEnabled = True
        Me.cmbChanFab.Items.AddRange(New Object() {"Exact Cut", "Plus 4"" Square Cut", "Stock Length"})
        Me.cmbChanFab.Location = New System.Drawing.Point(1228, 241)
        Me.cmbChanFab.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbChanFab.Name = "cmbChanFab"
        Me.cmbChanFab.Size = New System.Drawing.Size(240, 26)
        Me.cmbChanFab.TabIndex = 182
        '
        'cmbHdrFab
        '
        Me.cmbHdrFab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHdrFab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHdrFab.FormattingEnabled = True
        Me.cmbHdrFab.Items.AddRange(New Object() {"Exact Cut", "Plus 2"" Mitered", "Plus 6"" Square Cut", "Stock Length"})
        Me.cmbHdrFab.Location = New System.Drawing.Point(1228, 209)
        Me.cmbHdrFab.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbHdrFab.Name = "cmbHdrFab"
        Me.cmbHdrFab.Size = New System.Drawing.Size(240, 26)
        Me.cmbHdrFab.TabIndex = 181
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(733, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 18)
        Me.Label9.TabIndex = 192
        Me.Label9.Text = "Glazed / KD"
        '
        'cmbOptionKD
        '
        Me.cmbOptionKD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbOptionKD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptionKD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOptionKD.FormattingEnabled = True
        Me.cmbOptionKD.Items.AddRange(New Object() {"Complete Unit", "Glass Only", "Hardware Only"})
        Me.cmbOptionKD.Location = New System.Drawing.Point(859, 151)
        Me.cmbOptionKD.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbOptionKD.Name = "cmbOptionKD"
        Me.cmbOptionKD.Size = New System.Drawing.Size(171, 26)
        Me.cmbOptionKD.TabIndex = 176
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(733, 278)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(78, 18)
        Me.Label27.TabIndex = 191
        Me.Label27.Text = "Door Dam"
        '
        'cmbDrDam
        '
        Me.cmbDrDam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDrDam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrDam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDrDam.FormattingEnabled = True
        Me.cmbDrDam.Items.AddRange(New Object() {"No Door Dam", "Include Dam"})
        Me.cmbDrDam.Location = New System.Drawing.Point(859, 274)
        Me.cmbDrDam.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDrDam.Name = "cmbDrDam"
        Me.cmbDrDam.Size = New System.Drawing.Size(171, 26)
        Me.cmbDrDam.TabIndex = 180
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(733, 247)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 18)
        Me.Label30.TabIndex = 190
        Me.Label30.Text = "Drip Sweep"
        '
        'cmbDrSweep
        '
        Me.cmbDrSweep.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDrSweep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrSweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDrSweep.FormattingEnabled = True
        Me.cmbDrSweep.Items.AddRange(New Object() {"No Drip Sweep", "Include Sweep"})
        Me.cmbDrSweep.Location = New System.Drawing.Point(859, 244)
        Me.cmbDrSweep.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDrSweep.Name = "cmbDrSweep"
        Me.cmbDrSweep.Size = New System.Drawing.Size(171, 26)
        Me.cmbDrSweep.TabIndex = 179
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(733, 217)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(89, 18)
        Me.Label31.TabIndex = 189
        Me.Label31.Text = "Door Striker"
        '
        'cmbDrStrike
        '
        Me.cmbDrStrike.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDrStrike.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrStrike.DropDownWidth = 300
        Me.cmbDrStrike.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDrStrike.FormattingEnabled = True
        Me.cmbDrStrike.Items.AddRange(New Object() {"No Door Striker", "3/8 Soft Leg Door Seal (M-P-SW38)", "3/8 Poly Hard Jamb (M-P-38HJ)", "3/8 Poly Strike 180 Removable fin (M-P-38180SJ)", "L-Angle Striker 1/2 X 1/2 w/Tape (M-P-1/2X1/2-98)"})
        Me.cmbDrStrike.Location = New System.Drawing.Point(859, 213)
        Me.cmbDrStrike.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDrStrike.Name = "cmbDrStrike"
        Me.cmbDrStrike.Size = New System.Drawing.Size(171, 26)
        Me.cmbDrStrike.TabIndex = 178
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(733, 185)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(79, 18)
        Me.Label32.TabIndex = 188
        Me.Label32.Text = "Hinge Seal"
        '
        'cmbHngSeal
        '
        Me.cmbHngSeal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbHngSeal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHngSeal.DropDownWidth = 300
        Me.cmbHngSeal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHngSeal.FormattingEnabled = True
        Me.cmbHngSeal.Items.AddRange(New Object() {"No Hinge Seal", "3/8 Soft Leg Door Seal (M-P-SW38)", "3/8 Poly Hard Jamb (M-P-38HJ)", "3/8 Poly Strike 180 Removable fin (M-P-38180SJ)", "L-Angle Striker 1/2 X 1/2 w/Tape (M-P-1/2X1/2-98)"})
        Me.cmbHngSeal.Location = New System.Drawing.Point(859, 182)
        Me.cmbHngSeal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbHngSeal.Name = "cmbHngSeal"
        Me.cmbHngSeal.Size = New System.Drawing.Size(171, 26)
        Me.cmbHngSeal.TabIndex = 177
        '
        'ckHDMM
        '
        Me.ckHDMM.AutoSize = True
        Me.ckHDMM.Location = New System.Drawing.Point(22, 187)
        Me.ckHDMM.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckHDMM.Name = "ckHDMM"
        Me.ckHDMM.Size = New System.Drawing.Size(418, 21)
        Me.ckHDMM.TabIndex = 197
        Me.ckHDMM.Text = "Mickey Mouse Cutout for HD Hinges *Default is Square cutout"
        Me.ckHDMM.UseVisualStyleBackColor = True
        '
        'cmbDefaultHinge
        '
        Me.cmbDefaultHinge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefaultHinge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefaultHinge.FormattingEnabled = True
        Me.cmbDefaultHinge.Items.AddRange(New Object() {"Heavy Duty Lincoln Short Plate*", "Heavy Duty Lincoln Short Plate ADJ", "Heavy Duty Lincoln Full Plate", "Heavy Duty Lincoln Offset Plate", "Heavy Duty Lincoln Jamb Mount", "Heavy Duty Maxum Short Plate ADJ", "Heavy Duty Vienna Full Plate", "", "Heavy Duty Lincoln Beveled H-Plate*", "Heavy Duty Lincoln Beveled H-Plate ADJ", "", "Standard Washington Full Plate*", "Standard Washington Short Plate", "Standard Washington Short Plate ADJ", "Standard Washington Offset Plate", "Standard Geneva Full Plate", "", "Standard Washington Beveled H-Plate", "Standard Washington Beveled Offset Plate", "Standard Pinnacle Beveled H-Plate"})
        Me.cmbDefaultHinge.Location = New System.Drawing.Point(327, 121)
        Me.cmbDefaultHinge.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDefaultHinge.Name = "cmbDefaultHinge"
        Me.cmbDefaultHinge.Size = New System.Drawing.Size(388, 26)
        Me.cmbDefaultHinge.TabIndex = 198
        '
        'ckMiter90
        '
        Me.ckMiter90.AutoSize = True
        Me.ckMiter90.Location = New System.Drawing.Point(22, 217)
        Me.ckMiter90.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckMiter90.Name = "ckMiter90"
        Me.ckMiter90.Size = New System.Drawing.Size(391, 21)
        Me.ckMiter90.TabIndex = 200
        Me.ckMiter90.Text = "Miter 90deg Glass to Glass corners *Default is a butt joint"
        Me.ckMiter90.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(701, 778)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(78, 17)
        Me.Label75.TabIndex = 257
        Me.Label75.Text = "HD Clamps"
        '
        'cmbWHD
        '
        Me.cmbWHD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWHD.FormattingEnabled = True
        Me.cmbWHD.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWHD.Location = New System.Drawing.Point(859, 774)
        Me.cmbWHD.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbWHD.Name = "cmbWHD"
        Me.cmbWHD.Size = New System.Drawing.Size(79, 24)
        Me.cmbWHD.TabIndex = 256
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(701, 473)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(69, 17)
        Me.Label74.TabIndex = 255
        Me.Label74.Text = "Pivot side"
        '
        'cmbPV
        '
        Me.cmbPV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPV.FormattingEnabled = True
        Me.cmbPV.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbPV.Location = New System.Drawing.Point(859, 468)
        Me.cmbPV.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPV.Name = "cmbPV"
        Me.cmbPV.Size = New System.Drawing.Size(79, 24)
        Me.cmbPV.TabIndex = 204
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(964, 750)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(57, 17)
        Me.Label58.TabIndex = 254
        Me.Label58.Text = "Nothing"
        '
        'cmbBNO
        '
        Me.cmbBNO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBNO.FormattingEnabled = True
        Me.cmbBNO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8"})
        Me.cmbBNO.Location = New System.Drawing.Point(1121, 746)
        Me.cmbBNO.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBNO.Name = "cmbBNO"
        Me.cmbBNO.Size = New System.Drawing.Size(79, 24)
        Me.cmbBNO.TabIndex = 221
        '
        'lblInfo
        '
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInfo.Location = New System.Drawing.Point(1231, 390)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(233, 116)
        Me.lblInfo.TabIndex = 253
        Me.lblInfo.Text = "Horizontal Door deductions apply to the door glass itself if the door is between " &
    "two walls or two return panels, otherwise these values are deducted from one or " &
    "more full height inline panels."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(1231, 666)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 17)
        Me.Label24.TabIndex = 252
        Me.Label24.Text = "Clips"
        '
        'cmbTCP
        '
        Me.cmbTCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTCP.FormattingEnabled = True
        Me.cmbTCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbTCP.Location = New System.Drawing.Point(1388, 662)
        Me.cmbTCP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbTCP.Name = "cmbTCP"
        Me.cmbTCP.Size = New System.Drawing.Size(79, 24)
        Me.cmbTCP.TabIndex = 223
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(1231, 638)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 17)
        Me.Label26.TabIndex = 251
        Me.Label26.Text = "Clamps"
        '
        'cmbTCL
        '
        Me.cmbTCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTCL.FormattingEnabled = True
        Me.cmbTCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbTCL.Location = New System.Drawing.Point(1388, 634)
        Me.cmbTCL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbTCL.Name = "cmbTCL"
        Me.cmbTCL.Size = New System.Drawing.Size(79, 24)
        Me.cmbTCL.TabIndex = 222
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(1231, 694)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 17)
        Me.Label28.TabIndex = 250
        Me.Label28.Text = "Hi Channel"
        '
        'cmbTHI
        '
        Me.cmbTHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTHI.FormattingEnabled = True
        Me.cmbTHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbTHI.Location = New System.Drawing.Point(1388, 690)
        Me.cmbTHI.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbTHI.Name = "cmbTHI"
        Me.cmbTHI.Size = New System.Drawing.Size(79, 24)
        Me.cmbTHI.TabIndex = 224
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(964, 666)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 17)
        Me.Label20.TabIndex = 248
        Me.Label20.Text = "Clips"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(1229, 610)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(247, 17)
        Me.Label29.TabIndex = 249
        Me.Label29.Text = "Top Deduction for Panel to Soffit"
        '
        'cmbBCP
        '
        Me.cmbBCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCP.FormattingEnabled = True
        Me.cmbBCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbBCP.Location = New System.Drawing.Point(1121, 662)
        Me.cmbBCP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBCP.Name = "cmbBCP"
        Me.cmbBCP.Size = New System.Drawing.Size(79, 24)
        Me.cmbBCP.TabIndex = 218
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(964, 638)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 17)
        Me.Label21.TabIndex = 247
        Me.Label21.Text = "Clamps"
        '
        'cmbBCL
        '
        Me.cmbBCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCL.FormattingEnabled = True
        Me.cmbBCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbBCL.Location = New System.Drawing.Point(1121, 634)
        Me.cmbBCL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBCL.Name = "cmbBCL"
        Me.cmbBCL.Size = New System.Drawing.Size(79, 24)
        Me.cmbBCL.TabIndex = 217
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(964, 722)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 17)
        Me.Label22.TabIndex = 246
        Me.Label22.Text = "Low Channel"
        '
        'cmbBLO
        '
        Me.cmbBLO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBLO.FormattingEnabled = True
        Me.cmbBLO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbBLO.Location = New System.Drawing.Point(1121, 718)
        Me.cmbBLO.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBLO.Name = "cmbBLO"
        Me.cmbBLO.Size = New System.Drawing.Size(79, 24)
        Me.cmbBLO.TabIndex = 220
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(964, 694)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 17)
        Me.Label23.TabIndex = 245
        Me.Label23.Text = "Hi Channel"
        '
        'cmbBHI
        '
        Me.cmbBHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBHI.FormattingEnabled = True
        Me.cmbBHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbBHI.Location = New System.Drawing.Point(1121, 690)
        Me.cmbBHI.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBHI.Name = "cmbBHI"
        Me.cmbBHI.Size = New System.Drawing.Size(79, 24)
        Me.cmbBHI.TabIndex = 219
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(964, 610)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(207, 17)
        Me.Label25.TabIndex = 244
        Me.Label25.Text = "Bottom Deduction for Panel"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(701, 666)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 17)
        Me.Label18.TabIndex = 243
        Me.Label18.Text = "Clips"
        '
        'cmbWCP
        '
        Me.cmbWCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWCP.FormattingEnabled = True
        Me.cmbWCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWCP.Location = New System.Drawing.Point(859, 662)
        Me.cmbWCP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbWCP.Name = "cmbWCP"
        Me.cmbWCP.Size = New System.Drawing.Size(79, 24)
        Me.cmbWCP.TabIndex = 213
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(701, 638)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 17)
        Me.Label19.TabIndex = 242
        Me.Label19.Text = "Clamps"
        '
        'cmbWCL
        '
        Me.cmbWCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWCL.FormattingEnabled = True
        Me.cmbWCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbWCL.Location = New System.Drawing.Point(859, 634)
        Me.cmbWCL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbWCL.Name = "cmbWCL"
        Me.cmbWCL.Size = New System.Drawing.Size(79, 24)
        Me.cmbWCL.TabIndex = 212
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(701, 722)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 17)
        Me.Label12.TabIndex = 241
        Me.Label12.Text = "Low Channel"
        '
        'cmbWLO
        '
        Me.cmbWLO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWLO.FormattingEnabled = True
        Me.cmbWLO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWLO.Location = New System.Drawing.Point(859, 718)
        Me.cmbWLO.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbWLO.Name = "cmbWLO"
        Me.cmbWLO.Size = New System.Drawing.Size(79, 24)
        Me.cmbWLO.TabIndex = 215
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(701, 694)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 17)
        Me.Label15.TabIndex = 240
        Me.Label15.Text = "Hi Channel"
        '
        'cmbWHI
        '
        Me.cmbWHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWHI.FormattingEnabled = True
        Me.cmbWHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbWHI.Location = New System.Drawing.Point(859, 690)
        Me.cmbWHI.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbWHI.Name = "cmbWHI"
        Me.cmbWHI.Size = New System.Drawing.Size(79, 24)
        Me.cmbWHI.TabIndex = 214
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(701, 750)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 17)
        Me.Label16.TabIndex = 239
        Me.Label16.Text = "Nothing"
        '
        'cmbWNO
        '
        Me.cmbWNO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWNO.FormattingEnabled = True
        Me.cmbWNO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8"})
        Me.cmbWNO.Location = New System.Drawing.Point(859, 746)
        Me.cmbWNO.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbWNO.Name = "cmbWNO"
        Me.cmbWNO.Size = New System.Drawing.Size(79, 24)
        Me.cmbWNO.TabIndex = 216
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(701, 610)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(188, 17)
        Me.Label17.TabIndex = 238
        Me.Label17.Text = "Wall Deduction for Panel"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(964, 567)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 17)
        Me.Label13.TabIndex = 237
        Me.Label13.Text = "Door Dam"
        '
        'cmbDD
        '
        Me.cmbDD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDD.FormattingEnabled = True
        Me.cmbDD.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbDD.Location = New System.Drawing.Point(1121, 562)
        Me.cmbDD.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDD.Name = "cmbDD"
        Me.cmbDD.Size = New System.Drawing.Size(79, 24)
        Me.cmbDD.TabIndex = 211
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(964, 537)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 17)
        Me.Label14.TabIndex = 236
        Me.Label14.Text = "Drip Sweep"
        '
        'cmbSW
        '
        Me.cmbSW.AccessibleName = ""
        Me.cmbSW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSW.FormattingEnabled = True
        Me.cmbSW.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbSW.Location = New System.Drawing.Point(1121, 533)
        Me.cmbSW.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSW.Name = "cmbSW"
        Me.cmbSW.Size = New System.Drawing.Size(79, 24)
        Me.cmbSW.TabIndex = 210
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(701, 567)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 17)
        Me.Label10.TabIndex = 235
        Me.Label10.Text = "Strike Seal"
        '
        'cmbSL
        '
        Me.cmbSL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSL.FormattingEnabled = True
        Me.cmbSL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbSL.Location = New System.Drawing.Point(859, 562)
        Me.cmbSL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSL.Name = "cmbSL"
        Me.cmbSL.Size = New System.Drawing.Size(79, 24)
        Me.cmbSL.TabIndex = 209
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(701, 537)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 17)
        Me.Label11.TabIndex = 234
        Me.Label11.Text = "Hinge Seal"
        '
        'cmbHS
        '
        Me.cmbHS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHS.FormattingEnabled = True
        Me.cmbHS.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbHS.Location = New System.Drawing.Point(859, 533)
        Me.cmbHS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbHS.Name = "cmbHS"
        Me.cmbHS.Size = New System.Drawing.Size(79, 24)
        Me.cmbHS.TabIndex = 208
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(705, 511)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(183, 17)
        Me.Label8.TabIndex = 233
        Me.Label8.Text = "Additional Deduction for"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(964, 443)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 17)
        Me.Label7.TabIndex = 232
        Me.Label7.Text = "Strike Side of Door"
        '
        'cmbStr
        '
        Me.cmbStr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStr.FormattingEnabled = True
        Me.cmbStr.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbStr.Location = New System.Drawing.Point(1121, 439)
        Me.cmbStr.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbStr.Name = "cmbStr"
        Me.cmbStr.Size = New System.Drawing.Size(79, 24)
        Me.cmbStr.TabIndex = 206
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(964, 472)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 17)
        Me.Label6.TabIndex = 231
        Me.Label6.Text = "Above Door to Soffit"
        '
        'cmbTop
        '
        Me.cmbTop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTop.FormattingEnabled = True
        Me.cmbTop.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbTop.Location = New System.Drawing.Point(1121, 468)
        Me.cmbTop.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbTop.Name = "cmbTop"
        Me.cmbTop.Size = New System.Drawing.Size(79, 24)
        Me.cmbTop.TabIndex = 207
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(964, 385)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 17)
        Me.Label5.TabIndex = 230
        Me.Label5.Text = "Below Hinge Door"
        '
        'cmbBtmH
        '
        Me.cmbBtmH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBtmH.FormattingEnabled = True
        Me.cmbBtmH.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "5/8", "3/4", "7/8", "1", "1 1/8"})
        Me.cmbBtmH.Location = New System.Drawing.Point(1121, 382)
        Me.cmbBtmH.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBtmH.Name = "cmbBtmH"
        Me.cmbBtmH.Size = New System.Drawing.Size(79, 24)
        Me.cmbBtmH.TabIndex = 205
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(701, 443)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 17)
        Me.Label4.TabIndex = 229
        Me.Label4.Text = "Offset Back Plate"
        '
        'cmbOb
        '
        Me.cmbOb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOb.FormattingEnabled = True
        Me.cmbOb.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbOb.Location = New System.Drawing.Point(859, 439)
        Me.cmbOb.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbOb.Name = "cmbOb"
        Me.cmbOb.Size = New System.Drawing.Size(79, 24)
        Me.cmbOb.TabIndex = 203
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(701, 414)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 17)
        Me.Label3.TabIndex = 228
        Me.Label3.Text = "Short Back Plate"
        '
        'cmbSB
        '
        Me.cmbSB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSB.FormattingEnabled = True
        Me.cmbSB.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbSB.Location = New System.Drawing.Point(859, 410)
        Me.cmbSB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSB.Name = "cmbSB"
        Me.cmbSB.Size = New System.Drawing.Size(79, 24)
        Me.cmbSB.TabIndex = 202
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(701, 385)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 17)
        Me.Label2.TabIndex = 227
        Me.Label2.Text = "Full or H Back Plate"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(701, 356)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(191, 17)
        Me.Label1.TabIndex = 226
        Me.Label1.Text = "Hinge && Door Deductions"
        '
        'cmbFB
        '
        Me.cmbFB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFB.FormattingEnabled = True
        Me.cmbFB.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbFB.Location = New System.Drawing.Point(859, 382)
        Me.cmbFB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbFB.Name = "cmbFB"
        Me.cmbFB.Size = New System.Drawing.Size(79, 24)
        Me.cmbFB.TabIndex = 201
        '
        'ckOutside
        '
        Me.ckOutside.AutoSize = True
        Me.ckOutside.Location = New System.Drawing.Point(1235, 358)
        Me.ckOutside.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckOutside.Name = "ckOutside"
        Me.ckOutside.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckOutside.Size = New System.Drawing.Size(176, 21)
        Me.ckOutside.TabIndex = 225
        Me.ckOutside.TabStop = False
        Me.ckOutside.Text = "Outside Measurements"
        Me.ckOutside.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(19, 250)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(176, 17)
        Me.Label34.TabIndex = 260
        Me.Label34.Text = "Basic Clamp Location Rule"
        '
        'TwoWall
        '
        Me.TwoWall.AutoSize = True
        Me.TwoWall.Location = New System.Drawing.Point(21, 298)
        Me.TwoWall.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TwoWall.Name = "TwoWall"
        Me.TwoWall.Size = New System.Drawing.Size(259, 21)
        Me.TwoWall.TabIndex = 259
        Me.TwoWall.Text = "Two Clamps Vertical, One Horizontal"
        Me.TwoWall.UseVisualStyleBackColor = True
        '
        'TwoBtm
        '
        Me.TwoBtm.AutoSize = True
        Me.TwoBtm.Checked = True
        Me.TwoBtm.Location = New System.Drawing.Point(21, 271)
        Me.TwoBtm.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TwoBtm.Name = "TwoBtm"
        Me.TwoBtm.Size = New System.Drawing.Size(259, 21)
        Me.TwoBtm.TabIndex = 258
        Me.TwoBtm.TabStop = True
        Me.TwoBtm.Text = "Two Clamps Horizontal, One Vertical"
        Me.TwoBtm.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(1121, 802)
        Me.btnReset.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(123, 30)
        Me.btnReset.TabIndex = 261
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "Reset Defaults"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(487, 216)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(81, 18)
        Me.Label35.TabIndex = 263
        Me.Label35.Text = "Positioning"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(11, 4)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(127, 18)
        Me.Label36.TabIndex = 264
        Me.Label36.Text = "Handle from Edge"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(11, 34)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 18)
        Me.Label39.TabIndex = 265
        Me.Label39.Text = "Handle from Btm"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(11, 63)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(72, 18)
        Me.Label49.TabIndex = 266
        Me.Label49.Text = "Hole Size"
        '
        'frmHandle
        '
        Me.frmHandle.Controls.Add(Me.txtPB)
        Me.frmHandle.Controls.Add(Me.txtPE)
        Me.frmHandle.Controls.Add(Me.cmbHole)
        Me.frmHandle.Controls.Add(Me.Label36)
        Me.frmHandle.Controls.Add(Me.Label49)
        Me.frmHandle.Controls.Add(Me.Label39)
        Me.frmHandle.Location = New System.Drawing.Point(475, 243)
        Me.frmHandle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.frmHandle.Name = "frmHandle"
        Me.frmHandle.Size = New System.Drawing.Size(252, 92)
        Me.frmHandle.TabIndex = 267
        '
        'cmbHole
        '
        Me.cmbHole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHole.DropDownWidth = 145
        Me.cmbHole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHole.FormattingEnabled = True
        Me.cmbHole.Items.AddRange(New Object() {"3/8", "7/16", "1/2", "9/16", "5/8"})
        Me.cmbHole.Location = New System.Drawing.Point(158, 60)
        Me.cmbHole.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbHole.Name = "cmbHole"
        Me.cmbHole.Size = New System.Drawing.Size(81, 26)
        Me.cmbHole.TabIndex = 267
        '
        'cmbHandlePositioning
        '
        Me.cmbHandlePositioning.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHandlePositioning.DropDownWidth = 145
        Me.cmbHandlePositioning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHandlePositioning.FormattingEnabled = True
        Me.cmbHandlePositioning.Items.AddRange(New Object() {"System", "User"})
        Me.cmbHandlePositioning.Location = New System.Drawing.Point(589, 213)
        Me.cmbHandlePositioning.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbHandlePositioning.Name = "cmbHandlePositioning"
        Me.cmbHandlePositioning.Size = New System.Drawing.Size(126, 26)
        Me.cmbHandlePositioning.TabIndex = 268
        '
        'TwoBtmAndWall
        '
        Me.TwoBtmAndWall.AutoSize = True
        Me.TwoBtmAndWall.Location = New System.Drawing.Point(21, 324)
        Me.TwoBtmAndWall.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TwoBtmAndWall.Name = "TwoBtmAndWall"
        Me.TwoBtmAndWall.Size = New System.Drawing.Size(258, 21)
        Me.TwoBtmAndWall.TabIndex = 269
        Me.TwoBtmAndWall.Text = "Two Clamps Vertical, Two Horizontal"
        Me.TwoBtmAndWall.UseVisualStyleBackColor = True
        '
        'cmbDefaultPivot
        '
        Me.cmbDefaultPivot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefaultPivot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefaultPivot.FormattingEnabled = True
        Me.cmbDefaultPivot.Items.AddRange(New Object() {"Heavy Duty Roosevelt Pivot", "Heavy Duty Roosevelt Pivot Beveled", "", "Standard Roosevelt Pivot Beveled", "Standard EasyLock Pivot Beveled"})
        Me.cmbDefaultPivot.Location = New System.Drawing.Point(327, 151)
        Me.cmbDefaultPivot.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDefaultPivot.Name = "cmbDefaultPivot"
        Me.cmbDefaultPivot.Size = New System.Drawing.Size(388, 26)
        Me.cmbDefaultPivot.TabIndex = 270
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(219, 121)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(96, 18)
        Me.Label50.TabIndex = 271
        Me.Label50.Text = "Default Hinge"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(219, 151)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(91, 18)
        Me.Label52.TabIndex = 272
        Me.Label52.Text = "Default Pivot"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(964, 414)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(115, 17)
        Me.Label33.TabIndex = 274
        Me.Label33.Text = "Below Pivot Door"
        '
        'cmbBtmP
        '
        Me.cmbBtmP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBtmP.FormattingEnabled = True
        Me.cmbBtmP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "5/8", "3/4", "7/8", "1", "1 1/8"})
        Me.cmbBtmP.Location = New System.Drawing.Point(1121, 411)
        Me.cmbBtmP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBtmP.Name = "cmbBtmP"
        Me.cmbBtmP.Size = New System.Drawing.Size(79, 24)
        Me.cmbBtmP.TabIndex = 206
        '
        'frmDefaults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1492, 855)
        Me.ControlBox = False
        Me.Controls.Add(Me.ckTwoPoints)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.cmbBtmP)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.cmbDefaultPivot)
        Me.Controls.Add(Me.TwoBtmAndWall)
        Me.Controls.Add(Me.cmbHandlePositioning)
        Me.Controls.Add(Me.frmHandle)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.TwoWall)
        Me.Controls.Add(Me.TwoBtm)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.cmbWHD)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.cmbPV)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.cmbBNO)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.cmbTCP)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.cmbTCL)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cmbTHI)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.cmbBCP)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.cmbBCL)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cmbBLO)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmbBHI)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cmbWCP)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.cmbWCL)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbWLO)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbWHI)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmbWNO)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbDD)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbSW)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbSL)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbHS)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbStr)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbTop)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbBtmH)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbOb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbSB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbFB)
        Me.Controls.Add(Me.ckOutside)
        Me.Controls.Add(Me.ckMiter90)
        Me.Controls.Add(Me.cmbDefaultHinge)
        Me.Controls.Add(Me.ckHDMM)
        Me.Controls.Add(Me.ckOptExcludeHinge)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.cmbBlockOption)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.cmbGTWoption)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.cmbChanFab)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.cmbHdrFab)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbOptionKD)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.cmbDrDam)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.cmbDrSweep)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cmbDrStrike)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.cmbHngSeal)
        Me.Controls.Add(Me.ckCompressClips)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.cmbHandle)
        Me.Controls.Add(Me.cmbStdHeavy)
        Me.Controls.Add(Me.cmbHingePivot)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.tCust2)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.tCust1)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.cmbPanelInstallW)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmbOptionTop)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.cmbPanelInstallB)
        Me.Controls.Add(Me.ckNORREVO)
        Me.Controls.Add(Me.cmbOptionGL)
        Me.Controls.Add(Me.cmbGlass)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.cmbColor)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label66)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmDefaults"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer Defaults Pacific , Panel and Clamp setting also used in Hybrid"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.frmHandle.ResumeLayout(False)
        Me.frmHandle.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
