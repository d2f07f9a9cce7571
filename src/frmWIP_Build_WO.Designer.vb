<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWIP_Build_WO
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
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuBuildWO = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbLoc = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnBuild = New System.Windows.Forms.Button()
        Me.ckClose = New System.Windows.Forms.CheckBox()
        Me.lblPart = New System.Windows.Forms.Label()
        Me.lblLoc = New System.Windows.Forms.Label()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.lblWoName = New System.Windows.Forms.Label()
        Me.lblWoId = New System.Windows.Forms.Label()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnLabel = New System.Windows.Forms.Button()
        Me.ckLabelPaper = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtQty = New QE_Creator.cIntegerBox(Me.components)
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.ckPipeline = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.ServiceController1 = New System.ServiceProcess.ServiceController()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.popup.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv1
        '
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader6, Me.ColumnHeader5, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader1})
        Me.lv1.FullRowSelect = True
        Me.lv1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv1.HideSelection = False
        Me.lv1.Location = New System.Drawing.Point(30, 49)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(814, 279)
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
        Me.ColumnHeader6.Width = 250
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Loc"
        Me.ColumnHeader5.Width = 40
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "woID"
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "woName"
        Me.ColumnHeader8.Width = 120
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Qty"
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Qty Done"
        Me.ColumnHeader10.Width = 40
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Due"
        Me.ColumnHeader1.Width = 80
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(373, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Filter"
        '
        'txtFilter
        '
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFilter.Location = New System.Drawing.Point(376, 23)
        Me.txtFilter.MaxLength = 0
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(126, 20)
        Me.txtFilter.TabIndex = 2
        '
        'popup
        '
        Me.popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBuildWO, Me.ToolStripSeparator1, Me.mnuCopyCell})
        Me.popup.Name = "mnuCopyCell"
        Me.popup.Size = New System.Drawing.Size(166, 54)
        '
        'mnuBuildWO
        '
        Me.mnuBuildWO.Name = "mnuBuildWO"
        Me.mnuBuildWO.Size = New System.Drawing.Size(165, 22)
        Me.mnuBuildWO.Text = "Build Work Order"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(162, 6)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(165, 22)
        Me.mnuCopyCell.Text = "Copy Cell"
        '
        'cmbLoc
        '
        Me.cmbLoc.FormattingEnabled = True
        Me.cmbLoc.Items.AddRange(New Object() {"", "01-Sarasota", "06-Albemarle", "07-Port Orange"})
        Me.cmbLoc.Location = New System.Drawing.Point(30, 23)
        Me.cmbLoc.Name = "cmbLoc"
        Me.cmbLoc.Size = New System.Drawing.Size(142, 21)
        Me.cmbLoc.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Location"
        '
        'btnBuild
        '
        Me.btnBuild.Location = New System.Drawing.Point(745, 59)
        Me.btnBuild.Name = "btnBuild"
        Me.btnBuild.Size = New System.Drawing.Size(75, 23)
        Me.btnBuild.TabIndex = 2
        Me.btnBuild.Text = "Build"
        Me.btnBuild.UseVisualStyleBackColor = True
        '
        'ckClose
        '
        Me.ckClose.AutoSize = True
        Me.ckClose.Location = New System.Drawing.Point(597, 29)
        Me.ckClose.Name = "ckClose"
        Me.ckClose.Size = New System.Drawing.Size(52, 17)
        Me.ckClose.TabIndex = 1
        Me.ckClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.ckClose, "Close the WO after" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Building this Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.ckClose.UseVisualStyleBackColor = True
        '
        'lblPart
        '
        Me.lblPart.AutoSize = True
        Me.lblPart.Location = New System.Drawing.Point(3, 9)
        Me.lblPart.Name = "lblPart"
        Me.lblPart.Size = New System.Drawing.Size(26, 13)
        Me.lblPart.TabIndex = 103
        Me.lblPart.Text = "Part"
        '
        'lblLoc
        '
        Me.lblLoc.AutoSize = True
        Me.lblLoc.Location = New System.Drawing.Point(113, 10)
        Me.lblLoc.Name = "lblLoc"
        Me.lblLoc.Size = New System.Drawing.Size(48, 13)
        Me.lblLoc.TabIndex = 104
        Me.lblLoc.Text = "Location"
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Location = New System.Drawing.Point(3, 26)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(32, 13)
        Me.lblDesc.TabIndex = 105
        Me.lblDesc.Text = "Desc"
        '
        'lblWoName
        '
        Me.lblWoName.AutoSize = True
        Me.lblWoName.Location = New System.Drawing.Point(289, 10)
        Me.lblWoName.Name = "lblWoName"
        Me.lblWoName.Size = New System.Drawing.Size(49, 13)
        Me.lblWoName.TabIndex = 106
        Me.lblWoName.Text = "woName"
        '
        'lblWoId
        '
        Me.lblWoId.AutoSize = True
        Me.lblWoId.Location = New System.Drawing.Point(289, 27)
        Me.lblWoId.Name = "lblWoId"
        Me.lblWoId.Size = New System.Drawing.Size(42, 13)
        Me.lblWoId.TabIndex = 107
        Me.lblWoId.Text = "woNsid"
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(415, 10)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(23, 13)
        Me.lblQty.TabIndex = 108
        Me.lblQty.Text = "Qty"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnLabel)
        Me.Panel1.Controls.Add(Me.ckLabelPaper)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.lblQty)
        Me.Panel1.Controls.Add(Me.lblWoId)
        Me.Panel1.Controls.Add(Me.lblDesc)
        Me.Panel1.Controls.Add(Me.lblWoName)
        Me.Panel1.Controls.Add(Me.lblPart)
        Me.Panel1.Controls.Add(Me.lblLoc)
        Me.Panel1.Controls.Add(Me.txtQty)
        Me.Panel1.Controls.Add(Me.ckClose)
        Me.Panel1.Controls.Add(Me.btnBuild)
        Me.Panel1.Location = New System.Drawing.Point(30, 348)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(826, 116)
        Me.Panel1.TabIndex = 6
        Me.Panel1.Visible = False
        '
        'btnLabel
        '
        Me.btnLabel.Location = New System.Drawing.Point(6, 59)
        Me.btnLabel.Name = "btnLabel"
        Me.btnLabel.Size = New System.Drawing.Size(75, 23)
        Me.btnLabel.TabIndex = 110
        Me.btnLabel.Text = "Print Label"
        Me.btnLabel.UseVisualStyleBackColor = True
        '
        'ckLabelPaper
        '
        Me.ckLabelPaper.AutoSize = True
        Me.ckLabelPaper.Location = New System.Drawing.Point(6, 88)
        Me.ckLabelPaper.Name = "ckLabelPaper"
        Me.ckLabelPaper.Size = New System.Drawing.Size(173, 17)
        Me.ckLabelPaper.TabIndex = 111
        Me.ckLabelPaper.Text = "Turn Off Label Paper Reminder"
        Me.ckLabelPaper.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(536, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Build"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(641, 59)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtQty.ForeColor = System.Drawing.Color.Black
        Me.txtQty.Location = New System.Drawing.Point(536, 26)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(55, 23)
        Me.txtQty.TabIndex = 0
        Me.txtQty.Text = "0"
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(758, 22)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(91, 22)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(850, 49)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(125, 22)
        Me.btnPrint.TabIndex = 100
        Me.btnPrint.Text = "Print Work Sheet"
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Print Production" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Work Sheet")
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'ckPipeline
        '
        Me.ckPipeline.AutoSize = True
        Me.ckPipeline.Location = New System.Drawing.Point(563, 25)
        Me.ckPipeline.Name = "ckPipeline"
        Me.ckPipeline.Size = New System.Drawing.Size(134, 17)
        Me.ckPipeline.TabIndex = 3
        Me.ckPipeline.Text = "Due Today and Before"
        Me.ToolTip1.SetToolTip(Me.ckPipeline, "View Full Pipeline or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Today and Past Due")
        Me.ckPipeline.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(178, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "WIP Category"
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"", "WA-Sub Assembly Item", "", "ES-Sq Cut Extrusion", "EM-Miter Cut Extrusion", "", "DF-Pre-Built Door Framed", "", "KT-Pre-Built Setup Kit"})
        Me.cmbType.Location = New System.Drawing.Point(179, 23)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(191, 21)
        Me.cmbType.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(229, 13)
        Me.Label4.TabIndex = 130
        Me.Label4.Text = "Double-Click a Listview Item to Build a Quantity"
        '
        'frmWIP_Build_WO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 476)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.ckPipeline)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbLoc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.lv1)
        Me.Name = "frmWIP_Build_WO"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WIP WorkOrders"
        Me.popup.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuBuildWO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCopyCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbLoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBuild As System.Windows.Forms.Button
    Friend WithEvents ckClose As System.Windows.Forms.CheckBox
    Friend WithEvents txtQty As cIntegerBox
    Friend WithEvents lblPart As System.Windows.Forms.Label
    Friend WithEvents lblLoc As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents lblWoName As System.Windows.Forms.Label
    Friend WithEvents lblWoId As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ckPipeline As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents ServiceController1 As System.ServiceProcess.ServiceController
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnLabel As System.Windows.Forms.Button
    Friend WithEvents ckLabelPaper As System.Windows.Forms.CheckBox
End Class
