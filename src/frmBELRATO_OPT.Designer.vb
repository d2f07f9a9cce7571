<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBELRATO_OPT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBELRATO_OPT))
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblT = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnEmpty = New System.Windows.Forms.Button()
        Me.btnQueue = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckRemind = New System.Windows.Forms.CheckBox()
        Me.txtPer = New QE_Creator.cPercentBox(Me.components)
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEmptyTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblSame = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.lblSqft = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Popup.SuspendLayout
        Me.SuspendLayout
        '
        'LV1
        '
        Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader21, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader23})
        Me.LV1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV1.FullRowSelect = True
        Me.LV1.Location = New System.Drawing.Point(12, 81)
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(1173, 370)
        Me.LV1.TabIndex = 10
        Me.LV1.TabStop = false
        Me.LV1.UseCompatibleStateImageBehavior = false
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "GlassId"
        Me.ColumnHeader22.Width = 80
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Serial"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Status"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Branch"
        Me.ColumnHeader3.Width = 40
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Items"
        Me.ColumnHeader4.Width = 40
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Item"
        Me.ColumnHeader5.Width = 40
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Qty"
        Me.ColumnHeader21.Width = 40
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Qty Item"
        Me.ColumnHeader6.Width = 40
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Ord"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Due"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Note"
        Me.ColumnHeader9.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "NORREVO"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Glass"
        Me.ColumnHeader11.Width = 80
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Shape"
        Me.ColumnHeader12.Width = 50
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "V1"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "V2"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "V3"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "V4"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "V5"
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "V6"
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Process"
        Me.ColumnHeader19.Width = 100
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Edgework"
        Me.ColumnHeader20.Width = 80
        '
        'lblT
        '
        Me.lblT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblT.AutoSize = true
        Me.lblT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT.ForeColor = System.Drawing.Color.Red
        Me.lblT.Location = New System.Drawing.Point(127, 474)
        Me.lblT.Name = "lblT"
        Me.lblT.Size = New System.Drawing.Size(17, 17)
        Me.lblT.TabIndex = 132
        Me.lblT.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblT, "DXF needs to be"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"generated manually")
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(128, 11)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(225, 22)
        Me.txtFolder.TabIndex = 1
        Me.txtFolder.TabStop = false
        Me.ToolTip1.SetToolTip(Me.txtFolder, "Double Click to Set Folder")
        '
        'lblFolder
        '
        Me.lblFolder.AutoSize = true
        Me.lblFolder.Location = New System.Drawing.Point(74, 11)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(48, 17)
        Me.lblFolder.TabIndex = 8
        Me.lblFolder.Text = "Folder"
        Me.ToolTip1.SetToolTip(Me.lblFolder, "Double Click to Set Folder")
        '
        'btnCreate
        '
        Me.btnCreate.Enabled = false
        Me.btnCreate.Location = New System.Drawing.Point(675, 11)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(147, 22)
        Me.btnCreate.TabIndex = 3
        Me.btnCreate.Text = "Create"
        Me.ToolTip1.SetToolTip(Me.btnCreate, "Opt Everything "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"in the Table")
        Me.btnCreate.UseVisualStyleBackColor = true
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(436, 11)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(187, 22)
        Me.txtFile.TabIndex = 2
        Me.txtFile.TabStop = false
        Me.ToolTip1.SetToolTip(Me.txtFile, "File Name ")
        '
        'btnEmpty
        '
        Me.btnEmpty.Location = New System.Drawing.Point(12, 56)
        Me.btnEmpty.Name = "btnEmpty"
        Me.btnEmpty.Size = New System.Drawing.Size(147, 22)
        Me.btnEmpty.TabIndex = 5
        Me.btnEmpty.Text = "Empty Table"
        Me.ToolTip1.SetToolTip(Me.btnEmpty, "Empty Opt Table "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"for a New Start")
        Me.btnEmpty.UseVisualStyleBackColor = true
        '
        'btnQueue
        '
        Me.btnQueue.Enabled = false
        Me.btnQueue.Location = New System.Drawing.Point(675, 56)
        Me.btnQueue.Name = "btnQueue"
        Me.btnQueue.Size = New System.Drawing.Size(300, 22)
        Me.btnQueue.TabIndex = 4
        Me.btnQueue.Text = "Best Opt: Queue, Empty Table & Close"
        Me.ToolTip1.SetToolTip(Me.btnQueue, "Best Opt :"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Mark Items Queued"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Empty Table "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Close"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnQueue.UseMnemonic = false
        Me.btnQueue.UseVisualStyleBackColor = true
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.Location = New System.Drawing.Point(1038, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 17)
        Me.Label1.TabIndex = 164
        Me.Label1.Text = "Efficiency %"
        Me.ToolTip1.SetToolTip(Me.Label1, "Yield Percentage")
        '
        'ckRemind
        '
        Me.ckRemind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ckRemind.AutoSize = true
        Me.ckRemind.Location = New System.Drawing.Point(977, 472)
        Me.ckRemind.Name = "ckRemind"
        Me.ckRemind.Size = New System.Drawing.Size(94, 21)
        Me.ckRemind.TabIndex = 166
        Me.ckRemind.Text = "Remind %"
        Me.ToolTip1.SetToolTip(Me.ckRemind, "Remind me when"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Efficiency Value is not entered")
        Me.ckRemind.UseVisualStyleBackColor = true
        '
        'txtPer
        '
        Me.txtPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.txtPer.ForeColor = System.Drawing.Color.Black
        Me.txtPer.Location = New System.Drawing.Point(977, 56)
        Me.txtPer.Name = "txtPer"
        Me.txtPer.Size = New System.Drawing.Size(55, 21)
        Me.txtPer.TabIndex = 167
        Me.txtPer.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtPer, "Yield Percentage")
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDelete, Me.mnuEmptyTable})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(254, 52)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(253, 24)
        Me.mnuDelete.Text = "Delete items from Opt List"
        Me.mnuDelete.ToolTipText = "Selected Items"
        '
        'mnuEmptyTable
        '
        Me.mnuEmptyTable.Name = "mnuEmptyTable"
        Me.mnuEmptyTable.Size = New System.Drawing.Size(253, 24)
        Me.mnuEmptyTable.Text = "Empty Opt List"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(15, 474)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 17)
        Me.Label2.TabIndex = 147
        Me.Label2.Text = "Total Records"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(1073, 2)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(112, 22)
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.Text = "Refresh Data"
        Me.btnRefresh.UseVisualStyleBackColor = true
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(12, 11)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(56, 22)
        Me.btnView.TabIndex = 0
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = true
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(359, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "File Name"
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblCount.Location = New System.Drawing.Point(1115, 454)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(70, 18)
        Me.lblCount.TabIndex = 159
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSame
        '
        Me.lblSame.AutoSize = true
        Me.lblSame.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSame.ForeColor = System.Drawing.Color.Red
        Me.lblSame.Location = New System.Drawing.Point(185, 36)
        Me.lblSame.Name = "lblSame"
        Me.lblSame.Size = New System.Drawing.Size(23, 17)
        Me.lblSame.TabIndex = 161
        Me.lblSame.Text = "   "
        '
        'btnPrint
        '
        Me.btnPrint.Enabled = false
        Me.btnPrint.Location = New System.Drawing.Point(522, 56)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(147, 22)
        Me.btnPrint.TabIndex = 162
        Me.btnPrint.Text = "Print Labels"
        Me.btnPrint.UseVisualStyleBackColor = true
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "SqFt"
        Me.ColumnHeader23.Width = 70
        '
        'lblSqft
        '
        Me.lblSqft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblSqft.AutoSize = true
        Me.lblSqft.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqft.ForeColor = System.Drawing.Color.Red
        Me.lblSqft.Location = New System.Drawing.Point(299, 474)
        Me.lblSqft.Name = "lblSqft"
        Me.lblSqft.Size = New System.Drawing.Size(17, 17)
        Me.lblSqft.TabIndex = 168
        Me.lblSqft.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lblSqft, "DXF needs to be"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"generated manually")
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(243, 474)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 17)
        Me.Label5.TabIndex = 169
        Me.Label5.Text = "SqFt"
        '
        'frmBELRATO_OPT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1197, 515)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblSqft)
        Me.Controls.Add(Me.txtPer)
        Me.Controls.Add(Me.ckRemind)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblSame)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.btnQueue)
        Me.Controls.Add(Me.btnEmpty)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.lblFolder)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblT)
        Me.Controls.Add(Me.LV1)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Name = "frmBELRATO_OPT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Optimization Export"
        Me.Popup.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents LV1 As System.Windows.Forms.ListView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblT As System.Windows.Forms.Label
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
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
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
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnEmpty As System.Windows.Forms.Button
    Friend WithEvents btnQueue As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblSame As System.Windows.Forms.Label
    Friend WithEvents mnuEmptyTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label1 As Label
    Friend WithEvents ckRemind As CheckBox
    Friend WithEvents txtPer As cPercentBox
    Friend WithEvents ColumnHeader23 As ColumnHeader
    Friend WithEvents lblSqft As Label
    Friend WithEvents Label5 As Label
End Class
