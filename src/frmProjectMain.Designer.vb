<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjectMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.btnInProgress = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnExpBom = New System.Windows.Forms.Button()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.cmbStatus2 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dt1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dt2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dt3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dt4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dt5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dt6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dt7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tCust = New System.Windows.Forms.TextBox()
        Me.lCust = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuComplete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLost = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status1 = New System.Windows.Forms.StatusStrip()
        Me.ssName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssRole = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssEmail = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssLocation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssAccount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Popup.SuspendLayout()
        Me.Status1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(75, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 17)
        Me.Label5.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.Label5, "All Open- Status excludes:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Complete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Close / Requote" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Lost " & _
        "/ Cancelled")
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.DropDownWidth = 140
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"All", "All Open", "Bidding", "Awarded", "In Progress", "Complete", "Closed"})
        Me.cmbStatus.Location = New System.Drawing.Point(15, 70)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(154, 24)
        Me.cmbStatus.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbStatus, "All Open- Status excludes:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Complete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Close / Requote" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Lost " & _
        "/ Cancelled")
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnRefresh.Location = New System.Drawing.Point(837, 70)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(78, 26)
        Me.btnRefresh.TabIndex = 30
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Reload list with current filters")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Location = New System.Drawing.Point(1420, 709)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(70, 18)
        Me.lblCount.TabIndex = 35
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCount, "Items in list")
        '
        'btnInProgress
        '
        Me.btnInProgress.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnInProgress.Location = New System.Drawing.Point(1140, 50)
        Me.btnInProgress.Name = "btnInProgress"
        Me.btnInProgress.Size = New System.Drawing.Size(158, 46)
        Me.btnInProgress.TabIndex = 5
        Me.btnInProgress.TabStop = False
        Me.btnInProgress.Text = "In Progress " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Materials Report"
        Me.ToolTip1.SetToolTip(Me.btnInProgress, "Exports a list of material requirements " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For InProgress Projects displaye" & _
        "d below")
        Me.btnInProgress.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(380, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 17)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Pro ID / Serial"
        Me.ToolTip1.SetToolTip(Me.Label3, "Load Enter Item" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Regardless of Status")
        '
        'btnExpBom
        '
        Me.btnExpBom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExpBom.Location = New System.Drawing.Point(921, 70)
        Me.btnExpBom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnExpBom.Name = "btnExpBom"
        Me.btnExpBom.Size = New System.Drawing.Size(171, 26)
        Me.btnExpBom.TabIndex = 117
        Me.btnExpBom.Text = "Export List"
        Me.ToolTip1.SetToolTip(Me.btnExpBom, "Export to Excel")
        Me.btnExpBom.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(380, 70)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(88, 22)
        Me.txtID.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtID, "Load Enter Item" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Regardless of Status")
        '
        'cmbStatus2
        '
        Me.cmbStatus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus2.DropDownWidth = 140
        Me.cmbStatus2.FormattingEnabled = True
        Me.cmbStatus2.Items.AddRange(New Object() {"All", "Uncommitted", "Committed", "Requote", "Ordered Alt Config", "Configured Wrong", "Quoted Wrong", "Duplicate", "Dealer Not Awarded", "Lost to Another Vendor", "Project Cancelled", "Training/Demo", "Unknown"})
        Me.cmbStatus2.Location = New System.Drawing.Point(184, 70)
        Me.cmbStatus2.Name = "cmbStatus2"
        Me.cmbStatus2.Size = New System.Drawing.Size(154, 24)
        Me.cmbStatus2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbStatus2, "Secondary Status for:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Awarded & Closed")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(181, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 121
        Me.Label4.Text = "Status2"
        Me.ToolTip1.SetToolTip(Me.Label4, "Secondary Status for:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Awarded & Closed")
        '
        'LV1
        '
        Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader16, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader17, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader15, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.dt1, Me.dt2, Me.dt3, Me.dt4, Me.dt5, Me.dt6, Me.dt7, Me.ColumnHeader14})
        Me.LV1.FullRowSelect = True
        Me.LV1.Location = New System.Drawing.Point(11, 103)
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(1479, 612)
        Me.LV1.TabIndex = 5
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Status"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Status2"
        Me.ColumnHeader16.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Qty Made"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Serial"
        Me.ColumnHeader4.Width = 95
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Team"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Customer"
        Me.ColumnHeader5.Width = 200
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Project Name"
        Me.ColumnHeader6.Width = 150
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Colors"
        Me.ColumnHeader15.Width = 150
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Qty"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Disc"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 40
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Price"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "description"
        Me.ColumnHeader10.Width = 200
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Deliver To"
        Me.ColumnHeader11.Width = 150
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Deliveries"
        Me.ColumnHeader12.Width = 150
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Created By"
        Me.ColumnHeader13.Width = 100
        '
        'dt1
        '
        Me.dt1.Text = "Created"
        Me.dt1.Width = 100
        '
        'dt2
        '
        Me.dt2.Text = "Actual Start"
        Me.dt2.Width = 100
        '
        'dt3
        '
        Me.dt3.Text = "Expect Complete"
        Me.dt3.Width = 100
        '
        'dt4
        '
        Me.dt4.Text = "Expect Award"
        Me.dt4.Width = 100
        '
        'dt5
        '
        Me.dt5.Text = "Actual Award"
        Me.dt5.Width = 100
        '
        'dt6
        '
        Me.dt6.Text = "Expect Start"
        Me.dt6.Width = 100
        '
        'dt7
        '
        Me.dt7.Text = "Actual Complete"
        Me.dt7.Width = 100
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Reason"
        Me.ColumnHeader14.Width = 200
        '
        'tCust
        '
        Me.tCust.Location = New System.Drawing.Point(486, 70)
        Me.tCust.Name = "tCust"
        Me.tCust.Size = New System.Drawing.Size(168, 22)
        Me.tCust.TabIndex = 3
        '
        'lCust
        '
        Me.lCust.AutoSize = True
        Me.lCust.Location = New System.Drawing.Point(483, 50)
        Me.lCust.Name = "lCust"
        Me.lCust.Size = New System.Drawing.Size(68, 17)
        Me.lCust.TabIndex = 29
        Me.lCust.Text = "Customer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 17)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Status"
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(660, 70)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(168, 22)
        Me.tName.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(657, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Project Name"
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuComplete, Me.mnuClose, Me.mnuLost, Me.ToolStripSeparator1, Me.mnuCopyCell})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(230, 106)
        '
        'mnuComplete
        '
        Me.mnuComplete.Name = "mnuComplete"
        Me.mnuComplete.Size = New System.Drawing.Size(229, 24)
        Me.mnuComplete.Text = "Mark Complete"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(229, 24)
        Me.mnuClose.Text = "Mark Closed"
        '
        'mnuLost
        '
        Me.mnuLost.Name = "mnuLost"
        Me.mnuLost.Size = New System.Drawing.Size(229, 24)
        Me.mnuLost.Text = "Mark Lost / Cancelled"
        Me.mnuLost.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(226, 6)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(229, 24)
        Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
        '
        'Status1
        '
        Me.Status1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Status1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssName, Me.ssRole, Me.ssEmail, Me.ssLocation, Me.ssAccount, Me.ssVersion})
        Me.Status1.Location = New System.Drawing.Point(0, 708)
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(1502, 25)
        Me.Status1.TabIndex = 118
        Me.Status1.Text = "StatusStrip1"
        '
        'ssName
        '
        Me.ssName.Name = "ssName"
        Me.ssName.Size = New System.Drawing.Size(247, 20)
        Me.ssName.Spring = True
        '
        'ssRole
        '
        Me.ssRole.Name = "ssRole"
        Me.ssRole.Size = New System.Drawing.Size(247, 20)
        Me.ssRole.Spring = True
        '
        'ssEmail
        '
        Me.ssEmail.Name = "ssEmail"
        Me.ssEmail.Size = New System.Drawing.Size(247, 20)
        Me.ssEmail.Spring = True
        '
        'ssLocation
        '
        Me.ssLocation.Name = "ssLocation"
        Me.ssLocation.Size = New System.Drawing.Size(247, 20)
        Me.ssLocation.Spring = True
        '
        'ssAccount
        '
        Me.ssAccount.Name = "ssAccount"
        Me.ssAccount.Size = New System.Drawing.Size(247, 20)
        Me.ssAccount.Spring = True
        Me.ssAccount.Text = "Account"
        '
        'ssVersion
        '
        Me.ssVersion.Name = "ssVersion"
        Me.ssVersion.Size = New System.Drawing.Size(247, 20)
        Me.ssVersion.Spring = True
        '
        'frmProjectMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1502, 733)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbStatus2)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.Status1)
        Me.Controls.Add(Me.btnExpBom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnInProgress)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.tCust)
        Me.Controls.Add(Me.lCust)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LV1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmProjectMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Projects "
        Me.Popup.ResumeLayout(False)
        Me.Status1.ResumeLayout(False)
        Me.Status1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LV1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents dt1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tCust As System.Windows.Forms.TextBox
    Friend WithEvents lCust As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuComplete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents btnInProgress As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents dt2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents dt3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnExpBom As Windows.Forms.Button
    Friend WithEvents Status1 As Windows.Forms.StatusStrip
    Friend WithEvents ssName As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssRole As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssEmail As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLocation As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssAccount As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssVersion As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuClose As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLost As Windows.Forms.ToolStripMenuItem
    Friend WithEvents dt4 As Windows.Forms.ColumnHeader
    Friend WithEvents dt5 As Windows.Forms.ColumnHeader
    Friend WithEvents dt6 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As Windows.Forms.ColumnHeader
    Friend WithEvents dt7 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As Windows.Forms.ColumnHeader
    Friend WithEvents mnuCopyCell As Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtID As Windows.Forms.TextBox
    Friend WithEvents cmbStatus2 As Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader14 As Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents Label4 As Windows.Forms.Label
End Class
