<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMultiConfigOrder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultiConfigOrder))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tBuilder = New System.Windows.Forms.TextBox()
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.serial = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.qty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.description = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.price = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvOriginal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmbReason = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tCust2 = New System.Windows.Forms.TextBox()
        Me.tPO = New System.Windows.Forms.TextBox()
        Me.tLoc = New System.Windows.Forms.TextBox()
        Me.tCust1 = New System.Windows.Forms.TextBox()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnApprove = New System.Windows.Forms.Button()
        Me.lblLocked = New System.Windows.Forms.Label()
        Me.pnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'tBuilder
        '
        Me.tBuilder.Location = New System.Drawing.Point(3, 59)
        Me.tBuilder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tBuilder.MaxLength = 50
        Me.tBuilder.Name = "tBuilder"
        Me.tBuilder.Size = New System.Drawing.Size(319, 22)
        Me.tBuilder.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tBuilder, "Builder/ Subdivision")
        '
        'LV1
        '
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.serial, Me.qty, Me.description, Me.price, Me.lvOriginal})
        Me.LV1.FullRowSelect = True
        Me.LV1.Location = New System.Drawing.Point(23, 45)
        Me.LV1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(1098, 387)
        Me.LV1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.LV1, "Double-Click or Select Multiple and Right Click to edit price(s)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Prices shown in RED exceed 5% variance")
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'serial
        '
        Me.serial.Text = "Serial"
        Me.serial.Width = 50
        '
        'qty
        '
        Me.qty.Text = "Qty"
        Me.qty.Width = 35
        '
        'description
        '
        Me.description.Text = "Description"
        Me.description.Width = 625
        '
        'price
        '
        Me.price.Text = "Price"
        Me.price.Width = 56
        '
        'lvOriginal
        '
        Me.lvOriginal.Text = "Original"
        Me.lvOriginal.Width = 56
        '
        'cmbReason
        '
        Me.cmbReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReason.FormattingEnabled = True
        Me.cmbReason.Items.AddRange(New Object() {"Calculated Net Price", "Project Pricing", "Previously Quoted Price"})
        Me.cmbReason.Location = New System.Drawing.Point(635, 457)
        Me.cmbReason.Name = "cmbReason"
        Me.cmbReason.Size = New System.Drawing.Size(266, 24)
        Me.cmbReason.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmbReason, "Reason for Price Changes")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(572, 460)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 17)
        Me.Label15.TabIndex = 89
        Me.Label15.Text = "Reason"
        Me.ToolTip1.SetToolTip(Me.Label15, "Reason for Price Changes")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 434)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 17)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Double-Click or Select Multiple and Right Click to edit price(s). "
        Me.ToolTip1.SetToolTip(Me.Label1, "Reason for Price Changes")
        '
        'pnlInfo
        '
        Me.pnlInfo.Controls.Add(Me.Label19)
        Me.pnlInfo.Controls.Add(Me.tBuilder)
        Me.pnlInfo.Controls.Add(Me.Label18)
        Me.pnlInfo.Controls.Add(Me.tCust2)
        Me.pnlInfo.Controls.Add(Me.tPO)
        Me.pnlInfo.Controls.Add(Me.tLoc)
        Me.pnlInfo.Controls.Add(Me.tCust1)
        Me.pnlInfo.Location = New System.Drawing.Point(23, 468)
        Me.pnlInfo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(521, 87)
        Me.pnlInfo.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(327, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(159, 18)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Builder-Subdivision-Lot"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(327, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 18)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "PO"
        '
        'tCust2
        '
        Me.tCust2.Enabled = False
        Me.tCust2.Location = New System.Drawing.Point(69, 2)
        Me.tCust2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tCust2.Name = "tCust2"
        Me.tCust2.Size = New System.Drawing.Size(251, 22)
        Me.tCust2.TabIndex = 1
        '
        'tPO
        '
        Me.tPO.Location = New System.Drawing.Point(69, 31)
        Me.tPO.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tPO.MaxLength = 45
        Me.tPO.Name = "tPO"
        Me.tPO.Size = New System.Drawing.Size(251, 22)
        Me.tPO.TabIndex = 3
        '
        'tLoc
        '
        Me.tLoc.Enabled = False
        Me.tLoc.Location = New System.Drawing.Point(3, 31)
        Me.tLoc.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tLoc.Name = "tLoc"
        Me.tLoc.Size = New System.Drawing.Size(60, 22)
        Me.tLoc.TabIndex = 2
        '
        'tCust1
        '
        Me.tCust1.Enabled = False
        Me.tCust1.Location = New System.Drawing.Point(3, 2)
        Me.tCust1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tCust1.Name = "tCust1"
        Me.tCust1.Size = New System.Drawing.Size(60, 22)
        Me.tCust1.TabIndex = 0
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(912, 11)
        Me.btnSubmit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(133, 30)
        Me.btnSubmit.TabIndex = 3
        Me.btnSubmit.Text = "Submit / Order"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnApprove
        '
        Me.btnApprove.Location = New System.Drawing.Point(912, 456)
        Me.btnApprove.Name = "btnApprove"
        Me.btnApprove.Size = New System.Drawing.Size(133, 25)
        Me.btnApprove.TabIndex = 4
        Me.btnApprove.TabStop = False
        Me.btnApprove.Text = "Approve"
        Me.btnApprove.UseVisualStyleBackColor = True
        Me.btnApprove.Visible = False
        '
        'lblLocked
        '
        Me.lblLocked.AutoSize = True
        Me.lblLocked.ForeColor = System.Drawing.Color.Red
        Me.lblLocked.Location = New System.Drawing.Point(716, 18)
        Me.lblLocked.Name = "lblLocked"
        Me.lblLocked.Size = New System.Drawing.Size(174, 17)
        Me.lblLocked.TabIndex = 90
        Me.lblLocked.Text = "Price Changes Exceed 5%"
        Me.lblLocked.Visible = False
        '
        'frmMultiConfigOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1145, 566)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLocked)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbReason)
        Me.Controls.Add(Me.btnApprove)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.pnlInfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmMultiConfigOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Multi Config Order Form"
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pnlInfo As Panel
    Friend WithEvents Label19 As Label
    Friend WithEvents tBuilder As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents tCust2 As TextBox
    Friend WithEvents tPO As TextBox
    Friend WithEvents tLoc As TextBox
    Friend WithEvents tCust1 As TextBox
    Friend WithEvents LV1 As ListView
    Friend WithEvents serial As ColumnHeader
    Friend WithEvents description As ColumnHeader
    Friend WithEvents price As ColumnHeader
    Friend WithEvents btnSubmit As Button
    Friend WithEvents lvOriginal As ColumnHeader
    Friend WithEvents btnApprove As Button
    Friend WithEvents cmbReason As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents lblLocked As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents qty As ColumnHeader
End Class
