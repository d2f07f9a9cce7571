<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartsMaintenance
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
        Me.cmbCategoryFilter = New System.Windows.Forms.ComboBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.Part = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Desc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.oldDesc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UOM = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Price = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.InternalID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.groupCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colorCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Flag_H_S = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UOM_val = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Weight = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UOM2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UOM2_val = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UOM3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UOM3_val = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Wip = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmbColorFilter = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtItemID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtOldDesc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbUOM = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtInternalID = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFlag = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtUOMVal = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtWeight = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtUOM2Val = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtUOM3Val = New System.Windows.Forms.TextBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.ckDisable = New System.Windows.Forms.CheckBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbUOM2 = New System.Windows.Forms.ComboBox()
        Me.cmbUOM3 = New System.Windows.Forms.ComboBox()
        Me.lblPartHistoryReport = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ckWip = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblCost = New System.Windows.Forms.Label()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.Cost = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OriginalID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.popup.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCategoryFilter
        '
        Me.cmbCategoryFilter.FormattingEnabled = True
        Me.cmbCategoryFilter.Items.AddRange(New Object() {"Unfiltered (all)", "Clips and Clamps", "Hinge & Pivots", "Pacific Handles", "Pacific Metals", "Pacific Polycarbs", "Pacific Other", "Atlantic Metals", "Atlantic Other", "Gulf Metals", "Gulf Other", "Euro Slider Parts", "PC Upcharge", "", "Disabled", "WIP Parts", "Stock Door Kit", "Stock Glass", "Tempered Glass"})
        Me.cmbCategoryFilter.Location = New System.Drawing.Point(271, 19)
        Me.cmbCategoryFilter.Name = "cmbCategoryFilter"
        Me.cmbCategoryFilter.Size = New System.Drawing.Size(121, 21)
        Me.cmbCategoryFilter.TabIndex = 1
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(454, 20)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(194, 20)
        Me.txtSearch.TabIndex = 2
        '
        'LV1
        '
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Part, Me.Desc, Me.oldDesc, Me.UOM, Me.Price, Me.InternalID, Me.groupCode, Me.colorCode, Me.Flag_H_S, Me.UOM_val, Me.Weight, Me.UOM2, Me.UOM2_val, Me.UOM3, Me.UOM3_val, Me.Wip, Me.Cost, Me.OriginalID})
        Me.LV1.FullRowSelect = True
        Me.LV1.HideSelection = False
        Me.LV1.Location = New System.Drawing.Point(50, 54)
        Me.LV1.Name = "LV1"
        Me.LV1.Size = New System.Drawing.Size(605, 211)
        Me.LV1.TabIndex = 4
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'Part
        '
        Me.Part.Text = "Part"
        Me.Part.Width = 125
        '
        'Desc
        '
        Me.Desc.Text = "Description"
        Me.Desc.Width = 350
        '
        'oldDesc
        '
        Me.oldDesc.Text = "oldDesc"
        Me.oldDesc.Width = 0
        '
        'UOM
        '
        Me.UOM.Text = "UOM"
        Me.UOM.Width = 0
        '
        'Price
        '
        Me.Price.Text = "Price"
        Me.Price.Width = 0
        '
        'InternalID
        '
        Me.InternalID.Text = "internalID"
        Me.InternalID.Width = 0
        '
        'groupCode
        '
        Me.groupCode.Text = "groupCode"
        Me.groupCode.Width = 0
        '
        'colorCode
        '
        Me.colorCode.Text = "colorCode"
        Me.colorCode.Width = 0
        '
        'Flag_H_S
        '
        Me.Flag_H_S.Text = "Flag_H_S"
        Me.Flag_H_S.Width = 0
        '
        'UOM_val
        '
        Me.UOM_val.Text = "UOM_val"
        Me.UOM_val.Width = 0
        '
        'Weight
        '
        Me.Weight.Text = "Weight"
        Me.Weight.Width = 0
        '
        'UOM2
        '
        Me.UOM2.Text = "UOM2"
        Me.UOM2.Width = 0
        '
        'UOM2_val
        '
        Me.UOM2_val.Text = "UOM2_val"
        Me.UOM2_val.Width = 0
        '
        'UOM3
        '
        Me.UOM3.Text = "UOM3"
        Me.UOM3.Width = 0
        '
        'UOM3_val
        '
        Me.UOM3_val.Text = "UOM3_val"
        Me.UOM3_val.Width = 0
        '
        'Wip
        '
        Me.Wip.Text = "Wip"
        Me.Wip.Width = 0
        '
        'cmbColorFilter
        '
        Me.cmbColorFilter.FormattingEnabled = True
        Me.cmbColorFilter.Items.AddRange(New Object() {"All", "SL", "BN", "OR", "PN", "MB", "BB", "SB", "Uncategorized", "DA"})
        Me.cmbColorFilter.Location = New System.Drawing.Point(85, 19)
        Me.cmbColorFilter.Name = "cmbColorFilter"
        Me.cmbColorFilter.Size = New System.Drawing.Size(121, 21)
        Me.cmbColorFilter.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Color"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(219, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Category"
        '
        'txtItemID
        '
        Me.txtItemID.Location = New System.Drawing.Point(69, 313)
        Me.txtItemID.MaxLength = 20
        Me.txtItemID.Name = "txtItemID"
        Me.txtItemID.Size = New System.Drawing.Size(152, 20)
        Me.txtItemID.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 316)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Item ID"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(296, 313)
        Me.txtDesc.MaxLength = 80
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(404, 20)
        Me.txtDesc.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(234, 316)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Description"
        '
        'txtOldDesc
        '
        Me.txtOldDesc.Location = New System.Drawing.Point(69, 339)
        Me.txtOldDesc.MaxLength = 60
        Me.txtOldDesc.Name = "txtOldDesc"
        Me.txtOldDesc.Size = New System.Drawing.Size(152, 20)
        Me.txtOldDesc.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 342)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Old Desc"
        '
        'cmbUOM
        '
        Me.cmbUOM.FormattingEnabled = True
        Me.cmbUOM.Items.AddRange(New Object() {"EA", "FT", "SQ FT", "LI IN"})
        Me.cmbUOM.Location = New System.Drawing.Point(361, 339)
        Me.cmbUOM.Name = "cmbUOM"
        Me.cmbUOM.Size = New System.Drawing.Size(78, 21)
        Me.cmbUOM.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(327, 343)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "UOM"
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(69, 364)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(100, 20)
        Me.txtPrice.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 367)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Price"
        '
        'txtInternalID
        '
        Me.txtInternalID.Location = New System.Drawing.Point(69, 390)
        Me.txtInternalID.Name = "txtInternalID"
        Me.txtInternalID.Size = New System.Drawing.Size(100, 20)
        Me.txtInternalID.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 393)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Internal ID"
        '
        'cmbCategory
        '
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Items.AddRange(New Object() {"", "Clips & Clamps", "Hinge & Pivots", "Pacific Handles", "Pacific Metal", "Pacific Polycarbs", "Pacific Other", "Atlantic Metal", "Atlantic Other", "Gulf Metal", "Gulf Other", "Euro Slider Kit", "PowderCoat Upcharge"})
        Me.cmbCategory.Location = New System.Drawing.Point(361, 443)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(138, 21)
        Me.cmbCategory.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(244, 447)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Category (Group Code)"
        '
        'cmbColor
        '
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Items.AddRange(New Object() {"", "Silver", "Brushed Nickel", "Oil-Rubbed Bronze", "Polished Nickel", "Matte Black", "Brushed Bronze", "Satin Brass", "Platinum (obsolete)", "Dark Anodized"})
        Me.cmbColor.Location = New System.Drawing.Point(361, 416)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(115, 21)
        Me.cmbColor.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(267, 420)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Color (Color Code)"
        '
        'txtFlag
        '
        Me.txtFlag.Location = New System.Drawing.Point(69, 442)
        Me.txtFlag.MaxLength = 5
        Me.txtFlag.Name = "txtFlag"
        Me.txtFlag.Size = New System.Drawing.Size(100, 20)
        Me.txtFlag.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 446)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Flag_H_S"
        '
        'txtUOMVal
        '
        Me.txtUOMVal.Location = New System.Drawing.Point(599, 339)
        Me.txtUOMVal.Name = "txtUOMVal"
        Me.txtUOMVal.Size = New System.Drawing.Size(78, 20)
        Me.txtUOMVal.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(535, 342)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "UOM Value"
        '
        'txtWeight
        '
        Me.txtWeight.Location = New System.Drawing.Point(69, 416)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(100, 20)
        Me.txtWeight.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(26, 419)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Weight"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(317, 368)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "UOM 2"
        '
        'txtUOM2Val
        '
        Me.txtUOM2Val.Location = New System.Drawing.Point(599, 364)
        Me.txtUOM2Val.Name = "txtUOM2Val"
        Me.txtUOM2Val.Size = New System.Drawing.Size(78, 20)
        Me.txtUOM2Val.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(526, 367)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "UOM 2 Value"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(318, 394)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "UOM 3"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(526, 393)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "UOM 3 Value"
        '
        'txtUOM3Val
        '
        Me.txtUOM3Val.Location = New System.Drawing.Point(599, 390)
        Me.txtUOM3Val.Name = "txtUOM3Val"
        Me.txtUOM3Val.Size = New System.Drawing.Size(77, 20)
        Me.txtUOM3Val.TabIndex = 17
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(53, 268)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(70, 18)
        Me.lblCount.TabIndex = 40
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(625, 478)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 23
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(463, 478)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(544, 478)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 24
        Me.btnReset.Text = "Reset/Clear"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'ckDisable
        '
        Me.ckDisable.AutoSize = True
        Me.ckDisable.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckDisable.Location = New System.Drawing.Point(610, 438)
        Me.ckDisable.Name = "ckDisable"
        Me.ckDisable.Size = New System.Drawing.Size(67, 17)
        Me.ckDisable.TabIndex = 22
        Me.ckDisable.Text = "Disabled"
        Me.ckDisable.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(580, 271)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 5
        Me.btnExport.Text = "Export List"
        Me.ToolTip1.SetToolTip(Me.btnExport, "Export what is currently displayed in the the List")
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(483, 271)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(91, 23)
        Me.btnImport.TabIndex = 6
        Me.btnImport.Text = "Import Changes"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'popup
        '
        Me.popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopy, Me.mnuDelete})
        Me.popup.Name = "popup"
        Me.popup.Size = New System.Drawing.Size(132, 48)
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(131, 22)
        Me.mnuCopy.Text = "Copy Part"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(131, 22)
        Me.mnuDelete.Text = "Delete Part"
        '
        'cmbUOM2
        '
        Me.cmbUOM2.FormattingEnabled = True
        Me.cmbUOM2.Items.AddRange(New Object() {"", "SL", "FT", "IN", "1/4", "1/2", "RL"})
        Me.cmbUOM2.Location = New System.Drawing.Point(361, 364)
        Me.cmbUOM2.Name = "cmbUOM2"
        Me.cmbUOM2.Size = New System.Drawing.Size(78, 21)
        Me.cmbUOM2.TabIndex = 13
        '
        'cmbUOM3
        '
        Me.cmbUOM3.FormattingEnabled = True
        Me.cmbUOM3.Items.AddRange(New Object() {"", "SL", "FT", "IN", "1/4", "1/2", "RL"})
        Me.cmbUOM3.Location = New System.Drawing.Point(361, 390)
        Me.cmbUOM3.Name = "cmbUOM3"
        Me.cmbUOM3.Size = New System.Drawing.Size(78, 21)
        Me.cmbUOM3.TabIndex = 16
        '
        'lblPartHistoryReport
        '
        Me.lblPartHistoryReport.AutoSize = True
        Me.lblPartHistoryReport.ForeColor = System.Drawing.Color.Blue
        Me.lblPartHistoryReport.Location = New System.Drawing.Point(11, 483)
        Me.lblPartHistoryReport.Name = "lblPartHistoryReport"
        Me.lblPartHistoryReport.Size = New System.Drawing.Size(101, 13)
        Me.lblPartHistoryReport.TabIndex = 59
        Me.lblPartHistoryReport.Text = "Part Change Report"
        '
        'ckWip
        '
        Me.ckWip.AutoSize = True
        Me.ckWip.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckWip.Location = New System.Drawing.Point(630, 416)
        Me.ckWip.Name = "ckWip"
        Me.ckWip.Size = New System.Drawing.Size(47, 17)
        Me.ckWip.TabIndex = 60
        Me.ckWip.Text = "WIP"
        Me.ckWip.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(407, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 13)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "Search"
        '
        'Timer1
        '
        Me.Timer1.Interval = 750
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.Location = New System.Drawing.Point(178, 367)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(28, 13)
        Me.lblCost.TabIndex = 63
        Me.lblCost.Text = "Cost"
        Me.lblCost.Visible = False
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(211, 364)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(100, 20)
        Me.txtCost.TabIndex = 62
        Me.txtCost.Visible = False
        '
        'Cost
        '
        Me.Cost.Text = "cost"
        Me.Cost.Width = 0
        '
        'OriginalID
        '
        Me.OriginalID.Text = "originalID"
        Me.OriginalID.Width = 0
        '
        'frmPartsMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(710, 512)
        Me.Controls.Add(Me.lblCost)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ckWip)
        Me.Controls.Add(Me.lblPartHistoryReport)
        Me.Controls.Add(Me.cmbUOM3)
        Me.Controls.Add(Me.cmbUOM2)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.ckDisable)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtUOM3Val)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtUOM2Val)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtWeight)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtUOMVal)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtFlag)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbColor)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbCategory)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtInternalID)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbUOM)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtOldDesc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtItemID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbColorFilter)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.cmbCategoryFilter)
        Me.Name = "frmPartsMaintenance"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPartsMaintenance"
        Me.popup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbCategoryFilter As ComboBox
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents LV1 As ListView
    Friend WithEvents cmbColorFilter As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Part As ColumnHeader
    Friend WithEvents Desc As ColumnHeader
    Friend WithEvents txtItemID As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtDesc As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtOldDesc As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbUOM As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtPrice As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtInternalID As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmbCategory As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents cmbColor As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtFlag As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtUOMVal As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtWeight As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtUOM2Val As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txtUOM3Val As TextBox
    Friend WithEvents lblCount As Label
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnReset As Button
    Friend WithEvents ckDisable As CheckBox
    Friend WithEvents btnExport As Button
    Friend WithEvents btnImport As Button
    Friend WithEvents popup As ContextMenuStrip
    Friend WithEvents mnuCopy As ToolStripMenuItem
    Friend WithEvents cmbUOM2 As ComboBox
    Friend WithEvents cmbUOM3 As ComboBox
    Friend WithEvents oldDesc As ColumnHeader
    Friend WithEvents UOM As ColumnHeader
    Friend WithEvents Price As ColumnHeader
    Friend WithEvents InternalID As ColumnHeader
    Friend WithEvents groupCode As ColumnHeader
    Friend WithEvents colorCode As ColumnHeader
    Friend WithEvents Flag_H_S As ColumnHeader
    Friend WithEvents UOM_val As ColumnHeader
    Friend WithEvents Weight As ColumnHeader
    Friend WithEvents UOM2 As ColumnHeader
    Friend WithEvents UOM2_val As ColumnHeader
    Friend WithEvents UOM3 As ColumnHeader
    Friend WithEvents UOM3_val As ColumnHeader
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents Wip As ColumnHeader
    Friend WithEvents lblPartHistoryReport As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ckWip As CheckBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lblCost As Label
    Friend WithEvents txtCost As TextBox
    Friend WithEvents Cost As ColumnHeader
    Friend WithEvents OriginalID As ColumnHeader
End Class
