<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBELRATO_Operator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBELRATO_Operator))
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblCount = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblCSV = New System.Windows.Forms.Label()
        Me.lblToday = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.cmbFacility = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCreated = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbEvent = New System.Windows.Forms.ComboBox()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.r1 = New System.Windows.Forms.RadioButton()
        Me.r2 = New System.Windows.Forms.RadioButton()
        Me.Popup.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV1
        '
        Me.LV1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LV1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader6, Me.ColumnHeader14})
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
        Me.ColumnHeader1.Text = "Event"
        Me.ColumnHeader1.Width = 175
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Lite Count"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Sqft"
        Me.ColumnHeader6.Width = 150
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Weight"
        Me.ColumnHeader14.Width = 150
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
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(62, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 13)
        Me.Label17.TabIndex = 159
        Me.Label17.Text = "On"
        Me.ToolTip1.SetToolTip(Me.Label17, "Due Date")
        '
        'dtFrom
        '
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFrom.Location = New System.Drawing.Point(95, 46)
        Me.dtFrom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(113, 20)
        Me.dtFrom.TabIndex = 1
        Me.dtFrom.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dtFrom, "Occured")
        '
        'lblCSV
        '
        Me.lblCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCSV.AutoSize = True
        Me.lblCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSV.ForeColor = System.Drawing.Color.Blue
        Me.lblCSV.Location = New System.Drawing.Point(1368, 28)
        Me.lblCSV.Name = "lblCSV"
        Me.lblCSV.Size = New System.Drawing.Size(89, 17)
        Me.lblCSV.TabIndex = 184
        Me.lblCSV.Text = "Export CSV"
        Me.ToolTip1.SetToolTip(Me.lblCSV, "Double-Click")
        '
        'lblToday
        '
        Me.lblToday.AutoSize = True
        Me.lblToday.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToday.ForeColor = System.Drawing.Color.Blue
        Me.lblToday.Location = New System.Drawing.Point(259, 11)
        Me.lblToday.Name = "lblToday"
        Me.lblToday.Size = New System.Drawing.Size(91, 17)
        Me.lblToday.TabIndex = 194
        Me.lblToday.Text = "Today Only"
        Me.ToolTip1.SetToolTip(Me.lblToday, "Double-Click")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(223, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "To"
        Me.ToolTip1.SetToolTip(Me.Label1, "Due Date")
        '
        'dtTo
        '
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTo.Location = New System.Drawing.Point(254, 46)
        Me.dtTo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(113, 20)
        Me.dtTo.TabIndex = 192
        Me.dtTo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dtTo, "Occured")
        '
        'cmbFacility
        '
        Me.cmbFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFacility.FormattingEnabled = True
        Me.cmbFacility.Items.AddRange(New Object() {"PO", "NC"})
        Me.cmbFacility.Location = New System.Drawing.Point(112, 11)
        Me.cmbFacility.Name = "cmbFacility"
        Me.cmbFacility.Size = New System.Drawing.Size(57, 21)
        Me.cmbFacility.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(17, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 13)
        Me.Label21.TabIndex = 133
        Me.Label21.Text = "Facility"
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.mnuCopyCell})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(195, 32)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(191, 6)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(194, 22)
        Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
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
        Me.Label3.Location = New System.Drawing.Point(554, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 170
        Me.Label3.Text = "Logged By"
        '
        'cmbCreated
        '
        Me.cmbCreated.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCreated.FormattingEnabled = True
        Me.cmbCreated.Items.AddRange(New Object() {"All"})
        Me.cmbCreated.Location = New System.Drawing.Point(557, 46)
        Me.cmbCreated.Name = "cmbCreated"
        Me.cmbCreated.Size = New System.Drawing.Size(130, 21)
        Me.cmbCreated.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(413, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 167
        Me.Label4.Text = "Events"
        '
        'cmbEvent
        '
        Me.cmbEvent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEvent.FormattingEnabled = True
        Me.cmbEvent.Items.AddRange(New Object() {"All", "Cut", "Seam", "Polish", "Miter", "Waterjet", "Wash", "Pre-Temp Inspect", "Oven", "NORREVO", "Wrap"})
        Me.cmbEvent.Location = New System.Drawing.Point(416, 48)
        Me.cmbEvent.Name = "cmbEvent"
        Me.cmbEvent.Size = New System.Drawing.Size(114, 21)
        Me.cmbEvent.TabIndex = 3
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(704, 44)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(87, 22)
        Me.btnSubmit.TabIndex = 185
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(797, 44)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(67, 22)
        Me.btnClear.TabIndex = 186
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 191
        Me.Label2.Text = "Occured"
        '
        'r1
        '
        Me.r1.AutoSize = True
        Me.r1.Location = New System.Drawing.Point(557, 2)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(112, 17)
        Me.r1.TabIndex = 195
        Me.r1.Text = "Group by Operator"
        Me.r1.UseVisualStyleBackColor = True
        '
        'r2
        '
        Me.r2.AutoSize = True
        Me.r2.Checked = True
        Me.r2.Location = New System.Drawing.Point(416, 2)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(99, 17)
        Me.r2.TabIndex = 196
        Me.r2.TabStop = True
        Me.r2.Text = "Group by Event"
        Me.r2.UseVisualStyleBackColor = True
        '
        'frmBELRATO_Operator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1502, 733)
        Me.Controls.Add(Me.r2)
        Me.Controls.Add(Me.r1)
        Me.Controls.Add(Me.lblToday)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.lblCSV)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbCreated)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbEvent)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.dtFrom)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.cmbFacility)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmBELRATO_Operator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BELRATO Operator Activity"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Popup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LV1 As System.Windows.Forms.ListView
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmbFacility As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents mnuCopyCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label17 As Label
    Friend WithEvents dtFrom As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbCreated As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbEvent As ComboBox
    Friend WithEvents lblCSV As Label
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents btnSubmit As Button
    Friend WithEvents btnClear As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents lblToday As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents dtTo As DateTimePicker
    Friend WithEvents r1 As RadioButton
    Friend WithEvents r2 As RadioButton
End Class
