<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtlantic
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
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToDirect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAttach = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewGlass = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewBom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSubmit = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbTop = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbCurb = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbDoor = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbDrStrike = New System.Windows.Forms.ComboBox()
        Me.ckButtGlaze = New System.Windows.Forms.CheckBox()
        Me.ckFabDoor = New System.Windows.Forms.CheckBox()
        Me.lblBaseL = New System.Windows.Forms.Label()
        Me.cmbBaseL = New System.Windows.Forms.ComboBox()
        Me.lblBaseR = New System.Windows.Forms.Label()
        Me.cmbBaseR = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbAWL = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbAWR = New System.Windows.Forms.ComboBox()
        Me.btnPano = New System.Windows.Forms.Button()
        Me.btnPano2 = New System.Windows.Forms.Button()
        Me.btnMungo = New System.Windows.Forms.Button()
        Me.pnlSizes = New System.Windows.Forms.Panel()
        Me.btnAddLeftPanel = New System.Windows.Forms.Button()
        Me.lblPlumbDistL = New System.Windows.Forms.Label()
        Me.lblLW = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbStock = New System.Windows.Forms.ComboBox()
        Me.lblIsStock = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDW = New QE_Creator.DimensionBox(Me.components)
        Me.txtTotal = New QE_Creator.DimensionBox(Me.components)
        Me.lblLev = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDH = New QE_Creator.DimensionBox(Me.components)
        Me.ckHandleLeft = New System.Windows.Forms.CheckBox()
        Me.cmbHandle = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPS = New QE_Creator.DimensionBox(Me.components)
        Me.txtTB = New QE_Creator.DimensionBox(Me.components)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbHole = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPE = New QE_Creator.DimensionBox(Me.components)
        Me.txtPB = New QE_Creator.DimensionBox(Me.components)
        Me.btnAddRightPanel = New System.Windows.Forms.Button()
        Me.lblPlumbDistR = New System.Windows.Forms.Label()
        Me.lblRW = New System.Windows.Forms.Label()
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.btnQuote = New System.Windows.Forms.Button()
        Me.btnProject = New System.Windows.Forms.Button()
        Me.btnReviseDate = New System.Windows.Forms.Button()
        Me.btnTransaction = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Reset = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.tCust1 = New System.Windows.Forms.TextBox()
        Me.tCust2 = New System.Windows.Forms.TextBox()
        Me.tLoc = New System.Windows.Forms.TextBox()
        Me.tPO = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tBuilder = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.lblMultiplier = New System.Windows.Forms.Label()
        Me.txtMultiplier = New System.Windows.Forms.TextBox()
        Me.Status1 = New System.Windows.Forms.StatusStrip()
        Me.ssSerial = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssRole = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssEmail = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLocation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlOptions.SuspendLayout()
        Me.pnlSizes.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.Status1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.mnuCustomer, Me.mnuDefaults, Me.mnuAttach, Me.mnuOptions, Me.mnuSettings, Me.mnuViewGlass, Me.mnuViewBom, Me.mnuSubmit})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1553, 28)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReset, Me.mnuSaveAs, Me.mnuExport, Me.mnuImport, Me.mnuToDirect, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(44, 24)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'mnuReset
        '
        Me.mnuReset.Name = "mnuReset"
        Me.mnuReset.Size = New System.Drawing.Size(161, 26)
        Me.mnuReset.Text = "Reset"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(161, 26)
        Me.mnuSaveAs.Text = "Save As New"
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
        Me.mnuDefaults.Name = "mnuDefaults"
        Me.mnuDefaults.Size = New System.Drawing.Size(143, 24)
        Me.mnuDefaults.Text = "Customer Defaults"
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
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.btnMungo)
        Me.pnlOptions.Controls.Add(Me.btnPano2)
        Me.pnlOptions.Controls.Add(Me.btnPano)
        Me.pnlOptions.Controls.Add(Me.cmbAWR)
        Me.pnlOptions.Controls.Add(Me.Label9)
        Me.pnlOptions.Controls.Add(Me.cmbAWL)
        Me.pnlOptions.Controls.Add(Me.Label8)
        Me.pnlOptions.Controls.Add(Me.cmbBaseR)
        Me.pnlOptions.Controls.Add(Me.lblBaseR)
        Me.pnlOptions.Controls.Add(Me.cmbBaseL)
        Me.pnlOptions.Controls.Add(Me.lblBaseL)
        Me.pnlOptions.Controls.Add(Me.ckFabDoor)
        Me.pnlOptions.Controls.Add(Me.ckButtGlaze)
        Me.pnlOptions.Controls.Add(Me.cmbDrStrike)
        Me.pnlOptions.Controls.Add(Me.Label7)
        Me.pnlOptions.Controls.Add(Me.cmbDoor)
        Me.pnlOptions.Controls.Add(Me.Label6)
        Me.pnlOptions.Controls.Add(Me.cmbCurb)
        Me.pnlOptions.Controls.Add(Me.Label5)
        Me.pnlOptions.Controls.Add(Me.cmbTop)
        Me.pnlOptions.Controls.Add(Me.Label4)
        Me.pnlOptions.Controls.Add(Me.cmbGlass)
        Me.pnlOptions.Controls.Add(Me.Label3)
        Me.pnlOptions.Controls.Add(Me.cmbColor)
        Me.pnlOptions.Controls.Add(Me.Label2)
        Me.pnlOptions.Controls.Add(Me.ckNORREVO)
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
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Unit Options"
        '
        'ckNORREVO
        '
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckNORREVO.Location = New System.Drawing.Point(48, 31)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.Size = New System.Drawing.Size(191, 22)
        Me.ckNORREVO.TabIndex = 1
        Me.ckNORREVO.Text = "Include Glass &Protection"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 18)
        Me.Label2.TabIndex = 2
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
        Me.cmbColor.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 18)
        Me.Label3.TabIndex = 4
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
        Me.cmbGlass.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Top"
        '
        'cmbTop
        '
        Me.cmbTop.Items.AddRange(New Object() {"Header", "Open Top", "Reversible Stand Alone"})
        Me.cmbTop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTop.FormattingEnabled = True
        Me.cmbTop.Location = New System.Drawing.Point(176, 122)
        Me.cmbTop.Name = "cmbTop"
        Me.cmbTop.Size = New System.Drawing.Size(171, 26)
        Me.cmbTop.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 18)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Curb"
        '
        'cmbCurb
        '
        Me.cmbCurb.Items.AddRange(New Object() {"Full Curb Base", "Half Moon Door Dam", "No Threshold", "1/4 Lip"})
        Me.cmbCurb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurb.FormattingEnabled = True
        Me.cmbCurb.Location = New System.Drawing.Point(176, 153)
        Me.cmbCurb.Name = "cmbCurb"
        Me.cmbCurb.Size = New System.Drawing.Size(171, 26)
        Me.cmbCurb.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(360, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 18)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Door"
        '
        'cmbDoor
        '
        Me.cmbDoor.Items.AddRange(New Object() {"Framed", "Framed C-Pull", "Semi-FL", "Semi-FL C-Pull"})
        Me.cmbDoor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoor.FormattingEnabled = True
        Me.cmbDoor.Location = New System.Drawing.Point(465, 60)
        Me.cmbDoor.Name = "cmbDoor"
        Me.cmbDoor.Size = New System.Drawing.Size(150, 26)
        Me.cmbDoor.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(360, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 18)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Door Strike"
        '
        'cmbDrStrike
        '
        Me.cmbDrStrike.Items.AddRange(New Object() {"Standard Strike", "Poly Strike at Jamb", "Poly Strike at Header"})
        Me.cmbDrStrike.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrStrike.FormattingEnabled = True
        Me.cmbDrStrike.Location = New System.Drawing.Point(465, 91)
        Me.cmbDrStrike.Name = "cmbDrStrike"
        Me.cmbDrStrike.Size = New System.Drawing.Size(150, 26)
        Me.cmbDrStrike.TabIndex = 13
        '
        'ckButtGlaze
        '
        Me.ckButtGlaze.Location = New System.Drawing.Point(360, 126)
        Me.ckButtGlaze.Name = "ckButtGlaze"
        Me.ckButtGlaze.Size = New System.Drawing.Size(250, 22)
        Me.ckButtGlaze.TabIndex = 14
        Me.ckButtGlaze.Text = "Aquarium Corners (Butt Glazed)"
        Me.ckButtGlaze.UseVisualStyleBackColor = True
        '
        'ckFabDoor
        '
        Me.ckFabDoor.Location = New System.Drawing.Point(360, 157)
        Me.ckFabDoor.Name = "ckFabDoor"
        Me.ckFabDoor.Size = New System.Drawing.Size(160, 22)
        Me.ckFabDoor.TabIndex = 15
        Me.ckFabDoor.Text = "Fab Door"
        Me.ckFabDoor.UseVisualStyleBackColor = True
        '
        'lblBaseL
        '
        Me.lblBaseL.Location = New System.Drawing.Point(625, 8)
        Me.lblBaseL.Name = "lblBaseL"
        Me.lblBaseL.Size = New System.Drawing.Size(170, 18)
        Me.lblBaseL.TabIndex = 16
        Me.lblBaseL.Text = "Left Panel Base"
        '
        'cmbBaseL
        '
        Me.cmbBaseL.Items.AddRange(New Object() {"Buttress Threshold", "Wall Channel", "No Buttress Metal"})
        Me.cmbBaseL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaseL.FormattingEnabled = True
        Me.cmbBaseL.Location = New System.Drawing.Point(625, 28)
        Me.cmbBaseL.Name = "cmbBaseL"
        Me.cmbBaseL.Size = New System.Drawing.Size(170, 26)
        Me.cmbBaseL.TabIndex = 17
        '
        'lblBaseR
        '
        Me.lblBaseR.Location = New System.Drawing.Point(625, 58)
        Me.lblBaseR.Name = "lblBaseR"
        Me.lblBaseR.Size = New System.Drawing.Size(170, 18)
        Me.lblBaseR.TabIndex = 18
        Me.lblBaseR.Text = "Right Panel Base"
        '
        'cmbBaseR
        '
        Me.cmbBaseR.Items.AddRange(New Object() {"Buttress Threshold", "Wall Channel", "No Buttress Metal"})
        Me.cmbBaseR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaseR.FormattingEnabled = True
        Me.cmbBaseR.Location = New System.Drawing.Point(625, 78)
        Me.cmbBaseR.Name = "cmbBaseR"
        Me.cmbBaseR.Size = New System.Drawing.Size(170, 26)
        Me.cmbBaseR.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(625, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 18)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Left Wall Angle"
        '
        'cmbAWL
        '
        Me.cmbAWL.Items.AddRange(New Object() {"Not Angled", "Rip 45", "Rip 22.5", "Customer Rip"})
        Me.cmbAWL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAWL.FormattingEnabled = True
        Me.cmbAWL.Location = New System.Drawing.Point(625, 128)
        Me.cmbAWL.Name = "cmbAWL"
        Me.cmbAWL.Size = New System.Drawing.Size(170, 26)
        Me.cmbAWL.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(625, 158)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 18)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Right Wall Angle"
        '
        'cmbAWR
        '
        Me.cmbAWR.Items.AddRange(New Object() {"Not Angled", "Rip 45", "Rip 22.5", "Customer Rip"})
        Me.cmbAWR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAWR.FormattingEnabled = True
        Me.cmbAWR.Location = New System.Drawing.Point(625, 178)
        Me.cmbAWR.Name = "cmbAWR"
        Me.cmbAWR.Size = New System.Drawing.Size(170, 26)
        Me.cmbAWR.TabIndex = 23
        '
        'btnPano
        '
        Me.btnPano.Location = New System.Drawing.Point(10, 205)
        Me.btnPano.Name = "btnPano"
        Me.btnPano.Size = New System.Drawing.Size(170, 28)
        Me.btnPano.TabIndex = 24
        Me.btnPano.Text = "Panoramic"
        Me.btnPano.UseVisualStyleBackColor = True
        '
        'btnPano2
        '
        Me.btnPano2.Location = New System.Drawing.Point(190, 205)
        Me.btnPano2.Name = "btnPano2"
        Me.btnPano2.Size = New System.Drawing.Size(200, 28)
        Me.btnPano2.TabIndex = 25
        Me.btnPano2.Text = "Panoramic (Header Strike)"
        Me.btnPano2.UseVisualStyleBackColor = True
        '
        'btnMungo
        '
        Me.btnMungo.Location = New System.Drawing.Point(400, 205)
        Me.btnMungo.Name = "btnMungo"
        Me.btnMungo.Size = New System.Drawing.Size(170, 28)
        Me.btnMungo.TabIndex = 26
        Me.btnMungo.Text = "Panoramic Plus"
        Me.btnMungo.UseVisualStyleBackColor = True
        '
        'pnlSizes
        '
        Me.pnlSizes.Controls.Add(Me.lblRW)
        Me.pnlSizes.Controls.Add(Me.lblPlumbDistR)
        Me.pnlSizes.Controls.Add(Me.btnAddRightPanel)
        Me.pnlSizes.Controls.Add(Me.txtPB)
        Me.pnlSizes.Controls.Add(Me.txtPE)
        Me.pnlSizes.Controls.Add(Me.Label15)
        Me.pnlSizes.Controls.Add(Me.cmbHole)
        Me.pnlSizes.Controls.Add(Me.Label14)
        Me.pnlSizes.Controls.Add(Me.txtTB)
        Me.pnlSizes.Controls.Add(Me.txtPS)
        Me.pnlSizes.Controls.Add(Me.Label13)
        Me.pnlSizes.Controls.Add(Me.cmbHandle)
        Me.pnlSizes.Controls.Add(Me.ckHandleLeft)
        Me.pnlSizes.Controls.Add(Me.txtDH)
        Me.pnlSizes.Controls.Add(Me.Label12)
        Me.pnlSizes.Controls.Add(Me.lblLev)
        Me.pnlSizes.Controls.Add(Me.txtTotal)
        Me.pnlSizes.Controls.Add(Me.txtDW)
        Me.pnlSizes.Controls.Add(Me.Label11)
        Me.pnlSizes.Controls.Add(Me.lblIsStock)
        Me.pnlSizes.Controls.Add(Me.cmbStock)
        Me.pnlSizes.Controls.Add(Me.Label10)
        Me.pnlSizes.Controls.Add(Me.lblLW)
        Me.pnlSizes.Controls.Add(Me.lblPlumbDistL)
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
        Me.btnAddLeftPanel.UseVisualStyleBackColor = True
        '
        'lblPlumbDistL
        '
        Me.lblPlumbDistL.AutoSize = True
        Me.lblPlumbDistL.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistL.Location = New System.Drawing.Point(28, 129)
        Me.lblPlumbDistL.Name = "lblPlumbDistL"
        Me.lblPlumbDistL.Size = New System.Drawing.Size(147, 17)
        Me.lblPlumbDistL.TabIndex = 1
        Me.lblPlumbDistL.Tag = "0"
        Me.lblPlumbDistL.Text = "0"
        '
        'lblLW
        '
        Me.lblLW.AutoSize = True
        Me.lblLW.ForeColor = System.Drawing.Color.Blue
        Me.lblLW.Location = New System.Drawing.Point(28, 157)
        Me.lblLW.Name = "lblLW"
        Me.lblLW.Size = New System.Drawing.Size(147, 17)
        Me.lblLW.TabIndex = 2
        Me.lblLW.Tag = "LV"
        Me.lblLW.Text = "Plumb"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(228, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 18)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Stock Options"
        '
        'cmbStock
        '
        Me.cmbStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStock.FormattingEnabled = True
        Me.cmbStock.Location = New System.Drawing.Point(359, 9)
        Me.cmbStock.Name = "cmbStock"
        Me.cmbStock.Size = New System.Drawing.Size(177, 26)
        Me.cmbStock.TabIndex = 4
        '
        'lblIsStock
        '
        Me.lblIsStock.AutoSize = True
        Me.lblIsStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsStock.ForeColor = System.Drawing.Color.Red
        Me.lblIsStock.Location = New System.Drawing.Point(356, 44)
        Me.lblIsStock.Name = "lblIsStock"
        Me.lblIsStock.Size = New System.Drawing.Size(85, 18)
        Me.lblIsStock.TabIndex = 5
        Me.lblIsStock.Text = "Stock Door"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(228, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 18)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Door/Total Width"
        '
        'txtDW
        '
        Me.txtDW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtDW.ForeColor = System.Drawing.Color.Black
        Me.txtDW.Location = New System.Drawing.Point(359, 67)
        Me.txtDW.Name = "txtDW"
        Me.txtDW.Size = New System.Drawing.Size(85, 27)
        Me.txtDW.TabIndex = 7
        Me.txtDW.Text = "0"
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.ForeColor = System.Drawing.Color.Black
        Me.txtTotal.Location = New System.Drawing.Point(451, 67)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(85, 27)
        Me.txtTotal.TabIndex = 8
        Me.txtTotal.Text = "0"
        '
        'lblLev
        '
        Me.lblLev.AutoSize = True
        Me.lblLev.ForeColor = System.Drawing.Color.Blue
        Me.lblLev.Location = New System.Drawing.Point(544, 72)
        Me.lblLev.Name = "lblLev"
        Me.lblLev.Size = New System.Drawing.Size(42, 17)
        Me.lblLev.TabIndex = 9
        Me.lblLev.Tag = "RH"
        Me.lblLev.Text = "Level"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(228, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(125, 18)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Door Height"
        '
        'txtDH
        '
        Me.txtDH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDH.ForeColor = System.Drawing.Color.Black
        Me.txtDH.Location = New System.Drawing.Point(359, 102)
        Me.txtDH.Name = "txtDH"
        Me.txtDH.Size = New System.Drawing.Size(85, 27)
        Me.txtDH.TabIndex = 11
        Me.txtDH.Text = "0"
        '
        'ckHandleLeft
        '
        Me.ckHandleLeft.AutoSize = True
        Me.ckHandleLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckHandleLeft.Location = New System.Drawing.Point(230, 202)
        Me.ckHandleLeft.Name = "ckHandleLeft"
        Me.ckHandleLeft.Size = New System.Drawing.Size(110, 22)
        Me.ckHandleLeft.TabIndex = 12
        Me.ckHandleLeft.Text = "&Handle Left"
        Me.ckHandleLeft.UseVisualStyleBackColor = True
        '
        'cmbHandle
        '
        Me.cmbHandle.Items.AddRange(New Object() {"8 C-Pull", "8 Ladder Pull", "8 Traditional", "8 Square Pull", "8 Mitered Pull", "8 Arched Pull", "6 C-Pull", "6 Ladder Pull", "6 Traditional", "6 Square Pull", "6 Mitered Pull", "6 Arched Pull", "8- 20 C-Pull Combo", "24 BTB Towel bar", "24 C-Pull", "Customer Supplied Knob", "Customer Supplied Pull", "Customer Supplied Towel Bar", "Customer Supplied Combo"})
        Me.cmbHandle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHandle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHandle.FormattingEnabled = True
        Me.cmbHandle.Location = New System.Drawing.Point(359, 200)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.Size = New System.Drawing.Size(220, 26)
        Me.cmbHandle.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(227, 231)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 18)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Handle Size"
        '
        'txtPS
        '
        Me.txtPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPS.Location = New System.Drawing.Point(230, 254)
        Me.txtPS.Name = "txtPS"
        Me.txtPS.Size = New System.Drawing.Size(52, 24)
        Me.txtPS.TabIndex = 15
        Me.txtPS.Text = "8"
        '
        'txtTB
        '
        Me.txtTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTB.Location = New System.Drawing.Point(287, 254)
        Me.txtTB.Name = "txtTB"
        Me.txtTB.Size = New System.Drawing.Size(52, 24)
        Me.txtTB.TabIndex = 16
        Me.txtTB.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(346, 232)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 18)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Hole"
        '
        'cmbHole
        '
        Me.cmbHole.Items.AddRange(New Object() {"3/8", "7/16", "1/2", "9/16", "5/8"})
        Me.cmbHole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHole.FormattingEnabled = True
        Me.cmbHole.Location = New System.Drawing.Point(346, 253)
        Me.cmbHole.Name = "cmbHole"
        Me.cmbHole.Size = New System.Drawing.Size(81, 26)
        Me.cmbHole.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(433, 232)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 18)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Handle Position"
        '
        'txtPE
        '
        Me.txtPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPE.Location = New System.Drawing.Point(436, 254)
        Me.txtPE.Name = "txtPE"
        Me.txtPE.Size = New System.Drawing.Size(52, 24)
        Me.txtPE.TabIndex = 20
        Me.txtPE.Text = "3"
        '
        'txtPB
        '
        Me.txtPB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPB.Location = New System.Drawing.Point(493, 254)
        Me.txtPB.Name = "txtPB"
        Me.txtPB.Size = New System.Drawing.Size(52, 24)
        Me.txtPB.TabIndex = 21
        Me.txtPB.Text = "31"
        '
        'btnAddRightPanel
        '
        Me.btnAddRightPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRightPanel.Location = New System.Drawing.Point(624, 7)
        Me.btnAddRightPanel.Name = "btnAddRightPanel"
        Me.btnAddRightPanel.Size = New System.Drawing.Size(144, 30)
        Me.btnAddRightPanel.TabIndex = 22
        Me.btnAddRightPanel.TabStop = False
        Me.btnAddRightPanel.Text = "Add Panel &Right"
        Me.btnAddRightPanel.UseVisualStyleBackColor = True
        '
        'lblPlumbDistR
        '
        Me.lblPlumbDistR.AutoSize = True
        Me.lblPlumbDistR.ForeColor = System.Drawing.Color.Blue
        Me.lblPlumbDistR.Location = New System.Drawing.Point(621, 128)
        Me.lblPlumbDistR.Name = "lblPlumbDistR"
        Me.lblPlumbDistR.Size = New System.Drawing.Size(147, 17)
        Me.lblPlumbDistR.TabIndex = 23
        Me.lblPlumbDistR.Tag = "0"
        Me.lblPlumbDistR.Text = "0"
        Me.lblPlumbDistR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRW
        '
        Me.lblRW.AutoSize = True
        Me.lblRW.ForeColor = System.Drawing.Color.Blue
        Me.lblRW.Location = New System.Drawing.Point(621, 156)
        Me.lblRW.Name = "lblRW"
        Me.lblRW.Size = New System.Drawing.Size(147, 17)
        Me.lblRW.TabIndex = 24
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
        'btnQuote
        '
        Me.btnQuote.Location = New System.Drawing.Point(822, 60)
        Me.btnQuote.Name = "btnQuote"
        Me.btnQuote.Size = New System.Drawing.Size(105, 25)
        Me.btnQuote.TabIndex = 5
        Me.btnQuote.Text = "Quote"
        Me.btnQuote.UseVisualStyleBackColor = True
        '
        'btnProject
        '
        Me.btnProject.Location = New System.Drawing.Point(822, 91)
        Me.btnProject.Name = "btnProject"
        Me.btnProject.Size = New System.Drawing.Size(105, 25)
        Me.btnProject.TabIndex = 6
        Me.btnProject.Text = "Project"
        Me.btnProject.UseVisualStyleBackColor = True
        Me.btnProject.Visible = False
        '
        'btnReviseDate
        '
        Me.btnReviseDate.Location = New System.Drawing.Point(822, 122)
        Me.btnReviseDate.Name = "btnReviseDate"
        Me.btnReviseDate.Size = New System.Drawing.Size(105, 25)
        Me.btnReviseDate.TabIndex = 7
        Me.btnReviseDate.Text = "Revise Date"
        Me.btnReviseDate.UseVisualStyleBackColor = True
        Me.btnReviseDate.Visible = False
        '
        'btnTransaction
        '
        Me.btnTransaction.Location = New System.Drawing.Point(822, 153)
        Me.btnTransaction.Name = "btnTransaction"
        Me.btnTransaction.Size = New System.Drawing.Size(105, 25)
        Me.btnTransaction.TabIndex = 8
        Me.btnTransaction.Text = "Transactions"
        Me.btnTransaction.UseVisualStyleBackColor = True
        '
        'btnDefault
        '
        Me.btnDefault.Location = New System.Drawing.Point(822, 184)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(105, 25)
        Me.btnDefault.TabIndex = 9
        Me.btnDefault.Text = "Unlock"
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(938, 582)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(56, 27)
        Me.Button9.TabIndex = 10
        Me.Button9.Text = "<<"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(1000, 582)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(56, 27)
        Me.Button8.TabIndex = 11
        Me.Button8.Text = "<"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Reset
        '
        Me.Reset.Location = New System.Drawing.Point(1062, 582)
        Me.Reset.Name = "Reset"
        Me.Reset.Size = New System.Drawing.Size(56, 27)
        Me.Reset.TabIndex = 12
        Me.Reset.Text = "Reset"
        Me.Reset.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(1124, 582)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(56, 27)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = ">"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(1186, 582)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(56, 27)
        Me.Button10.TabIndex = 14
        Me.Button10.Text = ">>"
        Me.Button10.UseVisualStyleBackColor = True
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
        Me.txtHelp.TabIndex = 15
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = ""
        '
        'pnlInfo
        '
        Me.pnlInfo.Controls.Add(Me.Label17)
        Me.pnlInfo.Controls.Add(Me.tBuilder)
        Me.pnlInfo.Controls.Add(Me.Label16)
        Me.pnlInfo.Controls.Add(Me.tPO)
        Me.pnlInfo.Controls.Add(Me.tLoc)
        Me.pnlInfo.Controls.Add(Me.tCust2)
        Me.pnlInfo.Controls.Add(Me.tCust1)
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Location = New System.Drawing.Point(848, 629)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(521, 87)
        Me.pnlInfo.TabIndex = 16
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
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(327, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 18)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "PO"
        '
        'tBuilder
        '
        Me.tBuilder.Location = New System.Drawing.Point(3, 59)
        Me.tBuilder.Name = "tBuilder"
        Me.tBuilder.Size = New System.Drawing.Size(318, 22)
        Me.tBuilder.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(327, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(180, 18)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Builder-Subdivision-Lot"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(968, 722)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 25)
        Me.btnSave.TabIndex = 17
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
        Me.lblPrice.TabIndex = 18
        Me.lblPrice.Tag = ""
        Me.lblPrice.Text = "Price"
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMultiplier
        '
        Me.lblMultiplier.Location = New System.Drawing.Point(1380, 651)
        Me.lblMultiplier.Name = "lblMultiplier"
        Me.lblMultiplier.Size = New System.Drawing.Size(80, 18)
        Me.lblMultiplier.TabIndex = 19
        Me.lblMultiplier.Text = "Multiplier"
        '
        'txtMultiplier
        '
        Me.txtMultiplier.Location = New System.Drawing.Point(1465, 648)
        Me.txtMultiplier.Name = "txtMultiplier"
        Me.txtMultiplier.Size = New System.Drawing.Size(70, 22)
        Me.txtMultiplier.TabIndex = 20
        '
        'Status1
        '
        Me.Status1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssSerial, Me.ssStatus, Me.ssName, Me.ssRole, Me.ssEmail, Me.ssLocation})
        Me.Status1.Location = New System.Drawing.Point(0, 787)
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(1553, 25)
        Me.Status1.TabIndex = 21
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
        'frmAtlantic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1553, 812)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Atlantic Series"
        Me.Controls.Add(Me.Status1)
        Me.Controls.Add(Me.txtMultiplier)
        Me.Controls.Add(Me.lblMultiplier)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.pnlInfo)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Reset)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnTransaction)
        Me.Controls.Add(Me.btnReviseDate)
        Me.Controls.Add(Me.btnProject)
        Me.Controls.Add(Me.btnQuote)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.pnlSizes)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmAtlantic"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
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


    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToDirect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefaults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAttach As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewGlass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewBom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Status1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssSerial As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssRole As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssEmail As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLocation As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents pnlSizes As System.Windows.Forms.Panel
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents cmbTop As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStock As System.Windows.Forms.ComboBox
    Friend WithEvents tCust1 As System.Windows.Forms.TextBox
    Friend WithEvents tCust2 As System.Windows.Forms.TextBox
    Friend WithEvents tLoc As System.Windows.Forms.TextBox
    Friend WithEvents ckNORREVO As System.Windows.Forms.CheckBox
    Friend WithEvents btnMungo As System.Windows.Forms.Button
    Friend WithEvents btnPano As System.Windows.Forms.Button
    Friend WithEvents btnPano2 As System.Windows.Forms.Button
    Friend WithEvents btnAddLeftPanel As System.Windows.Forms.Button
    Friend WithEvents btnAddRightPanel As System.Windows.Forms.Button
    Friend WithEvents btnReviseDate As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents btnTransaction As System.Windows.Forms.Button
    Friend WithEvents Reset As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents lblBaseL As System.Windows.Forms.Label
    Friend WithEvents lblBaseR As System.Windows.Forms.Label
    Friend WithEvents lblMultiplier As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
