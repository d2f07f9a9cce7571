<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWIP_Transfer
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
        Me.popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCreateWO = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRO = New System.Windows.Forms.Label()
        Me.lblOO = New System.Windows.Forms.Label()
        Me.lblBO = New System.Windows.Forms.Label()
        Me.lblOH = New System.Windows.Forms.Label()
        Me.lblLoc = New System.Windows.Forms.Label()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.lblPart = New System.Windows.Forms.Label()
        Me.lblNSID = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlCreate = New System.Windows.Forms.Panel()
        Me.lblFlag = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckWIP = New System.Windows.Forms.RadioButton()
        Me.cmbLoc2 = New System.Windows.Forms.ComboBox()
        Me.ckRAW = New System.Windows.Forms.RadioButton()
        Me.txtQty = New QE_Creator.cIntegerBox(Me.components)
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnReviewNS = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbLoc1 = New System.Windows.Forms.ComboBox()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.popup.SuspendLayout()
        Me.pnlCreate.SuspendLayout()
        Me.SuspendLayout()
        '
        'popup
        '
        Me.popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCreateWO, Me.ToolStripSeparator1, Me.mnuCopyCell})
        Me.popup.Name = "mnuCopyCell"
        Me.popup.Size = New System.Drawing.Size(144, 54)
        '
        'mnuCreateWO
        '
        Me.mnuCreateWO.Name = "mnuCreateWO"
        Me.mnuCreateWO.Size = New System.Drawing.Size(143, 22)
        Me.mnuCreateWO.Text = "Transfer Item"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(140, 6)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(143, 22)
        Me.mnuCopyCell.Text = "Copy Cell"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(495, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 115
        Me.Label6.Text = "On Hand"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(578, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "Back Order"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(663, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "On Order"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(744, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Reorder Point"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(732, 67)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Transfer"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(320, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "Qty to Move"
        '
        'lblRO
        '
        Me.lblRO.AutoSize = True
        Me.lblRO.Location = New System.Drawing.Point(744, 33)
        Me.lblRO.Name = "lblRO"
        Me.lblRO.Size = New System.Drawing.Size(39, 13)
        Me.lblRO.TabIndex = 106
        Me.lblRO.Text = "Label8"
        '
        'lblOO
        '
        Me.lblOO.AutoSize = True
        Me.lblOO.Location = New System.Drawing.Point(663, 33)
        Me.lblOO.Name = "lblOO"
        Me.lblOO.Size = New System.Drawing.Size(39, 13)
        Me.lblOO.TabIndex = 105
        Me.lblOO.Text = "Label7"
        '
        'lblBO
        '
        Me.lblBO.AutoSize = True
        Me.lblBO.Location = New System.Drawing.Point(578, 33)
        Me.lblBO.Name = "lblBO"
        Me.lblBO.Size = New System.Drawing.Size(39, 13)
        Me.lblBO.TabIndex = 104
        Me.lblBO.Text = "Label6"
        '
        'lblOH
        '
        Me.lblOH.AutoSize = True
        Me.lblOH.Location = New System.Drawing.Point(495, 33)
        Me.lblOH.Name = "lblOH"
        Me.lblOH.Size = New System.Drawing.Size(39, 13)
        Me.lblOH.TabIndex = 103
        Me.lblOH.Text = "Label5"
        '
        'lblLoc
        '
        Me.lblLoc.AutoSize = True
        Me.lblLoc.Location = New System.Drawing.Point(177, 11)
        Me.lblLoc.Name = "lblLoc"
        Me.lblLoc.Size = New System.Drawing.Size(48, 13)
        Me.lblLoc.TabIndex = 102
        Me.lblLoc.Text = "Location"
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Location = New System.Drawing.Point(177, 30)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(32, 13)
        Me.lblDesc.TabIndex = 101
        Me.lblDesc.Text = "Desc"
        '
        'lblPart
        '
        Me.lblPart.AutoSize = True
        Me.lblPart.Location = New System.Drawing.Point(4, 30)
        Me.lblPart.Name = "lblPart"
        Me.lblPart.Size = New System.Drawing.Size(26, 13)
        Me.lblPart.TabIndex = 100
        Me.lblPart.Text = "Part"
        '
        'lblNSID
        '
        Me.lblNSID.AutoSize = True
        Me.lblNSID.Location = New System.Drawing.Point(4, 11)
        Me.lblNSID.Name = "lblNSID"
        Me.lblNSID.Size = New System.Drawing.Size(28, 13)
        Me.lblNSID.TabIndex = 99
        Me.lblNSID.Text = "Nsid"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(641, 67)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlCreate
        '
        Me.pnlCreate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCreate.Controls.Add(Me.lblFlag)
        Me.pnlCreate.Controls.Add(Me.Label1)
        Me.pnlCreate.Controls.Add(Me.ckWIP)
        Me.pnlCreate.Controls.Add(Me.cmbLoc2)
        Me.pnlCreate.Controls.Add(Me.ckRAW)
        Me.pnlCreate.Controls.Add(Me.btnCancel)
        Me.pnlCreate.Controls.Add(Me.Label6)
        Me.pnlCreate.Controls.Add(Me.Label5)
        Me.pnlCreate.Controls.Add(Me.Label4)
        Me.pnlCreate.Controls.Add(Me.Label3)
        Me.pnlCreate.Controls.Add(Me.btnSave)
        Me.pnlCreate.Controls.Add(Me.Label2)
        Me.pnlCreate.Controls.Add(Me.txtQty)
        Me.pnlCreate.Controls.Add(Me.lblRO)
        Me.pnlCreate.Controls.Add(Me.lblOO)
        Me.pnlCreate.Controls.Add(Me.lblBO)
        Me.pnlCreate.Controls.Add(Me.lblOH)
        Me.pnlCreate.Controls.Add(Me.lblLoc)
        Me.pnlCreate.Controls.Add(Me.lblDesc)
        Me.pnlCreate.Controls.Add(Me.lblPart)
        Me.pnlCreate.Controls.Add(Me.lblNSID)
        Me.pnlCreate.Location = New System.Drawing.Point(36, 337)
        Me.pnlCreate.Name = "pnlCreate"
        Me.pnlCreate.Size = New System.Drawing.Size(824, 103)
        Me.pnlCreate.TabIndex = 6
        Me.pnlCreate.Visible = False
        '
        'lblFlag
        '
        Me.lblFlag.AutoSize = True
        Me.lblFlag.Location = New System.Drawing.Point(5, 72)
        Me.lblFlag.Name = "lblFlag"
        Me.lblFlag.Size = New System.Drawing.Size(27, 13)
        Me.lblFlag.TabIndex = 134
        Me.lblFlag.Text = "Flag"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(95, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 133
        Me.Label1.Text = "To Location"
        '
        'ckWIP
        '
        Me.ckWIP.AutoSize = True
        Me.ckWIP.Location = New System.Drawing.Point(555, 70)
        Me.ckWIP.Name = "ckWIP"
        Me.ckWIP.Size = New System.Drawing.Size(46, 17)
        Me.ckWIP.TabIndex = 3
        Me.ckWIP.Text = "WIP"
        Me.ToolTip1.SetToolTip(Me.ckWIP, "Move WIP to Destination " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as WIP Items")
        Me.ckWIP.UseVisualStyleBackColor = True
        '
        'cmbLoc2
        '
        Me.cmbLoc2.FormattingEnabled = True
        Me.cmbLoc2.Items.AddRange(New Object() {"", "01-Sarasota", "06-Albemarle", "07-Port Orange"})
        Me.cmbLoc2.Location = New System.Drawing.Point(165, 68)
        Me.cmbLoc2.Name = "cmbLoc2"
        Me.cmbLoc2.Size = New System.Drawing.Size(149, 21)
        Me.cmbLoc2.TabIndex = 0
        '
        'ckRAW
        '
        Me.ckRAW.AutoSize = True
        Me.ckRAW.Location = New System.Drawing.Point(498, 70)
        Me.ckRAW.Name = "ckRAW"
        Me.ckRAW.Size = New System.Drawing.Size(51, 17)
        Me.ckRAW.TabIndex = 2
        Me.ckRAW.Text = "RAW"
        Me.ToolTip1.SetToolTip(Me.ckRAW, "Move WIP to Destination " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as RAW Materials")
        Me.ckRAW.UseVisualStyleBackColor = True
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtQty.ForeColor = System.Drawing.Color.Black
        Me.txtQty.Location = New System.Drawing.Point(400, 67)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(63, 23)
        Me.txtQty.TabIndex = 1
        Me.txtQty.Text = "0"
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(758, 25)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(91, 22)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'lv1
        '
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader6, Me.ColumnHeader5, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lv1.FullRowSelect = True
        Me.lv1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv1.HideSelection = False
        Me.lv1.Location = New System.Drawing.Point(36, 51)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(809, 267)
        Me.lv1.TabIndex = 5
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Part"
        Me.ColumnHeader4.Width = 175
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Description"
        Me.ColumnHeader6.Width = 300
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Loc"
        Me.ColumnHeader5.Width = 40
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "On-Hand"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Back Ord"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "On-Order"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "ReOrder"
        '
        'btnReviewNS
        '
        Me.btnReviewNS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReviewNS.Location = New System.Drawing.Point(376, 26)
        Me.btnReviewNS.Name = "btnReviewNS"
        Me.btnReviewNS.Size = New System.Drawing.Size(158, 22)
        Me.btnReviewNS.TabIndex = 2
        Me.btnReviewNS.Text = "Review NS Stock"
        Me.btnReviewNS.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 125
        Me.Label7.Text = "Location"
        '
        'cmbLoc1
        '
        Me.cmbLoc1.FormattingEnabled = True
        Me.cmbLoc1.Items.AddRange(New Object() {"", "01-Sarasota", "06-Albemarle", "07-Port Orange"})
        Me.cmbLoc1.Location = New System.Drawing.Point(36, 26)
        Me.cmbLoc1.Name = "cmbLoc1"
        Me.cmbLoc1.Size = New System.Drawing.Size(149, 21)
        Me.cmbLoc1.TabIndex = 0
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"", "WA-Sub Assembly Item", "", "ES-Sq Cut Extrusion", "EM-Miter Cut Extrusion", "", "DF-Pre-Built Door Framed", "", "KT - Pre-Built Setup Kits"})
        Me.cmbType.Location = New System.Drawing.Point(191, 26)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(179, 21)
        Me.cmbType.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(188, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 127
        Me.Label8.Text = "WIP Category"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(33, 321)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(289, 13)
        Me.Label9.TabIndex = 131
        Me.Label9.Text = "Double-Click a Listview Item to Transfer to another Location"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(537, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Filter"
        '
        'txtFilter
        '
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFilter.Location = New System.Drawing.Point(540, 26)
        Me.txtFilter.MaxLength = 0
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(126, 20)
        Me.txtFilter.TabIndex = 3
        '
        'frmWIP_Transfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 457)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbLoc1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lv1)
        Me.Controls.Add(Me.btnReviewNS)
        Me.Controls.Add(Me.pnlCreate)
        Me.KeyPreview = True
        Me.Name = "frmWIP_Transfer"
        Me.ShowIcon = False
        Me.Text = "Net Suite WIP Transfer"
        Me.popup.ResumeLayout(False)
        Me.pnlCreate.ResumeLayout(False)
        Me.pnlCreate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents popup As ContextMenuStrip
    Friend WithEvents mnuCreateWO As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuCopyCell As ToolStripMenuItem
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnSave As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txtQty As cIntegerBox
    Friend WithEvents lblRO As Label
    Friend WithEvents lblOO As Label
    Friend WithEvents lblBO As Label
    Friend WithEvents lblOH As Label
    Friend WithEvents lblLoc As Label
    Friend WithEvents lblDesc As Label
    Friend WithEvents lblPart As Label
    Friend WithEvents lblNSID As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents pnlCreate As Panel
    Friend WithEvents btnRefresh As Button
    Friend WithEvents lv1 As ListView
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents btnReviewNS As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents cmbLoc1 As ComboBox
    Friend WithEvents cmbType As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ckWIP As RadioButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cmbLoc2 As ComboBox
    Friend WithEvents ckRAW As RadioButton
    Friend WithEvents Label10 As Label
    Friend WithEvents txtFilter As TextBox
    Friend WithEvents lblFlag As Label
End Class
