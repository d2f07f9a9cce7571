<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaribbean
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
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.mnuViewGlass = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewBom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSubmit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddHardware = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NORREVO_HelpIcon = New System.Windows.Forms.PictureBox()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbDoor = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbBaseL = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbBaseR = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbCurb = New System.Windows.Forms.ComboBox()
        Me.ckFabDoor = New System.Windows.Forms.CheckBox()
        Me.pnlSizes = New System.Windows.Forms.Panel()
        Me.btnAddLeftPanel = New System.Windows.Forms.Button()
        Me.lblL1 = New System.Windows.Forms.Label()
        Me.lblL2 = New System.Windows.Forms.Label()
        Me.lblL3 = New System.Windows.Forms.Label()
        Me.lblPlumbDistL = New System.Windows.Forms.Label()
        Me.lblLW = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbStock = New System.Windows.Forms.ComboBox()
        Me.lblIsStock = New System.Windows.Forms.Label()
        Me.DoorHelpIcon = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDW = New QE_Creator.DimensionBox(Me.components)
        Me.txtTotal = New QE_Creator.DimensionBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDH = New QE_Creator.DimensionBox(Me.components)
        Me.ck3Hinge = New System.Windows.Forms.CheckBox()
        Me.lblLev = New System.Windows.Forms.Label()
        Me.ckHandleLeft = New System.Windows.Forms.CheckBox()
        Me.cmbHandle = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPS = New QE_Creator.DimensionBox(Me.components)
        Me.txtTB = New QE_Creator.DimensionBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbHole = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPE = New QE_Creator.DimensionBox(Me.components)
        Me.txtPB = New QE_Creator.DimensionBox(Me.components)
        Me.btnAddRightPanel = New System.Windows.Forms.Button()
        Me.lblR1 = New System.Windows.Forms.Label()
        Me.lblR2 = New System.Windows.Forms.Label()
        Me.lblR3 = New System.Windows.Forms.Label()
        Me.lblPlumbDistR = New System.Windows.Forms.Label()
        Me.lblRW = New System.Windows.Forms.Label()
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnProd = New System.Windows.Forms.Button()
        Me.btnGlass = New System.Windows.Forms.Button()
        Me.btnLabel = New System.Windows.Forms.Button()
        Me.btnQuote = New System.Windows.Forms.Button()
        Me.btnMailQuote = New System.Windows.Forms.Button()
        Me.btnProject = New System.Windows.Forms.Button()
        Me.btnReviseDate = New System.Windows.Forms.Button()
        Me.btnTransaction = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Reset = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.lblCrtdBy = New System.Windows.Forms.Label()
        Me.lblLstMntnBy = New System.Windows.Forms.Label()
        Me.lblOrdBy = New System.Windows.Forms.Label()
        Me.lblConvert = New System.Windows.Forms.Label()
        Me.lblMultiplier = New System.Windows.Forms.Label()
        Me.txtMultiplier = New System.Windows.Forms.TextBox()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.tCust1 = New System.Windows.Forms.TextBox()
        Me.tCust2 = New System.Windows.Forms.TextBox()
        Me.tLoc = New System.Windows.Forms.TextBox()
        Me.tPO = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tBuilder = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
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
        Me.pnlInfo.SuspendLayout()
        Me.Status1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.mnuCustomer, Me.mnuDefaults, Me.mnuAttach, Me.mnuOptions, Me.mnuSettings, Me.mnuDeductions, Me.mnuViewGlass, Me.mnuViewBom, Me.mnuSubmit})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1553, 28)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuReset, Me.mnuExport, Me.mnuImport, Me.mnuToDirect, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(44, 24)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'mnuNew
        '
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.Text = "Create New"
        '
        'mnuReset
        '
        Me.mnuReset.Name = "mnuReset"
        Me.mnuReset.Size = New System.Drawing.Size(161, 26)
        Me.mnuReset.Text = "Reset"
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
        'mnuToDirect
        '
        Me.mnuToDirect.Name = "mnuToDirect"
        Me.mnuToDirect.Text = "Convert to Direct Glass"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(161, 26)
        Me.mnuExit.Text = "Exit"
        '
        'mnuCustomer
        '
        Me.mnuCustomer.Name = "mnuCustomer"
        Me.mnuCustomer.Size = New System.Drawing.Size(166, 24)
        Me.mnuCustomer.Text = "Customer"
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
        Me.mnuOptions.Text = "Options"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(105, 24)
        Me.mnuSettings.Text = "Settings"
        '
        'mnuDeductions
        '
        Me.mnuDeductions.Name = "mnuDeductions"
        Me.mnuDeductions.Size = New System.Drawing.Size(127, 24)
        Me.mnuDeductions.Text = "Deductions"
        '
        'mnuViewGlass
        '
        Me.mnuViewGlass.Name = "mnuViewGlass"
        Me.mnuViewGlass.Size = New System.Drawing.Size(141, 24)
        Me.mnuViewGlass.Text = "View Glass"
        '
        'mnuViewBom
        '
        Me.mnuViewBom.Name = "mnuViewBom"
        Me.mnuViewBom.Size = New System.Drawing.Size(140, 24)
        Me.mnuViewBom.Text = "View BOM"
        '
        'mnuSubmit
        '
        Me.mnuSubmit.Name = "mnuSubmit"
        Me.mnuSubmit.Size = New System.Drawing.Size(120, 24)
        Me.mnuSubmit.Text = "Submit"
        '
        'Popup
        '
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
        Me.mnuDelete.Text = "Delete"
        '
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.ckFabDoor)
        Me.pnlOptions.Controls.Add(Me.cmbCurb)
        Me.pnlOptions.Controls.Add(Me.Label5)
        Me.pnlOptions.Controls.Add(Me.cmbBaseR)
        Me.pnlOptions.Controls.Add(Me.Label13)
        Me.pnlOptions.Controls.Add(Me.cmbBaseL)
        Me.pnlOptions.Controls.Add(Me.Label4)
        Me.pnlOptions.Controls.Add(Me.cmbDoor)
        Me.pnlOptions.Controls.Add(Me.Label6)
        Me.pnlOptions.Controls.Add(Me.cmbGlass)
        Me.pnlOptions.Controls.Add(Me.Label3)
        Me.pnlOptions.Controls.Add(Me.cmbColor)
        Me.pnlOptions.Controls.Add(Me.Label2)
        Me.pnlOptions.Controls.Add(Me.ckNORREVO)
        Me.pnlOptions.Controls.Add(Me.NORREVO_HelpIcon)
        Me.pnlOptions.Controls.Add(Me.Label1)
        Me.pnlOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOptions.Location = New System.Drawing.Point(12, 31)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(804, 259)
        Me.pnlOptions.TabIndex = 1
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
        'NORREVO_HelpIcon
        '
        Me.NORREVO_HelpIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NORREVO_HelpIcon.Location = New System.Drawing.Point(6, 25)
        Me.NORREVO_HelpIcon.Name = "NORREVO_HelpIcon"
        Me.NORREVO_HelpIcon.Size = New System.Drawing.Size(32, 28)
        Me.NORREVO_HelpIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.NORREVO_HelpIcon.TabIndex = 1
        Me.NORREVO_HelpIcon.TabStop = False
        '
        'ckNORREVO
        '
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckNORREVO.Location = New System.Drawing.Point(48, 31)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.Size = New System.Drawing.Size(191, 22)
        Me.ckNORREVO.TabIndex = 2
        Me.ckNORREVO.Text = "Include Glass &Protection"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(48, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Hardware Color"
        '
        'cmbColor
        '
        Me.cmbColor.Items.AddRange(New Object() {"Silver", "Brushed Nickel", "Dark Anodized", "PC Brushed Bronze", "PC White", "PC Old World Copper", "PC Satin Brass"})
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Location = New System.Drawing.Point(176, 60)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(171, 26)
        Me.cmbColor.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Glass Color"
        '
        'cmbGlass
        '
        Me.cmbGlass.Items.AddRange(New Object() {"Clear", "Low Iron", "Rain", "Satin Etched", "Clear Shower Guard", "Low Iron Shower Guard", "Grey", "Glue Chip", "Droplets", "Satin Etched Low Iron"})
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Location = New System.Drawing.Point(176, 91)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(171, 26)
        Me.cmbGlass.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(356, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 18)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Door Mount"
        '
        'cmbDoor
        '
        Me.cmbDoor.Items.AddRange(New Object() {"Jamb Mount", "Wall Mount"})
        Me.cmbDoor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoor.FormattingEnabled = True
        Me.cmbDoor.Location = New System.Drawing.Point(359, 60)
        Me.cmbDoor.Name = "cmbDoor"
        Me.cmbDoor.Size = New System.Drawing.Size(176, 26)
        Me.cmbDoor.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(552, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 18)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Left Panel Base"
        '
        'cmbBaseL
        '
        Me.cmbBaseL.Items.AddRange(New Object() {"Buttress Threshold", "Wall Channel", "No Buttress Metal"})
        Me.cmbBaseL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaseL.FormattingEnabled = True
        Me.cmbBaseL.Location = New System.Drawing.Point(555, 56)
        Me.cmbBaseL.Name = "cmbBaseL"
        Me.cmbBaseL.Size = New System.Drawing.Size(176, 26)
        Me.cmbBaseL.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(552, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(136, 18)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Right Panel Base"
        '
        'cmbBaseR
        '
        Me.cmbBaseR.Items.AddRange(New Object() {"Buttress Threshold", "Wall Channel", "No Buttress Metal"})
        Me.cmbBaseR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaseR.FormattingEnabled = True
        Me.cmbBaseR.Location = New System.Drawing.Point(555, 112)
        Me.cmbBaseR.Name = "cmbBaseR"
        Me.cmbBaseR.Size = New System.Drawing.Size(176, 26)
        Me.cmbBaseR.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 18)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Curb / Threshold"
        '
        'cmbCurb
        '
        Me.cmbCurb.Items.AddRange(New Object() {"Full Curb Base", "Half Moon Door Dam", "No Threshold", "1/4 Lip"})
        Me.cmbCurb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurb.FormattingEnabled = True
        Me.cmbCurb.Location = New System.Drawing.Point(13, 149)
        Me.cmbCurb.Name = "cmbCurb"
        Me.cmbCurb.Size = New System.Drawing.Size(171, 26)
        Me.cmbCurb.TabIndex = 14
        '
        'ckFabDoor
        '
        Me.ckFabDoor.Location = New System.Drawing.Point(13, 190)
        Me.ckFabDoor.Name = "ckFabDoor"
        Me.ckFabDoor.Size = New System.Drawing.Size(160, 22)
        Me.ckFabDoor.TabIndex = 15
        Me.ckFabDoor.Text = "Fab Door"
        Me.ckFabDoor.UseVisualStyleBackColor = True
        '
        'pnlSizes
        '
        Me.pnlSizes.Controls.Add(Me.lblRW)
        Me.pnlSizes.Controls.Add(Me.lblPlumbDistR)
        Me.pnlSizes.Controls.Add(Me.lblR3)
        Me.pnlSizes.Controls.Add(Me.lblR2)
        Me.pnlSizes.Controls.Add(Me.lblR1)
        Me.pnlSizes.Controls.Add(Me.btnAddRightPanel)
        Me.pnlSizes.Controls.Add(Me.txtPB)
        Me.pnlSizes.Controls.Add(Me.txtPE)
        Me.pnlSizes.Controls.Add(Me.Label10)
        Me.pnlSizes.Controls.Add(Me.cmbHole)
        Me.pnlSizes.Controls.Add(Me.Label15)
        Me.pnlSizes.Controls.Add(Me.txtTB)
        Me.pnlSizes.Controls.Add(Me.txtPS)
        Me.pnlSizes.Controls.Add(Me.Label9)
        Me.pnlSizes.Controls.Add(Me.cmbHandle)
        Me.pnlSizes.Controls.Add(Me.ckHandleLeft)
        Me.pnlSizes.Controls.Add(Me.lblLev)
        Me.pnlSizes.Controls.Add(Me.ck3Hinge)
        Me.pnlSizes.Controls.Add(Me.txtDH)
        Me.pnlSizes.Controls.Add(Me.Label7)
        Me.pnlSizes.Controls.Add(Me.txtTotal)
        Me.pnlSizes.Controls.Add(Me.txtDW)
        Me.pnlSizes.Controls.Add(Me.Label8)
        Me.pnlSizes.Controls.Add(Me.DoorHelpIcon)
        Me.pnlSizes.Controls.Add(Me.lblIsStock)
        Me.pnlSizes.Controls.Add(Me.cmbStock)
        Me.pnlSizes.Controls.Add(Me.Label14)
        Me.pnlSizes.Controls.Add(Me.lblLW)
        Me.pnlSizes.Controls.Add(Me.lblPlumbDistL)
        Me.pnlSizes.Controls.Add(Me.lblL3)
        Me.pnlSizes.Controls.Add(Me.lblL2)
        Me.pnlSizes.Controls.Add(Me.lblL1)
        Me.pnlSizes.Controls.Add(Me.btnAddLeftPanel)
        Me.pnlSizes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSizes.Location = New System.Drawing.Point(12, 296)
        Me.pnlSizes.Name = "pnlSizes"
        Me.pnlSizes.Size = New System.Drawing.Size(804, 327)
        Me.pnlSizes.TabIndex = 2
        '
        'btnAddLeftPanel
        '
        Me.btnAddLeftPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddLeftPanel.Location = New System.Drawing.Point(31, 7)
        Me.btnAddLeftPanel.Name = "btnAddLeftPanel"
        Me.btnAddLeftPanel.Size = New System.Drawing.Size(144, 30)
        Me.btnAddLeftPanel.TabIndex = 0
        Me.btnAddLeftPanel.TabStop = False
        Me.btnAddLeftPanel.Text = "Add Panel &Left"
        '
        'lblL1
        '
        Me.lblL1.ForeColor = System.Drawing.Color.Blue
        Me.lblL1.Location = New System.Drawing.Point(28, 45)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(147, 17)
        Me.lblL1.TabIndex = 1
        Me.lblL1.Tag = "L1"
        Me.lblL1.Text = "panel"
        '
        'lblL2
        '
        Me.lblL2.ForeColor = System.Drawing.Color.Blue
        Me.lblL2.Location = New System.Drawing.Point(28, 73)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(147, 17)
        Me.lblL2.TabIndex = 2
        Me.lblL2.Tag = "L2"
        Me.lblL2.Text = "panel"
        '
        'lblL3
        '
        Me.lblL3.ForeColor = System.Drawing.Color.Blue
        Me.lblL3.Location = New System.Drawing.Point(28, 101)
        Me.lblL3.Name = "lblL3"
        Me.lblL3.Size = New System.Drawing.Size(147, 17)
        Me.lblL3.TabIndex = 3
        Me.lblL3.Tag = "L3"
        Me.lblL3.Text = "panel"
        '
        'lblPlumbDistL
        '
        Me.lblPlumbDistL.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistL.Location = New System.Drawing.Point(28, 129)
        Me.lblPlumbDistL.Name = "lblPlumbDistL"
        Me.lblPlumbDistL.Size = New System.Drawing.Size(147, 17)
        Me.lblPlumbDistL.TabIndex = 4
        Me.lblPlumbDistL.Tag = "0"
        Me.lblPlumbDistL.Text = "0"
        '
        'lblLW
        '
        Me.lblLW.ForeColor = System.Drawing.Color.Blue
        Me.lblLW.Location = New System.Drawing.Point(28, 157)
        Me.lblLW.Name = "lblLW"
        Me.lblLW.Size = New System.Drawing.Size(147, 17)
        Me.lblLW.TabIndex = 5
        Me.lblLW.Tag = "LV"
        Me.lblLW.Text = "Plumb"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(228, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 18)
        Me.Label14.TabIndex = 6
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
        Me.cmbStock.TabIndex = 7
        '
        'lblIsStock
        '
        Me.lblIsStock.AutoSize = True
        Me.lblIsStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsStock.ForeColor = System.Drawing.Color.Red
        Me.lblIsStock.Location = New System.Drawing.Point(356, 44)
        Me.lblIsStock.Name = "lblIsStock"
        Me.lblIsStock.Size = New System.Drawing.Size(85, 18)
        Me.lblIsStock.TabIndex = 8
        Me.lblIsStock.Text = "Stock Door"
        '
        'DoorHelpIcon
        '
        Me.DoorHelpIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DoorHelpIcon.Location = New System.Drawing.Point(190, 67)
        Me.DoorHelpIcon.Name = "DoorHelpIcon"
        Me.DoorHelpIcon.Size = New System.Drawing.Size(32, 28)
        Me.DoorHelpIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.DoorHelpIcon.TabIndex = 9
        Me.DoorHelpIcon.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(228, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 18)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Door/Total Width"
        '
        'txtDW
        '
        Me.txtDW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtDW.ForeColor = System.Drawing.Color.Black
        Me.txtDW.Location = New System.Drawing.Point(359, 67)
        Me.txtDW.Name = "txtDW"
        Me.txtDW.Size = New System.Drawing.Size(85, 27)
        Me.txtDW.TabIndex = 11
        Me.txtDW.Text = "0"
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.ForeColor = System.Drawing.Color.Black
        Me.txtTotal.Location = New System.Drawing.Point(451, 67)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(85, 27)
        Me.txtTotal.TabIndex = 12
        Me.txtTotal.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(228, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 18)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Door Height"
        '
        'txtDH
        '
        Me.txtDH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDH.ForeColor = System.Drawing.Color.Black
        Me.txtDH.Location = New System.Drawing.Point(359, 102)
        Me.txtDH.Name = "txtDH"
        Me.txtDH.Size = New System.Drawing.Size(85, 27)
        Me.txtDH.TabIndex = 14
        Me.txtDH.Text = "0"
        '
        'ck3Hinge
        '
        Me.ck3Hinge.AutoSize = True
        Me.ck3Hinge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck3Hinge.Location = New System.Drawing.Point(230, 140)
        Me.ck3Hinge.Name = "ck3Hinge"
        Me.ck3Hinge.Size = New System.Drawing.Size(88, 22)
        Me.ck3Hinge.TabIndex = 15
        Me.ck3Hinge.Text = "&3 Hinges"
        '
        'lblLev
        '
        Me.lblLev.AutoSize = True
        Me.lblLev.ForeColor = System.Drawing.Color.Blue
        Me.lblLev.Location = New System.Drawing.Point(544, 72)
        Me.lblLev.Name = "lblLev"
        Me.lblLev.Size = New System.Drawing.Size(42, 17)
        Me.lblLev.TabIndex = 16
        Me.lblLev.Tag = "RH"
        Me.lblLev.Text = "Level"
        '
        'ckHandleLeft
        '
        Me.ckHandleLeft.AutoSize = True
        Me.ckHandleLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckHandleLeft.Location = New System.Drawing.Point(230, 202)
        Me.ckHandleLeft.Name = "ckHandleLeft"
        Me.ckHandleLeft.Size = New System.Drawing.Size(104, 22)
        Me.ckHandleLeft.TabIndex = 17
        Me.ckHandleLeft.Text = "&Handle Left"
        '
        'cmbHandle
        '
        Me.cmbHandle.Items.AddRange(New Object() {"8 C-Pull", "8 Ladder Pull", "8 Traditional", "8 Square Pull", "8 Mitered Pull", "8 Arched Pull", "6 C-Pull", "6 Ladder Pull", "6 Traditional", "6 Square Pull", "6 Mitered Pull", "6 Arched Pull", "8- 20 C-Pull Combo", "24 BTB Towel bar", "24 C-Pull", "Customer Supplied Knob", "Customer Supplied Pull", "Customer Supplied Towel Bar", "Customer Supplied Combo"})
        Me.cmbHandle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHandle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHandle.FormattingEnabled = True
        Me.cmbHandle.Location = New System.Drawing.Point(359, 200)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.Size = New System.Drawing.Size(177, 26)
        Me.cmbHandle.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(227, 231)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 18)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Handle Size"
        '
        'txtPS
        '
        Me.txtPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPS.Location = New System.Drawing.Point(230, 254)
        Me.txtPS.Name = "txtPS"
        Me.txtPS.Size = New System.Drawing.Size(52, 24)
        Me.txtPS.TabIndex = 20
        Me.txtPS.Text = "8"
        '
        'txtTB
        '
        Me.txtTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTB.Location = New System.Drawing.Point(287, 253)
        Me.txtTB.Name = "txtTB"
        Me.txtTB.Size = New System.Drawing.Size(52, 24)
        Me.txtTB.TabIndex = 21
        Me.txtTB.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(346, 232)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 18)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Hole"
        '
        'cmbHole
        '
        Me.cmbHole.Items.AddRange(New Object() {"3/8", "7/16", "1/2", "9/16", "5/8"})
        Me.cmbHole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHole.FormattingEnabled = True
        Me.cmbHole.Location = New System.Drawing.Point(346, 251)
        Me.cmbHole.Name = "cmbHole"
        Me.cmbHole.Size = New System.Drawing.Size(81, 26)
        Me.cmbHole.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(433, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 18)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Handle Position"
        '
        'txtPE
        '
        Me.txtPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPE.Location = New System.Drawing.Point(436, 254)
        Me.txtPE.Name = "txtPE"
        Me.txtPE.Size = New System.Drawing.Size(52, 24)
        Me.txtPE.TabIndex = 25
        Me.txtPE.Text = "3"
        '
        'txtPB
        '
        Me.txtPB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPB.Location = New System.Drawing.Point(493, 254)
        Me.txtPB.Name = "txtPB"
        Me.txtPB.Size = New System.Drawing.Size(52, 24)
        Me.txtPB.TabIndex = 26
        Me.txtPB.Text = "31"
        '
        'btnAddRightPanel
        '
        Me.btnAddRightPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRightPanel.Location = New System.Drawing.Point(624, 7)
        Me.btnAddRightPanel.Name = "btnAddRightPanel"
        Me.btnAddRightPanel.Size = New System.Drawing.Size(144, 30)
        Me.btnAddRightPanel.TabIndex = 27
        Me.btnAddRightPanel.TabStop = False
        Me.btnAddRightPanel.Text = "Add Panel &Right"
        '
        'lblR1
        '
        Me.lblR1.ForeColor = System.Drawing.Color.Blue
        Me.lblR1.Location = New System.Drawing.Point(621, 46)
        Me.lblR1.Name = "lblR1"
        Me.lblR1.Size = New System.Drawing.Size(147, 17)
        Me.lblR1.TabIndex = 28
        Me.lblR1.Tag = "R1"
        Me.lblR1.Text = "panel"
        Me.lblR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblR2
        '
        Me.lblR2.ForeColor = System.Drawing.Color.Blue
        Me.lblR2.Location = New System.Drawing.Point(621, 73)
        Me.lblR2.Name = "lblR2"
        Me.lblR2.Size = New System.Drawing.Size(147, 17)
        Me.lblR2.TabIndex = 29
        Me.lblR2.Tag = "R2"
        Me.lblR2.Text = "panel"
        Me.lblR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblR3
        '
        Me.lblR3.ForeColor = System.Drawing.Color.Blue
        Me.lblR3.Location = New System.Drawing.Point(621, 100)
        Me.lblR3.Name = "lblR3"
        Me.lblR3.Size = New System.Drawing.Size(147, 17)
        Me.lblR3.TabIndex = 30
        Me.lblR3.Tag = "R3"
        Me.lblR3.Text = "panel"
        Me.lblR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPlumbDistR
        '
        Me.lblPlumbDistR.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistR.Location = New System.Drawing.Point(621, 128)
        Me.lblPlumbDistR.Name = "lblPlumbDistR"
        Me.lblPlumbDistR.Size = New System.Drawing.Size(147, 17)
        Me.lblPlumbDistR.TabIndex = 31
        Me.lblPlumbDistR.Tag = "0"
        Me.lblPlumbDistR.Text = "0"
        Me.lblPlumbDistR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRW
        '
        Me.lblRW.ForeColor = System.Drawing.Color.Blue
        Me.lblRW.Location = New System.Drawing.Point(621, 156)
        Me.lblRW.Name = "lblRW"
        Me.lblRW.Size = New System.Drawing.Size(147, 17)
        Me.lblRW.TabIndex = 32
        Me.lblRW.Tag = "RV"
        Me.lblRW.Text = "Plumb"
        Me.lblRW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PB1
        '
        Me.PB1.BackColor = System.Drawing.Color.White
        Me.PB1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB1.Location = New System.Drawing.Point(934, 33)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(599, 542)
        Me.PB1.TabIndex = 3
        Me.PB1.TabStop = False
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(845, 30)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(16, 17)
        Me.lblCount.TabIndex = 4
        Me.lblCount.Text = "0"
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(822, 60)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(105, 25)
        Me.btnLoad.TabIndex = 5
        Me.btnLoad.Text = "Load"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnProd
        '
        Me.btnProd.Location = New System.Drawing.Point(822, 91)
        Me.btnProd.Name = "btnProd"
        Me.btnProd.Size = New System.Drawing.Size(105, 25)
        Me.btnProd.TabIndex = 6
        Me.btnProd.Text = "Prod"
        Me.btnProd.UseVisualStyleBackColor = True
        '
        'btnGlass
        '
        Me.btnGlass.Location = New System.Drawing.Point(822, 122)
        Me.btnGlass.Name = "btnGlass"
        Me.btnGlass.Size = New System.Drawing.Size(105, 25)
        Me.btnGlass.TabIndex = 7
        Me.btnGlass.Text = "Glass"
        Me.btnGlass.UseVisualStyleBackColor = True
        '
        'btnLabel
        '
        Me.btnLabel.Location = New System.Drawing.Point(822, 153)
        Me.btnLabel.Name = "btnLabel"
        Me.btnLabel.Size = New System.Drawing.Size(105, 25)
        Me.btnLabel.TabIndex = 8
        Me.btnLabel.Text = "Label"
        Me.btnLabel.UseVisualStyleBackColor = True
        '
        'btnQuote
        '
        Me.btnQuote.Location = New System.Drawing.Point(822, 184)
        Me.btnQuote.Name = "btnQuote"
        Me.btnQuote.Size = New System.Drawing.Size(105, 25)
        Me.btnQuote.TabIndex = 9
        Me.btnQuote.Text = "Quote"
        Me.btnQuote.UseVisualStyleBackColor = True
        '
        'btnMailQuote
        '
        Me.btnMailQuote.Location = New System.Drawing.Point(822, 215)
        Me.btnMailQuote.Name = "btnMailQuote"
        Me.btnMailQuote.Size = New System.Drawing.Size(105, 25)
        Me.btnMailQuote.TabIndex = 10
        Me.btnMailQuote.Text = "Mail Quote"
        Me.btnMailQuote.UseVisualStyleBackColor = True
        '
        'btnProject
        '
        Me.btnProject.Location = New System.Drawing.Point(822, 246)
        Me.btnProject.Name = "btnProject"
        Me.btnProject.Size = New System.Drawing.Size(105, 25)
        Me.btnProject.TabIndex = 11
        Me.btnProject.Text = "Project"
        Me.btnProject.UseVisualStyleBackColor = True
        Me.btnProject.Visible = False
        '
        'btnReviseDate
        '
        Me.btnReviseDate.Location = New System.Drawing.Point(822, 277)
        Me.btnReviseDate.Name = "btnReviseDate"
        Me.btnReviseDate.Size = New System.Drawing.Size(105, 25)
        Me.btnReviseDate.TabIndex = 12
        Me.btnReviseDate.Text = "Revise Date"
        Me.btnReviseDate.UseVisualStyleBackColor = True
        Me.btnReviseDate.Visible = False
        '
        'btnTransaction
        '
        Me.btnTransaction.Location = New System.Drawing.Point(822, 308)
        Me.btnTransaction.Name = "btnTransaction"
        Me.btnTransaction.Size = New System.Drawing.Size(105, 25)
        Me.btnTransaction.TabIndex = 13
        Me.btnTransaction.Text = "Transactions"
        Me.btnTransaction.UseVisualStyleBackColor = True
        '
        'btnDefault
        '
        Me.btnDefault.Location = New System.Drawing.Point(822, 339)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(105, 25)
        Me.btnDefault.TabIndex = 14
        Me.btnDefault.Text = "Unlock"
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(938, 582)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(56, 27)
        Me.Button9.TabIndex = 15
        Me.Button9.Text = "<<"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(1000, 582)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(56, 27)
        Me.Button8.TabIndex = 16
        Me.Button8.Text = "<"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Reset
        '
        Me.Reset.Location = New System.Drawing.Point(1062, 582)
        Me.Reset.Name = "Reset"
        Me.Reset.Size = New System.Drawing.Size(56, 27)
        Me.Reset.TabIndex = 17
        Me.Reset.Text = "Reset"
        Me.Reset.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(1124, 582)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(56, 27)
        Me.Button7.TabIndex = 18
        Me.Button7.Text = ">"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(1186, 582)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(56, 27)
        Me.Button10.TabIndex = 19
        Me.Button10.Text = ">>"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'lblCrtdBy
        '
        Me.lblCrtdBy.Location = New System.Drawing.Point(1260, 583)
        Me.lblCrtdBy.Name = "lblCrtdBy"
        Me.lblCrtdBy.Size = New System.Drawing.Size(290, 18)
        Me.lblCrtdBy.TabIndex = 20
        Me.lblCrtdBy.Text = ""
        '
        'lblLstMntnBy
        '
        Me.lblLstMntnBy.Location = New System.Drawing.Point(1260, 605)
        Me.lblLstMntnBy.Name = "lblLstMntnBy"
        Me.lblLstMntnBy.Size = New System.Drawing.Size(290, 18)
        Me.lblLstMntnBy.TabIndex = 21
        Me.lblLstMntnBy.Text = ""
        '
        'lblOrdBy
        '
        Me.lblOrdBy.Location = New System.Drawing.Point(1380, 632)
        Me.lblOrdBy.Name = "lblOrdBy"
        Me.lblOrdBy.Size = New System.Drawing.Size(170, 18)
        Me.lblOrdBy.TabIndex = 22
        Me.lblOrdBy.Text = ""
        '
        'lblConvert
        '
        Me.lblConvert.Location = New System.Drawing.Point(1380, 654)
        Me.lblConvert.Name = "lblConvert"
        Me.lblConvert.Size = New System.Drawing.Size(170, 18)
        Me.lblConvert.TabIndex = 23
        Me.lblConvert.Text = ""
        '
        'lblMultiplier
        '
        Me.lblMultiplier.Location = New System.Drawing.Point(1380, 681)
        Me.lblMultiplier.Name = "lblMultiplier"
        Me.lblMultiplier.Size = New System.Drawing.Size(80, 18)
        Me.lblMultiplier.TabIndex = 24
        Me.lblMultiplier.Text = "Multiplier"
        '
        'txtMultiplier
        '
        Me.txtMultiplier.Location = New System.Drawing.Point(1465, 678)
        Me.txtMultiplier.Name = "txtMultiplier"
        Me.txtMultiplier.Size = New System.Drawing.Size(70, 22)
        Me.txtMultiplier.TabIndex = 25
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
        Me.txtHelp.TabIndex = 26
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = ""
        '
        'pnlInfo
        '
        Me.pnlInfo.Controls.Add(Me.Label19)
        Me.pnlInfo.Controls.Add(Me.tBuilder)
        Me.pnlInfo.Controls.Add(Me.Label18)
        Me.pnlInfo.Controls.Add(Me.tPO)
        Me.pnlInfo.Controls.Add(Me.tLoc)
        Me.pnlInfo.Controls.Add(Me.tCust2)
        Me.pnlInfo.Controls.Add(Me.tCust1)
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Location = New System.Drawing.Point(848, 629)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(521, 87)
        Me.pnlInfo.TabIndex = 27
        '
        'tCust1
        '
        Me.tCust1.Location = New System.Drawing.Point(3, 3)
        Me.tCust1.Name = "tCust1"
        Me.tCust1.Size = New System.Drawing.Size(60, 22)
        Me.tCust1.TabIndex = 0
        '
        'tCust2
        '
        Me.tCust2.Enabled = False
        Me.tCust2.Location = New System.Drawing.Point(70, 3)
        Me.tCust2.Name = "tCust2"
        Me.tCust2.Size = New System.Drawing.Size(251, 22)
        Me.tCust2.TabIndex = 1
        '
        'tLoc
        '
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
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(327, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 18)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "PO"
        '
        'tBuilder
        '
        Me.tBuilder.Location = New System.Drawing.Point(3, 59)
        Me.tBuilder.Name = "tBuilder"
        Me.tBuilder.Size = New System.Drawing.Size(318, 22)
        Me.tBuilder.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(327, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(159, 18)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Builder-Subdivision-Lot"
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(851, 722)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(111, 25)
        Me.btnNew.TabIndex = 28
        Me.btnNew.Text = "Create New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(968, 722)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 25)
        Me.btnSave.TabIndex = 29
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblPrice
        '
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.ForeColor = System.Drawing.Color.Red
        Me.lblPrice.Location = New System.Drawing.Point(1050, 724)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(118, 21)
        Me.lblPrice.TabIndex = 30
        Me.lblPrice.Tag = ""
        Me.lblPrice.Text = "Price"
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1180, 726)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 18)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Qty:"
        '
        'lblQty
        '
        Me.lblQty.Location = New System.Drawing.Point(1220, 726)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(80, 18)
        Me.lblQty.TabIndex = 32
        Me.lblQty.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(1310, 720)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(28, 28)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'Status1
        '
        Me.Status1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssSerial, Me.ssStatus, Me.ssName, Me.ssRole, Me.ssEmail, Me.ssLocation})
        Me.Status1.Location = New System.Drawing.Point(0, 787)
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(1553, 25)
        Me.Status1.TabIndex = 34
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
        Me.ssName.AutoSize = True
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
        Me.ssEmail.AutoSize = False
        Me.ssEmail.Name = "ssEmail"
        Me.ssEmail.Size = New System.Drawing.Size(250, 20)
        Me.ssEmail.Text = "Email"
        '
        'ssLocation
        '
        Me.ssLocation.AutoSize = False
        Me.ssLocation.Name = "ssLocation"
        Me.ssLocation.Size = New System.Drawing.Size(120, 20)
        Me.ssLocation.Text = "Location"
        '
        'frmCaribbean
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1553, 812)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Caribbean Series"
        Me.Controls.Add(Me.Status1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.pnlInfo)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.txtMultiplier)
        Me.Controls.Add(Me.lblMultiplier)
        Me.Controls.Add(Me.lblConvert)
        Me.Controls.Add(Me.lblOrdBy)
        Me.Controls.Add(Me.lblLstMntnBy)
        Me.Controls.Add(Me.lblCrtdBy)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Reset)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnTransaction)
        Me.Controls.Add(Me.btnReviseDate)
        Me.Controls.Add(Me.btnProject)
        Me.Controls.Add(Me.btnMailQuote)
        Me.Controls.Add(Me.btnQuote)
        Me.Controls.Add(Me.btnLabel)
        Me.Controls.Add(Me.btnGlass)
        Me.Controls.Add(Me.btnProd)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.pnlSizes)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmCaribbean"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Popup.ResumeLayout(False)
        Me.Popup.PerformLayout()
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptions.PerformLayout()
        Me.pnlSizes.ResumeLayout(False)
        Me.pnlSizes.PerformLayout()
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.Status1.ResumeLayout(False)
        Me.Status1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub



    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbStock As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHandle As System.Windows.Forms.ComboBox
    Friend WithEvents mnuReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbHole As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeductions As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents btnProd As Button
    Friend WithEvents btnGlass As Button
    Friend WithEvents btnLabel As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents btnQuote As Button
    Friend WithEvents btnMailQuote As Button
    Friend WithEvents mnuToDirect As ToolStripMenuItem
    Friend WithEvents btnDefault As Button
    Friend WithEvents txtMultiplier As TextBox
    Friend WithEvents lblPrice As Label
    Friend WithEvents lblMultiplier As Label
    Friend WithEvents ckFabDoor As CheckBox
    Friend WithEvents lblLev As Label
    Friend WithEvents btnReviseDate As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lblOrdBy As Label
    Friend WithEvents lblLstMntnBy As Label
    Friend WithEvents lblCrtdBy As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblQty As Label
    Friend WithEvents btnProject As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbCurb As ComboBox
    Friend WithEvents cmbBaseR As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewGlass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewBom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlSizes As System.Windows.Forms.Panel
    Friend WithEvents btnAddLeftPanel As System.Windows.Forms.Button
    Friend WithEvents btnAddRightPanel As System.Windows.Forms.Button
    Friend WithEvents Reset As System.Windows.Forms.Button
    Friend WithEvents NORREVO_HelpIcon As System.Windows.Forms.PictureBox
    Friend WithEvents DoorHelpIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblL1 As System.Windows.Forms.Label
    Friend WithEvents lblL2 As System.Windows.Forms.Label
    Friend WithEvents lblL3 As System.Windows.Forms.Label
    Friend WithEvents lblR1 As System.Windows.Forms.Label
    Friend WithEvents lblR2 As System.Windows.Forms.Label
    Friend WithEvents lblR3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
