<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEuroGlide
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToDirect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefaultView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefaultReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAttach = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeductions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDoorLower = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewGlass = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewBom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSubmit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddHardwareEuro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddHardware = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbDoor = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbPanelInstallB = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbPanelInstallW = New System.Windows.Forms.ComboBox()
        Me.lblFace = New System.Windows.Forms.Label()
        Me.cmbFace = New System.Windows.Forms.ComboBox()
        Me.ckFabDoor = New System.Windows.Forms.CheckBox()
        Me.ckBulb = New System.Windows.Forms.CheckBox()
        Me.ckDam = New System.Windows.Forms.CheckBox()
        Me.ckLAngle = New System.Windows.Forms.CheckBox()
        Me.ckApplyFace = New System.Windows.Forms.CheckBox()
        Me.pnlSizes = New System.Windows.Forms.Panel()
        Me.btnAddLeftPanel = New System.Windows.Forms.Button()
        Me.lblL1 = New System.Windows.Forms.Label()
        Me.lblL2 = New System.Windows.Forms.Label()
        Me.lblL3 = New System.Windows.Forms.Label()
        Me.lblLW = New System.Windows.Forms.Label()
        Me.lblPlumbDistL = New System.Windows.Forms.Label()
        Me.btnAddRightPanel = New System.Windows.Forms.Button()
        Me.lblR1 = New System.Windows.Forms.Label()
        Me.lblR2 = New System.Windows.Forms.Label()
        Me.lblR3 = New System.Windows.Forms.Label()
        Me.lblRW = New System.Windows.Forms.Label()
        Me.lblPlumbDistR = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTotal = New QE_Creator.DimensionBox(Me.components)
        Me.txtDW = New QE_Creator.DimensionBox(Me.components)
        Me.txtDH = New QE_Creator.DimensionBox(Me.components)
        Me.lblLev = New System.Windows.Forms.Label()
        Me.lblFixed = New System.Windows.Forms.Label()
        Me.txtFixed = New QE_Creator.DimensionBox(Me.components)
        Me.lblNchFixed = New System.Windows.Forms.Label()
        Me.lblExtra = New System.Windows.Forms.Label()
        Me.txtExtra = New QE_Creator.DimensionBox(Me.components)
        Me.lblNchExtra = New System.Windows.Forms.Label()
        Me.lblSplit = New System.Windows.Forms.Label()
        Me.lblMax = New System.Windows.Forms.Label()
        Me.lblCenter = New System.Windows.Forms.Label()
        Me.ckHandleLeft = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbStock = New System.Windows.Forms.ComboBox()
        Me.lblIsStock = New System.Windows.Forms.Label()
        Me.pnlPull = New System.Windows.Forms.Panel()
        Me.cmbBarL = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPSL = New QE_Creator.DimensionBox(Me.components)
        Me.txtPEL = New QE_Creator.DimensionBox(Me.components)
        Me.txtTBL = New QE_Creator.DimensionBox(Me.components)
        Me.txtPB = New QE_Creator.DimensionBox(Me.components)
        Me.cmbHoleL = New System.Windows.Forms.ComboBox()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.tCust1 = New System.Windows.Forms.TextBox()
        Me.tCust2 = New System.Windows.Forms.TextBox()
        Me.tLoc = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tPO = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tBuilder = New System.Windows.Forms.TextBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.lblEgress = New System.Windows.Forms.Label()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnProd = New System.Windows.Forms.Button()
        Me.btnGlass = New System.Windows.Forms.Button()
        Me.btnLabel = New System.Windows.Forms.Button()
        Me.btnQuote = New System.Windows.Forms.Button()
        Me.btnMailQuote = New System.Windows.Forms.Button()
        Me.btnTransaction = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.btnProject = New System.Windows.Forms.Button()
        Me.btnReviseDate = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.lblMultiplier = New System.Windows.Forms.Label()
        Me.txtMultiplier = New System.Windows.Forms.TextBox()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblCrtdBy = New System.Windows.Forms.Label()
        Me.lblLstMntnBy = New System.Windows.Forms.Label()
        Me.lblOrdBy = New System.Windows.Forms.Label()
        Me.lblConvert = New System.Windows.Forms.Label()
        Me.Status1 = New System.Windows.Forms.StatusStrip()
        Me.ssSerial = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssRole = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssEmail = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLocation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.Popup.SuspendLayout()
        Me.pnlOptions.SuspendLayout()
        Me.pnlSizes.SuspendLayout()
        Me.pnlPull.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.Status1.SuspendLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.mnuCustomer, Me.mnuDefaults, Me.mnuAttach, Me.mnuOptions, Me.mnuSettings, Me.mnuDeductions, Me.mnuDoorLower, Me.mnuViewGlass, Me.mnuViewBom, Me.mnuSubmit})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1392, 28)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReset, Me.mnuExport, Me.mnuImport, Me.mnuToDirect, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        '
        'mnuReset
        '
        Me.mnuReset.Name = "mnuReset"
        Me.mnuReset.Text = "Reset"
        '
        'mnuExport
        '
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Text = "Export"
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Text = "Import"
        '
        'mnuToDirect
        '
        Me.mnuToDirect.Name = "mnuToDirect"
        Me.mnuToDirect.Text = "Convert to Direct Glass"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "Exit"
        '
        'mnuCustomer
        '
        Me.mnuCustomer.Name = "mnuCustomer"
        Me.mnuCustomer.Text = "Customer"
        '
        'mnuDefaults
        '
        Me.mnuDefaults.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDefaultView, Me.mnuDefaultReset})
        Me.mnuDefaults.Name = "mnuDefaults"
        Me.mnuDefaults.Text = "Customer Defaults"
        '
        'mnuDefaultView
        '
        Me.mnuDefaultView.Name = "mnuDefaultView"
        Me.mnuDefaultView.Text = "View"
        '
        'mnuDefaultReset
        '
        Me.mnuDefaultReset.Name = "mnuDefaultReset"
        Me.mnuDefaultReset.Text = "Reset"
        '
        'mnuAttach
        '
        Me.mnuAttach.Name = "mnuAttach"
        Me.mnuAttach.Text = "Attachments"
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Text = "Options"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Text = "Settings"
        '
        'mnuDeductions
        '
        Me.mnuDeductions.Name = "mnuDeductions"
        Me.mnuDeductions.Text = "Deductions"
        '
        'mnuDoorLower
        '
        Me.mnuDoorLower.Name = "mnuDoorLower"
        Me.mnuDoorLower.Text = "Door Below Curb"
        '
        'mnuViewGlass
        '
        Me.mnuViewGlass.Name = "mnuViewGlass"
        Me.mnuViewGlass.Text = "View Glass"
        '
        'mnuViewBom
        '
        Me.mnuViewBom.Name = "mnuViewBom"
        Me.mnuViewBom.Text = "View BOM"
        '
        'mnuSubmit
        '
        Me.mnuSubmit.Name = "mnuSubmit"
        Me.mnuSubmit.Text = "Submit"
        '
        'Popup
        '
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddHardwareEuro, Me.mnuAddHardware})
        Me.Popup.Name = "Popup"
        '
        'mnuAddHardwareEuro
        '
        Me.mnuAddHardwareEuro.Name = "mnuAddHardwareEuro"
        Me.mnuAddHardwareEuro.Text = "Panel Hardware"
        '
        'mnuAddHardware
        '
        Me.mnuAddHardware.Name = "mnuAddHardware"
        Me.mnuAddHardware.Text = "Add Hardware"
        '
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.ckApplyFace)
        Me.pnlOptions.Controls.Add(Me.ckLAngle)
        Me.pnlOptions.Controls.Add(Me.ckDam)
        Me.pnlOptions.Controls.Add(Me.ckBulb)
        Me.pnlOptions.Controls.Add(Me.ckFabDoor)
        Me.pnlOptions.Controls.Add(Me.cmbFace)
        Me.pnlOptions.Controls.Add(Me.lblFace)
        Me.pnlOptions.Controls.Add(Me.cmbPanelInstallW)
        Me.pnlOptions.Controls.Add(Me.Label17)
        Me.pnlOptions.Controls.Add(Me.cmbPanelInstallB)
        Me.pnlOptions.Controls.Add(Me.Label16)
        Me.pnlOptions.Controls.Add(Me.cmbGlass)
        Me.pnlOptions.Controls.Add(Me.Label5)
        Me.pnlOptions.Controls.Add(Me.cmbColor)
        Me.pnlOptions.Controls.Add(Me.Label13)
        Me.pnlOptions.Controls.Add(Me.cmbDoor)
        Me.pnlOptions.Controls.Add(Me.Label12)
        Me.pnlOptions.Controls.Add(Me.ckNORREVO)
        Me.pnlOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOptions.Location = New System.Drawing.Point(12, 31)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(570, 230)
        Me.pnlOptions.TabIndex = 1
        '
        'ckNORREVO
        '
        Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Location = New System.Drawing.Point(10, 8)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.TabIndex = 0
        Me.ckNORREVO.Text = "Include Glass &Protection"
        Me.ckNORREVO.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Door Type"
        '
        'cmbDoor
        '
        Me.cmbDoor.Items.AddRange(New Object() {"3/8 Unit", "3/8 Door - 1/2 Panels", "1/2 Unit"})
        Me.cmbDoor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoor.FormattingEnabled = True
        Me.cmbDoor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDoor.Location = New System.Drawing.Point(140, 36)
        Me.cmbDoor.Name = "cmbDoor"
        Me.cmbDoor.Size = New System.Drawing.Size(200, 26)
        Me.cmbDoor.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Hardware Color"
        '
        'cmbColor
        '
        Me.cmbColor.Items.AddRange(New Object() {"Polished Stainless", "Brushed Stainless", "Oil-Rubbed Bronze", "Matte Black", "Brushed Bronze", ""})
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColor.Location = New System.Drawing.Point(140, 68)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(200, 26)
        Me.cmbColor.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Glass Color"
        '
        'cmbGlass
        '
        Me.cmbGlass.Items.AddRange(New Object() {"Clear", "Low Iron", "Rain", "Satin Etched", "Clear Shower Guard", "Low Iron Shower Guard", "Bronze", "Grey", "Glue Chip", "Droplets", "Satin Etched Low Iron"})
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGlass.Location = New System.Drawing.Point(140, 100)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(200, 26)
        Me.cmbGlass.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Panels at Btm"
        '
        'cmbPanelInstallB
        '
        Me.cmbPanelInstallB.Items.AddRange(New Object() {"Hi Channel", "Low Channel", "Panel Clamps (fab)", "Panel Clips (no fab)", "Nothing"})
        Me.cmbPanelInstallB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPanelInstallB.FormattingEnabled = True
        Me.cmbPanelInstallB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPanelInstallB.Location = New System.Drawing.Point(140, 132)
        Me.cmbPanelInstallB.Name = "cmbPanelInstallB"
        Me.cmbPanelInstallB.Size = New System.Drawing.Size(200, 26)
        Me.cmbPanelInstallB.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 168)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Panels at Wall"
        '
        'cmbPanelInstallW
        '
        Me.cmbPanelInstallW.Items.AddRange(New Object() {"Hi Channel", "Low Channel", "Panel Clamps (fab)", "Panel Clips (no fab)", "Nothing"})
        Me.cmbPanelInstallW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPanelInstallW.FormattingEnabled = True
        Me.cmbPanelInstallW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPanelInstallW.Location = New System.Drawing.Point(140, 164)
        Me.cmbPanelInstallW.Name = "cmbPanelInstallW"
        Me.cmbPanelInstallW.Size = New System.Drawing.Size(200, 26)
        Me.cmbPanelInstallW.TabIndex = 10
        '
        'lblFace
        '
        Me.lblFace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFace.AutoSize = True
        Me.lblFace.Location = New System.Drawing.Point(10, 200)
        Me.lblFace.Name = "lblFace"
        Me.lblFace.TabIndex = 11
        Me.lblFace.Text = "Clamp Face"
        '
        'cmbFace
        '
        Me.cmbFace.Items.AddRange(New Object() {"Beveled", "Squared"})
        Me.cmbFace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFace.FormattingEnabled = True
        Me.cmbFace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFace.Location = New System.Drawing.Point(140, 196)
        Me.cmbFace.Name = "cmbFace"
        Me.cmbFace.Size = New System.Drawing.Size(200, 26)
        Me.cmbFace.TabIndex = 12
        '
        'ckFabDoor
        '
        Me.ckFabDoor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFabDoor.AutoSize = True
        Me.ckFabDoor.Location = New System.Drawing.Point(370, 38)
        Me.ckFabDoor.Name = "ckFabDoor"
        Me.ckFabDoor.TabIndex = 13
        Me.ckFabDoor.Text = "Fab Door"
        Me.ckFabDoor.UseVisualStyleBackColor = True
        '
        'ckBulb
        '
        Me.ckBulb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckBulb.AutoSize = True
        Me.ckBulb.Location = New System.Drawing.Point(370, 70)
        Me.ckBulb.Name = "ckBulb"
        Me.ckBulb.TabIndex = 14
        Me.ckBulb.Text = "Bulb Seal"
        Me.ckBulb.UseVisualStyleBackColor = True
        '
        'ckDam
        '
        Me.ckDam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckDam.AutoSize = True
        Me.ckDam.Location = New System.Drawing.Point(370, 102)
        Me.ckDam.Name = "ckDam"
        Me.ckDam.TabIndex = 15
        Me.ckDam.Text = "Door Dam"
        Me.ckDam.UseVisualStyleBackColor = True
        '
        'ckLAngle
        '
        Me.ckLAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckLAngle.AutoSize = True
        Me.ckLAngle.Location = New System.Drawing.Point(370, 134)
        Me.ckLAngle.Name = "ckLAngle"
        Me.ckLAngle.TabIndex = 16
        Me.ckLAngle.Text = "L-Angle"
        Me.ckLAngle.UseVisualStyleBackColor = True
        '
        'ckApplyFace
        '
        Me.ckApplyFace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckApplyFace.AutoSize = True
        Me.ckApplyFace.Location = New System.Drawing.Point(370, 166)
        Me.ckApplyFace.Name = "ckApplyFace"
        Me.ckApplyFace.TabIndex = 17
        Me.ckApplyFace.Text = "Apply Face Clamps"
        Me.ckApplyFace.UseVisualStyleBackColor = True
        '
        'pnlSizes
        '
        Me.pnlSizes.Controls.Add(Me.pnlPull)
        Me.pnlSizes.Controls.Add(Me.lblIsStock)
        Me.pnlSizes.Controls.Add(Me.cmbStock)
        Me.pnlSizes.Controls.Add(Me.Label20)
        Me.pnlSizes.Controls.Add(Me.ckHandleLeft)
        Me.pnlSizes.Controls.Add(Me.lblCenter)
        Me.pnlSizes.Controls.Add(Me.lblMax)
        Me.pnlSizes.Controls.Add(Me.lblSplit)
        Me.pnlSizes.Controls.Add(Me.lblNchExtra)
        Me.pnlSizes.Controls.Add(Me.txtExtra)
        Me.pnlSizes.Controls.Add(Me.lblExtra)
        Me.pnlSizes.Controls.Add(Me.lblNchFixed)
        Me.pnlSizes.Controls.Add(Me.txtFixed)
        Me.pnlSizes.Controls.Add(Me.lblFixed)
        Me.pnlSizes.Controls.Add(Me.lblLev)
        Me.pnlSizes.Controls.Add(Me.txtDH)
        Me.pnlSizes.Controls.Add(Me.txtDW)
        Me.pnlSizes.Controls.Add(Me.txtTotal)
        Me.pnlSizes.Controls.Add(Me.Label4)
        Me.pnlSizes.Controls.Add(Me.lblPlumbDistR)
        Me.pnlSizes.Controls.Add(Me.lblRW)
        Me.pnlSizes.Controls.Add(Me.lblR3)
        Me.pnlSizes.Controls.Add(Me.lblR2)
        Me.pnlSizes.Controls.Add(Me.lblR1)
        Me.pnlSizes.Controls.Add(Me.btnAddRightPanel)
        Me.pnlSizes.Controls.Add(Me.lblPlumbDistL)
        Me.pnlSizes.Controls.Add(Me.lblLW)
        Me.pnlSizes.Controls.Add(Me.lblL3)
        Me.pnlSizes.Controls.Add(Me.lblL2)
        Me.pnlSizes.Controls.Add(Me.lblL1)
        Me.pnlSizes.Controls.Add(Me.btnAddLeftPanel)
        Me.pnlSizes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSizes.Location = New System.Drawing.Point(12, 267)
        Me.pnlSizes.Name = "pnlSizes"
        Me.pnlSizes.Size = New System.Drawing.Size(570, 340)
        Me.pnlSizes.TabIndex = 2
        '
        'btnAddLeftPanel
        '
        Me.btnAddLeftPanel.Location = New System.Drawing.Point(8, 6)
        Me.btnAddLeftPanel.Name = "btnAddLeftPanel"
        Me.btnAddLeftPanel.Size = New System.Drawing.Size(140, 30)
        Me.btnAddLeftPanel.TabIndex = 0
        Me.btnAddLeftPanel.Text = "Add Panel &Left"
        Me.btnAddLeftPanel.UseVisualStyleBackColor = True
        '
        'lblL1
        '
        Me.lblL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1.ForeColor = System.Drawing.Color.Blue
        Me.lblL1.Location = New System.Drawing.Point(10, 44)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(140, 20)
        Me.lblL1.TabIndex = 1
        Me.lblL1.Tag = "L1"
        Me.lblL1.Text = "panel"
        '
        'lblL2
        '
        Me.lblL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL2.ForeColor = System.Drawing.Color.Blue
        Me.lblL2.Location = New System.Drawing.Point(10, 68)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(140, 20)
        Me.lblL2.TabIndex = 2
        Me.lblL2.Tag = "L2"
        Me.lblL2.Text = "panel"
        '
        'lblL3
        '
        Me.lblL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL3.ForeColor = System.Drawing.Color.Blue
        Me.lblL3.Location = New System.Drawing.Point(10, 92)
        Me.lblL3.Name = "lblL3"
        Me.lblL3.Size = New System.Drawing.Size(140, 20)
        Me.lblL3.TabIndex = 3
        Me.lblL3.Tag = "L3"
        Me.lblL3.Text = "panel"
        '
        'lblLW
        '
        Me.lblLW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLW.ForeColor = System.Drawing.Color.Blue
        Me.lblLW.Location = New System.Drawing.Point(10, 116)
        Me.lblLW.Name = "lblLW"
        Me.lblLW.Size = New System.Drawing.Size(140, 20)
        Me.lblLW.TabIndex = 4
        Me.lblLW.Tag = "LV"
        Me.lblLW.Text = "Plumb"
        '
        'lblPlumbDistL
        '
        Me.lblPlumbDistL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlumbDistL.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistL.Location = New System.Drawing.Point(10, 140)
        Me.lblPlumbDistL.Name = "lblPlumbDistL"
        Me.lblPlumbDistL.Size = New System.Drawing.Size(140, 20)
        Me.lblPlumbDistL.TabIndex = 5
        Me.lblPlumbDistL.Tag = "0"
        Me.lblPlumbDistL.Text = "0"
        '
        'btnAddRightPanel
        '
        Me.btnAddRightPanel.Location = New System.Drawing.Point(440, 6)
        Me.btnAddRightPanel.Name = "btnAddRightPanel"
        Me.btnAddRightPanel.Size = New System.Drawing.Size(120, 30)
        Me.btnAddRightPanel.TabIndex = 6
        Me.btnAddRightPanel.Text = "Add Panel &Right"
        Me.btnAddRightPanel.UseVisualStyleBackColor = True
        '
        'lblR1
        '
        Me.lblR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1.ForeColor = System.Drawing.Color.Blue
        Me.lblR1.Location = New System.Drawing.Point(442, 44)
        Me.lblR1.Name = "lblR1"
        Me.lblR1.Size = New System.Drawing.Size(120, 20)
        Me.lblR1.TabIndex = 7
        Me.lblR1.Tag = "R1"
        Me.lblR1.Text = "panel"
        '
        'lblR2
        '
        Me.lblR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR2.ForeColor = System.Drawing.Color.Blue
        Me.lblR2.Location = New System.Drawing.Point(442, 68)
        Me.lblR2.Name = "lblR2"
        Me.lblR2.Size = New System.Drawing.Size(120, 20)
        Me.lblR2.TabIndex = 8
        Me.lblR2.Tag = "R2"
        Me.lblR2.Text = "panel"
        '
        'lblR3
        '
        Me.lblR3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR3.ForeColor = System.Drawing.Color.Blue
        Me.lblR3.Location = New System.Drawing.Point(442, 92)
        Me.lblR3.Name = "lblR3"
        Me.lblR3.Size = New System.Drawing.Size(120, 20)
        Me.lblR3.TabIndex = 9
        Me.lblR3.Tag = "R3"
        Me.lblR3.Text = "panel"
        '
        'lblRW
        '
        Me.lblRW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRW.ForeColor = System.Drawing.Color.Blue
        Me.lblRW.Location = New System.Drawing.Point(442, 116)
        Me.lblRW.Name = "lblRW"
        Me.lblRW.Size = New System.Drawing.Size(120, 20)
        Me.lblRW.TabIndex = 10
        Me.lblRW.Tag = "RV"
        Me.lblRW.Text = "Plumb"
        '
        'lblPlumbDistR
        '
        Me.lblPlumbDistR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlumbDistR.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistR.Location = New System.Drawing.Point(442, 140)
        Me.lblPlumbDistR.Name = "lblPlumbDistR"
        Me.lblPlumbDistR.Size = New System.Drawing.Size(120, 20)
        Me.lblPlumbDistR.TabIndex = 11
        Me.lblPlumbDistR.Tag = "0"
        Me.lblPlumbDistR.Text = "0"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(160, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Total  /  Door Width  /  Height"
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.Location = New System.Drawing.Point(160, 30)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(80, 27)
        Me.txtTotal.TabIndex = 13
        Me.txtTotal.Text = "0"
        '
        'txtDW
        '
        Me.txtDW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtDW.Location = New System.Drawing.Point(245, 30)
        Me.txtDW.Name = "txtDW"
        Me.txtDW.Size = New System.Drawing.Size(80, 27)
        Me.txtDW.TabIndex = 14
        Me.txtDW.Text = "0"
        '
        'txtDH
        '
        Me.txtDH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtDH.Location = New System.Drawing.Point(330, 30)
        Me.txtDH.Name = "txtDH"
        Me.txtDH.Size = New System.Drawing.Size(80, 27)
        Me.txtDH.TabIndex = 15
        Me.txtDH.Text = "0"
        '
        'lblLev
        '
        Me.lblLev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLev.ForeColor = System.Drawing.Color.Blue
        Me.lblLev.Location = New System.Drawing.Point(330, 62)
        Me.lblLev.Name = "lblLev"
        Me.lblLev.TabIndex = 16
        Me.lblLev.Tag = "RH"
        Me.lblLev.Text = "Level"
        '
        'lblFixed
        '
        Me.lblFixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFixed.ForeColor = System.Drawing.Color.Blue
        Me.lblFixed.Location = New System.Drawing.Point(160, 92)
        Me.lblFixed.Name = "lblFixed"
        Me.lblFixed.TabIndex = 17
        Me.lblFixed.Tag = "F"
        Me.lblFixed.Text = "Fixed Panel"
        '
        'txtFixed
        '
        Me.txtFixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtFixed.Location = New System.Drawing.Point(250, 88)
        Me.txtFixed.Name = "txtFixed"
        Me.txtFixed.Size = New System.Drawing.Size(80, 27)
        Me.txtFixed.TabIndex = 18
        Me.txtFixed.Text = "0"
        '
        'lblNchFixed
        '
        Me.lblNchFixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNchFixed.ForeColor = System.Drawing.Color.Blue
        Me.lblNchFixed.Location = New System.Drawing.Point(340, 92)
        Me.lblNchFixed.Name = "lblNchFixed"
        Me.lblNchFixed.TabIndex = 19
        Me.lblNchFixed.Tag = "F"
        Me.lblNchFixed.Text = "Notch"
        '
        'lblExtra
        '
        Me.lblExtra.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtra.ForeColor = System.Drawing.Color.Blue
        Me.lblExtra.Location = New System.Drawing.Point(160, 124)
        Me.lblExtra.Name = "lblExtra"
        Me.lblExtra.TabIndex = 20
        Me.lblExtra.Tag = "E"
        Me.lblExtra.Text = "Extra Panel"
        '
        'txtExtra
        '
        Me.txtExtra.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtExtra.Location = New System.Drawing.Point(250, 120)
        Me.txtExtra.Name = "txtExtra"
        Me.txtExtra.Size = New System.Drawing.Size(80, 27)
        Me.txtExtra.TabIndex = 21
        Me.txtExtra.Text = "0"
        '
        'lblNchExtra
        '
        Me.lblNchExtra.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNchExtra.ForeColor = System.Drawing.Color.Blue
        Me.lblNchExtra.Location = New System.Drawing.Point(340, 124)
        Me.lblNchExtra.Name = "lblNchExtra"
        Me.lblNchExtra.TabIndex = 22
        Me.lblNchExtra.Tag = "E"
        Me.lblNchExtra.Text = "Notch"
        '
        'lblSplit
        '
        Me.lblSplit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSplit.ForeColor = System.Drawing.Color.Blue
        Me.lblSplit.Location = New System.Drawing.Point(160, 156)
        Me.lblSplit.Name = "lblSplit"
        Me.lblSplit.TabIndex = 23
        Me.lblSplit.Text = "Split"
        '
        'lblMax
        '
        Me.lblMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMax.ForeColor = System.Drawing.Color.Blue
        Me.lblMax.Location = New System.Drawing.Point(220, 156)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.TabIndex = 24
        Me.lblMax.Text = "Max"
        '
        'lblCenter
        '
        Me.lblCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCenter.ForeColor = System.Drawing.Color.Blue
        Me.lblCenter.Location = New System.Drawing.Point(280, 156)
        Me.lblCenter.Name = "lblCenter"
        Me.lblCenter.TabIndex = 25
        Me.lblCenter.Text = "Center"
        '
        'ckHandleLeft
        '
        Me.ckHandleLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckHandleLeft.AutoSize = True
        Me.ckHandleLeft.Location = New System.Drawing.Point(160, 184)
        Me.ckHandleLeft.Name = "ckHandleLeft"
        Me.ckHandleLeft.TabIndex = 26
        Me.ckHandleLeft.Text = "Handle on Left"
        Me.ckHandleLeft.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 219)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "Stock Options"
        '
        'cmbStock
        '
        Me.cmbStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStock.FormattingEnabled = True
        Me.cmbStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStock.Location = New System.Drawing.Point(120, 215)
        Me.cmbStock.Name = "cmbStock"
        Me.cmbStock.Size = New System.Drawing.Size(250, 26)
        Me.cmbStock.TabIndex = 28
        '
        'lblIsStock
        '
        Me.lblIsStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsStock.ForeColor = System.Drawing.Color.Red
        Me.lblIsStock.AutoSize = True
        Me.lblIsStock.Location = New System.Drawing.Point(380, 219)
        Me.lblIsStock.Name = "lblIsStock"
        Me.lblIsStock.TabIndex = 29
        Me.lblIsStock.Text = ""
        '
        'pnlPull
        '
        Me.pnlPull.Controls.Add(Me.cmbHoleL)
        Me.pnlPull.Controls.Add(Me.txtPB)
        Me.pnlPull.Controls.Add(Me.txtTBL)
        Me.pnlPull.Controls.Add(Me.txtPEL)
        Me.pnlPull.Controls.Add(Me.txtPSL)
        Me.pnlPull.Controls.Add(Me.Label15)
        Me.pnlPull.Controls.Add(Me.cmbBarL)
        Me.pnlPull.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPull.Location = New System.Drawing.Point(8, 250)
        Me.pnlPull.Name = "pnlPull"
        Me.pnlPull.Size = New System.Drawing.Size(550, 80)
        Me.pnlPull.TabIndex = 30
        '
        'cmbBarL
        '
        Me.cmbBarL.Items.AddRange(New Object() {"T-Bar 18 with Knob", "T-Bar 24 with Knob", "T-Bar 18", "T-Bar 24", "SM Knob", "Back to Back Knob", "Customer Supplied TB", "Customer Supplied Knob", "Customer Supplied Pull", "Puck Pull", "8"" C-Pull", "8"" Ladder Pull", "8"" Traditional Pull", "8"" Square Pull", "8"" Mitered Pull", "8"" Arched Pull", "6"" C-Pull", "6"" Ladder Pull", "6"" Traditional Pull", "6"" Square Pull", "6"" Mitered Pull", "6"" Arched Pull", "None"})
        Me.cmbBarL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBarL.FormattingEnabled = True
        Me.cmbBarL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBarL.Location = New System.Drawing.Point(6, 30)
        Me.cmbBarL.Name = "cmbBarL"
        Me.cmbBarL.Size = New System.Drawing.Size(200, 26)
        Me.cmbBarL.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(215, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Pull Size / From Edge / Bar Size / Height / Hole"
        '
        'txtPSL
        '
        Me.txtPSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPSL.Location = New System.Drawing.Point(215, 30)
        Me.txtPSL.Name = "txtPSL"
        Me.txtPSL.Size = New System.Drawing.Size(62, 27)
        Me.txtPSL.TabIndex = 2
        Me.txtPSL.Text = "0"
        '
        'txtPEL
        '
        Me.txtPEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPEL.Location = New System.Drawing.Point(282, 30)
        Me.txtPEL.Name = "txtPEL"
        Me.txtPEL.Size = New System.Drawing.Size(62, 27)
        Me.txtPEL.TabIndex = 3
        Me.txtPEL.Text = "0"
        '
        'txtTBL
        '
        Me.txtTBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTBL.Location = New System.Drawing.Point(349, 30)
        Me.txtTBL.Name = "txtTBL"
        Me.txtTBL.Size = New System.Drawing.Size(62, 27)
        Me.txtTBL.TabIndex = 4
        Me.txtTBL.Text = "0"
        '
        'txtPB
        '
        Me.txtPB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPB.Location = New System.Drawing.Point(416, 30)
        Me.txtPB.Name = "txtPB"
        Me.txtPB.Size = New System.Drawing.Size(62, 27)
        Me.txtPB.TabIndex = 5
        Me.txtPB.Text = "0"
        '
        'cmbHoleL
        '
        Me.cmbHoleL.Items.AddRange(New Object() {"0", "7/16", "1/2", "1 7/8"})
        Me.cmbHoleL.FormattingEnabled = True
        Me.cmbHoleL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHoleL.Location = New System.Drawing.Point(483, 30)
        Me.cmbHoleL.Name = "cmbHoleL"
        Me.cmbHoleL.Size = New System.Drawing.Size(60, 26)
        Me.cmbHoleL.TabIndex = 6
        '
        'pnlInfo
        '
        Me.pnlInfo.Controls.Add(Me.tBuilder)
        Me.pnlInfo.Controls.Add(Me.Label19)
        Me.pnlInfo.Controls.Add(Me.tPO)
        Me.pnlInfo.Controls.Add(Me.Label18)
        Me.pnlInfo.Controls.Add(Me.tLoc)
        Me.pnlInfo.Controls.Add(Me.tCust2)
        Me.pnlInfo.Controls.Add(Me.tCust1)
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Location = New System.Drawing.Point(12, 615)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(570, 100)
        Me.pnlInfo.TabIndex = 3
        '
        'tCust1
        '
        Me.tCust1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCust1.Location = New System.Drawing.Point(8, 8)
        Me.tCust1.Name = "tCust1"
        Me.tCust1.Size = New System.Drawing.Size(80, 24)
        Me.tCust1.TabIndex = 0
        '
        'tCust2
        '
        Me.tCust2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCust2.Location = New System.Drawing.Point(95, 8)
        Me.tCust2.Name = "tCust2"
        Me.tCust2.Size = New System.Drawing.Size(330, 24)
        Me.tCust2.TabIndex = 1
        Me.tCust2.ReadOnly = True
        Me.tCust2.TabStop = False
        '
        'tLoc
        '
        Me.tLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tLoc.Location = New System.Drawing.Point(432, 8)
        Me.tLoc.Name = "tLoc"
        Me.tLoc.Size = New System.Drawing.Size(50, 24)
        Me.tLoc.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "PO"
        '
        'tPO
        '
        Me.tPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPO.Location = New System.Drawing.Point(95, 38)
        Me.tPO.Name = "tPO"
        Me.tPO.Size = New System.Drawing.Size(330, 24)
        Me.tPO.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Builder / Lot"
        '
        'tBuilder
        '
        Me.tBuilder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBuilder.Location = New System.Drawing.Point(95, 68)
        Me.tBuilder.Name = "tBuilder"
        Me.tBuilder.Size = New System.Drawing.Size(330, 24)
        Me.tBuilder.TabIndex = 6
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(12, 723)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(130, 32)
        Me.btnNew.TabIndex = 4
        Me.btnNew.Text = "Copy as &New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(150, 723)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(130, 32)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(600, 31)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(780, 480)
        Me.PB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB1.TabIndex = 6
        Me.PB1.TabStop = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(600, 516)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(50, 28)
        Me.Button9.TabIndex = 7
        Me.Button9.Text = "<<"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(655, 516)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(50, 28)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "<"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(710, 516)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(50, 28)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = ">"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(765, 516)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(50, 28)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = ">>"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'lblEgress
        '
        Me.lblEgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEgress.AutoSize = True
        Me.lblEgress.Location = New System.Drawing.Point(830, 520)
        Me.lblEgress.Name = "lblEgress"
        Me.lblEgress.TabIndex = 11
        Me.lblEgress.Text = ""
        '
        'txtHelp
        '
        Me.txtHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelp.Location = New System.Drawing.Point(600, 550)
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(780, 110)
        Me.txtHelp.TabIndex = 12
        Me.txtHelp.Multiline = True
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.BackColor = System.Drawing.SystemColors.Window
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(600, 668)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(74, 32)
        Me.btnLoad.TabIndex = 13
        Me.btnLoad.Text = "Load Sheet"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnProd
        '
        Me.btnProd.Location = New System.Drawing.Point(678, 668)
        Me.btnProd.Name = "btnProd"
        Me.btnProd.Size = New System.Drawing.Size(74, 32)
        Me.btnProd.TabIndex = 14
        Me.btnProd.Text = "Prod Sheet"
        Me.btnProd.UseVisualStyleBackColor = True
        '
        'btnGlass
        '
        Me.btnGlass.Location = New System.Drawing.Point(756, 668)
        Me.btnGlass.Name = "btnGlass"
        Me.btnGlass.Size = New System.Drawing.Size(74, 32)
        Me.btnGlass.TabIndex = 15
        Me.btnGlass.Text = "Glass Sheet"
        Me.btnGlass.UseVisualStyleBackColor = True
        '
        'btnLabel
        '
        Me.btnLabel.Location = New System.Drawing.Point(834, 668)
        Me.btnLabel.Name = "btnLabel"
        Me.btnLabel.Size = New System.Drawing.Size(74, 32)
        Me.btnLabel.TabIndex = 16
        Me.btnLabel.Text = "Labels"
        Me.btnLabel.UseVisualStyleBackColor = True
        '
        'btnQuote
        '
        Me.btnQuote.Location = New System.Drawing.Point(912, 668)
        Me.btnQuote.Name = "btnQuote"
        Me.btnQuote.Size = New System.Drawing.Size(74, 32)
        Me.btnQuote.TabIndex = 17
        Me.btnQuote.Text = "Quote"
        Me.btnQuote.UseVisualStyleBackColor = True
        '
        'btnMailQuote
        '
        Me.btnMailQuote.Location = New System.Drawing.Point(990, 668)
        Me.btnMailQuote.Name = "btnMailQuote"
        Me.btnMailQuote.Size = New System.Drawing.Size(74, 32)
        Me.btnMailQuote.TabIndex = 18
        Me.btnMailQuote.Text = "Lock Quote"
        Me.btnMailQuote.UseVisualStyleBackColor = True
        '
        'btnTransaction
        '
        Me.btnTransaction.Location = New System.Drawing.Point(1068, 668)
        Me.btnTransaction.Name = "btnTransaction"
        Me.btnTransaction.Size = New System.Drawing.Size(74, 32)
        Me.btnTransaction.TabIndex = 19
        Me.btnTransaction.Text = "Assembly"
        Me.btnTransaction.UseVisualStyleBackColor = True
        '
        'btnDefault
        '
        Me.btnDefault.Location = New System.Drawing.Point(1146, 668)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(74, 32)
        Me.btnDefault.TabIndex = 20
        Me.btnDefault.Text = "Defaults"
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'btnProject
        '
        Me.btnProject.Location = New System.Drawing.Point(1224, 668)
        Me.btnProject.Name = "btnProject"
        Me.btnProject.Size = New System.Drawing.Size(74, 32)
        Me.btnProject.TabIndex = 21
        Me.btnProject.Text = "Project"
        Me.btnProject.Visible = False
        Me.btnProject.UseVisualStyleBackColor = True
        '
        'btnReviseDate
        '
        Me.btnReviseDate.Location = New System.Drawing.Point(1302, 668)
        Me.btnReviseDate.Name = "btnReviseDate"
        Me.btnReviseDate.Size = New System.Drawing.Size(74, 32)
        Me.btnReviseDate.TabIndex = 22
        Me.btnReviseDate.Text = "Change Order"
        Me.btnReviseDate.Visible = False
        Me.btnReviseDate.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(600, 714)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Price"
        '
        'lblPrice
        '
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.Location = New System.Drawing.Point(650, 710)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(120, 24)
        Me.lblPrice.TabIndex = 24
        Me.lblPrice.Text = "0"
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.lblPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'lblMultiplier
        '
        Me.lblMultiplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMultiplier.AutoSize = True
        Me.lblMultiplier.Location = New System.Drawing.Point(780, 714)
        Me.lblMultiplier.Name = "lblMultiplier"
        Me.lblMultiplier.TabIndex = 25
        Me.lblMultiplier.Text = "Multiplier"
        '
        'txtMultiplier
        '
        Me.txtMultiplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMultiplier.Location = New System.Drawing.Point(860, 710)
        Me.txtMultiplier.Name = "txtMultiplier"
        Me.txtMultiplier.Size = New System.Drawing.Size(60, 24)
        Me.txtMultiplier.TabIndex = 26
        Me.txtMultiplier.Text = "1"
        '
        'lblQty
        '
        Me.lblQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(930, 714)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.TabIndex = 27
        Me.lblQty.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(1010, 708)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(28, 28)
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.TabIndex = 28
        Me.PictureBox2.TabStop = False
        '
        'lblCrtdBy
        '
        Me.lblCrtdBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCrtdBy.AutoSize = True
        Me.lblCrtdBy.Location = New System.Drawing.Point(600, 742)
        Me.lblCrtdBy.Name = "lblCrtdBy"
        Me.lblCrtdBy.TabIndex = 29
        Me.lblCrtdBy.Text = ""
        '
        'lblLstMntnBy
        '
        Me.lblLstMntnBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLstMntnBy.AutoSize = True
        Me.lblLstMntnBy.Location = New System.Drawing.Point(900, 742)
        Me.lblLstMntnBy.Name = "lblLstMntnBy"
        Me.lblLstMntnBy.TabIndex = 30
        Me.lblLstMntnBy.Text = ""
        '
        'lblOrdBy
        '
        Me.lblOrdBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdBy.AutoSize = True
        Me.lblOrdBy.Location = New System.Drawing.Point(600, 762)
        Me.lblOrdBy.Name = "lblOrdBy"
        Me.lblOrdBy.TabIndex = 31
        Me.lblOrdBy.Text = ""
        '
        'lblConvert
        '
        Me.lblConvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConvert.AutoSize = True
        Me.lblConvert.Location = New System.Drawing.Point(900, 762)
        Me.lblConvert.Name = "lblConvert"
        Me.lblConvert.TabIndex = 32
        Me.lblConvert.Text = ""
        '
        'Status1
        '
        Me.Status1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssSerial, Me.ssStatus, Me.ssName, Me.ssRole, Me.ssEmail, Me.ssLocation})
        Me.Status1.Name = "Status1"
        Me.Status1.TabIndex = 33
        Me.Status1.Text = "StatusStrip1"
        '
        'ssSerial
        '
        Me.ssSerial.Name = "ssSerial"
        Me.ssSerial.Text = "Serial Number"
        Me.ssSerial.AutoSize = False
        Me.ssSerial.Size = New System.Drawing.Size(120, 20)
        Me.ssSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssStatus
        '
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Text = "Status"
        Me.ssStatus.AutoSize = False
        Me.ssStatus.Size = New System.Drawing.Size(160, 20)
        Me.ssStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssName
        '
        Me.ssName.Name = "ssName"
        Me.ssName.Text = "Name"
        Me.ssName.Spring = True
        '
        'ssRole
        '
        Me.ssRole.Name = "ssRole"
        Me.ssRole.Text = "Role"
        Me.ssRole.AutoSize = False
        Me.ssRole.Size = New System.Drawing.Size(120, 20)
        Me.ssRole.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssEmail
        '
        Me.ssEmail.Name = "ssEmail"
        Me.ssEmail.Text = "Email"
        Me.ssEmail.AutoSize = False
        Me.ssEmail.Size = New System.Drawing.Size(250, 20)
        Me.ssEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssLocation
        '
        Me.ssLocation.Name = "ssLocation"
        Me.ssLocation.Text = "Location"
        Me.ssLocation.AutoSize = False
        Me.ssLocation.Size = New System.Drawing.Size(120, 20)
        Me.ssLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmEuroGlide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1392, 812)
        Me.Controls.Add(Me.Status1)
        Me.Controls.Add(Me.lblConvert)
        Me.Controls.Add(Me.lblOrdBy)
        Me.Controls.Add(Me.lblLstMntnBy)
        Me.Controls.Add(Me.lblCrtdBy)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.txtMultiplier)
        Me.Controls.Add(Me.lblMultiplier)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnReviseDate)
        Me.Controls.Add(Me.btnProject)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnTransaction)
        Me.Controls.Add(Me.btnMailQuote)
        Me.Controls.Add(Me.btnQuote)
        Me.Controls.Add(Me.btnLabel)
        Me.Controls.Add(Me.btnGlass)
        Me.Controls.Add(Me.btnProd)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.lblEgress)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.pnlInfo)
        Me.Controls.Add(Me.pnlSizes)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ToolTip1.SetToolTip(Me.txtPSL, "Pull Size")
        Me.ToolTip1.SetToolTip(Me.txtPEL, "From Edge")
        Me.ToolTip1.SetToolTip(Me.txtTBL, "Towel Bar Size")
        Me.ToolTip1.SetToolTip(Me.txtPB, "Handle Height")
        Me.ToolTip1.SetToolTip(Me.cmbHoleL, "Hole Size")
        Me.ToolTip1.SetToolTip(Me.txtTotal, "Total Opening")
        Me.ToolTip1.SetToolTip(Me.txtDW, "Door Width")
        Me.ToolTip1.SetToolTip(Me.txtDH, "Door Height")
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmEuroGlide"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Euro Glide"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Popup.ResumeLayout(False)
        Me.Popup.PerformLayout()
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptions.PerformLayout()
        Me.pnlSizes.ResumeLayout(False)
        Me.pnlSizes.PerformLayout()
        Me.pnlPull.ResumeLayout(False)
        Me.pnlPull.PerformLayout()
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.Status1.ResumeLayout(False)
        Me.Status1.PerformLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mnuReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbHoleL As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents mnuAddHardware As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAttach As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tCust1 As System.Windows.Forms.TextBox
    Friend WithEvents tLoc As System.Windows.Forms.TextBox
    Friend WithEvents tPO As System.Windows.Forms.TextBox
    Friend WithEvents tCust2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tBuilder As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents mnuDefaults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefaultView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefaultReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblIsStock As System.Windows.Forms.Label
    Friend WithEvents mnuSubmit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnProd As System.Windows.Forms.Button
    Friend WithEvents btnGlass As System.Windows.Forms.Button
    Friend WithEvents btnLabel As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents btnQuote As System.Windows.Forms.Button
    Friend WithEvents btnMailQuote As System.Windows.Forms.Button
    Friend WithEvents mnuToDirect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents txtMultiplier As System.Windows.Forms.TextBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents lblMultiplier As System.Windows.Forms.Label
    Friend WithEvents ckFabDoor As System.Windows.Forms.CheckBox
    Friend WithEvents lblLev As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbDoor As System.Windows.Forms.ComboBox
    Friend WithEvents pnlPull As System.Windows.Forms.Panel
    Friend WithEvents btnReviseDate As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOrdBy As System.Windows.Forms.Label
    Friend WithEvents lblLstMntnBy As System.Windows.Forms.Label
    Friend WithEvents lblCrtdBy As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents btnProject As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtExtra As DimensionBox
    Friend WithEvents txtFixed As DimensionBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbPanelInstallW As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPanelInstallB As System.Windows.Forms.ComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeductions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDoorLower As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewGlass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewBom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ckNORREVO As System.Windows.Forms.CheckBox
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents pnlSizes As System.Windows.Forms.Panel
    Friend WithEvents btnAddLeftPanel As System.Windows.Forms.Button
    Friend WithEvents btnAddRightPanel As System.Windows.Forms.Button
    Friend WithEvents lblL1 As System.Windows.Forms.Label
    Friend WithEvents lblL2 As System.Windows.Forms.Label
    Friend WithEvents lblL3 As System.Windows.Forms.Label
    Friend WithEvents lblR1 As System.Windows.Forms.Label
    Friend WithEvents lblR2 As System.Windows.Forms.Label
    Friend WithEvents lblR3 As System.Windows.Forms.Label
End Class
