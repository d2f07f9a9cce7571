Partial Class frmDirectGlassItem
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDirectGlassItem))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLW = New System.Windows.Forms.Label()
        Me.lblRW = New System.Windows.Forms.Label()
        Me.lblLev = New System.Windows.Forms.Label()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lv2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblLevT = New System.Windows.Forms.Label()
        Me.lv3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnhelper = New System.Windows.Forms.Button()
        Me.cmbBug = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblRad = New System.Windows.Forms.Label()
        Me.txtRad = New QE_Creator.DimensionBox(Me.components)
        Me.txtFromBottom = New QE_Creator.DimensionBox(Me.components)
        Me.txtHoleSize = New QE_Creator.DimensionBox(Me.components)
        Me.txtFromEdge = New QE_Creator.DimensionBox(Me.components)
        Me.txtPullSize = New QE_Creator.DimensionBox(Me.components)
        Me.pEnt = New System.Windows.Forms.Panel()
        Me.ckBypass = New System.Windows.Forms.CheckBox()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.pnlEuro = New System.Windows.Forms.Panel()
        Me.cmbEuroHoles = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblPanel = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.tQty = New QE_Creator.cIntegerBox(Me.components)
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtHeight = New QE_Creator.DimensionBox(Me.components)
        Me.txtWidth = New QE_Creator.DimensionBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblPlumbDistR = New System.Windows.Forms.Label()
        Me.lblPlumbDistL = New System.Windows.Forms.Label()
        Me.pnlHinge = New System.Windows.Forms.Panel()
        Me.btnHinge = New System.Windows.Forms.Button()
        Me.cmbHingeFab = New System.Windows.Forms.ComboBox()
        Me.lblHngPiv = New System.Windows.Forms.Label()
        Me.pnlClamp = New System.Windows.Forms.Panel()
        Me.btnClamp = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbClampFab = New System.Windows.Forms.ComboBox()
        Me.pnlNotch2 = New System.Windows.Forms.Panel()
        Me.lblPlm2 = New System.Windows.Forms.Label()
        Me.lblLev3 = New System.Windows.Forms.Label()
        Me.txtRise2 = New QE_Creator.DimensionBox(Me.components)
        Me.txtSeat2 = New QE_Creator.DimensionBox(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnlNotch1 = New System.Windows.Forms.Panel()
        Me.lblPlm1 = New System.Windows.Forms.Label()
        Me.lblLev2 = New System.Windows.Forms.Label()
        Me.txtRise1 = New QE_Creator.DimensionBox(Me.components)
        Me.txtSeat1 = New QE_Creator.DimensionBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlMiter = New System.Windows.Forms.Panel()
        Me.txtMiterRight = New QE_Creator.cOneDecmBox(Me.components)
        Me.txtMiterLeft = New QE_Creator.cOneDecmBox(Me.components)
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.pnlHandle = New System.Windows.Forms.Panel()
        Me.txtTBSpan = New QE_Creator.DimensionBox(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbThick = New System.Windows.Forms.ComboBox()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.cmbEdge = New System.Windows.Forms.ComboBox()
        Me.txtItemTag = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pic2 = New System.Windows.Forms.PictureBox()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.bSave = New System.Windows.Forms.Button()
        Me.popupH = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteH = New System.Windows.Forms.ToolStripMenuItem()
        Me.popupC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteC = New System.Windows.Forms.ToolStripMenuItem()
        Me.popupE = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteE = New System.Windows.Forms.ToolStripMenuItem()
        Me.popupD = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuHi3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHi2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCL3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCl2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pEnt.SuspendLayout()
        Me.pnlEuro.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlHinge.SuspendLayout()
        Me.pnlClamp.SuspendLayout()
        Me.pnlNotch2.SuspendLayout()
        Me.pnlNotch1.SuspendLayout()
        Me.pnlMiter.SuspendLayout()
        Me.pnlHandle.SuspendLayout()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupH.SuspendLayout()
        Me.popupC.SuspendLayout()
        Me.popupE.SuspendLayout()
        Me.popupD.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLW
        '
        Me.lblLW.ForeColor = System.Drawing.Color.Blue
        Me.lblLW.Location = New System.Drawing.Point(255, 60)
        Me.lblLW.Name = "lblLW"
        Me.lblLW.Size = New System.Drawing.Size(106, 17)
        Me.lblLW.TabIndex = 113
        Me.lblLW.Tag = "LV"
        Me.lblLW.Text = "Plumb"
        Me.ToolTip1.SetToolTip(Me.lblLW, "Left Wall Condition" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right Click for Advanced Options")
        '
        'lblRW
        '
        Me.lblRW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRW.ForeColor = System.Drawing.Color.Blue
        Me.lblRW.Location = New System.Drawing.Point(367, 60)
        Me.lblRW.Name = "lblRW"
        Me.lblRW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRW.Size = New System.Drawing.Size(95, 17)
        Me.lblRW.TabIndex = 114
        Me.lblRW.Tag = "RV"
        Me.lblRW.Text = "Plumb"
        Me.lblRW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblRW, "Right Wall Condition" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right Click for Advanced Options")
        '
        'lblLev
        '
        Me.lblLev.ForeColor = System.Drawing.Color.Blue
        Me.lblLev.Location = New System.Drawing.Point(256, 24)
        Me.lblLev.Name = "lblLev"
        Me.lblLev.Size = New System.Drawing.Size(127, 21)
        Me.lblLev.TabIndex = 115
        Me.lblLev.Tag = "H"
        Me.lblLev.Text = "Level"
        Me.ToolTip1.SetToolTip(Me.lblLev, "Level Outage")
        '
        'lv1
        '
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader5, Me.ColumnHeader4})
        Me.lv1.FullRowSelect = True
        Me.lv1.Location = New System.Drawing.Point(4, 29)
        Me.lv1.Margin = New System.Windows.Forms.Padding(4)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(415, 69)
        Me.lv1.TabIndex = 1
        Me.lv1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lv1, "Right Click to Delete Item")
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Detail"
        Me.ColumnHeader6.Width = 177
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Distance"
        Me.ColumnHeader5.Width = 83
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "From"
        Me.ColumnHeader4.Width = 68
        '
        'lv2
        '
        Me.lv2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader10, Me.ColumnHeader9})
        Me.lv2.FullRowSelect = True
        Me.lv2.Location = New System.Drawing.Point(4, 27)
        Me.lv2.Margin = New System.Windows.Forms.Padding(4)
        Me.lv2.MultiSelect = False
        Me.lv2.Name = "lv2"
        Me.lv2.Size = New System.Drawing.Size(416, 96)
        Me.lv2.TabIndex = 0
        Me.lv2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lv2, "Right Click to Delete Item")
        Me.lv2.UseCompatibleStateImageBehavior = False
        Me.lv2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Detail"
        Me.ColumnHeader7.Width = 153
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Location"
        Me.ColumnHeader8.Width = 88
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Distance"
        Me.ColumnHeader10.Width = 74
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "From"
        Me.ColumnHeader9.Width = 55
        '
        'lblLevT
        '
        Me.lblLevT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLevT.ForeColor = System.Drawing.Color.Blue
        Me.lblLevT.Location = New System.Drawing.Point(334, 24)
        Me.lblLevT.Name = "lblLevT"
        Me.lblLevT.Size = New System.Drawing.Size(128, 17)
        Me.lblLevT.TabIndex = 119
        Me.lblLevT.Tag = "H"
        Me.lblLevT.Text = "Level"
        Me.lblLevT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLevT, "Level Outage Top")
        '
        'lv3
        '
        Me.lv3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lv3.FullRowSelect = True
        Me.lv3.Location = New System.Drawing.Point(4, 29)
        Me.lv3.Margin = New System.Windows.Forms.Padding(4)
        Me.lv3.MultiSelect = False
        Me.lv3.Name = "lv3"
        Me.lv3.Size = New System.Drawing.Size(415, 47)
        Me.lv3.TabIndex = 1
        Me.lv3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lv3, "Right Click to Delete Item")
        Me.lv3.UseCompatibleStateImageBehavior = False
        Me.lv3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "FromTop"
        Me.ColumnHeader1.Width = 68
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "TopHole"
        Me.ColumnHeader2.Width = 68
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "FromLeft"
        Me.ColumnHeader11.Width = 68
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "FromRight"
        Me.ColumnHeader12.Width = 68
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "FromTopHole"
        Me.ColumnHeader13.Width = 68
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "BtmHole"
        Me.ColumnHeader14.Width = 68
        '
        'btnhelper
        '
        Me.btnhelper.Location = New System.Drawing.Point(238, 17)
        Me.btnhelper.Name = "btnhelper"
        Me.btnhelper.Size = New System.Drawing.Size(10, 59)
        Me.btnhelper.TabIndex = 122
        Me.btnhelper.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnhelper, "Trapped Panel " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deduction Help")
        Me.btnhelper.UseVisualStyleBackColor = True
        '
        'cmbBug
        '
        Me.cmbBug.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbBug.DisplayMember = "0"
        Me.cmbBug.FormattingEnabled = True
        Me.cmbBug.Items.AddRange(New Object() {"Default", "Opposite"})
        Me.cmbBug.Location = New System.Drawing.Point(858, 566)
        Me.cmbBug.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBug.Name = "cmbBug"
        Me.cmbBug.Size = New System.Drawing.Size(77, 24)
        Me.cmbBug.TabIndex = 1
        Me.cmbBug.TabStop = False
        Me.cmbBug.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.cmbBug, "Bug Position")
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(823, 566)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(33, 17)
        Me.Label18.TabIndex = 105
        Me.Label18.Text = "Bug"
        Me.ToolTip1.SetToolTip(Me.Label18, "Bug Position")
        '
        'lblRad
        '
        Me.lblRad.AutoSize = True
        Me.lblRad.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRad.Location = New System.Drawing.Point(520, 236)
        Me.lblRad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRad.Name = "lblRad"
        Me.lblRad.Size = New System.Drawing.Size(58, 17)
        Me.lblRad.TabIndex = 109
        Me.lblRad.Text = "Radius"
        Me.ToolTip1.SetToolTip(Me.lblRad, "Corner Radius")
        '
        'txtRad
        '
        Me.txtRad.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtRad.ForeColor = System.Drawing.Color.Black
        Me.txtRad.Location = New System.Drawing.Point(585, 230)
        Me.txtRad.Name = "txtRad"
        Me.txtRad.Size = New System.Drawing.Size(92, 27)
        Me.txtRad.TabIndex = 9
        Me.txtRad.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtRad, "Corner Radius")
        '
        'txtFromBottom
        '
        Me.txtFromBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtFromBottom.ForeColor = System.Drawing.Color.Black
        Me.txtFromBottom.Location = New System.Drawing.Point(118, 142)
        Me.txtFromBottom.Name = "txtFromBottom"
        Me.txtFromBottom.Size = New System.Drawing.Size(92, 27)
        Me.txtFromBottom.TabIndex = 4
        Me.txtFromBottom.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtFromBottom, "Double Click to Center")
        '
        'txtHoleSize
        '
        Me.txtHoleSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtHoleSize.ForeColor = System.Drawing.Color.Black
        Me.txtHoleSize.Location = New System.Drawing.Point(118, 171)
        Me.txtHoleSize.Name = "txtHoleSize"
        Me.txtHoleSize.Size = New System.Drawing.Size(92, 27)
        Me.txtHoleSize.TabIndex = 5
        Me.txtHoleSize.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtHoleSize, "Double Click for Default 7/16")
        '
        'txtFromEdge
        '
        Me.txtFromEdge.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtFromEdge.ForeColor = System.Drawing.Color.Black
        Me.txtFromEdge.Location = New System.Drawing.Point(118, 84)
        Me.txtFromEdge.Name = "txtFromEdge"
        Me.txtFromEdge.Size = New System.Drawing.Size(92, 27)
        Me.txtFromEdge.TabIndex = 2
        Me.txtFromEdge.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtFromEdge, "Double Click for Default 3""")
        '
        'txtPullSize
        '
        Me.txtPullSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPullSize.ForeColor = System.Drawing.Color.Black
        Me.txtPullSize.Location = New System.Drawing.Point(118, 55)
        Me.txtPullSize.Name = "txtPullSize"
        Me.txtPullSize.Size = New System.Drawing.Size(92, 27)
        Me.txtPullSize.TabIndex = 1
        Me.txtPullSize.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtPullSize, "Double Click for Standard 8""")
        '
        'pEnt
        '
        Me.pEnt.Controls.Add(Me.ckBypass)
        Me.pEnt.Controls.Add(Me.ckNORREVO)
        Me.pEnt.Controls.Add(Me.txtRad)
        Me.pEnt.Controls.Add(Me.lblRad)
        Me.pEnt.Controls.Add(Me.txtHelp)
        Me.pEnt.Controls.Add(Me.pnlEuro)
        Me.pEnt.Controls.Add(Me.lblPanel)
        Me.pEnt.Controls.Add(Me.Panel1)
        Me.pEnt.Controls.Add(Me.pnlHinge)
        Me.pEnt.Controls.Add(Me.pnlClamp)
        Me.pEnt.Controls.Add(Me.pnlNotch2)
        Me.pEnt.Controls.Add(Me.pnlNotch1)
        Me.pEnt.Controls.Add(Me.pnlMiter)
        Me.pEnt.Controls.Add(Me.pnlHandle)
        Me.pEnt.Controls.Add(Me.cmbThick)
        Me.pEnt.Controls.Add(Me.cmbColor)
        Me.pEnt.Controls.Add(Me.cmbEdge)
        Me.pEnt.Location = New System.Drawing.Point(1, 2)
        Me.pEnt.Margin = New System.Windows.Forms.Padding(4)
        Me.pEnt.Name = "pEnt"
        Me.pEnt.Size = New System.Drawing.Size(700, 602)
        Me.pEnt.TabIndex = 0
        '
        'ckBypass
        '
        Me.ckBypass.AutoSize = True
        Me.ckBypass.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckBypass.Location = New System.Drawing.Point(135, 8)
        Me.ckBypass.Name = "ckBypass"
        Me.ckBypass.Size = New System.Drawing.Size(76, 21)
        Me.ckBypass.TabIndex = 110
        Me.ckBypass.Text = "Bypass"
        Me.ckBypass.UseVisualStyleBackColor = True
        '
        'ckNORREVO
        '
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckNORREVO.Location = New System.Drawing.Point(139, 27)
        Me.ckNORREVO.Margin = New System.Windows.Forms.Padding(4)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckNORREVO.Size = New System.Drawing.Size(53, 22)
        Me.ckNORREVO.TabIndex = 107
        Me.ckNORREVO.Text = "NORREVO"
        Me.ckNORREVO.UseVisualStyleBackColor = True
        '
        'txtHelp
        '
        Me.txtHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelp.ForeColor = System.Drawing.Color.Orange
        Me.txtHelp.Location = New System.Drawing.Point(3, 315)
        Me.txtHelp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(266, 282)
        Me.txtHelp.TabIndex = 2
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = "test"
        '
        'pnlEuro
        '
        Me.pnlEuro.Controls.Add(Me.cmbEuroHoles)
        Me.pnlEuro.Controls.Add(Me.Label20)
        Me.pnlEuro.Controls.Add(Me.lv3)
        Me.pnlEuro.Location = New System.Drawing.Point(271, 521)
        Me.pnlEuro.Name = "pnlEuro"
        Me.pnlEuro.Size = New System.Drawing.Size(428, 81)
        Me.pnlEuro.TabIndex = 12
        '
        'cmbEuroHoles
        '
        Me.cmbEuroHoles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEuroHoles.FormattingEnabled = True
        Me.cmbEuroHoles.Items.AddRange(New Object() {"Add Euro Holes", "4 Hole Set", "2 Hole Set", "1 Robe Hook"})
        Me.cmbEuroHoles.Location = New System.Drawing.Point(159, 1)
        Me.cmbEuroHoles.Name = "cmbEuroHoles"
        Me.cmbEuroHoles.Size = New System.Drawing.Size(154, 24)
        Me.cmbEuroHoles.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(132, 17)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "Add Euro Hole Sets"
        '
        'lblPanel
        '
        Me.lblPanel.AutoSize = True
        Me.lblPanel.Location = New System.Drawing.Point(22, 9)
        Me.lblPanel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPanel.Name = "lblPanel"
        Me.lblPanel.Size = New System.Drawing.Size(58, 17)
        Me.lblPanel.TabIndex = 0
        Me.lblPanel.Text = "lblPanel"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblQty)
        Me.Panel1.Controls.Add(Me.tQty)
        Me.Panel1.Controls.Add(Me.btnhelper)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.lblLevT)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.lblLev)
        Me.Panel1.Controls.Add(Me.lblRW)
        Me.Panel1.Controls.Add(Me.lblLW)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtHeight)
        Me.Panel1.Controls.Add(Me.txtWidth)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.lblPlumbDistR)
        Me.Panel1.Controls.Add(Me.lblPlumbDistL)
        Me.Panel1.Location = New System.Drawing.Point(217, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(474, 89)
        Me.Panel1.TabIndex = 4
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblQty.Location = New System.Drawing.Point(49, 5)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(70, 18)
        Me.lblQty.TabIndex = 129
        Me.lblQty.Text = "Quantity"
        '
        'tQty
        '
        Me.tQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.tQty.ForeColor = System.Drawing.Color.Black
        Me.tQty.Location = New System.Drawing.Point(1, 1)
        Me.tQty.Name = "tQty"
        Me.tQty.Size = New System.Drawing.Size(42, 27)
        Me.tQty.TabIndex = 0
        Me.tQty.Text = "1"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(427, 8)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 17)
        Me.Label19.TabIndex = 121
        Me.Label19.Text = "Top"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(256, 7)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 17)
        Me.Label17.TabIndex = 118
        Me.Label17.Text = "Bottom"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(419, 43)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 17)
        Me.Label15.TabIndex = 112
        Me.Label15.Text = "Right"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(256, 43)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 17)
        Me.Label14.TabIndex = 111
        Me.Label14.Text = "Left"
        '
        'txtHeight
        '
        Me.txtHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtHeight.ForeColor = System.Drawing.Color.Black
        Me.txtHeight.Location = New System.Drawing.Point(142, 47)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(92, 27)
        Me.txtHeight.TabIndex = 2
        Me.txtHeight.Text = "0"
        '
        'txtWidth
        '
        Me.txtWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtWidth.ForeColor = System.Drawing.Color.Black
        Me.txtWidth.Location = New System.Drawing.Point(142, 18)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(92, 27)
        Me.txtWidth.TabIndex = 1
        Me.txtWidth.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(49, 53)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 17)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "Height"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(50, 27)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 17)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "Width"
        '
        'lblPlumbDistR
        '
        Me.lblPlumbDistR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlumbDistR.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistR.Location = New System.Drawing.Point(334, 71)
        Me.lblPlumbDistR.Name = "lblPlumbDistR"
        Me.lblPlumbDistR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPlumbDistR.Size = New System.Drawing.Size(128, 17)
        Me.lblPlumbDistR.TabIndex = 117
        Me.lblPlumbDistR.Tag = "0"
        Me.lblPlumbDistR.Text = "PlumbDistance"
        Me.lblPlumbDistR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPlumbDistR.Visible = False
        '
        'lblPlumbDistL
        '
        Me.lblPlumbDistL.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistL.Location = New System.Drawing.Point(256, 71)
        Me.lblPlumbDistL.Name = "lblPlumbDistL"
        Me.lblPlumbDistL.Size = New System.Drawing.Size(128, 17)
        Me.lblPlumbDistL.TabIndex = 116
        Me.lblPlumbDistL.Tag = "0"
        Me.lblPlumbDistL.Text = "PlumbDistance"
        Me.lblPlumbDistL.Visible = False
        '
        'pnlHinge
        '
        Me.pnlHinge.Controls.Add(Me.btnHinge)
        Me.pnlHinge.Controls.Add(Me.cmbHingeFab)
        Me.pnlHinge.Controls.Add(Me.lblHngPiv)
        Me.pnlHinge.Controls.Add(Me.lv1)
        Me.pnlHinge.Location = New System.Drawing.Point(271, 286)
        Me.pnlHinge.Name = "pnlHinge"
        Me.pnlHinge.Size = New System.Drawing.Size(428, 104)
        Me.pnlHinge.TabIndex = 10
        '
        'btnHinge
        '
        Me.btnHinge.Font = New System.Drawing.Font("Microsoft Tai Le", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHinge.Location = New System.Drawing.Point(319, 2)
        Me.btnHinge.Name = "btnHinge"
        Me.btnHinge.Size = New System.Drawing.Size(87, 26)
        Me.btnHinge.TabIndex = 62
        Me.btnHinge.Text = "Add"
        Me.btnHinge.UseVisualStyleBackColor = True
        '
        'cmbHingeFab
        '
        Me.cmbHingeFab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHingeFab.FormattingEnabled = True
        Me.cmbHingeFab.Items.AddRange(New Object() {"Add Cutout", "Standard", "Heavy Duty"})
        Me.cmbHingeFab.Location = New System.Drawing.Point(159, 3)
        Me.cmbHingeFab.Name = "cmbHingeFab"
        Me.cmbHingeFab.Size = New System.Drawing.Size(154, 24)
        Me.cmbHingeFab.TabIndex = 0
        '
        'lblHngPiv
        '
        Me.lblHngPiv.AutoSize = True
        Me.lblHngPiv.Location = New System.Drawing.Point(3, 7)
        Me.lblHngPiv.Name = "lblHngPiv"
        Me.lblHngPiv.Size = New System.Drawing.Size(119, 17)
        Me.lblHngPiv.TabIndex = 61
        Me.lblHngPiv.Text = "Add Hinge Cutout"
        '
        'pnlClamp
        '
        Me.pnlClamp.Controls.Add(Me.btnClamp)
        Me.pnlClamp.Controls.Add(Me.Label16)
        Me.pnlClamp.Controls.Add(Me.cmbClampFab)
        Me.pnlClamp.Controls.Add(Me.lv2)
        Me.pnlClamp.Location = New System.Drawing.Point(271, 391)
        Me.pnlClamp.Name = "pnlClamp"
        Me.pnlClamp.Size = New System.Drawing.Size(428, 130)
        Me.pnlClamp.TabIndex = 11
        Me.pnlClamp.Visible = False
        '
        'btnClamp
        '
        Me.btnClamp.Font = New System.Drawing.Font("Microsoft Tai Le", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClamp.Location = New System.Drawing.Point(320, 1)
        Me.btnClamp.Name = "btnClamp"
        Me.btnClamp.Size = New System.Drawing.Size(87, 26)
        Me.btnClamp.TabIndex = 63
        Me.btnClamp.Text = "Add"
        Me.btnClamp.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 17)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "Add Clamp Fabrication"
        '
        'cmbClampFab
        '
        Me.cmbClampFab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClampFab.FormattingEnabled = True
        Me.cmbClampFab.Items.AddRange(New Object() {"Add Fabrication", "GTW Fabrication", "GTG Fabrication", "DUET Slot"})
        Me.cmbClampFab.Location = New System.Drawing.Point(159, 3)
        Me.cmbClampFab.Name = "cmbClampFab"
        Me.cmbClampFab.Size = New System.Drawing.Size(155, 24)
        Me.cmbClampFab.TabIndex = 0
        '
        'pnlNotch2
        '
        Me.pnlNotch2.Controls.Add(Me.lblPlm2)
        Me.pnlNotch2.Controls.Add(Me.lblLev3)
        Me.pnlNotch2.Controls.Add(Me.txtRise2)
        Me.pnlNotch2.Controls.Add(Me.txtSeat2)
        Me.pnlNotch2.Controls.Add(Me.Label11)
        Me.pnlNotch2.Controls.Add(Me.Label12)
        Me.pnlNotch2.Location = New System.Drawing.Point(217, 156)
        Me.pnlNotch2.Name = "pnlNotch2"
        Me.pnlNotch2.Size = New System.Drawing.Size(474, 62)
        Me.pnlNotch2.TabIndex = 6
        Me.pnlNotch2.Visible = False
        '
        'lblPlm2
        '
        Me.lblPlm2.AutoSize = True
        Me.lblPlm2.ForeColor = System.Drawing.Color.Blue
        Me.lblPlm2.Location = New System.Drawing.Point(255, 39)
        Me.lblPlm2.Name = "lblPlm2"
        Me.lblPlm2.Size = New System.Drawing.Size(47, 17)
        Me.lblPlm2.TabIndex = 111
        Me.lblPlm2.Tag = "V"
        Me.lblPlm2.Text = "Plumb"
        '
        'lblLev3
        '
        Me.lblLev3.AutoSize = True
        Me.lblLev3.ForeColor = System.Drawing.Color.Blue
        Me.lblLev3.Location = New System.Drawing.Point(255, 9)
        Me.lblLev3.Name = "lblLev3"
        Me.lblLev3.Size = New System.Drawing.Size(42, 17)
        Me.lblLev3.TabIndex = 110
        Me.lblLev3.Tag = "H"
        Me.lblLev3.Text = "Level"
        '
        'txtRise2
        '
        Me.txtRise2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtRise2.ForeColor = System.Drawing.Color.Black
        Me.txtRise2.Location = New System.Drawing.Point(142, 33)
        Me.txtRise2.Name = "txtRise2"
        Me.txtRise2.Size = New System.Drawing.Size(92, 27)
        Me.txtRise2.TabIndex = 1
        Me.txtRise2.Text = "0"
        '
        'txtSeat2
        '
        Me.txtSeat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtSeat2.ForeColor = System.Drawing.Color.Black
        Me.txtSeat2.Location = New System.Drawing.Point(142, 3)
        Me.txtSeat2.Name = "txtSeat2"
        Me.txtSeat2.Size = New System.Drawing.Size(92, 27)
        Me.txtSeat2.TabIndex = 0
        Me.txtSeat2.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(50, 37)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 17)
        Me.Label11.TabIndex = 107
        Me.Label11.Text = "Rise 2"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(50, 9)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 17)
        Me.Label12.TabIndex = 106
        Me.Label12.Text = "Seat 2"
        '
        'pnlNotch1
        '
        Me.pnlNotch1.Controls.Add(Me.lblPlm1)
        Me.pnlNotch1.Controls.Add(Me.lblLev2)
        Me.pnlNotch1.Controls.Add(Me.txtRise1)
        Me.pnlNotch1.Controls.Add(Me.txtSeat1)
        Me.pnlNotch1.Controls.Add(Me.Label8)
        Me.pnlNotch1.Controls.Add(Me.Label10)
        Me.pnlNotch1.Location = New System.Drawing.Point(217, 94)
        Me.pnlNotch1.Name = "pnlNotch1"
        Me.pnlNotch1.Size = New System.Drawing.Size(474, 59)
        Me.pnlNotch1.TabIndex = 5
        Me.pnlNotch1.Visible = False
        '
        'lblPlm1
        '
        Me.lblPlm1.AutoSize = True
        Me.lblPlm1.ForeColor = System.Drawing.Color.Blue
        Me.lblPlm1.Location = New System.Drawing.Point(255, 36)
        Me.lblPlm1.Name = "lblPlm1"
        Me.lblPlm1.Size = New System.Drawing.Size(47, 17)
        Me.lblPlm1.TabIndex = 111
        Me.lblPlm1.Tag = "V"
        Me.lblPlm1.Text = "Plumb"
        '
        'lblLev2
        '
        Me.lblLev2.AutoSize = True
        Me.lblLev2.ForeColor = System.Drawing.Color.Blue
        Me.lblLev2.Location = New System.Drawing.Point(255, 6)
        Me.lblLev2.Name = "lblLev2"
        Me.lblLev2.Size = New System.Drawing.Size(42, 17)
        Me.lblLev2.TabIndex = 110
        Me.lblLev2.Tag = "H"
        Me.lblLev2.Text = "Level"
        '
        'txtRise1
        '
        Me.txtRise1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtRise1.ForeColor = System.Drawing.Color.Black
        Me.txtRise1.Location = New System.Drawing.Point(142, 30)
        Me.txtRise1.Name = "txtRise1"
        Me.txtRise1.Size = New System.Drawing.Size(92, 27)
        Me.txtRise1.TabIndex = 1
        Me.txtRise1.Text = "0"
        '
        'txtSeat1
        '
        Me.txtSeat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtSeat1.ForeColor = System.Drawing.Color.Black
        Me.txtSeat1.Location = New System.Drawing.Point(142, 0)
        Me.txtSeat1.Name = "txtSeat1"
        Me.txtSeat1.Size = New System.Drawing.Size(92, 27)
        Me.txtSeat1.TabIndex = 0
        Me.txtSeat1.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(49, 36)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 17)
        Me.Label8.TabIndex = 107
        Me.Label8.Text = "Rise 1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(48, 6)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 17)
        Me.Label10.TabIndex = 106
        Me.Label10.Text = "Seat 1"
        '
        'pnlMiter
        '
        Me.pnlMiter.Controls.Add(Me.txtMiterRight)
        Me.pnlMiter.Controls.Add(Me.txtMiterLeft)
        Me.pnlMiter.Controls.Add(Me.Label25)
        Me.pnlMiter.Controls.Add(Me.Label26)
        Me.pnlMiter.Location = New System.Drawing.Point(217, 219)
        Me.pnlMiter.Name = "pnlMiter"
        Me.pnlMiter.Size = New System.Drawing.Size(248, 61)
        Me.pnlMiter.TabIndex = 7
        Me.pnlMiter.Visible = False
        '
        'txtMiterRight
        '
        Me.txtMiterRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtMiterRight.ForeColor = System.Drawing.Color.Black
        Me.txtMiterRight.Location = New System.Drawing.Point(143, 32)
        Me.txtMiterRight.Name = "txtMiterRight"
        Me.txtMiterRight.Size = New System.Drawing.Size(92, 27)
        Me.txtMiterRight.TabIndex = 1
        Me.txtMiterRight.Text = "0"
        '
        'txtMiterLeft
        '
        Me.txtMiterLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtMiterLeft.ForeColor = System.Drawing.Color.Black
        Me.txtMiterLeft.Location = New System.Drawing.Point(143, 2)
        Me.txtMiterLeft.Name = "txtMiterLeft"
        Me.txtMiterLeft.Size = New System.Drawing.Size(92, 27)
        Me.txtMiterLeft.TabIndex = 0
        Me.txtMiterLeft.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(50, 38)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 17)
        Me.Label25.TabIndex = 107
        Me.Label25.Text = "Miter Right"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(49, 8)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 17)
        Me.Label26.TabIndex = 106
        Me.Label26.Text = "Miter Left"
        '
        'pnlHandle
        '
        Me.pnlHandle.Controls.Add(Me.txtFromBottom)
        Me.pnlHandle.Controls.Add(Me.txtHoleSize)
        Me.pnlHandle.Controls.Add(Me.txtTBSpan)
        Me.pnlHandle.Controls.Add(Me.txtFromEdge)
        Me.pnlHandle.Controls.Add(Me.txtPullSize)
        Me.pnlHandle.Controls.Add(Me.Label6)
        Me.pnlHandle.Controls.Add(Me.cmbLocation)
        Me.pnlHandle.Controls.Add(Me.lblLocation)
        Me.pnlHandle.Controls.Add(Me.Label1)
        Me.pnlHandle.Controls.Add(Me.Label2)
        Me.pnlHandle.Controls.Add(Me.Label3)
        Me.pnlHandle.Controls.Add(Me.Label4)
        Me.pnlHandle.Controls.Add(Me.Label5)
        Me.pnlHandle.Location = New System.Drawing.Point(3, 111)
        Me.pnlHandle.Name = "pnlHandle"
        Me.pnlHandle.Size = New System.Drawing.Size(214, 201)
        Me.pnlHandle.TabIndex = 8
        Me.pnlHandle.Visible = False
        '
        'txtTBSpan
        '
        Me.txtTBSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTBSpan.ForeColor = System.Drawing.Color.Black
        Me.txtTBSpan.Location = New System.Drawing.Point(118, 113)
        Me.txtTBSpan.Name = "txtTBSpan"
        Me.txtTBSpan.Size = New System.Drawing.Size(92, 27)
        Me.txtTBSpan.TabIndex = 3
        Me.txtTBSpan.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 5)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 17)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "Pull , Combo or Towel-bar"
        '
        'cmbLocation
        '
        Me.cmbLocation.DisplayMember = "0"
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Items.AddRange(New Object() {"Left", "Right"})
        Me.cmbLocation.Location = New System.Drawing.Point(118, 27)
        Me.cmbLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(92, 24)
        Me.cmbLocation.TabIndex = 0
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(15, 30)
        Me.lblLocation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(79, 17)
        Me.lblLocation.TabIndex = 103
        Me.lblLocation.Text = "Located on"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 61)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Pull Size"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 119)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 17)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "T-Bar Size"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 90)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 17)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "From Edge"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 148)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 17)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "From Bottom"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 177)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 17)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Hole Size"
        '
        'cmbThick
        '
        Me.cmbThick.DisplayMember = "1"
        Me.cmbThick.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThick.FormattingEnabled = True
        Me.cmbThick.Items.AddRange(New Object() {"3/8", "1/2", "3/16", "1/4"})
        Me.cmbThick.Location = New System.Drawing.Point(21, 27)
        Me.cmbThick.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbThick.Name = "cmbThick"
        Me.cmbThick.Size = New System.Drawing.Size(109, 24)
        Me.cmbThick.TabIndex = 1
        Me.cmbThick.ValueMember = "1"
        '
        'cmbColor
        '
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Items.AddRange(New Object() {"Clear", "Low Iron", "Rain", "Satin Etched", "Clear Shower Guard", "Low Iron Shower Guard", "Grey", "Glue Chip", "Droplets", "Satin Etched Low Iron"})
        Me.cmbColor.Location = New System.Drawing.Point(21, 52)
        Me.cmbColor.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(171, 24)
        Me.cmbColor.TabIndex = 2
        '
        'cmbEdge
        '
        Me.cmbEdge.DisplayMember = "0"
        Me.cmbEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEdge.FormattingEnabled = True
        Me.cmbEdge.Items.AddRange(New Object() {"Seam Edges", "Polish All Sides"})
        Me.cmbEdge.Location = New System.Drawing.Point(21, 77)
        Me.cmbEdge.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbEdge.Name = "cmbEdge"
        Me.cmbEdge.Size = New System.Drawing.Size(171, 24)
        Me.cmbEdge.TabIndex = 3
        '
        'txtItemTag
        '
        Me.txtItemTag.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtItemTag.Location = New System.Drawing.Point(980, 566)
        Me.txtItemTag.MaxLength = 40
        Me.txtItemTag.Name = "txtItemTag"
        Me.txtItemTag.Size = New System.Drawing.Size(186, 22)
        Me.txtItemTag.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(942, 566)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 17)
        Me.Label21.TabIndex = 106
        Me.Label21.Text = "Tag :"
        '
        'pic2
        '
        Me.pic2.BackColor = System.Drawing.Color.White
        Me.pic2.Location = New System.Drawing.Point(699, 31)
        Me.pic2.Margin = New System.Windows.Forms.Padding(4)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(122, 170)
        Me.pic2.TabIndex = 61
        Me.pic2.TabStop = False
        '
        'pic
        '
        Me.pic.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.pic.BackColor = System.Drawing.Color.White
        Me.pic.Location = New System.Drawing.Point(826, 31)
        Me.pic.Margin = New System.Windows.Forms.Padding(4)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(340, 531)
        Me.pic.TabIndex = 22
        Me.pic.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.Location = New System.Drawing.Point(944, 1)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(111, 25)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'bSave
        '
        Me.bSave.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.bSave.Location = New System.Drawing.Point(1055, 1)
        Me.bSave.Margin = New System.Windows.Forms.Padding(4)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(111, 25)
        Me.bSave.TabIndex = 3
        Me.bSave.Text = "Save"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'popupH
        '
        Me.popupH.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popupH.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteH})
        Me.popupH.Name = "Popup"
        Me.popupH.Size = New System.Drawing.Size(123, 28)
        '
        'mnuDeleteH
        '
        Me.mnuDeleteH.Name = "mnuDeleteH"
        Me.mnuDeleteH.Size = New System.Drawing.Size(122, 24)
        Me.mnuDeleteH.Text = "Delete"
        '
        'popupC
        '
        Me.popupC.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popupC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteC})
        Me.popupC.Name = "Popup"
        Me.popupC.Size = New System.Drawing.Size(123, 28)
        '
        'mnuDeleteC
        '
        Me.mnuDeleteC.Name = "mnuDeleteC"
        Me.mnuDeleteC.Size = New System.Drawing.Size(122, 24)
        Me.mnuDeleteC.Text = "Delete"
        '
        'popupE
        '
        Me.popupE.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popupE.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteE})
        Me.popupE.Name = "Popup"
        Me.popupE.Size = New System.Drawing.Size(123, 28)
        '
        'mnuDeleteE
        '
        Me.mnuDeleteE.Name = "mnuDeleteE"
        Me.mnuDeleteE.Size = New System.Drawing.Size(122, 24)
        Me.mnuDeleteE.Text = "Delete"
        '
        'popupD
        '
        Me.popupD.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popupD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHi3, Me.mnuHi2, Me.mnuCL3, Me.mnuCl2})
        Me.popupD.Name = "Popup"
        Me.popupD.Size = New System.Drawing.Size(279, 100)
        '
        'mnuHi3
        '
        Me.mnuHi3.Name = "mnuHi3"
        Me.mnuHi3.Size = New System.Drawing.Size(278, 24)
        Me.mnuHi3.Text = "Deduct for Hi-Channel 3 Sides"
        '
        'mnuHi2
        '
        Me.mnuHi2.Name = "mnuHi2"
        Me.mnuHi2.Size = New System.Drawing.Size(278, 24)
        Me.mnuHi2.Text = "Deduct for Hi-Channel 2 Sides"
        '
        'mnuCL3
        '
        Me.mnuCL3.Name = "mnuCL3"
        Me.mnuCL3.Size = New System.Drawing.Size(278, 24)
        Me.mnuCL3.Text = "Deduct for Clamps 3 Sides"
        '
        'mnuCl2
        '
        Me.mnuCl2.Name = "mnuCl2"
        Me.mnuCl2.Size = New System.Drawing.Size(278, 24)
        Me.mnuCl2.Text = "Deduct for Clamps 2 Sides"
        '
        'frmDirectGlassItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1170, 605)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.cmbBug)
        Me.Controls.Add(Me.txtItemTag)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.pEnt)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.pic2)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDirectGlassItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Glass Only"
        Me.pEnt.ResumeLayout(False)
        Me.pEnt.PerformLayout()
        Me.pnlEuro.ResumeLayout(False)
        Me.pnlEuro.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlHinge.ResumeLayout(False)
        Me.pnlHinge.PerformLayout()
        Me.pnlClamp.ResumeLayout(False)
        Me.pnlClamp.PerformLayout()
        Me.pnlNotch2.ResumeLayout(False)
        Me.pnlNotch2.PerformLayout()
        Me.pnlNotch1.ResumeLayout(False)
        Me.pnlNotch1.PerformLayout()
        Me.pnlMiter.ResumeLayout(False)
        Me.pnlMiter.PerformLayout()
        Me.pnlHandle.ResumeLayout(False)
        Me.pnlHandle.PerformLayout()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupH.ResumeLayout(False)
        Me.popupC.ResumeLayout(False)
        Me.popupE.ResumeLayout(False)
        Me.popupD.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
