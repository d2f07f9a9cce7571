<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmContracts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader0 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.tCust = New System.Windows.Forms.TextBox()
        Me.lCust = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblAllContractChange = New System.Windows.Forms.Label()
        Me.lblCustContractChg = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblContractChanges = New System.Windows.Forms.Label()
        Me.lblContracts = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOos = New QE_Creator.cTwoDecmBox(Me.components)
        Me.txtRip = New QE_Creator.cTwoDecmBox(Me.components)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ckOOS = New System.Windows.Forms.CheckBox()
        Me.ckRIP = New System.Windows.Forms.CheckBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tPrice = New QE_Creator.cTwoDecmBox(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ckInactive = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tMinus = New QE_Creator.DimensionBox(Me.components)
        Me.tPlus = New QE_Creator.DimensionBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lRtn = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tHeight = New QE_Creator.DimensionBox(Me.components)
        Me.tRtn = New QE_Creator.DimensionBox(Me.components)
        Me.tOpen = New QE_Creator.DimensionBox(Me.components)
        Me.tDoor = New QE_Creator.DimensionBox(Me.components)
        Me.cmbConfig = New System.Windows.Forms.ComboBox()
        Me.lblTypes = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fHeight = New System.Windows.Forms.TextBox()
        Me.fDoor = New System.Windows.Forms.TextBox()
        Me.fOpen = New System.Windows.Forms.TextBox()
        Me.lblOverlap = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fCust = New System.Windows.Forms.TextBox()
        Me.fDesc = New System.Windows.Forms.TextBox()
        Me.fActive = New System.Windows.Forms.CheckBox()
        Me.fColor = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.Popup.SuspendLayout()
        Me.pnl.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(1173, 24)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(108, 22)
        Me.btnExport.TabIndex = 9
        Me.btnExport.TabStop = False
        Me.btnExport.Text = "Export List"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(377, 24)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(78, 22)
        Me.btnSelect.TabIndex = 1
        Me.btnSelect.TabStop = False
        Me.btnSelect.Text = "Select"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'LV1
        '
        Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader0, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.LV1.ForeColor = System.Drawing.Color.Black
        Me.LV1.FullRowSelect = True
        Me.LV1.HideSelection = False
        Me.LV1.Location = New System.Drawing.Point(12, 85)
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(1272, 451)
        Me.LV1.TabIndex = 7
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader0
        '
        Me.ColumnHeader0.DisplayIndex = 11
        Me.ColumnHeader0.Text = "custN"
        Me.ColumnHeader0.Width = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.DisplayIndex = 0
        Me.ColumnHeader1.Text = "Customer"
        Me.ColumnHeader1.Width = 250
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 1
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 300
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.DisplayIndex = 2
        Me.ColumnHeader3.Text = "Door"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 3
        Me.ColumnHeader4.Text = "Opening"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 4
        Me.ColumnHeader5.Text = "Return"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.DisplayIndex = 5
        Me.ColumnHeader6.Text = "Height"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.DisplayIndex = 6
        Me.ColumnHeader7.Text = "Color"
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.DisplayIndex = 7
        Me.ColumnHeader8.Text = "Glass"
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.DisplayIndex = 8
        Me.ColumnHeader9.Text = "Price"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.DisplayIndex = 9
        Me.ColumnHeader10.Text = "Created"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.DisplayIndex = 10
        Me.ColumnHeader11.Text = "Active"
        Me.ColumnHeader11.Width = 50
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Range"
        Me.ColumnHeader12.Width = 200
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Note"
        Me.ColumnHeader13.Width = 100
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "RIP"
        Me.ColumnHeader14.Width = 40
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "OOS"
        Me.ColumnHeader15.Width = 40
        '
        'tCust
        '
        Me.tCust.Enabled = False
        Me.tCust.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCust.Location = New System.Drawing.Point(105, 23)
        Me.tCust.Name = "tCust"
        Me.tCust.Size = New System.Drawing.Size(266, 24)
        Me.tCust.TabIndex = 0
        '
        'lCust
        '
        Me.lCust.AutoSize = True
        Me.lCust.Location = New System.Drawing.Point(29, 29)
        Me.lCust.Name = "lCust"
        Me.lCust.Size = New System.Drawing.Size(51, 13)
        Me.lCust.TabIndex = 134
        Me.lCust.Text = "Customer"
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Location = New System.Drawing.Point(1214, 539)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(70, 18)
        Me.lblCount.TabIndex = 142
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCount, "Items in list")
        '
        'lblAllContractChange
        '
        Me.lblAllContractChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllContractChange.ForeColor = System.Drawing.Color.Blue
        Me.lblAllContractChange.Location = New System.Drawing.Point(995, 27)
        Me.lblAllContractChange.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAllContractChange.Name = "lblAllContractChange"
        Me.lblAllContractChange.Size = New System.Drawing.Size(123, 17)
        Me.lblAllContractChange.TabIndex = 162
        Me.lblAllContractChange.Tag = ""
        Me.lblAllContractChange.Text = "Contract Changes"
        Me.lblAllContractChange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblAllContractChange, "Log of Contract Changes")
        '
        'lblCustContractChg
        '
        Me.lblCustContractChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustContractChg.ForeColor = System.Drawing.Color.Blue
        Me.lblCustContractChg.Location = New System.Drawing.Point(29, 5)
        Me.lblCustContractChg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCustContractChg.Name = "lblCustContractChg"
        Me.lblCustContractChg.Size = New System.Drawing.Size(206, 17)
        Me.lblCustContractChg.TabIndex = 163
        Me.lblCustContractChg.Tag = ""
        Me.lblCustContractChg.Text = "Customer Contract Changes"
        Me.lblCustContractChg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblCustContractChg, "Log of Contract Changes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for this Customer")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(1030, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 13)
        Me.Label13.TabIndex = 154
        Me.Label13.Text = "Glass"
        Me.ToolTip1.SetToolTip(Me.Label13, "Upcharge")
        '
        'lblContractChanges
        '
        Me.lblContractChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContractChanges.ForeColor = System.Drawing.Color.Blue
        Me.lblContractChanges.Location = New System.Drawing.Point(249, 5)
        Me.lblContractChanges.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblContractChanges.Name = "lblContractChanges"
        Me.lblContractChanges.Size = New System.Drawing.Size(206, 17)
        Me.lblContractChanges.TabIndex = 172
        Me.lblContractChanges.Tag = ""
        Me.lblContractChanges.Text = "Changes to this Contract"
        Me.lblContractChanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblContractChanges, "Log of Contract Changes")
        '
        'lblContracts
        '
        Me.lblContracts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContracts.ForeColor = System.Drawing.Color.Blue
        Me.lblContracts.Location = New System.Drawing.Point(995, 6)
        Me.lblContracts.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblContracts.Name = "lblContracts"
        Me.lblContracts.Size = New System.Drawing.Size(123, 17)
        Me.lblContracts.TabIndex = 170
        Me.lblContracts.Tag = ""
        Me.lblContracts.Text = "All Contracts"
        Me.lblContracts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblContracts, "Log of Contract Changes")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(270, 15)
        Me.Label21.TabIndex = 169
        Me.Label21.Text = "Separate Multi-Value filters with || (double pipes)"
        Me.ToolTip1.SetToolTip(Me.Label21, "Example:  24 || 26" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Door Width 24 OR 26")
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDelete, Me.ToolStripSeparator1, Me.mnuCopyCell})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(195, 54)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(194, 22)
        Me.mnuDelete.Text = "Delete Item"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(191, 6)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(194, 22)
        Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
        '
        'pnl
        '
        Me.pnl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl.Controls.Add(Me.lblContractChanges)
        Me.pnl.Controls.Add(Me.Label5)
        Me.pnl.Controls.Add(Me.txtOos)
        Me.pnl.Controls.Add(Me.txtRip)
        Me.pnl.Controls.Add(Me.Label20)
        Me.pnl.Controls.Add(Me.Label19)
        Me.pnl.Controls.Add(Me.Label18)
        Me.pnl.Controls.Add(Me.ckOOS)
        Me.pnl.Controls.Add(Me.ckRIP)
        Me.pnl.Controls.Add(Me.txtNote)
        Me.pnl.Controls.Add(Me.Label17)
        Me.pnl.Controls.Add(Me.lblCustContractChg)
        Me.pnl.Controls.Add(Me.tPrice)
        Me.pnl.Controls.Add(Me.btnCancel)
        Me.pnl.Controls.Add(Me.btnCopy)
        Me.pnl.Controls.Add(Me.btnSave)
        Me.pnl.Controls.Add(Me.Label7)
        Me.pnl.Controls.Add(Me.ckInactive)
        Me.pnl.Controls.Add(Me.Label14)
        Me.pnl.Controls.Add(Me.Label13)
        Me.pnl.Controls.Add(Me.Label12)
        Me.pnl.Controls.Add(Me.cmbGlass)
        Me.pnl.Controls.Add(Me.cmbColor)
        Me.pnl.Controls.Add(Me.Label11)
        Me.pnl.Controls.Add(Me.Label10)
        Me.pnl.Controls.Add(Me.tMinus)
        Me.pnl.Controls.Add(Me.tPlus)
        Me.pnl.Controls.Add(Me.Label9)
        Me.pnl.Controls.Add(Me.lRtn)
        Me.pnl.Controls.Add(Me.lblMsg)
        Me.pnl.Controls.Add(Me.Label6)
        Me.pnl.Controls.Add(Me.tHeight)
        Me.pnl.Controls.Add(Me.tRtn)
        Me.pnl.Controls.Add(Me.tOpen)
        Me.pnl.Controls.Add(Me.tDoor)
        Me.pnl.Controls.Add(Me.cmbConfig)
        Me.pnl.Controls.Add(Me.tCust)
        Me.pnl.Controls.Add(Me.lCust)
        Me.pnl.Controls.Add(Me.btnSelect)
        Me.pnl.Location = New System.Drawing.Point(14, 560)
        Me.pnl.Name = "pnl"
        Me.pnl.Size = New System.Drawing.Size(1269, 148)
        Me.pnl.TabIndex = 8
        Me.pnl.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(29, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 171
        Me.Label5.Text = "Config Type"
        '
        'txtOos
        '
        Me.txtOos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOos.ForeColor = System.Drawing.Color.Black
        Me.txtOos.Location = New System.Drawing.Point(1027, 73)
        Me.txtOos.Name = "txtOos"
        Me.txtOos.Size = New System.Drawing.Size(45, 22)
        Me.txtOos.TabIndex = 170
        Me.txtOos.Text = "0"
        '
        'txtRip
        '
        Me.txtRip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRip.ForeColor = System.Drawing.Color.Black
        Me.txtRip.Location = New System.Drawing.Point(940, 73)
        Me.txtRip.Name = "txtRip"
        Me.txtRip.Size = New System.Drawing.Size(45, 22)
        Me.txtRip.TabIndex = 169
        Me.txtRip.Text = "0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(810, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(17, 18)
        Me.Label20.TabIndex = 168
        Me.Label20.Text = "$"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(1009, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 18)
        Me.Label19.TabIndex = 167
        Me.Label19.Text = "$"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(922, 75)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(17, 18)
        Me.Label18.TabIndex = 166
        Me.Label18.Text = "$"
        '
        'ckOOS
        '
        Me.ckOOS.AutoSize = True
        Me.ckOOS.Location = New System.Drawing.Point(1009, 55)
        Me.ckOOS.Name = "ckOOS"
        Me.ckOOS.Size = New System.Drawing.Size(77, 17)
        Me.ckOOS.TabIndex = 14
        Me.ckOOS.Text = "Allow OOS"
        Me.ckOOS.UseVisualStyleBackColor = True
        '
        'ckRIP
        '
        Me.ckRIP.AutoSize = True
        Me.ckRIP.Location = New System.Drawing.Point(922, 55)
        Me.ckRIP.Name = "ckRIP"
        Me.ckRIP.Size = New System.Drawing.Size(72, 17)
        Me.ckRIP.TabIndex = 12
        Me.ckRIP.Text = "Allow RIP"
        Me.ckRIP.UseVisualStyleBackColor = True
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(105, 80)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(350, 58)
        Me.txtNote.TabIndex = 165
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(29, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 164
        Me.Label17.Text = "Note"
        '
        'tPrice
        '
        Me.tPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPrice.ForeColor = System.Drawing.Color.Black
        Me.tPrice.Location = New System.Drawing.Point(828, 71)
        Me.tPrice.Name = "tPrice"
        Me.tPrice.Size = New System.Drawing.Size(70, 26)
        Me.tPrice.TabIndex = 11
        Me.tPrice.Text = "0"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(1092, 111)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(91, 27)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(898, 111)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(91, 27)
        Me.btnCopy.TabIndex = 18
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(995, 111)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(91, 27)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(620, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 157
        Me.Label7.Text = "Opening Width"
        '
        'ckInactive
        '
        Me.ckInactive.AutoSize = True
        Me.ckInactive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckInactive.Location = New System.Drawing.Point(1111, 74)
        Me.ckInactive.Name = "ckInactive"
        Me.ckInactive.Size = New System.Drawing.Size(72, 20)
        Me.ckInactive.TabIndex = 16
        Me.ckInactive.TabStop = False
        Me.ckInactive.Text = "Inactive"
        Me.ckInactive.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(810, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 16)
        Me.Label14.TabIndex = 156
        Me.Label14.Text = "Contract Price"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(907, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 153
        Me.Label12.Text = "Color"
        '
        'cmbGlass
        '
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Items.AddRange(New Object() {"Clear"})
        Me.cmbGlass.Location = New System.Drawing.Point(1033, 23)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(117, 21)
        Me.cmbGlass.TabIndex = 8
        '
        'cmbColor
        '
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Items.AddRange(New Object() {"Silver", "Brushed Nickel", "Dark Anodized", "Oil Rubbed Bronze", "Matte Black"})
        Me.cmbColor.Location = New System.Drawing.Point(910, 23)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(117, 21)
        Me.cmbColor.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(619, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 150
        Me.Label11.Text = "Minus"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(704, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 149
        Me.Label10.Text = "Plus"
        '
        'tMinus
        '
        Me.tMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.tMinus.ForeColor = System.Drawing.Color.Black
        Me.tMinus.Location = New System.Drawing.Point(619, 73)
        Me.tMinus.Name = "tMinus"
        Me.tMinus.Size = New System.Drawing.Size(69, 23)
        Me.tMinus.TabIndex = 9
        Me.tMinus.Text = "0"
        '
        'tPlus
        '
        Me.tPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.tPlus.ForeColor = System.Drawing.Color.Black
        Me.tPlus.Location = New System.Drawing.Point(703, 73)
        Me.tPlus.Name = "tPlus"
        Me.tPlus.Size = New System.Drawing.Size(69, 23)
        Me.tPlus.TabIndex = 10
        Me.tPlus.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(810, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 146
        Me.Label9.Text = "Unit Height"
        '
        'lRtn
        '
        Me.lRtn.AutoSize = True
        Me.lRtn.Location = New System.Drawing.Point(713, 7)
        Me.lRtn.Name = "lRtn"
        Me.lRtn.Size = New System.Drawing.Size(70, 13)
        Me.lRtn.TabIndex = 145
        Me.lRtn.Text = "Return Width"
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(522, 103)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(373, 45)
        Me.lblMsg.TabIndex = 144
        Me.lblMsg.Text = "range"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(519, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 143
        Me.Label6.Text = "Door Width"
        '
        'tHeight
        '
        Me.tHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.tHeight.ForeColor = System.Drawing.Color.Black
        Me.tHeight.Location = New System.Drawing.Point(813, 22)
        Me.tHeight.Name = "tHeight"
        Me.tHeight.Size = New System.Drawing.Size(91, 23)
        Me.tHeight.TabIndex = 6
        Me.tHeight.Text = "0"
        '
        'tRtn
        '
        Me.tRtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.tRtn.ForeColor = System.Drawing.Color.Black
        Me.tRtn.Location = New System.Drawing.Point(716, 22)
        Me.tRtn.Name = "tRtn"
        Me.tRtn.Size = New System.Drawing.Size(91, 23)
        Me.tRtn.TabIndex = 5
        Me.tRtn.Text = "0"
        '
        'tOpen
        '
        Me.tOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.tOpen.ForeColor = System.Drawing.Color.Black
        Me.tOpen.Location = New System.Drawing.Point(619, 22)
        Me.tOpen.Name = "tOpen"
        Me.tOpen.Size = New System.Drawing.Size(91, 23)
        Me.tOpen.TabIndex = 4
        Me.tOpen.Text = "0"
        '
        'tDoor
        '
        Me.tDoor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.tDoor.ForeColor = System.Drawing.Color.Black
        Me.tDoor.Location = New System.Drawing.Point(522, 22)
        Me.tDoor.Name = "tDoor"
        Me.tDoor.Size = New System.Drawing.Size(91, 23)
        Me.tDoor.TabIndex = 3
        Me.tDoor.Text = "0"
        '
        'cmbConfig
        '
        Me.cmbConfig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConfig.FormattingEnabled = True
        Me.cmbConfig.Location = New System.Drawing.Point(105, 50)
        Me.cmbConfig.Name = "cmbConfig"
        Me.cmbConfig.Size = New System.Drawing.Size(350, 24)
        Me.cmbConfig.TabIndex = 2
        '
        'lblTypes
        '
        Me.lblTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypes.ForeColor = System.Drawing.Color.Blue
        Me.lblTypes.Location = New System.Drawing.Point(995, 49)
        Me.lblTypes.Name = "lblTypes"
        Me.lblTypes.Size = New System.Drawing.Size(123, 17)
        Me.lblTypes.TabIndex = 137
        Me.lblTypes.Text = "Config Types"
        Me.lblTypes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 144
        Me.Label1.Tag = ""
        Me.Label1.Text = "Customer"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(322, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 13)
        Me.Label3.TabIndex = 146
        Me.Label3.Tag = ""
        Me.Label3.Text = "Description/Config Type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(566, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 149
        Me.Label4.Tag = ""
        Me.Label4.Text = "Color"
        '
        'fHeight
        '
        Me.fHeight.Location = New System.Drawing.Point(569, 47)
        Me.fHeight.Name = "fHeight"
        Me.fHeight.Size = New System.Drawing.Size(57, 20)
        Me.fHeight.TabIndex = 6
        '
        'fDoor
        '
        Me.fDoor.Location = New System.Drawing.Point(325, 47)
        Me.fDoor.Name = "fDoor"
        Me.fDoor.Size = New System.Drawing.Size(57, 20)
        Me.fDoor.TabIndex = 4
        '
        'fOpen
        '
        Me.fOpen.Location = New System.Drawing.Point(452, 47)
        Me.fOpen.Name = "fOpen"
        Me.fOpen.Size = New System.Drawing.Size(57, 20)
        Me.fOpen.TabIndex = 5
        '
        'lblOverlap
        '
        Me.lblOverlap.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOverlap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverlap.ForeColor = System.Drawing.Color.Red
        Me.lblOverlap.Location = New System.Drawing.Point(533, 539)
        Me.lblOverlap.Name = "lblOverlap"
        Me.lblOverlap.Size = New System.Drawing.Size(628, 21)
        Me.lblOverlap.TabIndex = 166
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "Filters"
        '
        'fCust
        '
        Me.fCust.Location = New System.Drawing.Point(51, 22)
        Me.fCust.Name = "fCust"
        Me.fCust.Size = New System.Drawing.Size(268, 20)
        Me.fCust.TabIndex = 0
        '
        'fDesc
        '
        Me.fDesc.Location = New System.Drawing.Point(325, 22)
        Me.fDesc.Name = "fDesc"
        Me.fDesc.Size = New System.Drawing.Size(238, 20)
        Me.fDesc.TabIndex = 1
        '
        'fActive
        '
        Me.fActive.AutoSize = True
        Me.fActive.Location = New System.Drawing.Point(696, 24)
        Me.fActive.Name = "fActive"
        Me.fActive.Size = New System.Drawing.Size(89, 17)
        Me.fActive.TabIndex = 3
        Me.fActive.Text = "Hide Inactive"
        Me.fActive.UseVisualStyleBackColor = True
        '
        'fColor
        '
        Me.fColor.Location = New System.Drawing.Point(569, 22)
        Me.fColor.Name = "fColor"
        Me.fColor.Size = New System.Drawing.Size(121, 20)
        Me.fColor.TabIndex = 2
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(818, 19)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(91, 27)
        Me.btnAdd.TabIndex = 10
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(289, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 166
        Me.Label8.Tag = ""
        Me.Label8.Text = "Door"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(399, 51)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 13)
        Me.Label15.TabIndex = 167
        Me.Label15.Tag = ""
        Me.Label15.Text = "Opening"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(525, 51)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 168
        Me.Label16.Tag = ""
        Me.Label16.Text = "Height"
        '
        'pnl1
        '
        Me.pnl1.Controls.Add(Me.Label21)
        Me.pnl1.Controls.Add(Me.Label16)
        Me.pnl1.Controls.Add(Me.Label15)
        Me.pnl1.Controls.Add(Me.Label8)
        Me.pnl1.Controls.Add(Me.fOpen)
        Me.pnl1.Controls.Add(Me.fDoor)
        Me.pnl1.Controls.Add(Me.fHeight)
        Me.pnl1.Controls.Add(Me.btnAdd)
        Me.pnl1.Controls.Add(Me.Label4)
        Me.pnl1.Controls.Add(Me.fColor)
        Me.pnl1.Controls.Add(Me.fActive)
        Me.pnl1.Controls.Add(Me.Label3)
        Me.pnl1.Controls.Add(Me.fDesc)
        Me.pnl1.Controls.Add(Me.Label1)
        Me.pnl1.Controls.Add(Me.fCust)
        Me.pnl1.Controls.Add(Me.Label2)
        Me.pnl1.Location = New System.Drawing.Point(13, 2)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(938, 77)
        Me.pnl1.TabIndex = 169
        '
        'frmContracts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1293, 713)
        Me.Controls.Add(Me.lblContracts)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.lblOverlap)
        Me.Controls.Add(Me.lblAllContractChange)
        Me.Controls.Add(Me.pnl)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.lblTypes)
        Me.KeyPreview = True
        Me.Name = "frmContracts"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contracts"
        Me.Popup.ResumeLayout(False)
        Me.pnl.ResumeLayout(False)
        Me.pnl.PerformLayout()
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExport As Button
    Friend WithEvents btnSelect As Button
    Friend WithEvents LV1 As ListView
    Friend WithEvents tCust As TextBox
    Friend WithEvents lCust As Label
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents mnuCopyCell As ToolStripMenuItem
    Friend WithEvents lblCount As Label
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents pnl As Panel
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ColumnHeader0 As ColumnHeader
    Friend WithEvents lblTypes As Label
    Friend WithEvents cmbConfig As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents lRtn As Label
    Friend WithEvents lblMsg As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents tHeight As DimensionBox
    Friend WithEvents tRtn As DimensionBox
    Friend WithEvents tOpen As DimensionBox
    Friend WithEvents tDoor As DimensionBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents cmbGlass As ComboBox
    Friend WithEvents cmbColor As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents tMinus As DimensionBox
    Friend WithEvents tPlus As DimensionBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ckInactive As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents btnCopy As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tPrice As cTwoDecmBox
    Friend WithEvents lblAllContractChange As Label
    Friend WithEvents lblCustContractChg As Label
    Friend WithEvents fHeight As TextBox
    Friend WithEvents fDoor As TextBox
    Friend WithEvents fOpen As TextBox
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents txtNote As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents lblOverlap As Label
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ckOOS As CheckBox
    Friend WithEvents ckRIP As CheckBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents txtOos As cTwoDecmBox
    Friend WithEvents txtRip As cTwoDecmBox
    Friend WithEvents Label2 As Label
    Friend WithEvents fCust As TextBox
    Friend WithEvents fDesc As TextBox
    Friend WithEvents fActive As CheckBox
    Friend WithEvents fColor As TextBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents pnl1 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents lblContractChanges As Label
    Friend WithEvents lblContracts As Label
    Friend WithEvents Label21 As Label
End Class
