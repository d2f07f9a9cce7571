<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBELRATO_Entry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBELRATO_Entry))
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5a = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7a = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.cmbBranch = New System.Windows.Forms.ComboBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblQueued = New System.Windows.Forms.Label()
        Me.lblT = New System.Windows.Forms.Label()
        Me.lblOptList = New System.Windows.Forms.Label()
        Me.cmbP1 = New System.Windows.Forms.ComboBox()
        Me.ckToday = New System.Windows.Forms.CheckBox()
        Me.btnViewExport = New System.Windows.Forms.Button()
        Me.lblCSV = New System.Windows.Forms.Label()
        Me.txtDue = New System.Windows.Forms.TextBox()
        Me.lblQ = New System.Windows.Forms.Label()
        Me.cmbFacility = New System.Windows.Forms.ComboBox()
        Me.lblOrdered = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblR = New System.Windows.Forms.Label()
        Me.lblO = New System.Windows.Forms.Label()
        Me.lblreview = New System.Windows.Forms.Label()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOptOrderd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewOpt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEmpty = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSetQueued = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetOrdered = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetReview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintLabelsForOrdered = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLabelsForSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFinalLabel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPutOnHold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPutCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCreated = New System.Windows.Forms.ComboBox()
        Me.lblL = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblSame = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEvents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPastDue = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRejects = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHourlyReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuActivityReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShiftReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnyRejectReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNorrevoReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.belratoManifest = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblRows = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Popup.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV1
        '
        Me.LV1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LV1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader5a, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader7a, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22})
        Me.LV1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV1.FullRowSelect = True
        Me.LV1.Location = New System.Drawing.Point(12, 110)
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(1478, 482)
        Me.LV1.TabIndex = 10
        Me.LV1.TabStop = False
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Status"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "$Branch"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Serial"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Item"
        Me.ColumnHeader4.Width = 40
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Qty"
        Me.ColumnHeader5.Width = 40
        '
        'ColumnHeader5a
        '
        Me.ColumnHeader5a.Text = "Q Itm"
        Me.ColumnHeader5a.Width = 40
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "GlassID"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Glass"
        '
        'ColumnHeader7a
        '
        Me.ColumnHeader7a.Text = "$Shape"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Width"
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Height"
        Me.ColumnHeader9.Width = 80
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Note"
        Me.ColumnHeader11.Width = 70
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "NORREVO Note"
        Me.ColumnHeader12.Width = 70
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Process"
        Me.ColumnHeader13.Width = 70
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Edge"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Sq Ft"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Weight"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "$Location"
        Me.ColumnHeader17.Width = 70
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Ordered"
        Me.ColumnHeader18.Width = 80
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Due"
        Me.ColumnHeader19.Width = 80
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Entered By"
        Me.ColumnHeader20.Width = 100
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Entered"
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "L"
        Me.ColumnHeader22.Width = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(187, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 17)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Status"
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"All", "REVIEW", "Ordered", "Queued"})
        Me.cmbStatus.Location = New System.Drawing.Point(190, 75)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(114, 24)
        Me.cmbStatus.TabIndex = 2
        '
        'cmbBranch
        '
        Me.cmbBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBranch.FormattingEnabled = True
        Me.cmbBranch.Items.AddRange(New Object() {"All", "01", "03", "04", "06", "07"})
        Me.cmbBranch.Location = New System.Drawing.Point(328, 75)
        Me.cmbBranch.Name = "cmbBranch"
        Me.cmbBranch.Size = New System.Drawing.Size(57, 24)
        Me.cmbBranch.TabIndex = 3
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Location = New System.Drawing.Point(1420, 595)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(70, 18)
        Me.lblCount.TabIndex = 91
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQueued
        '
        Me.lblQueued.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblQueued.AutoSize = True
        Me.lblQueued.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQueued.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblQueued.Location = New System.Drawing.Point(692, 615)
        Me.lblQueued.Name = "lblQueued"
        Me.lblQueued.Size = New System.Drawing.Size(112, 17)
        Me.lblQueued.TabIndex = 130
        Me.lblQueued.Text = "Queued Count"
        Me.ToolTip1.SetToolTip(Me.lblQueued, "Shower Guard " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DXF needs mirrored")
        '
        'lblT
        '
        Me.lblT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblT.AutoSize = True
        Me.lblT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT.ForeColor = System.Drawing.Color.Red
        Me.lblT.Location = New System.Drawing.Point(127, 615)
        Me.lblT.Name = "lblT"
        Me.lblT.Size = New System.Drawing.Size(17, 17)
        Me.lblT.TabIndex = 132
        Me.lblT.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblT, "DXF needs to be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "generated manually")
        '
        'lblOptList
        '
        Me.lblOptList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOptList.AutoSize = True
        Me.lblOptList.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptList.ForeColor = System.Drawing.Color.Purple
        Me.lblOptList.Location = New System.Drawing.Point(518, 615)
        Me.lblOptList.Name = "lblOptList"
        Me.lblOptList.Size = New System.Drawing.Size(112, 17)
        Me.lblOptList.TabIndex = 154
        Me.lblOptList.Text = "Opt List Count"
        Me.ToolTip1.SetToolTip(Me.lblOptList, "Shower Guard " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DXF needs mirrored")
        '
        'cmbP1
        '
        Me.cmbP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP1.FormattingEnabled = True
        Me.cmbP1.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbP1.Location = New System.Drawing.Point(654, 75)
        Me.cmbP1.Name = "cmbP1"
        Me.cmbP1.Size = New System.Drawing.Size(59, 24)
        Me.cmbP1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmbP1, "Label Printed")
        '
        'ckToday
        '
        Me.ckToday.AutoSize = True
        Me.ckToday.Location = New System.Drawing.Point(70, 75)
        Me.ckToday.Name = "ckToday"
        Me.ckToday.Size = New System.Drawing.Size(103, 21)
        Me.ckToday.TabIndex = 1
        Me.ckToday.Text = "Today Only"
        Me.ToolTip1.SetToolTip(Me.ckToday, "Entered Date")
        Me.ckToday.UseVisualStyleBackColor = True
        '
        'btnViewExport
        '
        Me.btnViewExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewExport.Location = New System.Drawing.Point(958, 1)
        Me.btnViewExport.Name = "btnViewExport"
        Me.btnViewExport.Size = New System.Drawing.Size(143, 22)
        Me.btnViewExport.TabIndex = 9
        Me.btnViewExport.Text = "View Export List"
        Me.ToolTip1.SetToolTip(Me.btnViewExport, "Items Selected for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Optimization")
        Me.btnViewExport.UseVisualStyleBackColor = True
        '
        'lblCSV
        '
        Me.lblCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCSV.AutoSize = True
        Me.lblCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSV.ForeColor = System.Drawing.Color.Blue
        Me.lblCSV.Location = New System.Drawing.Point(1367, 32)
        Me.lblCSV.Name = "lblCSV"
        Me.lblCSV.Size = New System.Drawing.Size(106, 20)
        Me.lblCSV.TabIndex = 175
        Me.lblCSV.Text = "Export CSV"
        Me.ToolTip1.SetToolTip(Me.lblCSV, "Double-Click")
        '
        'txtDue
        '
        Me.txtDue.Location = New System.Drawing.Point(767, 74)
        Me.txtDue.Name = "txtDue"
        Me.txtDue.Size = New System.Drawing.Size(100, 22)
        Me.txtDue.TabIndex = 179
        Me.ToolTip1.SetToolTip(Me.txtDue, "Due Column" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Format")
        '
        'lblQ
        '
        Me.lblQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblQ.AutoSize = True
        Me.lblQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQ.ForeColor = System.Drawing.Color.Red
        Me.lblQ.Location = New System.Drawing.Point(809, 615)
        Me.lblQ.Name = "lblQ"
        Me.lblQ.Size = New System.Drawing.Size(17, 17)
        Me.lblQ.TabIndex = 94
        Me.lblQ.Text = "0"
        '
        'cmbFacility
        '
        Me.cmbFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFacility.FormattingEnabled = True
        Me.cmbFacility.Items.AddRange(New Object() {"PO", "NC"})
        Me.cmbFacility.Location = New System.Drawing.Point(113, 40)
        Me.cmbFacility.Name = "cmbFacility"
        Me.cmbFacility.Size = New System.Drawing.Size(57, 24)
        Me.cmbFacility.TabIndex = 0
        '
        'lblOrdered
        '
        Me.lblOrdered.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOrdered.AutoSize = True
        Me.lblOrdered.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdered.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblOrdered.Location = New System.Drawing.Point(344, 615)
        Me.lblOrdered.Name = "lblOrdered"
        Me.lblOrdered.Size = New System.Drawing.Size(115, 17)
        Me.lblOrdered.TabIndex = 128
        Me.lblOrdered.Text = "Ordered Count"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(18, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 17)
        Me.Label21.TabIndex = 133
        Me.Label21.Text = "Facility"
        '
        'lblR
        '
        Me.lblR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblR.AutoSize = True
        Me.lblR.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR.ForeColor = System.Drawing.Color.Red
        Me.lblR.Location = New System.Drawing.Point(291, 615)
        Me.lblR.Name = "lblR"
        Me.lblR.Size = New System.Drawing.Size(17, 17)
        Me.lblR.TabIndex = 136
        Me.lblR.Text = "0"
        '
        'lblO
        '
        Me.lblO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblO.AutoSize = True
        Me.lblO.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO.ForeColor = System.Drawing.Color.Red
        Me.lblO.Location = New System.Drawing.Point(456, 615)
        Me.lblO.Name = "lblO"
        Me.lblO.Size = New System.Drawing.Size(17, 17)
        Me.lblO.TabIndex = 138
        Me.lblO.Text = "0"
        '
        'lblreview
        '
        Me.lblreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblreview.AutoSize = True
        Me.lblreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblreview.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblreview.Location = New System.Drawing.Point(181, 615)
        Me.lblreview.Name = "lblreview"
        Me.lblreview.Size = New System.Drawing.Size(106, 17)
        Me.lblreview.TabIndex = 140
        Me.lblreview.Text = "Review Count"
        '
        'cmbGlass
        '
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.DropDownWidth = 100
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Items.AddRange(New Object() {"All", "36CLT", "14CLT", "38CLT"})
        Me.cmbGlass.Location = New System.Drawing.Point(413, 75)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(61, 24)
        Me.cmbGlass.TabIndex = 4
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptOrderd, Me.mnuOptSelected, Me.mnuOptRemove, Me.mnuViewOpt, Me.mnuEmpty, Me.ToolStripSeparator5, Me.mnuMove, Me.ToolStripSeparator1, Me.mnuDelete, Me.ToolStripSeparator2, Me.mnuSetQueued, Me.mnuSetOrdered, Me.mnuSetReview, Me.ToolStripSeparator6, Me.mnuNote, Me.ToolStripMenuItem1, Me.PrintLabelsForOrdered, Me.PrintLabelsForSelected, Me.ToolStripSeparator7, Me.mnuFinalLabel, Me.ToolStripSeparator4, Me.mnuPutOnHold, Me.mnuPutCancel, Me.ToolStripSeparator3, Me.mnuCopyCell})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(303, 460)
        '
        'mnuOptOrderd
        '
        Me.mnuOptOrderd.Name = "mnuOptOrderd"
        Me.mnuOptOrderd.Size = New System.Drawing.Size(302, 24)
        Me.mnuOptOrderd.Text = "Add Ordered items to Export List"
        '
        'mnuOptSelected
        '
        Me.mnuOptSelected.Name = "mnuOptSelected"
        Me.mnuOptSelected.Size = New System.Drawing.Size(302, 24)
        Me.mnuOptSelected.Text = "Add Selected items to Export List"
        '
        'mnuOptRemove
        '
        Me.mnuOptRemove.Name = "mnuOptRemove"
        Me.mnuOptRemove.Size = New System.Drawing.Size(302, 24)
        Me.mnuOptRemove.Text = "Remove Selected from Export List"
        '
        'mnuViewOpt
        '
        Me.mnuViewOpt.Name = "mnuViewOpt"
        Me.mnuViewOpt.Size = New System.Drawing.Size(302, 24)
        Me.mnuViewOpt.Text = "View Export List"
        Me.mnuViewOpt.ToolTipText = "Items Selected for"
        '
        'mnuEmpty
        '
        Me.mnuEmpty.Name = "mnuEmpty"
        Me.mnuEmpty.Size = New System.Drawing.Size(302, 24)
        Me.mnuEmpty.Text = "Clear Export List"
        Me.mnuEmpty.ToolTipText = "Items Selected for"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(299, 6)
        '
        'mnuMove
        '
        Me.mnuMove.Name = "mnuMove"
        Me.mnuMove.Size = New System.Drawing.Size(302, 24)
        Me.mnuMove.Text = "Move Selected to"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(299, 6)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(302, 24)
        Me.mnuDelete.Text = "Delete Selected Rows"
        Me.mnuDelete.ToolTipText = "REVIEW Items Only"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(299, 6)
        '
        'mnuSetQueued
        '
        Me.mnuSetQueued.Name = "mnuSetQueued"
        Me.mnuSetQueued.Size = New System.Drawing.Size(302, 24)
        Me.mnuSetQueued.Text = "Set Selected items to Queued"
        Me.mnuSetQueued.ToolTipText = "Only Ordered Items Changed"
        '
        'mnuSetOrdered
        '
        Me.mnuSetOrdered.Name = "mnuSetOrdered"
        Me.mnuSetOrdered.Size = New System.Drawing.Size(302, 24)
        Me.mnuSetOrdered.Text = "Set Selected items to Ordered"
        Me.mnuSetOrdered.ToolTipText = "Only Queued Items Changed"
        '
        'mnuSetReview
        '
        Me.mnuSetReview.Name = "mnuSetReview"
        Me.mnuSetReview.Size = New System.Drawing.Size(302, 24)
        Me.mnuSetReview.Text = "Set Selected items to REVIEW"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(299, 6)
        '
        'mnuNote
        '
        Me.mnuNote.Name = "mnuNote"
        Me.mnuNote.Size = New System.Drawing.Size(302, 24)
        Me.mnuNote.Text = "Add Note"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(299, 6)
        '
        'PrintLabelsForOrdered
        '
        Me.PrintLabelsForOrdered.Name = "PrintLabelsForOrdered"
        Me.PrintLabelsForOrdered.Size = New System.Drawing.Size(302, 24)
        Me.PrintLabelsForOrdered.Text = "Print Labels for Ordered tems"
        '
        'PrintLabelsForSelected
        '
        Me.PrintLabelsForSelected.Name = "PrintLabelsForSelected"
        Me.PrintLabelsForSelected.Size = New System.Drawing.Size(302, 24)
        Me.PrintLabelsForSelected.Text = "Print Labels for Selected items"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(299, 6)
        '
        'mnuFinalLabel
        '
        Me.mnuFinalLabel.Name = "mnuFinalLabel"
        Me.mnuFinalLabel.Size = New System.Drawing.Size(302, 24)
        Me.mnuFinalLabel.Text = "Print Final Labels for Selected "
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(299, 6)
        '
        'mnuPutOnHold
        '
        Me.mnuPutOnHold.Name = "mnuPutOnHold"
        Me.mnuPutOnHold.Size = New System.Drawing.Size(302, 24)
        Me.mnuPutOnHold.Text = "Place Order On HOLD"
        Me.mnuPutOnHold.ToolTipText = "All Items for this Serial " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Will Go On Hold"
        '
        'mnuPutCancel
        '
        Me.mnuPutCancel.Name = "mnuPutCancel"
        Me.mnuPutCancel.Size = New System.Drawing.Size(302, 24)
        Me.mnuPutCancel.Text = "Place Order to CANCEL"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(299, 6)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(302, 24)
        Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 615)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.TabIndex = 147
        Me.Label2.Text = "Total Records"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(410, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 17)
        Me.Label5.TabIndex = 148
        Me.Label5.Text = "Glass"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(325, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 17)
        Me.Label7.TabIndex = 149
        Me.Label7.Text = "Branch"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Location = New System.Drawing.Point(1347, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(143, 22)
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.Text = "Refresh Data"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(498, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 17)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "Entered By"
        '
        'cmbCreated
        '
        Me.cmbCreated.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCreated.FormattingEnabled = True
        Me.cmbCreated.Items.AddRange(New Object() {"All"})
        Me.cmbCreated.Location = New System.Drawing.Point(501, 75)
        Me.cmbCreated.Name = "cmbCreated"
        Me.cmbCreated.Size = New System.Drawing.Size(130, 24)
        Me.cmbCreated.TabIndex = 5
        '
        'lblL
        '
        Me.lblL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblL.AutoSize = True
        Me.lblL.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL.ForeColor = System.Drawing.Color.Red
        Me.lblL.Location = New System.Drawing.Point(635, 615)
        Me.lblL.Name = "lblL"
        Me.lblL.Size = New System.Drawing.Size(17, 17)
        Me.lblL.TabIndex = 153
        Me.lblL.Text = "0"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(793, 1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(143, 22)
        Me.btnAdd.TabIndex = 8
        Me.btnAdd.Text = "Add Specific Item"
        Me.btnAdd.UseMnemonic = False
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblSame
        '
        Me.lblSame.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSame.AutoSize = True
        Me.lblSame.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSame.ForeColor = System.Drawing.Color.Red
        Me.lblSame.Location = New System.Drawing.Point(955, 30)
        Me.lblSame.Name = "lblSame"
        Me.lblSame.Size = New System.Drawing.Size(23, 17)
        Me.lblSame.TabIndex = 157
        Me.lblSame.Text = "   "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(651, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 17)
        Me.Label1.TabIndex = 160
        Me.Label1.Text = "Printed Filter"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFind, Me.mnuEvents, Me.mnuOverview, Me.mnuHold, Me.mnuPastDue, Me.mnuRejects, Me.mnuReports, Me.belratoManifest})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(1502, 28)
        Me.MenuStrip1.TabIndex = 162
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'mnuFind
        '
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.Size = New System.Drawing.Size(146, 24)
        Me.mnuFind.Text = "BELRATO ITEM SEARCH"
        Me.mnuFind.ToolTipText = "Search BELRATO " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Order / Items"
        '
        'mnuEvents
        '
        Me.mnuEvents.Name = "mnuEvents"
        Me.mnuEvents.Size = New System.Drawing.Size(157, 24)
        Me.mnuEvents.Text = "BELRATO EVENT SEARCH"
        '
        'mnuOverview
        '
        Me.mnuOverview.Name = "mnuOverview"
        Me.mnuOverview.Size = New System.Drawing.Size(141, 24)
        Me.mnuOverview.Text = "BELRATO Performance "
        '
        'mnuHold
        '
        Me.mnuHold.Name = "mnuHold"
        Me.mnuHold.Size = New System.Drawing.Size(87, 24)
        Me.mnuHold.Text = "BELRATO Hold"
        Me.mnuHold.ToolTipText = "View Hold Items" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Relesae from Hold" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cancel from Hold"
        '
        'mnuPastDue
        '
        Me.mnuPastDue.Name = "mnuPastDue"
        Me.mnuPastDue.Size = New System.Drawing.Size(111, 24)
        Me.mnuPastDue.Text = "BELRATO Past Due"
        Me.mnuPastDue.ToolTipText = "BELRATO Item Search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Preloaded for Past Due "
        '
        'mnuRejects
        '
        Me.mnuRejects.Name = "mnuRejects"
        Me.mnuRejects.Size = New System.Drawing.Size(101, 24)
        Me.mnuRejects.Text = "BELRATO Rejects"
        Me.mnuRejects.ToolTipText = "Search BELRATO Scan Events" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Preloaded for Rejects"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHourlyReport, Me.mnuActivityReport, Me.mnuShiftReport, Me.mnyRejectReport, Me.mnuNorrevoReport})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Size = New System.Drawing.Size(105, 24)
        Me.mnuReports.Text = "BELRATO Reports"
        '
        'mnuHourlyReport
        '
        Me.mnuHourlyReport.Name = "mnuHourlyReport"
        Me.mnuHourlyReport.Size = New System.Drawing.Size(228, 26)
        Me.mnuHourlyReport.Text = "Hourly Station Report"
        '
        'mnuActivityReport
        '
        Me.mnuActivityReport.Name = "mnuActivityReport"
        Me.mnuActivityReport.Size = New System.Drawing.Size(228, 26)
        Me.mnuActivityReport.Text = "Activity Statistics"
        '
        'mnuShiftReport
        '
        Me.mnuShiftReport.Name = "mnuShiftReport"
        Me.mnuShiftReport.Size = New System.Drawing.Size(228, 26)
        Me.mnuShiftReport.Text = "Shift Report"
        '
        'mnyRejectReport
        '
        Me.mnyRejectReport.Name = "mnyRejectReport"
        Me.mnyRejectReport.Size = New System.Drawing.Size(228, 26)
        Me.mnyRejectReport.Text = "Reject Report"
        '
        'mnuNorrevoReport
        '
        Me.mnuNorrevoReport.Name = "mnuNorrevoReport"
        Me.mnuNorrevoReport.Size = New System.Drawing.Size(228, 26)
        Me.mnuNorrevoReport.Text = "NORREVO Order Report"
        '
        'belratoManifest
        '
        Me.belratoManifest.Name = "belratoManifest"
        Me.belratoManifest.Size = New System.Drawing.Size(111, 24)
        Me.belratoManifest.Text = "BELRATO Manifest"
        Me.belratoManifest.Visible = False
        '
        'lblRows
        '
        Me.lblRows.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRows.Location = New System.Drawing.Point(1288, 615)
        Me.lblRows.Name = "lblRows"
        Me.lblRows.Size = New System.Drawing.Size(139, 17)
        Me.lblRows.TabIndex = 176
        Me.lblRows.Text = "Rows"
        Me.lblRows.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(764, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 17)
        Me.Label6.TabIndex = 178
        Me.Label6.Text = "Due Date"
        '
        'frmBELRATO_Entry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1502, 656)
        Me.Controls.Add(Me.txtDue)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblRows)
        Me.Controls.Add(Me.lblCSV)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ckToday)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbP1)
        Me.Controls.Add(Me.lblSame)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnViewExport)
        Me.Controls.Add(Me.lblOptList)
        Me.Controls.Add(Me.lblL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbCreated)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblreview)
        Me.Controls.Add(Me.cmbGlass)
        Me.Controls.Add(Me.lblO)
        Me.Controls.Add(Me.lblR)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblT)
        Me.Controls.Add(Me.lblQueued)
        Me.Controls.Add(Me.lblOrdered)
        Me.Controls.Add(Me.lblQ)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.cmbBranch)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.cmbFacility)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmBELRATO_Entry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BELRATO Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Popup.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LV1 As System.Windows.Forms.ListView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBranch As System.Windows.Forms.ComboBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblQ As System.Windows.Forms.Label
    Friend WithEvents cmbFacility As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrdered As System.Windows.Forms.Label
    Friend WithEvents lblQueued As System.Windows.Forms.Label
    Friend WithEvents lblT As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblR As System.Windows.Forms.Label
    Friend WithEvents lblO As System.Windows.Forms.Label
    Friend WithEvents lblreview As System.Windows.Forms.Label
    Friend WithEvents cmbGlass As System.Windows.Forms.ComboBox
    Friend WithEvents Popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbCreated As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader5a As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuOptOrderd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewOpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSetQueued As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetOrdered As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEmpty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblOptList As System.Windows.Forms.Label
    Friend WithEvents lblL As System.Windows.Forms.Label
    Friend WithEvents btnViewExport As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents mnuSetReview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSame As System.Windows.Forms.Label
    Friend WithEvents mnuOptRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintLabelsForOrdered As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintLabelsForSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbP1 As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader7a As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ckToday As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCopyCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPutOnHold As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOverview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRejects As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPastDue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHourlyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActivityReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShiftReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnyRejectReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNorrevoReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents belratoManifest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHold As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEvents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCSV As System.Windows.Forms.Label
    Friend WithEvents mnuMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblRows As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDue As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFinalLabel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPutCancel As System.Windows.Forms.ToolStripMenuItem
End Class
