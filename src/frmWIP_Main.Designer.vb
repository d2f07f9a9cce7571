<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWIP_Main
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
        Me.mnuReview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkOrders = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFlags = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.statusLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.popupClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.Popup.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOverview, Me.mnuReview, Me.mnuWorkOrders, Me.mnuTransfer, Me.mnuFlags, Me.mnuClose})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip.Size = New System.Drawing.Size(1305, 24)
        Me.MenuStrip.TabIndex = 8
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuOverview
        '
        Me.mnuOverview.Name = "mnuOverview"
        Me.mnuOverview.Size = New System.Drawing.Size(68, 20)
        Me.mnuOverview.Text = "Overview"
        '
        'mnuReview
        '
        Me.mnuReview.Name = "mnuReview"
        Me.mnuReview.Size = New System.Drawing.Size(74, 20)
        Me.mnuReview.Text = "NS Review"
        '
        'mnuWorkOrders
        '
        Me.mnuWorkOrders.Name = "mnuWorkOrders"
        Me.mnuWorkOrders.Size = New System.Drawing.Size(109, 20)
        Me.mnuWorkOrders.Text = "WIP Work Orders"
        '
        'mnuTransfer
        '
        Me.mnuTransfer.Name = "mnuTransfer"
        Me.mnuTransfer.Size = New System.Drawing.Size(85, 20)
        Me.mnuTransfer.Text = "WIP Transfer"
        '
        'mnuFlags
        '
        Me.mnuFlags.Name = "mnuFlags"
        Me.mnuFlags.Size = New System.Drawing.Size(70, 20)
        Me.mnuFlags.Text = "WIP Flags"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(70, 20)
        Me.mnuClose.Text = "Close Tab"
        '
        'StatusStrip
        '
        Me.StatusStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusLbl})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 661)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip.Size = New System.Drawing.Size(1305, 22)
        Me.StatusStrip.TabIndex = 9
        Me.StatusStrip.Text = "StatusStrip"
        '
        'statusLbl
        '
        Me.statusLbl.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
        Me.statusLbl.Name = "statusLbl"
        Me.statusLbl.Size = New System.Drawing.Size(1285, 17)
        Me.statusLbl.Spring = True
        Me.statusLbl.Text = "Status"
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.popupClose})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(104, 26)
        '
        'popupClose
        '
        Me.popupClose.Name = "popupClose"
        Me.popupClose.Size = New System.Drawing.Size(103, 22)
        Me.popupClose.Text = "Close"
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(15, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1305, 637)
        Me.TabControl1.TabIndex = 10
        '
        'frmWIP_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1305, 683)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.Name = "frmWIP_Main"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WIP Management"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.Popup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuOverview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWorkOrders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFlags As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As StatusStrip
    Friend WithEvents statusLbl As ToolStripStatusLabel
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents popupClose As ToolStripMenuItem
    Private WithEvents TabControl1 As TabControl
    Friend WithEvents mnuTransfer As ToolStripMenuItem
End Class
