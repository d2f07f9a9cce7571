<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAssemblyStatus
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
		Me.LV1 = New System.Windows.Forms.ListView()
		Me.col1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.col2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.col3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.col4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.col5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.rptTrnLog = New System.Windows.Forms.Label()
		Me.rptScnLog = New System.Windows.Forms.Label()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
		Me.openGPS = New System.Windows.Forms.ToolStripMenuItem()
		Me.Popup.SuspendLayout()
		Me.SuspendLayout()
		'
		'LV1
		'
		Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col1, Me.col2, Me.col3, Me.col4, Me.col5})
		Me.LV1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LV1.FullRowSelect = True
		Me.LV1.Location = New System.Drawing.Point(12, 42)
		Me.LV1.MultiSelect = False
		Me.LV1.Name = "LV1"
		Me.LV1.ShowItemToolTips = True
		Me.LV1.Size = New System.Drawing.Size(806, 230)
		Me.LV1.TabIndex = 124
		Me.LV1.TabStop = False
		Me.LV1.UseCompatibleStateImageBehavior = False
		Me.LV1.View = System.Windows.Forms.View.Details
		'
		'col1
		'
		Me.col1.Text = "Serial Num"
		Me.col1.Width = 70
		'
		'col2
		'
		Me.col2.Text = "Qty"
		Me.col2.Width = 40
		'
		'col3
		'
		Me.col3.Text = "Assembly"
		Me.col3.Width = 263
		'
		'col4
		'
		Me.col4.Text = "Status"
		Me.col4.Width = 225
		'
		'col5
		'
		Me.col5.Text = "Rack"
		Me.col5.Width = 200
		'
		'rptTrnLog
		'
		Me.rptTrnLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.rptTrnLog.AutoSize = True
		Me.rptTrnLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rptTrnLog.ForeColor = System.Drawing.Color.Blue
		Me.rptTrnLog.Location = New System.Drawing.Point(618, 9)
		Me.rptTrnLog.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.rptTrnLog.Name = "rptTrnLog"
		Me.rptTrnLog.Size = New System.Drawing.Size(207, 25)
		Me.rptTrnLog.TabIndex = 125
		Me.rptTrnLog.Text = "Transaction Log Detail"
		Me.ToolTip1.SetToolTip(Me.rptTrnLog, "Report Containing Status of:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Assemblies" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Work Orders" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Transfer Orders" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                  "Sales Orders" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Assembly Build" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Transfer Fulfillment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Transfer Receipt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sales Order Fulfillment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
		'
		'rptScnLog
		'
		Me.rptScnLog.AutoSize = True
		Me.rptScnLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rptScnLog.ForeColor = System.Drawing.Color.Blue
		Me.rptScnLog.Location = New System.Drawing.Point(16, 9)
		Me.rptScnLog.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.rptScnLog.Name = "rptScnLog"
		Me.rptScnLog.Size = New System.Drawing.Size(150, 25)
		Me.rptScnLog.TabIndex = 127
		Me.rptScnLog.Text = "Scan Log Detail"
		Me.ToolTip1.SetToolTip(Me.rptScnLog, "Report Containing All Scanning Events")
		'
		'Popup
		'
		Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyCell, Me.openGPS})
		Me.Popup.Name = "Popup"
		Me.Popup.Size = New System.Drawing.Size(230, 80)
		'
		'mnuCopyCell
		'
		Me.mnuCopyCell.Name = "mnuCopyCell"
		Me.mnuCopyCell.Size = New System.Drawing.Size(229, 24)
		Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
		'
		'openGPS
		'
		Me.openGPS.Name = "openGPS"
		Me.openGPS.Size = New System.Drawing.Size(229, 24)
		Me.openGPS.Text = "Open GPS in Maps"
		'
		'frmAssemblyStatus
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
		Me.ClientSize = New System.Drawing.Size(832, 284)
		Me.Controls.Add(Me.rptScnLog)
		Me.Controls.Add(Me.rptTrnLog)
		Me.Controls.Add(Me.LV1)
		Me.Name = "frmAssemblyStatus"
		Me.ShowIcon = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Assembly Item Status"
		Me.Popup.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

	Friend WithEvents LV1 As ListView
	Friend WithEvents col1 As ColumnHeader
	Friend WithEvents col2 As ColumnHeader
	Friend WithEvents col3 As ColumnHeader
	Friend WithEvents col4 As ColumnHeader
	Friend WithEvents rptTrnLog As Label
	Friend WithEvents col5 As ColumnHeader
	Friend WithEvents rptScnLog As Label
	Friend WithEvents ToolTip1 As ToolTip
	Friend WithEvents Popup As ContextMenuStrip
	Friend WithEvents mnuCopyCell As ToolStripMenuItem
	Friend WithEvents openGPS As ToolStripMenuItem
End Class
