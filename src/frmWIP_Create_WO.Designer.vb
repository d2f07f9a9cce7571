<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWIP_Create_WO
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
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
        Me.btnLabel = New System.Windows.Forms.Button()
        Me.ckLabelPaper = New System.Windows.Forms.CheckBox()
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
        Me.cmbLoc = New System.Windows.Forms.ComboBox()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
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
        Me.popup.Size = New System.Drawing.Size(173, 54)
        '
        'mnuCreateWO
        '
        Me.mnuCreateWO.Name = "mnuCreateWO"
        Me.mnuCreateWO.Size = New System.Drawing.Size(172, 22)
        Me.mnuCreateWO.Text = "Create Work Order"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(169, 6)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(172, 22)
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
        Me.btnSave.Location = New System.Drawing.Point(732, 68)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(286, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "Qty to Make"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(444, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 109
        Me.Label1.Text = "Due Date"
        '
        'dt1
        '
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(503, 67)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(117, 20)
        Me.dt1.TabIndex = 1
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
        Me.btnCancel.Location = New System.Drawing.Point(641, 68)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlCreate
        '
        Me.pnlCreate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCreate.Controls.Add(Me.btnLabel)
        Me.pnlCreate.Controls.Add(Me.ckLabelPaper)
        Me.pnlCreate.Controls.Add(Me.btnCancel)
        Me.pnlCreate.Controls.Add(Me.Label6)
        Me.pnlCreate.Controls.Add(Me.Label5)
        Me.pnlCreate.Controls.Add(Me.Label4)
        Me.pnlCreate.Controls.Add(Me.Label3)
        Me.pnlCreate.Controls.Add(Me.btnSave)
        Me.pnlCreate.Controls.Add(Me.Label2)
        Me.pnlCreate.Controls.Add(Me.Label1)
        Me.pnlCreate.Controls.Add(Me.dt1)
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
        Me.pnlCreate.Size = New System.Drawing.Size(824, 121)
        Me.pnlCreate.TabIndex = 6
        Me.pnlCreate.Visible = False
        '
        'btnLabel
        '
        Me.btnLabel.Location = New System.Drawing.Point(7, 68)
        Me.btnLabel.Name = "btnLabel"
        Me.btnLabel.Size = New System.Drawing.Size(75, 23)
        Me.btnLabel.TabIndex = 134
        Me.btnLabel.Text = "Print Label"
        Me.btnLabel.UseVisualStyleBackColor = True
        '
        'ckLabelPaper
        '
        Me.ckLabelPaper.AutoSize = True
        Me.ckLabelPaper.Location = New System.Drawing.Point(7, 97)
        Me.ckLabelPaper.Name = "ckLabelPaper"
        Me.ckLabelPaper.Size = New System.Drawing.Size(173, 17)
        Me.ckLabelPaper.TabIndex = 134
        Me.ckLabelPaper.Text = "Turn Off Label Paper Reminder"
        Me.ckLabelPaper.UseVisualStyleBackColor = True
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtQty.ForeColor = System.Drawing.Color.Black
        Me.txtQty.Location = New System.Drawing.Point(366, 66)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(63, 23)
        Me.txtQty.TabIndex = 0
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
        'cmbLoc
        '
        Me.cmbLoc.FormattingEnabled = True
        Me.cmbLoc.Items.AddRange(New Object() {"", "01-Sarasota", "06-Albemarle", "07-Port Orange"})
        Me.cmbLoc.Location = New System.Drawing.Point(36, 26)
        Me.cmbLoc.Name = "cmbLoc"
        Me.cmbLoc.Size = New System.Drawing.Size(149, 21)
        Me.cmbLoc.TabIndex = 0
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"", "WA-Sub Assembly Item", "", "ES-Sq Cut Extrusion", "EM-Miter Cut Extrusion", "", "DF-Pre-Built Door Framed", "", "KT-Pre-Built Setup Kit"})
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
        Me.Label9.Size = New System.Drawing.Size(253, 13)
        Me.Label9.TabIndex = 131
        Me.Label9.Text = "Double-Click a Listview Item to Create a Work Order"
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
        'frmWIP_Create_WO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 470)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbLoc)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lv1)
        Me.Controls.Add(Me.btnReviewNS)
        Me.Controls.Add(Me.pnlCreate)
        Me.KeyPreview = True
        Me.Name = "frmWIP_Create_WO"
        Me.ShowIcon = False
        Me.Text = "Net Suite Review"
        Me.popup.ResumeLayout(False)
        Me.pnlCreate.ResumeLayout(False)
        Me.pnlCreate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCreateWO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCopyCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtQty As cIntegerBox
    Friend WithEvents lblRO As System.Windows.Forms.Label
    Friend WithEvents lblOO As System.Windows.Forms.Label
    Friend WithEvents lblBO As System.Windows.Forms.Label
    Friend WithEvents lblOH As System.Windows.Forms.Label
    Friend WithEvents lblLoc As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents lblPart As System.Windows.Forms.Label
    Friend WithEvents lblNSID As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlCreate As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnReviewNS As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbLoc As System.Windows.Forms.ComboBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents btnLabel As System.Windows.Forms.Button
    Friend WithEvents ckLabelPaper As CheckBox
End Class
