<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBELRATO_Main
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
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItems = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEvents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOnHold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPastDue = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHourlyPdf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNorrevoReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuActivity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHourly = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBadge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.statusLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.popupClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.Popup.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOverview, Me.mnuEntry, Me.mnuItems, Me.mnuEvents, Me.mnuOnHold, Me.mnuPastDue, Me.mnuReports, Me.mnuBadge, Me.mnuClose})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip.Size = New System.Drawing.Size(1445, 28)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuOverview
        '
        Me.mnuOverview.Name = "mnuOverview"
        Me.mnuOverview.Size = New System.Drawing.Size(82, 24)
        Me.mnuOverview.Text = "Overview"
        '
        'mnuEntry
        '
        Me.mnuEntry.Name = "mnuEntry"
        Me.mnuEntry.Size = New System.Drawing.Size(96, 24)
        Me.mnuEntry.Text = "Order Entry"
        '
        'mnuItems
        '
        Me.mnuItems.Name = "mnuItems"
        Me.mnuItems.Size = New System.Drawing.Size(113, 24)
        Me.mnuItems.Text = "ITEM SEARCH"
        '
        'mnuEvents
        '
        Me.mnuEvents.Name = "mnuEvents"
        Me.mnuEvents.Size = New System.Drawing.Size(124, 24)
        Me.mnuEvents.Text = "EVENT SEARCH"
        '
        'mnuOnHold
        '
        Me.mnuOnHold.Name = "mnuOnHold"
        Me.mnuOnHold.Size = New System.Drawing.Size(77, 24)
        Me.mnuOnHold.Text = "On Hold"
        '
        'mnuPastDue
        '
        Me.mnuPastDue.Name = "mnuPastDue"
        Me.mnuPastDue.Size = New System.Drawing.Size(78, 24)
        Me.mnuPastDue.Text = "Past Due"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHourlyPdf, Me.mnuNorrevoReport, Me.mnuOptReport, Me.mnuReject, Me.mnuActivity, Me.mnuHourly})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Size = New System.Drawing.Size(105, 24)
        Me.mnuReports.Text = "BELRATO Reports"
        '
        'mnuHourlyPdf
        '
        Me.mnuHourlyPdf.Name = "mnuHourlyPdf"
        Me.mnuHourlyPdf.Size = New System.Drawing.Size(272, 26)
        Me.mnuHourlyPdf.Text = "Hourly Station Report  (PDF)"
        Me.mnuHourlyPdf.Visible = False
        '
        'mnuNorrevoReport
        '
        Me.mnuNorrevoReport.Name = "mnuNorrevoReport"
        Me.mnuNorrevoReport.Size = New System.Drawing.Size(272, 26)
        Me.mnuNorrevoReport.Text = "NORREVO Order Report"
        '
        'mnuReject
        '
        Me.mnuReject.Name = "mnuReject"
        Me.mnuReject.Size = New System.Drawing.Size(272, 26)
        Me.mnuReject.Text = "Reject Report"
        '
        'mnuActivity
        '
        Me.mnuActivity.Name = "mnuActivity"
        Me.mnuActivity.Size = New System.Drawing.Size(272, 26)
        Me.mnuActivity.Text = "Activity Statistics"
        '
        'mnuHourly
        '
        Me.mnuHourly.Name = "mnuHourly"
        Me.mnuHourly.Size = New System.Drawing.Size(272, 26)
        Me.mnuHourly.Text = "Hourly Report"
        '
        'mnuBadge
        '
        Me.mnuBadge.Name = "mnuBadge"
        Me.mnuBadge.Size = New System.Drawing.Size(116, 24)
        Me.mnuBadge.Text = "Badge Reprint"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(84, 24)
        Me.mnuClose.Text = "Close Tab"
        '
        'StatusStrip
        '
        Me.StatusStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusLbl})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 648)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip.Size = New System.Drawing.Size(1445, 25)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'statusLbl
        '
        Me.statusLbl.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
        Me.statusLbl.Name = "statusLbl"
        Me.statusLbl.Size = New System.Drawing.Size(1425, 20)
        Me.statusLbl.Spring = True
        Me.statusLbl.Text = "Status"
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(15, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1445, 620)
        Me.TabControl1.TabIndex = 9
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.popupClose})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(115, 28)
        '
        'popupClose
        '
        Me.popupClose.Name = "popupClose"
        Me.popupClose.Size = New System.Drawing.Size(114, 24)
        Me.popupClose.Text = "Close"
        '
        'mnuOptReport
        '
        Me.mnuOptReport.Name = "mnuOptReport"
        Me.mnuOptReport.Size = New System.Drawing.Size(272, 26)
        Me.mnuOptReport.Text = "Opt Efficiency Report"
        '
        'frmBELRATO_Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1445, 673)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmBELRATO_Main"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BELRATO Main "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.Popup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents statusLbl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Private WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents popupClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOverview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEvents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOnHold As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPastDue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHourlyPdf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNorrevoReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHourly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBadge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptReport As System.Windows.Forms.ToolStripMenuItem
End Class
