<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBELRATO_Events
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBELRATO_Events))
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblCount = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblT = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.lblToday = New System.Windows.Forms.Label()
        Me.lblSqFt = New System.Windows.Forms.Label()
        Me.lblWeight = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbRack = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblPolish = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblMiter = New System.Windows.Forms.Label()
        Me.lblCSV = New System.Windows.Forms.Label()
        Me.cmbFacility = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCreated = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbEvent = New System.Windows.Forms.ComboBox()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.lblRows = New System.Windows.Forms.Label()
        Me.Popup.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV1
        '
        Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader13, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.LV1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV1.FullRowSelect = True
        Me.LV1.Location = New System.Drawing.Point(12, 81)
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(1478, 588)
        Me.LV1.TabIndex = 7
        Me.LV1.TabStop = False
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Time"
        Me.ColumnHeader1.Width = 125
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Event Name"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "User"
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Event Desc"
        Me.ColumnHeader4.Width = 300
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "$Branch"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Glass"
        Me.ColumnHeader5.Width = 80
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "sqft"
        Me.ColumnHeader6.Width = 80
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "weight"
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Polish"
        Me.ColumnHeader11.Width = 80
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Miter"
        Me.ColumnHeader12.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Glass ID"
        Me.ColumnHeader8.Width = 125
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Item Code"
        Me.ColumnHeader9.Width = 175
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "$D / M / R"
        Me.ColumnHeader10.Width = 150
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Location = New System.Drawing.Point(1420, 672)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(70, 18)
        Me.lblCount.TabIndex = 91
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblT
        '
        Me.lblT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblT.AutoSize = True
        Me.lblT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT.ForeColor = System.Drawing.Color.Red
        Me.lblT.Location = New System.Drawing.Point(127, 692)
        Me.lblT.Name = "lblT"
        Me.lblT.Size = New System.Drawing.Size(17, 17)
        Me.lblT.TabIndex = 132
        Me.lblT.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblT, "DXF needs to be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "generated manually")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(49, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 17)
        Me.Label17.TabIndex = 159
        Me.Label17.Text = "From"
        Me.ToolTip1.SetToolTip(Me.Label17, "Due Date")
        '
        'dtFrom
        '
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFrom.Location = New System.Drawing.Point(95, 46)
        Me.dtFrom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(113, 22)
        Me.dtFrom.TabIndex = 1
        Me.dtFrom.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dtFrom, "Occured")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(214, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 17)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "To"
        Me.ToolTip1.SetToolTip(Me.Label1, "Due Date")
        '
        'dtTo
        '
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTo.Location = New System.Drawing.Point(245, 46)
        Me.dtTo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(113, 22)
        Me.dtTo.TabIndex = 2
        Me.dtTo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dtTo, "Occured")
        '
        'lblToday
        '
        Me.lblToday.AutoSize = True
        Me.lblToday.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToday.ForeColor = System.Drawing.Color.Blue
        Me.lblToday.Location = New System.Drawing.Point(250, 11)
        Me.lblToday.Name = "lblToday"
        Me.lblToday.Size = New System.Drawing.Size(103, 20)
        Me.lblToday.TabIndex = 173
        Me.lblToday.Text = "Today Only"
        Me.ToolTip1.SetToolTip(Me.lblToday, "Double-Click")
        '
        'lblSqFt
        '
        Me.lblSqFt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSqFt.AutoSize = True
        Me.lblSqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqFt.ForeColor = System.Drawing.Color.Red
        Me.lblSqFt.Location = New System.Drawing.Point(251, 692)
        Me.lblSqFt.Name = "lblSqFt"
        Me.lblSqFt.Size = New System.Drawing.Size(17, 17)
        Me.lblSqFt.TabIndex = 174
        Me.lblSqFt.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblSqFt, "DXF needs to be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "generated manually")
        '
        'lblWeight
        '
        Me.lblWeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWeight.AutoSize = True
        Me.lblWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeight.ForeColor = System.Drawing.Color.Red
        Me.lblWeight.Location = New System.Drawing.Point(397, 692)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.Size = New System.Drawing.Size(17, 17)
        Me.lblWeight.TabIndex = 175
        Me.lblWeight.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblWeight, "DXF needs to be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "generated manually")
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(251, 675)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 17)
        Me.Label8.TabIndex = 176
        Me.Label8.Text = "SqFt"
        Me.ToolTip1.SetToolTip(Me.Label8, "Due Date")
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(397, 675)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 17)
        Me.Label9.TabIndex = 177
        Me.Label9.Text = "Weight"
        Me.ToolTip1.SetToolTip(Me.Label9, "Due Date")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(533, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 17)
        Me.Label5.TabIndex = 179
        Me.Label5.Text = "Dept/ Mach/ Rack"
        Me.ToolTip1.SetToolTip(Me.Label5, "Department " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rack" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Machine")
        '
        'cmbRack
        '
        Me.cmbRack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRack.FormattingEnabled = True
        Me.cmbRack.Items.AddRange(New Object() {"All"})
        Me.cmbRack.Location = New System.Drawing.Point(536, 48)
        Me.cmbRack.Name = "cmbRack"
        Me.cmbRack.Size = New System.Drawing.Size(130, 24)
        Me.cmbRack.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbRack, "Department " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rack" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Machine")
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(528, 675)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 17)
        Me.Label6.TabIndex = 181
        Me.Label6.Text = "Polish"
        Me.ToolTip1.SetToolTip(Me.Label6, "Due Date")
        '
        'lblPolish
        '
        Me.lblPolish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPolish.AutoSize = True
        Me.lblPolish.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPolish.ForeColor = System.Drawing.Color.Red
        Me.lblPolish.Location = New System.Drawing.Point(528, 692)
        Me.lblPolish.Name = "lblPolish"
        Me.lblPolish.Size = New System.Drawing.Size(17, 17)
        Me.lblPolish.TabIndex = 180
        Me.lblPolish.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblPolish, "DXF needs to be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "generated manually")
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(667, 675)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 17)
        Me.Label10.TabIndex = 183
        Me.Label10.Text = "Miter"
        Me.ToolTip1.SetToolTip(Me.Label10, "Due Date")
        '
        'lblMiter
        '
        Me.lblMiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMiter.AutoSize = True
        Me.lblMiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiter.ForeColor = System.Drawing.Color.Red
        Me.lblMiter.Location = New System.Drawing.Point(667, 692)
        Me.lblMiter.Name = "lblMiter"
        Me.lblMiter.Size = New System.Drawing.Size(17, 17)
        Me.lblMiter.TabIndex = 182
        Me.lblMiter.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblMiter, "DXF needs to be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "generated manually")
        '
        'lblCSV
        '
        Me.lblCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCSV.AutoSize = True
        Me.lblCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSV.ForeColor = System.Drawing.Color.Blue
        Me.lblCSV.Location = New System.Drawing.Point(1368, 28)
        Me.lblCSV.Name = "lblCSV"
        Me.lblCSV.Size = New System.Drawing.Size(106, 20)
        Me.lblCSV.TabIndex = 184
        Me.lblCSV.Text = "Export CSV"
        Me.ToolTip1.SetToolTip(Me.lblCSV, "Double-Click")
        '
        'cmbFacility
        '
        Me.cmbFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFacility.FormattingEnabled = True
        Me.cmbFacility.Items.AddRange(New Object() {"PO", "NC"})
        Me.cmbFacility.Location = New System.Drawing.Point(112, 11)
        Me.cmbFacility.Name = "cmbFacility"
        Me.cmbFacility.Size = New System.Drawing.Size(57, 24)
        Me.cmbFacility.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(17, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 17)
        Me.Label21.TabIndex = 133
        Me.Label21.Text = "Facility"
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.mnuCopyCell})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(230, 34)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(226, 6)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(229, 24)
        Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 692)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.TabIndex = 147
        Me.Label2.Text = "Total Records"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Location = New System.Drawing.Point(1347, 2)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(143, 22)
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.Text = "Refresh Data"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(785, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 17)
        Me.Label3.TabIndex = 170
        Me.Label3.Text = "Logged By"
        '
        'cmbCreated
        '
        Me.cmbCreated.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCreated.FormattingEnabled = True
        Me.cmbCreated.Items.AddRange(New Object() {"All"})
        Me.cmbCreated.Location = New System.Drawing.Point(788, 48)
        Me.cmbCreated.Name = "cmbCreated"
        Me.cmbCreated.Size = New System.Drawing.Size(130, 24)
        Me.cmbCreated.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(413, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 17)
        Me.Label4.TabIndex = 167
        Me.Label4.Text = "Events"
        '
        'cmbEvent
        '
        Me.cmbEvent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEvent.FormattingEnabled = True
        Me.cmbEvent.Items.AddRange(New Object() {"All", "Entered", "Queued", "Reject", "Note", "Cut", "Seam", "Polish", "Miter", "Waterjet", "Wash", "Oven", "NORREVO", "Wrap"})
        Me.cmbEvent.Location = New System.Drawing.Point(416, 48)
        Me.cmbEvent.Name = "cmbEvent"
        Me.cmbEvent.Size = New System.Drawing.Size(114, 24)
        Me.cmbEvent.TabIndex = 3
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(924, 46)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(87, 22)
        Me.btnSubmit.TabIndex = 186
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(1017, 46)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(67, 22)
        Me.btnClear.TabIndex = 187
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 17)
        Me.Label7.TabIndex = 191
        Me.Label7.Text = "Occured"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(668, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 17)
        Me.Label11.TabIndex = 193
        Me.Label11.Text = "Glass"
        '
        'cmbGlass
        '
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.DropDownWidth = 100
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Items.AddRange(New Object() {"All", "36CLT", "14CLT", "38CLT"})
        Me.cmbGlass.Location = New System.Drawing.Point(671, 48)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(111, 24)
        Me.cmbGlass.TabIndex = 192
        '
        'lblRows
        '
        Me.lblRows.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRows.Location = New System.Drawing.Point(1301, 692)
        Me.lblRows.Name = "lblRows"
        Me.lblRows.Size = New System.Drawing.Size(139, 17)
        Me.lblRows.TabIndex = 194
        Me.lblRows.Text = "Rows"
        Me.lblRows.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmBELRATO_Events
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1502, 733)
        Me.Controls.Add(Me.lblRows)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbGlass)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.lblCSV)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblMiter)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblPolish)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbRack)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblWeight)
        Me.Controls.Add(Me.lblSqFt)
        Me.Controls.Add(Me.lblToday)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtTo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbCreated)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbEvent)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.dtFrom)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblT)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.cmbFacility)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmBELRATO_Events"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BELRATO Scan Events"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Popup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LV1 As ListView
    Friend WithEvents lblCount As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cmbFacility As ComboBox
    Friend WithEvents lblT As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents Label2 As Label
    Friend WithEvents btnRefresh As Button
    Friend WithEvents mnuCopyCell As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents Label17 As Label
    Friend WithEvents dtFrom As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbCreated As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbEvent As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents dtTo As DateTimePicker
    Friend WithEvents lblToday As Label
    Friend WithEvents lblSqFt As Label
    Friend WithEvents lblWeight As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Protected Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbRack As ComboBox
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents Label6 As Label
    Friend WithEvents lblPolish As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblMiter As Label
    Friend WithEvents lblCSV As Label
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents btnSubmit As Button
    Friend WithEvents btnClear As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents cmbGlass As ComboBox
    Friend WithEvents lblRows As Label
End Class
