<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGulf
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
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbDoor = New System.Windows.Forms.ComboBox()
        Me.ckFabDoor = New System.Windows.Forms.CheckBox()
        Me.ckButtGlaze = New System.Windows.Forms.CheckBox()
        Me.pbVill = New System.Windows.Forms.PictureBox()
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
        Me.lblLev = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDH = New QE_Creator.DimensionBox(Me.components)
        Me.ckHandleLeft = New System.Windows.Forms.CheckBox()
        Me.pnlPull = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbBarL = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbHoleL = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPSL = New QE_Creator.DimensionBox(Me.components)
        Me.txtTBL = New QE_Creator.DimensionBox(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPEL = New QE_Creator.DimensionBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbBarR = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbHoleR = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPSR = New QE_Creator.DimensionBox(Me.components)
        Me.txtTBR = New QE_Creator.DimensionBox(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPER = New QE_Creator.DimensionBox(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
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
        Me.pnlPull.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.Status1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.mnuCustomer, Me.mnuDefaults, Me.mnuAttach, Me.mnuOptions, Me.mnuViewGlass, Me.mnuViewBom, Me.mnuSubmit})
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
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddHardware, Me.mnuDelete})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(176, 52)
        '
        'mnuAddHardware
        '
        Me.mnuAddHardware.Name = "mnuAddHardware"
        Me.mnuAddHardware.Text = "Add Hardware"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Text = "Delete"
        '
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.pbVill)
        Me.pnlOptions.Controls.Add(Me.ckButtGlaze)
        Me.pnlOptions.Controls.Add(Me.ckFabDoor)
        Me.pnlOptions.Controls.Add(Me.cmbDoor)
        Me.pnlOptions.Controls.Add(Me.Label12)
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
        Me.pnlOptions.Size = New System.Drawing.Size(804, 150)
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
        Me.ckNORREVO.UseVisualStyleBackColor = True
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
        Me.cmbGlass.Items.AddRange(New Object() {"Clear", "Low Iron", "Aquatex", "Pattern 62", "Rain", "Satin Etched"})
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGlass.Location = New System.Drawing.Point(176, 91)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(171, 26)
        Me.cmbGlass.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(372, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 18)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Door Type"
        '
        'cmbDoor
        '
        Me.cmbDoor.Items.AddRange(New Object() {"Framed", "Semi-Frameless 1/4", "Semi-Frameless 3/8"})
        Me.cmbDoor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDoor.Location = New System.Drawing.Point(375, 60)
        Me.cmbDoor.Name = "cmbDoor"
        Me.cmbDoor.Size = New System.Drawing.Size(176, 26)
        Me.cmbDoor.TabIndex = 8
        '
        'ckFabDoor
        '
        Me.ckFabDoor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFabDoor.Location = New System.Drawing.Point(375, 95)
        Me.ckFabDoor.Name = "ckFabDoor"
        Me.ckFabDoor.Size = New System.Drawing.Size(160, 22)
        Me.ckFabDoor.TabIndex = 9
        Me.ckFabDoor.Text = "Fab Door"
        Me.ckFabDoor.UseVisualStyleBackColor = True
        '
        'ckButtGlaze
        '
        Me.ckButtGlaze.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckButtGlaze.Location = New System.Drawing.Point(375, 120)
        Me.ckButtGlaze.Name = "ckButtGlaze"
        Me.ckButtGlaze.Size = New System.Drawing.Size(160, 22)
        Me.ckButtGlaze.TabIndex = 10
        Me.ckButtGlaze.Text = "Butt Glazed"
        Me.ckButtGlaze.UseVisualStyleBackColor = True
        '
        'pbVill
        '
        Me.pbVill.Image = My.Resources.theVill
        Me.pbVill.Location = New System.Drawing.Point(600, 10)
        Me.pbVill.Name = "pbVill"
        Me.pbVill.Size = New System.Drawing.Size(190, 130)
        Me.pbVill.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbVill.TabIndex = 11
        Me.pbVill.TabStop = False
        Me.pbVill.Visible = False
        '
        'pnlSizes
        '
        Me.pnlSizes.Controls.Add(Me.lblRW)
        Me.pnlSizes.Controls.Add(Me.lblPlumbDistR)
        Me.pnlSizes.Controls.Add(Me.lblR3)
        Me.pnlSizes.Controls.Add(Me.lblR2)
        Me.pnlSizes.Controls.Add(Me.lblR1)
        Me.pnlSizes.Controls.Add(Me.btnAddRightPanel)
        Me.pnlSizes.Controls.Add(Me.pnlPull)
        Me.pnlSizes.Controls.Add(Me.ckHandleLeft)
        Me.pnlSizes.Controls.Add(Me.txtDH)
        Me.pnlSizes.Controls.Add(Me.Label7)
        Me.pnlSizes.Controls.Add(Me.lblLev)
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
        Me.pnlSizes.Location = New System.Drawing.Point(12, 187)
        Me.pnlSizes.Name = "pnlSizes"
        Me.pnlSizes.Size = New System.Drawing.Size(804, 335)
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
        Me.btnAddLeftPanel.UseVisualStyleBackColor = True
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
        Me.txtDW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDW.ForeColor = System.Drawing.Color.Black
        Me.txtDW.Location = New System.Drawing.Point(359, 67)
        Me.txtDW.Name = "txtDW"
        Me.txtDW.Size = New System.Drawing.Size(85, 27)
        Me.txtDW.TabIndex = 11
        Me.txtDW.Text = "0"
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.ForeColor = System.Drawing.Color.Black
        Me.txtTotal.Location = New System.Drawing.Point(451, 67)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(85, 27)
        Me.txtTotal.TabIndex = 12
        Me.txtTotal.Text = "0"
        '
        'lblLev
        '
        Me.lblLev.AutoSize = True
        Me.lblLev.ForeColor = System.Drawing.Color.Blue
        Me.lblLev.Location = New System.Drawing.Point(544, 72)
        Me.lblLev.Name = "lblLev"
        Me.lblLev.Size = New System.Drawing.Size(42, 17)
        Me.lblLev.TabIndex = 13
        Me.lblLev.Tag = "RH"
        Me.lblLev.Text = "Level"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(228, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 18)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Door Height"
        '
        'txtDH
        '
        Me.txtDH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDH.ForeColor = System.Drawing.Color.Black
        Me.txtDH.Location = New System.Drawing.Point(359, 102)
        Me.txtDH.Name = "txtDH"
        Me.txtDH.Size = New System.Drawing.Size(85, 27)
        Me.txtDH.TabIndex = 15
        Me.txtDH.Text = "0"
        '
        'ckHandleLeft
        '
        Me.ckHandleLeft.AutoSize = True
        Me.ckHandleLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckHandleLeft.Location = New System.Drawing.Point(230, 140)
        Me.ckHandleLeft.Name = "ckHandleLeft"
        Me.ckHandleLeft.Size = New System.Drawing.Size(104, 22)
        Me.ckHandleLeft.TabIndex = 16
        Me.ckHandleLeft.Text = "&Handle Left"
        Me.ckHandleLeft.UseVisualStyleBackColor = True
        '
        'pnlPull
        '
        Me.pnlPull.Controls.Add(Me.txtPB)
        Me.pnlPull.Controls.Add(Me.Label13)
        Me.pnlPull.Controls.Add(Me.txtPER)
        Me.pnlPull.Controls.Add(Me.Label17)
        Me.pnlPull.Controls.Add(Me.txtTBR)
        Me.pnlPull.Controls.Add(Me.txtPSR)
        Me.pnlPull.Controls.Add(Me.Label6)
        Me.pnlPull.Controls.Add(Me.cmbHoleR)
        Me.pnlPull.Controls.Add(Me.Label16)
        Me.pnlPull.Controls.Add(Me.cmbBarR)
        Me.pnlPull.Controls.Add(Me.Label5)
        Me.pnlPull.Controls.Add(Me.txtPEL)
        Me.pnlPull.Controls.Add(Me.Label10)
        Me.pnlPull.Controls.Add(Me.txtTBL)
        Me.pnlPull.Controls.Add(Me.txtPSL)
        Me.pnlPull.Controls.Add(Me.Label9)
        Me.pnlPull.Controls.Add(Me.cmbHoleL)
        Me.pnlPull.Controls.Add(Me.Label15)
        Me.pnlPull.Controls.Add(Me.cmbBarL)
        Me.pnlPull.Controls.Add(Me.Label4)
        Me.pnlPull.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pnlPull.Location = New System.Drawing.Point(190, 168)
        Me.pnlPull.Name = "pnlPull"
        Me.pnlPull.Size = New System.Drawing.Size(420, 160)
        Me.pnlPull.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Left Pull"
        '
        'cmbBarL
        '
        Me.cmbBarL.Items.AddRange(New Object() {"18 Towel Bar with Knob", "24 Towel Bar with Knob", "18 Towel Bar", "24 Towel Bar", "Single Mount Knob", "Back to Back Knob", "Customer Supplied Towel Bar", "Customer Supplied Knob", "Customer Supplied Pull", "2 Puck Style Pull", "8 C-Pull", "8 Ladder Pull", "8 Traditional Pull", "8 Square Pull", "8 Mitered Pull", "8 Arched Pull", "6 C-Pull", "6 Ladder Pull", "6 Traditional Pull", "6 Square Pull", "6 Mitered Pull", "6 Arched Pull", "None"})
        Me.cmbBarL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBarL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBarL.Location = New System.Drawing.Point(90, 5)
        Me.cmbBarL.Name = "cmbBarL"
        Me.cmbBarL.Size = New System.Drawing.Size(200, 26)
        Me.cmbBarL.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(300, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 18)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Hole"
        '
        'cmbHoleL
        '
        Me.cmbHoleL.Items.AddRange(New Object() {"3/8", "7/16", "1/2", "9/16", "5/8"})
        Me.cmbHoleL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cmbHoleL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHoleL.Location = New System.Drawing.Point(340, 5)
        Me.cmbHoleL.Name = "cmbHoleL"
        Me.cmbHoleL.Size = New System.Drawing.Size(75, 26)
        Me.cmbHoleL.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 18)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Size / Bar"
        '
        'txtPSL
        '
        Me.txtPSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPSL.Location = New System.Drawing.Point(90, 35)
        Me.txtPSL.Name = "txtPSL"
        Me.txtPSL.Size = New System.Drawing.Size(52, 24)
        Me.txtPSL.TabIndex = 5
        Me.txtPSL.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtPSL, "Pull Size")
        '
        'txtTBL
        '
        Me.txtTBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBL.Location = New System.Drawing.Point(147, 35)
        Me.txtTBL.Name = "txtTBL"
        Me.txtTBL.Size = New System.Drawing.Size(52, 24)
        Me.txtTBL.TabIndex = 6
        Me.txtTBL.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTBL, "Towel Bar Length")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(210, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 18)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "From Edge"
        '
        'txtPEL
        '
        Me.txtPEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPEL.Location = New System.Drawing.Point(290, 35)
        Me.txtPEL.Name = "txtPEL"
        Me.txtPEL.Size = New System.Drawing.Size(52, 24)
        Me.txtPEL.TabIndex = 8
        Me.txtPEL.Text = "3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Right Pull"
        '
        'cmbBarR
        '
        Me.cmbBarR.Items.AddRange(New Object() {"18 Towel Bar with Knob", "24 Towel Bar with Knob", "18 Towel Bar", "24 Towel Bar", "Single Mount Knob", "Back to Back Knob", "Customer Supplied Towel Bar", "Customer Supplied Knob", "Customer Supplied Pull", "2 Puck Style Pull", "8 C-Pull", "8 Ladder Pull", "8 Traditional Pull", "8 Square Pull", "8 Mitered Pull", "8 Arched Pull", "6 C-Pull", "6 Ladder Pull", "6 Traditional Pull", "6 Square Pull", "6 Mitered Pull", "6 Arched Pull", "None"})
        Me.cmbBarR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBarR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBarR.Location = New System.Drawing.Point(90, 70)
        Me.cmbBarR.Name = "cmbBarR"
        Me.cmbBarR.Size = New System.Drawing.Size(200, 26)
        Me.cmbBarR.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(300, 73)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 18)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Hole"
        '
        'cmbHoleR
        '
        Me.cmbHoleR.Items.AddRange(New Object() {"3/8", "7/16", "1/2", "9/16", "5/8"})
        Me.cmbHoleR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cmbHoleR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHoleR.Location = New System.Drawing.Point(340, 70)
        Me.cmbHoleR.Name = "cmbHoleR"
        Me.cmbHoleR.Size = New System.Drawing.Size(75, 26)
        Me.cmbHoleR.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 18)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Size / Bar"
        '
        'txtPSR
        '
        Me.txtPSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPSR.Location = New System.Drawing.Point(90, 100)
        Me.txtPSR.Name = "txtPSR"
        Me.txtPSR.Size = New System.Drawing.Size(52, 24)
        Me.txtPSR.TabIndex = 14
        Me.txtPSR.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtPSR, "Pull Size")
        '
        'txtTBR
        '
        Me.txtTBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBR.Location = New System.Drawing.Point(147, 100)
        Me.txtTBR.Name = "txtTBR"
        Me.txtTBR.Size = New System.Drawing.Size(52, 24)
        Me.txtTBR.TabIndex = 15
        Me.txtTBR.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTBR, "Towel Bar Length")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(210, 103)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 18)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "From Edge"
        '
        'txtPER
        '
        Me.txtPER.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPER.Location = New System.Drawing.Point(290, 100)
        Me.txtPER.Name = "txtPER"
        Me.txtPER.Size = New System.Drawing.Size(52, 24)
        Me.txtPER.TabIndex = 17
        Me.txtPER.Text = "3"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 18)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "From Bottom"
        '
        'txtPB
        '
        Me.txtPB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPB.Location = New System.Drawing.Point(110, 130)
        Me.txtPB.Name = "txtPB"
        Me.txtPB.Size = New System.Drawing.Size(60, 24)
        Me.txtPB.TabIndex = 19
        Me.txtPB.Text = "36"
        '
        'btnAddRightPanel
        '
        Me.btnAddRightPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRightPanel.Location = New System.Drawing.Point(624, 7)
        Me.btnAddRightPanel.Name = "btnAddRightPanel"
        Me.btnAddRightPanel.Size = New System.Drawing.Size(144, 30)
        Me.btnAddRightPanel.TabIndex = 18
        Me.btnAddRightPanel.TabStop = False
        Me.btnAddRightPanel.Text = "Add Panel &Right"
        Me.btnAddRightPanel.UseVisualStyleBackColor = True
        '
        'lblR1
        '
        Me.lblR1.ForeColor = System.Drawing.Color.Blue
        Me.lblR1.Location = New System.Drawing.Point(621, 46)
        Me.lblR1.Name = "lblR1"
        Me.lblR1.Size = New System.Drawing.Size(147, 17)
        Me.lblR1.TabIndex = 19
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
        Me.lblR2.TabIndex = 20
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
        Me.lblR3.TabIndex = 21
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
        Me.lblPlumbDistR.TabIndex = 22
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
        Me.lblRW.TabIndex = 23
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
        Me.btnDefault.Text = "Defaults"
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
        Me.txtHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelp.ForeColor = System.Drawing.Color.Orange
        Me.txtHelp.Location = New System.Drawing.Point(12, 528)
        Me.txtHelp.Multiline = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(804, 253)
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
        Me.Label11.Size = New System.Drawing.Size(36, 18)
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
        '
        'ssStatus
        '
        Me.ssStatus.AutoSize = False
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(120, 20)
        Me.ssStatus.Text = "Status"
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
        'frmGulf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1553, 812)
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
        Me.Name = "frmGulf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gulf Series"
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub



    Friend WithEvents PB1 As PictureBox
    Friend WithEvents txtPSL As DimensionBox
    Friend WithEvents txtPEL As DimensionBox
    Friend WithEvents txtTBL As DimensionBox
    Friend WithEvents txtPB As DimensionBox
    Friend WithEvents ckHandleLeft As CheckBox
    Friend WithEvents Reset As Button
    Friend WithEvents lblCount As Label
    Friend WithEvents txtDH As DimensionBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents txtDW As DimensionBox
    Friend WithEvents pnlSizes As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents DoorHelpIcon As PictureBox
    Friend WithEvents txtTotal As DimensionBox
    Friend WithEvents txtHelp As TextBox
    Friend WithEvents btnAddLeftPanel As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuNew As ToolStripMenuItem
    Friend WithEvents mnuExport As ToolStripMenuItem
    Friend WithEvents mnuImport As ToolStripMenuItem
    Friend WithEvents mnuCustomer As ToolStripMenuItem
    Friend WithEvents mnuViewGlass As ToolStripMenuItem
    Friend WithEvents mnuViewBom As ToolStripMenuItem
    Friend WithEvents Label10 As Label
    Friend WithEvents btnAddRightPanel As Button
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents lblRW As Label
    Friend WithEvents lblLW As Label
    Friend WithEvents lblR3 As Label
    Friend WithEvents lblR2 As Label
    Friend WithEvents lblR1 As Label
    Friend WithEvents lblL3 As Label
    Friend WithEvents lblL2 As Label
    Friend WithEvents lblL1 As Label
    Friend WithEvents lblPlumbDistL As Label
    Friend WithEvents lblPlumbDistR As Label
    Friend WithEvents ckNORREVO As CheckBox
    Friend WithEvents cmbGlass As ComboBox
    Friend WithEvents cmbColor As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
End Class
