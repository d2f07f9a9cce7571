<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPacific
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

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents NORREVO_HelpIcon As PictureBox
    Friend WithEvents cmbOptionGL As ComboBox
    Friend WithEvents cmbHingePivot As ComboBox
    Friend WithEvents cmbPanelInstallB As ComboBox
    Friend WithEvents pnlOptions As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbOptionTop As ComboBox
    Friend WithEvents cmbTransom As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cmbStock As ComboBox
    Friend WithEvents cmbHandle As ComboBox
    Friend WithEvents mnuReset As ToolStripMenuItem
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents lblLev As Label
    Friend WithEvents cmbHole As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents ck3Hinge As CheckBox
    Friend WithEvents cmbPanelInstallW As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents mnuSettings As ToolStripMenuItem
    Friend WithEvents mnuDeductions As ToolStripMenuItem
    Friend WithEvents cmbStdHeavy As ComboBox
    Friend WithEvents cmbHngPivModel As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents cmbBackPlate As ComboBox
    Friend WithEvents lblBP As Label
    Friend WithEvents lblHingeInfo As Label
    Friend WithEvents ckHook As CheckBox
    Friend WithEvents mnuAddHardware As ToolStripMenuItem
    Friend WithEvents mnuAttach As ToolStripMenuItem
    Friend WithEvents tCust1 As TextBox
    Friend WithEvents tLoc As TextBox
    Friend WithEvents tPO As TextBox
    Friend WithEvents tCust2 As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnNew As Button
    Friend WithEvents ckAlt As CheckBox
    Friend WithEvents ckAdj As CheckBox
    Friend WithEvents lblFab As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents tBuilder As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents mnuDefaults As ToolStripMenuItem
    Friend WithEvents mnuDefaultView As ToolStripMenuItem
    Friend WithEvents mnuDefaultReset As ToolStripMenuItem
    Friend WithEvents lblIsStock As Label
    Friend WithEvents lblPrice As Label
    Friend WithEvents mnuSubmit As ToolStripMenuItem
    Friend WithEvents pnlSizes As Panel
    Friend WithEvents pnlInfo As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblL1 As Label
    Friend WithEvents lblL2 As Label
    Friend WithEvents lblL3 As Label
    Friend WithEvents lblR1 As Label
    Friend WithEvents lblR2 As Label
    Friend WithEvents lblR3 As Label
    Friend WithEvents btnAddLeftPanel As Button
    Friend WithEvents btnAddRightPanel As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuExport As ToolStripMenuItem
    Friend WithEvents mnuImport As ToolStripMenuItem
    Friend WithEvents mnuToDirect As ToolStripMenuItem
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents mnuViewGlass As ToolStripMenuItem
    Friend WithEvents mnuViewBom As ToolStripMenuItem
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents Status1 As StatusStrip
    Friend WithEvents ssStatus As ToolStripStatusLabel
    Friend WithEvents ssName As ToolStripStatusLabel
    Friend WithEvents ssRole As ToolStripStatusLabel
    Friend WithEvents ssEmail As ToolStripStatusLabel
    Friend WithEvents ssLocation As ToolStripStatusLabel
    Friend WithEvents Reset As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents btnLoad As Button
    Friend WithEvents btnProd As Button
    Friend WithEvents btnGlass As Button
    Friend WithEvents btnLabel As Button
    Friend WithEvents btnMailQuote As Button
    Friend WithEvents btnReviseDate As Button
    Friend WithEvents btnTransaction As Button
    Friend WithEvents btnDefault As Button
    Friend WithEvents btnHingeSelection As Button
    Friend WithEvents ckVertGTW As CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtPS = New QE_Creator.DimensionBox(Me.components)
        Me.txtPE = New QE_Creator.DimensionBox(Me.components)
        Me.txtTB = New QE_Creator.DimensionBox(Me.components)
        Me.txtPB = New QE_Creator.DimensionBox(Me.components)
        Me.ckHandleLeft = New System.Windows.Forms.CheckBox()
        Me.Reset = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAddRightPanel = New System.Windows.Forms.Button()
        Me.btnAddLeftPanel = New System.Windows.Forms.Button()
        Me.lblRW = New System.Windows.Forms.Label()
        Me.lblLW = New System.Windows.Forms.Label()
        Me.cmbOptionGL = New System.Windows.Forms.ComboBox()
        Me.cmbHingePivot = New System.Windows.Forms.ComboBox()
        Me.cmbOptionTop = New System.Windows.Forms.ComboBox()
        Me.lblR3 = New System.Windows.Forms.Label()
        Me.lblR2 = New System.Windows.Forms.Label()
        Me.lblR1 = New System.Windows.Forms.Label()
        Me.lblL3 = New System.Windows.Forms.Label()
        Me.lblL2 = New System.Windows.Forms.Label()
        Me.lblL1 = New System.Windows.Forms.Label()
        Me.lblLev = New System.Windows.Forms.Label()
        Me.cmbPanelInstallB = New System.Windows.Forms.ComboBox()
        Me.cmbPanelInstallW = New System.Windows.Forms.ComboBox()
        Me.cmbStdHeavy = New System.Windows.Forms.ComboBox()
        Me.cmbHngPivModel = New System.Windows.Forms.ComboBox()
        Me.cmbBackPlate = New System.Windows.Forms.ComboBox()
        Me.ckHook = New System.Windows.Forms.CheckBox()
        Me.lblFab = New System.Windows.Forms.Label()
        Me.tBuilder = New System.Windows.Forms.TextBox()
        Me.lblIsStock = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnProd = New System.Windows.Forms.Button()
        Me.btnGlass = New System.Windows.Forms.Button()
        Me.btnLabel = New System.Windows.Forms.Button()
        Me.pnlSizes = New System.Windows.Forms.Panel()
        Me.ck3Hinge = New System.Windows.Forms.CheckBox()
        Me.cmbHole = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbHandle = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbStock = New System.Windows.Forms.ComboBox()
        Me.cmbTransom = New System.Windows.Forms.ComboBox()
        Me.lblPlumbDistL = New System.Windows.Forms.Label()
        Me.lblPlumbDistR = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefaultView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefaultReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAttach = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeductions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewGlass = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewBom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSubmit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddHardware = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.ckAlt = New System.Windows.Forms.CheckBox()
        Me.ckAdj = New System.Windows.Forms.CheckBox()
        Me.lblHingeInfo = New System.Windows.Forms.Label()
        Me.lblBP = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NORREVO_HelpIcon = New System.Windows.Forms.PictureBox()
        Me.tCust1 = New System.Windows.Forms.TextBox()
        Me.tLoc = New System.Windows.Forms.TextBox()
        Me.tPO = New System.Windows.Forms.TextBox()
        Me.tCust2 = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Status1 = New System.Windows.Forms.StatusStrip()
        Me.ssSerial = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssRole = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssEmail = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLocation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.txt3rd = New QE_Creator.DimensionBox(Me.components)
        Me.txtTotal = New QE_Creator.DimensionBox(Me.components)
        Me.txtDW = New QE_Creator.DimensionBox(Me.components)
        Me.txtUH = New QE_Creator.DimensionBox(Me.components)
        Me.txtDH = New QE_Creator.DimensionBox(Me.components)
        Me.pnlSizes.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Popup.SuspendLayout()
        Me.pnlOptions.SuspendLayout()
        CType(Me.NORREVO_HelpIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Status1.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ckFabDoor = New System.Windows.Forms.CheckBox()
        Me.btnHingeSelection = New System.Windows.Forms.Button()
        Me.ckVertGTW = New System.Windows.Forms.CheckBox()
        Me.ckTwoPoints = New System.Windows.Forms.CheckBox()
        Me.lblLevT = New System.Windows.Forms.Label()
        Me.txtMultiplier = New System.Windows.Forms.TextBox()
        Me.btnQuote = New System.Windows.Forms.Button()
        Me.btnMailQuote = New System.Windows.Forms.Button()
        Me.btnProject = New System.Windows.Forms.Button()
        Me.btnReviseDate = New System.Windows.Forms.Button()
        Me.btnTransaction = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.mnuToDirect = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuspendLayout()
        '
        'txtPS
        '
        Me.txtPS.Enabled = False
        Me.txtPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPS.Location = New System.Drawing.Point(230, 254)
        Me.txtPS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPS.Name = "txtPS"
        Me.txtPS.Size = New System.Drawing.Size(52, 24)
        Me.txtPS.TabIndex = 7
        Me.txtPS.Text = "8"
        Me.ToolTip1.SetToolTip(Me.txtPS, "Handle Size")
        '
        'txtPE
        '
        Me.txtPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPE.Location = New System.Drawing.Point(436, 254)
        Me.txtPE.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPE.Name = "txtPE"
        Me.txtPE.Size = New System.Drawing.Size(52, 24)
        Me.txtPE.TabIndex = 10
        Me.txtPE.Text = "3"
        Me.ToolTip1.SetToolTip(Me.txtPE, "Distance From Edge of Door")
        '
        'txtTB
        '
        Me.txtTB.Enabled = False
        Me.txtTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTB.Location = New System.Drawing.Point(287, 253)
        Me.txtTB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTB.Name = "txtTB"
        Me.txtTB.Size = New System.Drawing.Size(52, 24)
        Me.txtTB.TabIndex = 8
        Me.txtTB.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTB, "Towel Bar Size if C-Pull Combo")
        '
        'txtPB
        '
        Me.txtPB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPB.Location = New System.Drawing.Point(493, 254)
        Me.txtPB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPB.Name = "txtPB"
        Me.txtPB.Size = New System.Drawing.Size(52, 24)
        Me.txtPB.TabIndex = 11
        Me.txtPB.Text = "31"
        Me.ToolTip1.SetToolTip(Me.txtPB, "Distance From Bottom of Door to Lower Hole ")
        '
        'ckHandleLeft
        '
        Me.ckHandleLeft.AutoSize = True
        Me.ckHandleLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckHandleLeft.Location = New System.Drawing.Point(230, 202)
        Me.ckHandleLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.ckHandleLeft.Name = "ckHandleLeft"
        Me.ckHandleLeft.Size = New System.Drawing.Size(104, 22)
        Me.ckHandleLeft.TabIndex = 5
        Me.ckHandleLeft.Text = "&Handle Left"
        Me.ToolTip1.SetToolTip(Me.ckHandleLeft, "Handlle Orientation")
        Me.ckHandleLeft.UseVisualStyleBackColor = True
        '
        'Reset
        '
        Me.Reset.Location = New System.Drawing.Point(1058, 580)
        Me.Reset.Margin = New System.Windows.Forms.Padding(4)
        Me.Reset.Name = "Reset"
        Me.Reset.Size = New System.Drawing.Size(52, 28)
        Me.Reset.TabIndex = 13
        Me.Reset.TabStop = False
        Me.Reset.Text = "Reset"
        Me.Reset.UseVisualStyleBackColor = True
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(845, 30)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(16, 17)
        Me.lblCount.TabIndex = 14
        Me.lblCount.Text = "0"
        '
        'btnAddRightPanel
        '
        Me.btnAddRightPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRightPanel.Location = New System.Drawing.Point(624, 7)
        Me.btnAddRightPanel.Name = "btnAddRightPanel"
        Me.btnAddRightPanel.Size = New System.Drawing.Size(144, 30)
        Me.btnAddRightPanel.TabIndex = 8
        Me.btnAddRightPanel.TabStop = False
        Me.btnAddRightPanel.Text = "Add Panel &Right"
        Me.ToolTip1.SetToolTip(Me.btnAddRightPanel, "To Right of Door")
        Me.btnAddRightPanel.UseVisualStyleBackColor = True
        '
        'btnAddLeftPanel
        '
        Me.btnAddLeftPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddLeftPanel.Location = New System.Drawing.Point(31, 7)
        Me.btnAddLeftPanel.Name = "btnAddLeftPanel"
        Me.btnAddLeftPanel.Size = New System.Drawing.Size(144, 30)
        Me.btnAddLeftPanel.TabIndex = 7
        Me.btnAddLeftPanel.TabStop = False
        Me.btnAddLeftPanel.Text = "Add Panel &Left"
        Me.ToolTip1.SetToolTip(Me.btnAddLeftPanel, "To Left of Door")
        Me.btnAddLeftPanel.UseVisualStyleBackColor = True
        '
        'lblRW
        '
        Me.lblRW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRW.ForeColor = System.Drawing.Color.Blue
        Me.lblRW.Location = New System.Drawing.Point(621, 156)
        Me.lblRW.Name = "lblRW"
        Me.lblRW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRW.Size = New System.Drawing.Size(147, 17)
        Me.lblRW.TabIndex = 46
        Me.lblRW.Tag = "RV"
        Me.lblRW.Text = "Plumb"
        Me.lblRW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblRW, "Right Most Wall Condition" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right Click for Advanced Options")
        '
        'lblLW
        '
        Me.lblLW.ForeColor = System.Drawing.Color.Blue
        Me.lblLW.Location = New System.Drawing.Point(28, 157)
        Me.lblLW.Name = "lblLW"
        Me.lblLW.Size = New System.Drawing.Size(147, 17)
        Me.lblLW.TabIndex = 45
        Me.lblLW.Tag = "LV"
        Me.lblLW.Text = "Plumb"
        Me.ToolTip1.SetToolTip(Me.lblLW, "Left Most Wall Condition" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right Click for Advanced Options")
        '
        'cmbOptionGL
        '
        Me.cmbOptionGL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptionGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOptionGL.FormattingEnabled = True
        Me.cmbOptionGL.Items.AddRange(New Object() {"3/8 Unit", "1/2 Unit", "3/8 Door - 1/2 Panels", "1/2 Panels Hinge side"})
        Me.cmbOptionGL.Location = New System.Drawing.Point(359, 92)
        Me.cmbOptionGL.Name = "cmbOptionGL"
        Me.cmbOptionGL.Size = New System.Drawing.Size(176, 26)
        Me.cmbOptionGL.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbOptionGL, "3/8"" or 1/2""")
        '
        'cmbHingePivot
        '
        Me.cmbHingePivot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHingePivot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHingePivot.FormattingEnabled = True
        Me.cmbHingePivot.Items.AddRange(New Object() {"Hinge", "Pivot"})
        Me.cmbHingePivot.Location = New System.Drawing.Point(13, 149)
        Me.cmbHingePivot.Name = "cmbHingePivot"
        Me.cmbHingePivot.Size = New System.Drawing.Size(147, 26)
        Me.cmbHingePivot.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmbHingePivot, "Hinge or Pivot")
        '
        'cmbOptionTop
        '
        Me.cmbOptionTop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptionTop.DropDownWidth = 155
        Me.cmbOptionTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOptionTop.FormattingEnabled = True
        Me.cmbOptionTop.Items.AddRange(New Object() {"To Header", "Open Top - No Header", "Open Top With Sleeve-Over  ", "To Soffit with Hi Channel", "To Soffit with Clamps", "To Soffit with Clips (no fab)", "To Soffit with Z-Clips (no fab)"})
        Me.cmbOptionTop.Location = New System.Drawing.Point(359, 60)
        Me.cmbOptionTop.Name = "cmbOptionTop"
        Me.cmbOptionTop.Size = New System.Drawing.Size(176, 26)
        Me.cmbOptionTop.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbOptionTop, "Top of Unit Options")
        '
        'lblR3
        '
        Me.lblR3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR3.ForeColor = System.Drawing.Color.Blue
        Me.lblR3.Location = New System.Drawing.Point(621, 100)
        Me.lblR3.Name = "lblR3"
        Me.lblR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblR3.Size = New System.Drawing.Size(147, 17)
        Me.lblR3.TabIndex = 44
        Me.lblR3.Tag = "R3"
        Me.lblR3.Text = "panel"
        Me.lblR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblR3, "Right Click to Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Or Add Hardware")
        '
        'lblR2
        '
        Me.lblR2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR2.ForeColor = System.Drawing.Color.Blue
        Me.lblR2.Location = New System.Drawing.Point(621, 73)
        Me.lblR2.Name = "lblR2"
        Me.lblR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblR2.Size = New System.Drawing.Size(147, 17)
        Me.lblR2.TabIndex = 43
        Me.lblR2.Tag = "R2"
        Me.lblR2.Text = "panel"
        Me.lblR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblR2, "Right Click to Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Or Add Hardware")
        '
        'lblR1
        '
        Me.lblR1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblR1.ForeColor = System.Drawing.Color.Blue
        Me.lblR1.Location = New System.Drawing.Point(621, 46)
        Me.lblR1.Name = "lblR1"
        Me.lblR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblR1.Size = New System.Drawing.Size(147, 17)
        Me.lblR1.TabIndex = 42
        Me.lblR1.Tag = "R1"
        Me.lblR1.Text = "panel"
        Me.lblR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblR1, "Right Click to Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Or Add Hardware")
        '
        'lblL3
        '
        Me.lblL3.ForeColor = System.Drawing.Color.Blue
        Me.lblL3.Location = New System.Drawing.Point(28, 101)
        Me.lblL3.Name = "lblL3"
        Me.lblL3.Size = New System.Drawing.Size(147, 17)
        Me.lblL3.TabIndex = 41
        Me.lblL3.Tag = "L3"
        Me.lblL3.Text = "panel"
        Me.ToolTip1.SetToolTip(Me.lblL3, "Right Click to Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Or Add Hardware")
        '
        'lblL2
        '
        Me.lblL2.ForeColor = System.Drawing.Color.Blue
        Me.lblL2.Location = New System.Drawing.Point(28, 73)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(147, 17)
        Me.lblL2.TabIndex = 40
        Me.lblL2.Tag = "L2"
        Me.lblL2.Text = "panel"
        Me.ToolTip1.SetToolTip(Me.lblL2, "Right Click to Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Or Add Hardware")
        '
        'lblL1
        '
        Me.lblL1.ForeColor = System.Drawing.Color.Blue
        Me.lblL1.Location = New System.Drawing.Point(28, 45)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(147, 17)
        Me.lblL1.TabIndex = 39
        Me.lblL1.Tag = "L1"
        Me.lblL1.Text = "panel"
        Me.ToolTip1.SetToolTip(Me.lblL1, "Right Click to Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Or Add Hardware")
        '
        'lblLev
        '
        Me.lblLev.AutoSize = True
        Me.lblLev.ForeColor = System.Drawing.Color.Blue
        Me.lblLev.Location = New System.Drawing.Point(544, 72)
        Me.lblLev.Name = "lblLev"
        Me.lblLev.Size = New System.Drawing.Size(42, 17)
        Me.lblLev.TabIndex = 51
        Me.lblLev.Tag = "RH"
        Me.lblLev.Text = "Level"
        Me.ToolTip1.SetToolTip(Me.lblLev, "Door Level Outage")
        '
        'cmbPanelInstallB
        '
        Me.cmbPanelInstallB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPanelInstallB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPanelInstallB.FormattingEnabled = True
        Me.cmbPanelInstallB.Items.AddRange(New Object() {"Hi Channel", "Low Channel", "Panel Clamps (fab)", "Panel Clips (no fab)", "Nothing"})
        Me.cmbPanelInstallB.Location = New System.Drawing.Point(555, 56)
        Me.cmbPanelInstallB.Name = "cmbPanelInstallB"
        Me.cmbPanelInstallB.Size = New System.Drawing.Size(176, 26)
        Me.cmbPanelInstallB.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmbPanelInstallB, "Across Bottom")
        '
        'cmbPanelInstallW
        '
        Me.cmbPanelInstallW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPanelInstallW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPanelInstallW.FormattingEnabled = True
        Me.cmbPanelInstallW.Items.AddRange(New Object() {"Hi Channel", "Low Channel", "Panel Clamps (fab)", "Panel Clips (no fab)", "Nothing"})
        Me.cmbPanelInstallW.Location = New System.Drawing.Point(555, 87)
        Me.cmbPanelInstallW.Name = "cmbPanelInstallW"
        Me.cmbPanelInstallW.Size = New System.Drawing.Size(176, 26)
        Me.cmbPanelInstallW.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cmbPanelInstallW, "Up Walls")
        '
        'cmbStdHeavy
        '
        Me.cmbStdHeavy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStdHeavy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStdHeavy.FormattingEnabled = True
        Me.cmbStdHeavy.Items.AddRange(New Object() {"Standard", "Heavy Duty"})
        Me.cmbStdHeavy.Location = New System.Drawing.Point(174, 149)
        Me.cmbStdHeavy.Name = "cmbStdHeavy"
        Me.cmbStdHeavy.Size = New System.Drawing.Size(171, 26)
        Me.cmbStdHeavy.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmbStdHeavy, "Hinge or Pivot")
        '
        'cmbHngPivModel
        '
        Me.cmbHngPivModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHngPivModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHngPivModel.FormattingEnabled = True
        Me.cmbHngPivModel.Location = New System.Drawing.Point(359, 149)
        Me.cmbHngPivModel.Name = "cmbHngPivModel"
        Me.cmbHngPivModel.Size = New System.Drawing.Size(180, 26)
        Me.cmbHngPivModel.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmbHngPivModel, "Hinge or Pivot")
        '
        'cmbBackPlate
        '
        Me.cmbBackPlate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBackPlate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBackPlate.FormattingEnabled = True
        Me.cmbBackPlate.Items.AddRange(New Object() {"Short Plate", "Full Plate", "Offset Plate"})
        Me.cmbBackPlate.Location = New System.Drawing.Point(553, 149)
        Me.cmbBackPlate.Name = "cmbBackPlate"
        Me.cmbBackPlate.Size = New System.Drawing.Size(171, 26)
        Me.cmbBackPlate.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmbBackPlate, "Applies to GTW")
        '
        'ckHook
        '
        Me.ckHook.AutoSize = True
        Me.ckHook.Location = New System.Drawing.Point(233, 286)
        Me.ckHook.Name = "ckHook"
        Me.ckHook.Size = New System.Drawing.Size(101, 21)
        Me.ckHook.TabIndex = 55
        Me.ckHook.Text = "Robe Hoo&k"
        Me.ToolTip1.SetToolTip(Me.ckHook, "View Clamp Settings for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Positioning Options")
        Me.ckHook.UseVisualStyleBackColor = True
        Me.ckHook.Visible = False
        '
        'lblFab
        '
        Me.lblFab.AutoSize = True
        Me.lblFab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFab.Location = New System.Drawing.Point(737, 152)
        Me.lblFab.Name = "lblFab"
        Me.lblFab.Size = New System.Drawing.Size(17, 18)
        Me.lblFab.TabIndex = 59
        Me.lblFab.Text = "A"
        Me.ToolTip1.SetToolTip(Me.lblFab, "Hinge Cutout Code")
        '
        'tBuilder
        '
        Me.tBuilder.Location = New System.Drawing.Point(3, 59)
        Me.tBuilder.Name = "tBuilder"
        Me.tBuilder.Size = New System.Drawing.Size(318, 22)
        Me.tBuilder.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tBuilder, "Builder/ Subdivision")
        '
        'lblIsStock
        '
        Me.lblIsStock.AutoSize = True
        Me.lblIsStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsStock.ForeColor = System.Drawing.Color.Red
        Me.lblIsStock.Location = New System.Drawing.Point(356, 44)
        Me.lblIsStock.Name = "lblIsStock"
        Me.lblIsStock.Size = New System.Drawing.Size(85, 18)
        Me.lblIsStock.TabIndex = 56
        Me.lblIsStock.Text = "Stock Door"
        Me.ToolTip1.SetToolTip(Me.lblIsStock, "Factors that can make a stock size NOT a stock door:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Glass Color" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Glass Thickness" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Handle Size" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Extra Fabrication" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Out of Level/Plumb conditions")
        '
        'lblPrice
        '
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.ForeColor = System.Drawing.Color.Red
        Me.lblPrice.Location = New System.Drawing.Point(1050, 724)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice.Size = New System.Drawing.Size(118, 21)
        Me.lblPrice.TabIndex = 57
        Me.lblPrice.Tag = ""
        Me.lblPrice.Text = "Price"
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPrice, "List Price")
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(840, 63)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(58, 25)
        Me.btnLoad.TabIndex = 63
        Me.btnLoad.Text = "Load"
        Me.ToolTip1.SetToolTip(Me.btnLoad, "Load Sheet PDF")
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnProd
        '
        Me.btnProd.Location = New System.Drawing.Point(840, 96)
        Me.btnProd.Name = "btnProd"
        Me.btnProd.Size = New System.Drawing.Size(58, 25)
        Me.btnProd.TabIndex = 64
        Me.btnProd.Text = "Prod"
        Me.ToolTip1.SetToolTip(Me.btnProd, "Production Sheet PDF")
        Me.btnProd.UseVisualStyleBackColor = True
        '
        'btnGlass
        '
        Me.btnGlass.Location = New System.Drawing.Point(840, 127)
        Me.btnGlass.Name = "btnGlass"
        Me.btnGlass.Size = New System.Drawing.Size(58, 25)
        Me.btnGlass.TabIndex = 65
        Me.btnGlass.Text = "Glass"
        Me.ToolTip1.SetToolTip(Me.btnGlass, "Glass Sheets PDF")
        Me.btnGlass.UseVisualStyleBackColor = True
        '
        'btnLabel
        '
        Me.btnLabel.Location = New System.Drawing.Point(840, 158)
        Me.btnLabel.Name = "btnLabel"
        Me.btnLabel.Size = New System.Drawing.Size(58, 25)
        Me.btnLabel.TabIndex = 66
        Me.btnLabel.Text = "Label"
        Me.ToolTip1.SetToolTip(Me.btnLabel, "Production labels PDF")
        Me.btnLabel.UseVisualStyleBackColor = True
        '
        'pnlSizes
        '
        Me.pnlSizes.Controls.Add(Me.lblLevT)
        Me.pnlSizes.Controls.Add(Me.ckTwoPoints)
        Me.pnlSizes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSizes.Controls.Add(Me.txt3rd)
        Me.pnlSizes.Controls.Add(Me.lblIsStock)
        Me.pnlSizes.Controls.Add(Me.ckHook)
        Me.pnlSizes.Controls.Add(Me.ck3Hinge)
        Me.pnlSizes.Controls.Add(Me.cmbHole)
        Me.pnlSizes.Controls.Add(Me.Label15)
        Me.pnlSizes.Controls.Add(Me.lblLev)
        Me.pnlSizes.Controls.Add(Me.cmbHandle)
        Me.pnlSizes.Controls.Add(Me.Label14)
        Me.pnlSizes.Controls.Add(Me.cmbStock)
        Me.pnlSizes.Controls.Add(Me.cmbTransom)
        Me.pnlSizes.Controls.Add(Me.lblPlumbDistL)
        Me.pnlSizes.Controls.Add(Me.lblPlumbDistR)
        Me.pnlSizes.Controls.Add(Me.lblRW)
        Me.pnlSizes.Controls.Add(Me.lblLW)
        Me.pnlSizes.Controls.Add(Me.lblR3)
        Me.pnlSizes.Controls.Add(Me.lblR2)
        Me.pnlSizes.Controls.Add(Me.lblR1)
        Me.pnlSizes.Controls.Add(Me.lblL3)
        Me.pnlSizes.Controls.Add(Me.lblL2)
        Me.pnlSizes.Controls.Add(Me.lblL1)
        Me.pnlSizes.Controls.Add(Me.btnAddRightPanel)
        Me.pnlSizes.Controls.Add(Me.Label10)
        Me.pnlSizes.Controls.Add(Me.btnAddLeftPanel)
        Me.pnlSizes.Controls.Add(Me.txtTotal)
        Me.pnlSizes.Controls.Add(Me.Label8)
        Me.pnlSizes.Controls.Add(Me.Label7)
        Me.pnlSizes.Controls.Add(Me.Label6)
        Me.pnlSizes.Controls.Add(Me.txtDW)
        Me.pnlSizes.Controls.Add(Me.ckHandleLeft)
        Me.pnlSizes.Controls.Add(Me.txtPB)
        Me.pnlSizes.Controls.Add(Me.txtUH)
        Me.pnlSizes.Controls.Add(Me.txtTB)
        Me.pnlSizes.Controls.Add(Me.txtPE)
        Me.pnlSizes.Controls.Add(Me.txtDH)
        Me.pnlSizes.Controls.Add(Me.txtPS)
        Me.pnlSizes.Controls.Add(Me.Label9)
        Me.pnlSizes.Location = New System.Drawing.Point(12, 296)
        Me.pnlSizes.Name = "pnlSizes"
        Me.pnlSizes.Size = New System.Drawing.Size(804, 327)
        Me.pnlSizes.TabIndex = 2
        '
        'ck3Hinge
        '
        Me.ck3Hinge.AutoSize = True
        Me.ck3Hinge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck3Hinge.Location = New System.Drawing.Point(230, 170)
        Me.ck3Hinge.Margin = New System.Windows.Forms.Padding(4)
        Me.ck3Hinge.Name = "ck3Hinge"
        Me.ck3Hinge.Size = New System.Drawing.Size(88, 22)
        Me.ck3Hinge.TabIndex = 54
        Me.ck3Hinge.Text = "&3 Hinges"
        Me.ck3Hinge.UseVisualStyleBackColor = True
        '
        'cmbHole
        '
        Me.cmbHole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHole.DropDownWidth = 145
        Me.cmbHole.Enabled = False
        Me.cmbHole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHole.FormattingEnabled = True
        Me.cmbHole.Items.AddRange(New Object() {"3/8", "7/16", "1/2", "9/16", "5/8"})
        Me.cmbHole.Location = New System.Drawing.Point(346, 251)
        Me.cmbHole.Name = "cmbHole"
        Me.cmbHole.Size = New System.Drawing.Size(81, 26)
        Me.cmbHole.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(346, 232)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 18)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "Hole"
        '
        'cmbHandle
        '
        Me.cmbHandle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHandle.DropDownWidth = 145
        Me.cmbHandle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHandle.FormattingEnabled = True
        Me.cmbHandle.Items.AddRange(New Object() {"8 C-Pull", "8 Ladder Pull", "8 Traditional", "8 Square Pull", "8 Mitered Pull", "8 Arched Pull", "6 C-Pull", "6 Ladder Pull", "6 Traditional", "6 Square Pull", "6 Mitered Pull", "6 Arched Pull", "8- 20 C-Pull Combo", "24 BTB Towel bar", "24 C-Pull"})
        Me.cmbHandle.Location = New System.Drawing.Point(358, 200)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.Size = New System.Drawing.Size(177, 26)
        Me.cmbHandle.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(228, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 18)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "Stock Options"
        '
        'cmbStock
        '
        Me.cmbStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStock.FormattingEnabled = True
        Me.cmbStock.Location = New System.Drawing.Point(359, 9)
        Me.cmbStock.Name = "cmbStock"
        Me.cmbStock.Size = New System.Drawing.Size(177, 26)
        Me.cmbStock.TabIndex = 49
        '
        'cmbTransom
        '
        Me.cmbTransom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransom.DropDownWidth = 145
        Me.cmbTransom.Enabled = False
        Me.cmbTransom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTransom.FormattingEnabled = True
        Me.cmbTransom.Items.AddRange(New Object() {"No Transom", "Operable Transom", "Fixed Transom"})
        Me.cmbTransom.Location = New System.Drawing.Point(451, 134)
        Me.cmbTransom.Name = "cmbTransom"
        Me.cmbTransom.Size = New System.Drawing.Size(135, 26)
        Me.cmbTransom.TabIndex = 4
        '
        'lblPlumbDistL
        '
        Me.lblPlumbDistL.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistL.Location = New System.Drawing.Point(28, 129)
        Me.lblPlumbDistL.Name = "lblPlumbDistL"
        Me.lblPlumbDistL.Size = New System.Drawing.Size(147, 17)
        Me.lblPlumbDistL.TabIndex = 48
        Me.lblPlumbDistL.Tag = "0"
        Me.lblPlumbDistL.Text = "PlumbDistance"
        '
        'lblPlumbDistR
        '
        Me.lblPlumbDistR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPlumbDistR.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistR.Location = New System.Drawing.Point(621, 128)
        Me.lblPlumbDistR.Name = "lblPlumbDistR"
        Me.lblPlumbDistR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPlumbDistR.Size = New System.Drawing.Size(147, 17)
        Me.lblPlumbDistR.TabIndex = 47
        Me.lblPlumbDistR.Tag = "0"
        Me.lblPlumbDistR.Text = "PlumbDistance"
        Me.lblPlumbDistR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(433, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 18)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Handle Position"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(228, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 18)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Door/Total Width"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(228, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 18)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Door Height"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(228, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 18)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Unit Height"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(227, 231)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 18)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Handle Size"
        '
        'txtHelp
        '
        Me.txtHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelp.ForeColor = System.Drawing.Color.Orange
        Me.txtHelp.Location = New System.Drawing.Point(12, 629)
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Size = New System.Drawing.Size(804, 152)
        Me.txtHelp.TabIndex = 3
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = "test"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.mnuDefaults, Me.mnuAttach, Me.mnuOptions, Me.mnuSettings, Me.mnuDeductions, Me.mnuViewGlass, Me.mnuViewBom, Me.mnuSubmit})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1553, 28)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReset, Me.mnuExport, Me.mnuImport, Me.mnuToDirect, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(44, 24)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'mnuReset
        '
        Me.mnuReset.Name = "mnuReset"
        Me.mnuReset.Size = New System.Drawing.Size(161, 26)
        Me.mnuReset.Text = "Reset Form"
        '
        'mnuExport
        '
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(161, 26)
        Me.mnuExport.Text = "Export"
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(161, 26)
        Me.mnuImport.Text = "Import"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(161, 26)
        Me.mnuExit.Text = "Exit"
        '
        'mnuDefaults
        '
        Me.mnuDefaults.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDefaultView, Me.mnuDefaultReset})
        Me.mnuDefaults.Name = "mnuDefaults"
        Me.mnuDefaults.Size = New System.Drawing.Size(143, 24)
        Me.mnuDefaults.Text = "Customer Defaults"
        '
        'mnuDefaultView
        '
        Me.mnuDefaultView.Name = "mnuDefaultView"
        Me.mnuDefaultView.Size = New System.Drawing.Size(120, 26)
        Me.mnuDefaultView.Text = "View"
        '
        'mnuDefaultReset
        '
        Me.mnuDefaultReset.Name = "mnuDefaultReset"
        Me.mnuDefaultReset.Size = New System.Drawing.Size(120, 26)
        Me.mnuDefaultReset.Text = "Reset"
        '
        'mnuAttach
        '
        Me.mnuAttach.Name = "mnuAttach"
        Me.mnuAttach.Size = New System.Drawing.Size(104, 24)
        Me.mnuAttach.Text = "Attachments"
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(104, 24)
        Me.mnuOptions.Text = "Unit Options"
        Me.mnuOptions.ToolTipText = "Additional Unit Options"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(105, 24)
        Me.mnuSettings.Text = "Unit Settings"
        Me.mnuSettings.ToolTipText = "Hinhes Clamps & Clips"
        '
        'mnuDeductions
        '
        Me.mnuDeductions.Name = "mnuDeductions"
        Me.mnuDeductions.Size = New System.Drawing.Size(127, 24)
        Me.mnuDeductions.Text = "Unit Deductions"
        '
        'mnuViewGlass
        '
        Me.mnuViewGlass.Name = "mnuViewGlass"
        Me.mnuViewGlass.Size = New System.Drawing.Size(141, 24)
        Me.mnuViewGlass.Text = "View Glass Details"
        '
        'mnuViewBom
        '
        Me.mnuViewBom.Name = "mnuViewBom"
        Me.mnuViewBom.Size = New System.Drawing.Size(140, 24)
        Me.mnuViewBom.Text = "View BOM Details"
        '
        'mnuSubmit
        '
        Me.mnuSubmit.Name = "mnuSubmit"
        Me.mnuSubmit.Size = New System.Drawing.Size(120, 24)
        Me.mnuSubmit.Text = "Submit / Order"
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddHardware, Me.mnuDelete})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(176, 52)
        '
        'mnuAddHardware
        '
        Me.mnuAddHardware.Name = "mnuAddHardware"
        Me.mnuAddHardware.Size = New System.Drawing.Size(175, 24)
        Me.mnuAddHardware.Text = "Add Hardware"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(175, 24)
        Me.mnuDelete.Text = "Delete Panel"
        '
        'ckNORREVO
        '
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckNORREVO.Location = New System.Drawing.Point(48, 31)
        Me.ckNORREVO.Margin = New System.Windows.Forms.Padding(4)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckNORREVO.Size = New System.Drawing.Size(191, 22)
        Me.ckNORREVO.TabIndex = 0
        Me.ckNORREVO.Text = "Include Glass &Protection"
        Me.ckNORREVO.UseVisualStyleBackColor = True
        '
        'cmbGlass
        '
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Items.AddRange(New Object() {"Clear", "Low Iron", "Rain", "Satin Etched", "Clear Shower Guard", "Low Iron Shower Guard", "Bronze", "Grey", "Glue Chip", "Droplets", "Satin Etched Low Iron"})
        Me.cmbGlass.Location = New System.Drawing.Point(176, 91)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(171, 26)
        Me.cmbGlass.TabIndex = 2
        '
        'cmbColor
        '
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.DropDownWidth = 145
        Me.cmbColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Items.AddRange(New Object() {"Silver", "Polished Nickel", "Brushed Nickel", "Oil-Rubbed Bronze", "Matte Black"})
        Me.cmbColor.Location = New System.Drawing.Point(176, 60)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(171, 26)
        Me.cmbColor.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Unit Options"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(48, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 18)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Hardware Color"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 18)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Glass Color"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(552, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 18)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Panel Preferences"
        '
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.ckFabDoor)
        Me.pnlOptions.Controls.Add(Me.btnHingeSelection)
        Me.pnlOptions.Controls.Add(Me.ckVertGTW)
        Me.pnlOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOptions.Controls.Add(Me.lblFab)
        Me.pnlOptions.Controls.Add(Me.ckAlt)
        Me.pnlOptions.Controls.Add(Me.ckAdj)
        Me.pnlOptions.Controls.Add(Me.cmbBackPlate)
        Me.pnlOptions.Controls.Add(Me.cmbHngPivModel)
        Me.pnlOptions.Controls.Add(Me.cmbStdHeavy)
        Me.pnlOptions.Controls.Add(Me.cmbHingePivot)
        Me.pnlOptions.Controls.Add(Me.lblHingeInfo)
        Me.pnlOptions.Controls.Add(Me.lblBP)
        Me.pnlOptions.Controls.Add(Me.Label13)
        Me.pnlOptions.Controls.Add(Me.Label12)
        Me.pnlOptions.Controls.Add(Me.Label11)
        Me.pnlOptions.Controls.Add(Me.Label17)
        Me.pnlOptions.Controls.Add(Me.Label16)
        Me.pnlOptions.Controls.Add(Me.cmbPanelInstallW)
        Me.pnlOptions.Controls.Add(Me.cmbOptionTop)
        Me.pnlOptions.Controls.Add(Me.Label5)
        Me.pnlOptions.Controls.Add(Me.cmbPanelInstallB)
        Me.pnlOptions.Controls.Add(Me.cmbOptionGL)
        Me.pnlOptions.Controls.Add(Me.NORREVO_HelpIcon)
        Me.pnlOptions.Controls.Add(Me.Label4)
        Me.pnlOptions.Controls.Add(Me.Label3)
        Me.pnlOptions.Controls.Add(Me.Label2)
        Me.pnlOptions.Controls.Add(Me.Label1)
        Me.pnlOptions.Controls.Add(Me.cmbColor)
        Me.pnlOptions.Controls.Add(Me.cmbGlass)
        Me.pnlOptions.Controls.Add(Me.ckNORREVO)
        Me.pnlOptions.Location = New System.Drawing.Point(12, 31)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(804, 259)
        Me.pnlOptions.TabIndex = 1
        '
        'ckAlt
        '
        Me.ckAlt.AutoSize = True
        Me.ckAlt.Location = New System.Drawing.Point(555, 225)
        Me.ckAlt.Name = "ckAlt"
        Me.ckAlt.Size = New System.Drawing.Size(161, 21)
        Me.ckAlt.TabIndex = 58
        Me.ckAlt.Text = "Use Alternate Cutout"
        Me.ckAlt.UseVisualStyleBackColor = True
        '
        'ckAdj
        '
        Me.ckAdj.AutoSize = True
        Me.ckAdj.Location = New System.Drawing.Point(555, 190)
        Me.ckAdj.Name = "ckAdj"
        Me.ckAdj.Size = New System.Drawing.Size(171, 21)
        Me.ckAdj.TabIndex = 57
        Me.ckAdj.Text = "Use Adjustable Option"
        Me.ckAdj.UseVisualStyleBackColor = True
        '
        'lblHingeInfo
        '
        Me.lblHingeInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHingeInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHingeInfo.Location = New System.Drawing.Point(11, 189)
        Me.lblHingeInfo.Name = "lblHingeInfo"
        Me.lblHingeInfo.Size = New System.Drawing.Size(530, 55)
        Me.lblHingeInfo.TabIndex = 56
        Me.lblHingeInfo.Text = "H" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "N" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "G"
        '
        'lblBP
        '
        Me.lblBP.AutoSize = True
        Me.lblBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBP.Location = New System.Drawing.Point(550, 128)
        Me.lblBP.Name = "lblBP"
        Me.lblBP.Size = New System.Drawing.Size(79, 18)
        Me.lblBP.TabIndex = 55
        Me.lblBP.Text = "Back Plate"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(356, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(136, 18)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Hinge Series / Style"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(172, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(111, 18)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Standard or HD"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 18)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Hinge or Pivot"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(735, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 18)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "Wall"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(737, 59)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 18)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Btm"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(356, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 18)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Build Options"
        '
        'NORREVO_HelpIcon
        '
        Me.NORREVO_HelpIcon.Image = System.Drawing.SystemIcons.Information.ToBitmap()
        Me.NORREVO_HelpIcon.Location = New System.Drawing.Point(6, 25)
        Me.NORREVO_HelpIcon.Name = "NORREVO_HelpIcon"
        Me.NORREVO_HelpIcon.Size = New System.Drawing.Size(32, 28)
        Me.NORREVO_HelpIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.NORREVO_HelpIcon.TabIndex = 31
        Me.NORREVO_HelpIcon.TabStop = False
        '
        'tCust1
        '
        Me.tCust1.Enabled = False
        Me.tCust1.Location = New System.Drawing.Point(3, 3)
        Me.tCust1.Name = "tCust1"
        Me.tCust1.Size = New System.Drawing.Size(60, 22)
        Me.tCust1.TabIndex = 0
        '
        'tLoc
        '
        Me.tLoc.Enabled = False
        Me.tLoc.Location = New System.Drawing.Point(3, 31)
        Me.tLoc.Name = "tLoc"
        Me.tLoc.Size = New System.Drawing.Size(60, 22)
        Me.tLoc.TabIndex = 2
        '
        'tPO
        '
        Me.tPO.Location = New System.Drawing.Point(70, 31)
        Me.tPO.Name = "tPO"
        Me.tPO.Size = New System.Drawing.Size(251, 22)
        Me.tPO.TabIndex = 3
        '
        'tCust2
        '
        Me.tCust2.Enabled = False
        Me.tCust2.Location = New System.Drawing.Point(70, 3)
        Me.tCust2.Name = "tCust2"
        Me.tCust2.Size = New System.Drawing.Size(251, 22)
        Me.tCust2.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(968, 722)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 28)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(851, 722)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(111, 28)
        Me.btnNew.TabIndex = 35
        Me.btnNew.Text = "Create New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(327, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 18)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "PO"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(327, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(159, 18)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Builder-Subdivision-Lot"
        '
        'Status1
        '
        Me.Status1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Status1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssSerial, Me.ssStatus, Me.ssName, Me.ssRole, Me.ssEmail, Me.ssLocation})
        Me.Status1.Location = New System.Drawing.Point(0, 787)
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(1553, 25)
        Me.Status1.TabIndex = 62
        Me.Status1.Text = "StatusStrip1"
        '
        'ssSerial
        '
        Me.ssSerial.AutoSize = False
        Me.ssSerial.Name = "ssSerial"
        Me.ssSerial.Size = New System.Drawing.Size(120, 20)
        Me.ssSerial.Text = "Serial Number"
        Me.ssSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssStatus
        '
        Me.ssStatus.AutoSize = False
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(120, 20)
        Me.ssStatus.Text = "Status"
        Me.ssStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssName
        '
        Me.ssName.Name = "ssName"
        Me.ssName.Size = New System.Drawing.Size(469, 20)
        Me.ssName.Spring = True
        Me.ssName.Text = "Name"
        '
        'ssRole
        '
        Me.ssRole.AutoSize = False
        Me.ssRole.Name = "ssRole"
        Me.ssRole.Size = New System.Drawing.Size(120, 20)
        Me.ssRole.Text = "Role"
        '
        'ssEmail
        '
        Me.ssEmail.Name = "ssEmail"
        Me.ssEmail.Size = New System.Drawing.Size(469, 20)
        Me.ssEmail.Spring = True
        Me.ssEmail.Text = "Email"
        '
        'ssLocation
        '
        Me.ssLocation.AutoSize = False
        Me.ssLocation.Name = "ssLocation"
        Me.ssLocation.Size = New System.Drawing.Size(120, 20)
        Me.ssLocation.Text = "Location"
        '
        'pnlInfo
        '
        Me.pnlInfo.Controls.Add(Me.txtMultiplier)
        Me.pnlInfo.Controls.Add(Me.Label19)
        Me.pnlInfo.Controls.Add(Me.tBuilder)
        Me.pnlInfo.Controls.Add(Me.Label18)
        Me.pnlInfo.Controls.Add(Me.tCust2)
        Me.pnlInfo.Controls.Add(Me.tPO)
        Me.pnlInfo.Controls.Add(Me.tLoc)
        Me.pnlInfo.Controls.Add(Me.tCust1)
        Me.pnlInfo.Location = New System.Drawing.Point(848, 629)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(521, 87)
        Me.pnlInfo.TabIndex = 3
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(1116, 580)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(52, 28)
        Me.Button7.TabIndex = 69
        Me.Button7.TabStop = False
        Me.Button7.Text = ">"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(998, 580)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(52, 28)
        Me.Button8.TabIndex = 70
        Me.Button8.TabStop = False
        Me.Button8.Text = "<"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(938, 580)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(52, 28)
        Me.Button9.TabIndex = 71
        Me.Button9.TabStop = False
        Me.Button9.Text = "<<"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(1176, 580)
        Me.Button10.Margin = New System.Windows.Forms.Padding(4)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(52, 28)
        Me.Button10.TabIndex = 72
        Me.Button10.TabStop = False
        Me.Button10.Text = ">>"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'PB1
        '
        Me.PB1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB1.Location = New System.Drawing.Point(934, 33)
        Me.PB1.Margin = New System.Windows.Forms.Padding(4)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(599, 542)
        Me.PB1.TabIndex = 0
        Me.PB1.TabStop = False
        Me.PB1.WaitOnLoad = True
        '
        'txt3rd
        '
        Me.txt3rd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txt3rd.ForeColor = System.Drawing.Color.Black
        Me.txt3rd.Location = New System.Drawing.Point(359, 167)
        Me.txt3rd.Name = "txt3rd"
        Me.txt3rd.Size = New System.Drawing.Size(85, 27)
        Me.txt3rd.TabIndex = 5
        Me.txt3rd.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txt3rd, "3rd hinge position from bottom")
        Me.txt3rd.Visible = False
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.ForeColor = System.Drawing.Color.Black
        Me.txtTotal.Location = New System.Drawing.Point(451, 67)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(85, 27)
        Me.txtTotal.TabIndex = 1
        Me.txtTotal.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTotal, "Total Width of Opening along Curb" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Double Click to Set to door plus inlines")
        '
        'txtDW
        '
        Me.txtDW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtDW.ForeColor = System.Drawing.Color.Black
        Me.txtDW.Location = New System.Drawing.Point(359, 67)
        Me.txtDW.Name = "txtDW"
        Me.txtDW.Size = New System.Drawing.Size(85, 27)
        Me.txtDW.TabIndex = 0
        Me.txtDW.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtDW, "Width of Door Glass")
        '
        'txtUH
        '
        Me.txtUH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtUH.ForeColor = System.Drawing.Color.Black
        Me.txtUH.Location = New System.Drawing.Point(359, 134)
        Me.txtUH.Name = "txtUH"
        Me.txtUH.Size = New System.Drawing.Size(85, 27)
        Me.txtUH.TabIndex = 3
        Me.txtUH.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtUH, "From the Left Edge ")
        '
        'txtDH
        '
        Me.txtDH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDH.ForeColor = System.Drawing.Color.Black
        Me.txtDH.Location = New System.Drawing.Point(359, 102)
        Me.txtDH.Name = "txtDH"
        Me.txtDH.Size = New System.Drawing.Size(85, 27)
        Me.txtDH.TabIndex = 2
        Me.txtDH.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtDH, "From the Left Edge ")
        '
        'ckFabDoor
        '
        Me.ckFabDoor.AutoSize = True
        Me.ckFabDoor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFabDoor.Location = New System.Drawing.Point(250, 3)
        Me.ckFabDoor.Name = "ckFabDoor"
        Me.ckFabDoor.Size = New System.Drawing.Size(90, 22)
        Me.ckFabDoor.TabIndex = 32
        Me.ckFabDoor.Text = "&Fab Door"
        Me.ToolTip1.SetToolTip(Me.ckFabDoor, "Door fabricated for a project")
        Me.ckFabDoor.UseVisualStyleBackColor = True
        '
        'btnHingeSelection
        '
        Me.btnHingeSelection.Location = New System.Drawing.Point(555, 1)
        Me.btnHingeSelection.Name = "btnHingeSelection"
        Me.btnHingeSelection.Size = New System.Drawing.Size(130, 25)
        Me.btnHingeSelection.TabIndex = 33
        Me.btnHingeSelection.Text = "Hinge Selection"
        Me.ToolTip1.SetToolTip(Me.btnHingeSelection, "Select the hinge or pivot from the hinge list")
        Me.btnHingeSelection.UseVisualStyleBackColor = True
        '
        'ckVertGTW
        '
        Me.ckVertGTW.AutoSize = True
        Me.ckVertGTW.Enabled = False
        Me.ckVertGTW.Location = New System.Drawing.Point(692, 4)
        Me.ckVertGTW.Name = "ckVertGTW"
        Me.ckVertGTW.Size = New System.Drawing.Size(100, 21)
        Me.ckVertGTW.TabIndex = 34
        Me.ckVertGTW.Text = "Vertical GTW"
        Me.ToolTip1.SetToolTip(Me.ckVertGTW, "Vertical glass to wall mount (set by Hinge Selection)")
        Me.ckVertGTW.UseVisualStyleBackColor = True
        '
        'ckTwoPoints
        '
        Me.ckTwoPoints.AutoSize = True
        Me.ckTwoPoints.Location = New System.Drawing.Point(436, 286)
        Me.ckTwoPoints.Name = "ckTwoPoints"
        Me.ckTwoPoints.Size = New System.Drawing.Size(180, 21)
        Me.ckTwoPoints.TabIndex = 12
        Me.ckTwoPoints.Text = "Override &Mounting"
        Me.ToolTip1.SetToolTip(Me.ckTwoPoints, "Two mechanical points of contact are recommended for panels")
        Me.ckTwoPoints.UseVisualStyleBackColor = True
        '
        'lblLevT
        '
        Me.lblLevT.AutoSize = True
        Me.lblLevT.ForeColor = System.Drawing.Color.Blue
        Me.lblLevT.Location = New System.Drawing.Point(544, 104)
        Me.lblLevT.Name = "lblLevT"
        Me.lblLevT.Size = New System.Drawing.Size(42, 17)
        Me.lblLevT.TabIndex = 52
        Me.lblLevT.Tag = "RH"
        Me.lblLevT.Text = "Level"
        Me.ToolTip1.SetToolTip(Me.lblLevT, "Top Level Outage")
        '
        'txtMultiplier
        '
        Me.txtMultiplier.Location = New System.Drawing.Point(440, 3)
        Me.txtMultiplier.Name = "txtMultiplier"
        Me.txtMultiplier.Size = New System.Drawing.Size(70, 22)
        Me.txtMultiplier.TabIndex = 7
        Me.txtMultiplier.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtMultiplier, "Multiplier")
        '
        'btnQuote
        '
        Me.btnQuote.Location = New System.Drawing.Point(840, 189)
        Me.btnQuote.Name = "btnQuote"
        Me.btnQuote.Size = New System.Drawing.Size(58, 25)
        Me.btnQuote.TabIndex = 80
        Me.btnQuote.Text = "Quote"
        Me.ToolTip1.SetToolTip(Me.btnQuote, "Quote PDF")
        Me.btnQuote.UseVisualStyleBackColor = True
        '
        'btnMailQuote
        '
        Me.btnMailQuote.Location = New System.Drawing.Point(822, 259)
        Me.btnMailQuote.Name = "btnMailQuote"
        Me.btnMailQuote.Size = New System.Drawing.Size(105, 25)
        Me.btnMailQuote.TabIndex = 81
        Me.btnMailQuote.Text = "Mail Quote"
        Me.ToolTip1.SetToolTip(Me.btnMailQuote, "E-mail the quote")
        Me.btnMailQuote.UseVisualStyleBackColor = True
        '
        'btnProject
        '
        Me.btnProject.Location = New System.Drawing.Point(822, 296)
        Me.btnProject.Name = "btnProject"
        Me.btnProject.Size = New System.Drawing.Size(105, 25)
        Me.btnProject.TabIndex = 82
        Me.btnProject.Text = "Project"
        Me.ToolTip1.SetToolTip(Me.btnProject, "Project details")
        Me.btnProject.UseVisualStyleBackColor = True
        Me.btnProject.Visible = False
        '
        'btnReviseDate
        '
        Me.btnReviseDate.Location = New System.Drawing.Point(822, 334)
        Me.btnReviseDate.Name = "btnReviseDate"
        Me.btnReviseDate.Size = New System.Drawing.Size(105, 25)
        Me.btnReviseDate.TabIndex = 83
        Me.btnReviseDate.Text = "Revise Date"
        Me.ToolTip1.SetToolTip(Me.btnReviseDate, "Revise the ship date")
        Me.btnReviseDate.UseVisualStyleBackColor = True
        Me.btnReviseDate.Visible = False
        '
        'btnTransaction
        '
        Me.btnTransaction.Location = New System.Drawing.Point(822, 372)
        Me.btnTransaction.Name = "btnTransaction"
        Me.btnTransaction.Size = New System.Drawing.Size(105, 25)
        Me.btnTransaction.TabIndex = 84
        Me.btnTransaction.Text = "Transactions"
        Me.ToolTip1.SetToolTip(Me.btnTransaction, "Assembly status and transactions")
        Me.btnTransaction.UseVisualStyleBackColor = True
        '
        'btnDefault
        '
        Me.btnDefault.Location = New System.Drawing.Point(822, 410)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(105, 25)
        Me.btnDefault.TabIndex = 85
        Me.btnDefault.Text = "Defaults"
        Me.ToolTip1.SetToolTip(Me.btnDefault, "Green if Customer Defaults Used")
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'mnuToDirect
        '
        Me.mnuToDirect.Name = "mnuToDirect"
        Me.mnuToDirect.Size = New System.Drawing.Size(161, 26)
        Me.mnuToDirect.Text = "Convert to &Direct"
        '
        'frmPacific
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1553, 812)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.btnQuote)
        Me.Controls.Add(Me.btnMailQuote)
        Me.Controls.Add(Me.btnProject)
        Me.Controls.Add(Me.btnReviseDate)
        Me.Controls.Add(Me.btnTransaction)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnLabel)
        Me.Controls.Add(Me.btnGlass)
        Me.Controls.Add(Me.btnProd)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.pnlInfo)
        Me.Controls.Add(Me.Status1)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Reset)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.pnlSizes)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmPacific"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pacific Series"
        Me.pnlSizes.ResumeLayout(False)
        Me.pnlSizes.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Popup.ResumeLayout(False)
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptions.PerformLayout()
        CType(Me.NORREVO_HelpIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Status1.ResumeLayout(False)
        Me.Status1.PerformLayout()
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
