<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
      Me.LV1 = New System.Windows.Forms.ListView()
      Me.Serial = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Qty = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Product = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Status = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.loc = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.team = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.customer = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.po_number = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Builder = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Ticket_Number = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.ShipDate = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Sales_Order = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.TID = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Created_by = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Created_date = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Last_Maintained_by = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Last_maintained_date = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.BOM_Price = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
      Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
      Me.Status1 = New System.Windows.Forms.StatusStrip()
      Me.ssName = New System.Windows.Forms.ToolStripStatusLabel()
      Me.ssRole = New System.Windows.Forms.ToolStripStatusLabel()
      Me.ssEmail = New System.Windows.Forms.ToolStripStatusLabel()
      Me.ssLocation = New System.Windows.Forms.ToolStripStatusLabel()
      Me.ssAccount = New System.Windows.Forms.ToolStripStatusLabel()
      Me.ssVersion = New System.Windows.Forms.ToolStripStatusLabel()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.tSearch = New System.Windows.Forms.TextBox()
      Me.btnReset = New System.Windows.Forms.Button()
      Me.cmbLoc = New System.Windows.Forms.ComboBox()
      Me.cmbStat = New System.Windows.Forms.ComboBox()
      Me.cmbProd = New System.Windows.Forms.ComboBox()
      Me.Label4 = New System.Windows.Forms.Label()
      Me.Label5 = New System.Windows.Forms.Label()
      Me.Label6 = New System.Windows.Forms.Label()
      Me.tCust = New System.Windows.Forms.TextBox()
      Me.lCust = New System.Windows.Forms.Label()
      Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
      Me.btnSubmit = New System.Windows.Forms.Button()
      Me.lblCount = New System.Windows.Forms.Label()
      Me.btnCustomer = New System.Windows.Forms.Button()
      Me.Search_Help = New System.Windows.Forms.PictureBox()
      Me.btnExpBom = New System.Windows.Forms.Button()
      Me.lblNotice = New System.Windows.Forms.Label()
      Me.Popup.SuspendLayout
      Me.Status1.SuspendLayout
      CType(Me.Search_Help,System.ComponentModel.ISupportInitialize).BeginInit
      Me.SuspendLayout
      '
      'LV1
      '
      Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                  Or System.Windows.Forms.AnchorStyles.Left)  _
                  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
      Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Serial, Me.Qty, Me.Product, Me.Status, Me.loc, Me.team, Me.customer, Me.po_number, Me.Builder, Me.Ticket_Number, Me.ShipDate, Me.Sales_Order, Me.TID, Me.Created_by, Me.Created_date, Me.Last_Maintained_by, Me.Last_maintained_date, Me.BOM_Price})
      Me.LV1.ContextMenuStrip = Me.Popup
      Me.LV1.ForeColor = System.Drawing.Color.Black
      Me.LV1.FullRowSelect = true
      Me.LV1.HideSelection = false
      Me.LV1.Location = New System.Drawing.Point(11, 125)
      Me.LV1.Name = "LV1"
      Me.LV1.ShowItemToolTips = true
      Me.LV1.Size = New System.Drawing.Size(1479, 559)
      Me.LV1.TabIndex = 12
      Me.LV1.UseCompatibleStateImageBehavior = false
      Me.LV1.View = System.Windows.Forms.View.Details
      '
      'Serial
      '
      Me.Serial.Text = "Serial #"
      Me.Serial.Width = 70
      '
      'Qty
      '
      Me.Qty.Text = "Qty"
      Me.Qty.Width = 40
      '
      'Product
      '
      Me.Product.Text = "Product"
      Me.Product.Width = 117
      '
      'Status
      '
      Me.Status.Text = "Status"
      Me.Status.Width = 95
      '
      'loc
      '
      Me.loc.Text = "Loc"
      Me.loc.Width = 52
      '
      'team
      '
      Me.team.Text = "Team"
      Me.team.Width = 52
      '
      'customer
      '
      Me.customer.Text = "Customer"
      Me.customer.Width = 200
      '
      'po_number
      '
      Me.po_number.Text = "PO Number"
      Me.po_number.Width = 180
      '
      'Builder
      '
      Me.Builder.Text = "Builder-Subdivision-Lot"
      Me.Builder.Width = 155
      '
      'Ticket_Number
      '
      Me.Ticket_Number.Text = "Ticket #"
      Me.Ticket_Number.Width = 0
      '
      'ShipDate
      '
      Me.ShipDate.Text = "Ship Date"
      Me.ShipDate.Width = 70
      '
      'Sales_Order
      '
      Me.Sales_Order.Text = "Sales Order #"
      Me.Sales_Order.Width = 80
      '
      'TID
      '
      Me.TID.Text = "TID"
      Me.TID.Width = 80
      '
      'Created_by
      '
      Me.Created_by.Text = "Created by"
      Me.Created_by.Width = 85
      '
      'Created_date
      '
      Me.Created_date.Text = "Created"
      Me.Created_date.Width = 125
      '
      'Last_Maintained_by
      '
      Me.Last_Maintained_by.Text = "Maintained by"
      Me.Last_Maintained_by.Width = 85
      '
      'Last_maintained_date
      '
      Me.Last_maintained_date.Text = "Last Maintained"
      Me.Last_maintained_date.Width = 125
      '
      'BOM_Price
      '
      Me.BOM_Price.Text = "BOM Price"
      Me.BOM_Price.Width = 0
      '
      'Popup
      '
      Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
      Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyCell})
      Me.Popup.Name = "Popup"
      Me.Popup.Size = New System.Drawing.Size(195, 26)
      '
      'mnuCopyCell
      '
      Me.mnuCopyCell.Name = "mnuCopyCell"
      Me.mnuCopyCell.Size = New System.Drawing.Size(194, 22)
      Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
      '
      'Status1
      '
      Me.Status1.ImageScalingSize = New System.Drawing.Size(20, 20)
      Me.Status1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssName, Me.ssRole, Me.ssEmail, Me.ssLocation, Me.ssAccount, Me.ssVersion})
      Me.Status1.Location = New System.Drawing.Point(0, 711)
      Me.Status1.Name = "Status1"
      Me.Status1.Size = New System.Drawing.Size(1502, 22)
      Me.Status1.TabIndex = 11
      Me.Status1.Text = "StatusStrip1"
      '
      'ssName
      '
      Me.ssName.Name = "ssName"
      Me.ssName.Size = New System.Drawing.Size(247, 17)
      Me.ssName.Spring = true
      Me.ssName.Text = "Name"
      '
      'ssRole
      '
      Me.ssRole.Name = "ssRole"
      Me.ssRole.Size = New System.Drawing.Size(247, 17)
      Me.ssRole.Spring = true
      Me.ssRole.Text = "Role"
      '
      'ssEmail
      '
      Me.ssEmail.Name = "ssEmail"
      Me.ssEmail.Size = New System.Drawing.Size(247, 17)
      Me.ssEmail.Spring = true
      Me.ssEmail.Text = "Email"
      '
      'ssLocation
      '
      Me.ssLocation.Name = "ssLocation"
      Me.ssLocation.Size = New System.Drawing.Size(247, 17)
      Me.ssLocation.Spring = true
      Me.ssLocation.Text = "Location"
      '
      'ssAccount
      '
      Me.ssAccount.Name = "ssAccount"
      Me.ssAccount.Size = New System.Drawing.Size(247, 17)
      Me.ssAccount.Spring = true
      Me.ssAccount.Text = "Account"
      '
      'ssVersion
      '
      Me.ssVersion.Name = "ssVersion"
      Me.ssVersion.Size = New System.Drawing.Size(247, 17)
      Me.ssVersion.Spring = true
      Me.ssVersion.Text = "Version"
      '
      'Label2
      '
      Me.Label2.AutoSize = true
      Me.Label2.Location = New System.Drawing.Point(93, 78)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(41, 13)
      Me.Label2.TabIndex = 3
      Me.Label2.Text = "Search"
      Me.ToolTip1.SetToolTip(Me.Label2, "Searches: "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Serial Number, TID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Sales Order Number,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"PO and Builder/Lot"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Caps"& _ 
        " don't matter"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Separate multiple values with || (double pipes)")
      '
      'tSearch
      '
      Me.tSearch.Location = New System.Drawing.Point(96, 96)
      Me.tSearch.Name = "tSearch"
      Me.tSearch.Size = New System.Drawing.Size(278, 20)
      Me.tSearch.TabIndex = 4
      Me.ToolTip1.SetToolTip(Me.tSearch, "Searches: "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Serial Number, TID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Sales Order Number,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"PO and Builder/Lot,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Ticket Number"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Caps don't"& _ 
        " matter"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Separate multiple values with || (double pipes)")
      '
      'btnReset
      '
      Me.btnReset.Location = New System.Drawing.Point(464, 28)
      Me.btnReset.Name = "btnReset"
      Me.btnReset.Size = New System.Drawing.Size(67, 22)
      Me.btnReset.TabIndex = 13
      Me.btnReset.TabStop = false
      Me.btnReset.Text = "Reset"
      Me.ToolTip1.SetToolTip(Me.btnReset, "Set all filters to default")
      Me.btnReset.UseVisualStyleBackColor = true
      '
      'cmbLoc
      '
      Me.cmbLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cmbLoc.FormattingEnabled = true
      Me.cmbLoc.Items.AddRange(New Object() {"All", "01", "03", "04", "06", "07", "08"})
      Me.cmbLoc.Location = New System.Drawing.Point(380, 98)
      Me.cmbLoc.Name = "cmbLoc"
      Me.cmbLoc.Size = New System.Drawing.Size(59, 21)
      Me.cmbLoc.TabIndex = 6
      '
      'cmbStat
      '
      Me.cmbStat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cmbStat.DropDownWidth = 140
      Me.cmbStat.FormattingEnabled = true
      Me.cmbStat.Items.AddRange(New Object() {"All", "Initiated", "Quoted", "Ordered", "Complete", "Converted", "Submitted", "Cancelled", "Deleted", "Approve $$", "$$ Approved"})
      Me.cmbStat.Location = New System.Drawing.Point(618, 98)
      Me.cmbStat.Name = "cmbStat"
      Me.cmbStat.Size = New System.Drawing.Size(154, 21)
      Me.cmbStat.TabIndex = 10
      Me.ToolTip1.SetToolTip(Me.cmbStat, "All - Status intentionally excludes:"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   Cancelled"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   Complete "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   Deleted")
      '
      'cmbProd
      '
      Me.cmbProd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cmbProd.FormattingEnabled = true
      Me.cmbProd.Items.AddRange(New Object() {"All", "Pacific Series", "Direct Glass", "Niagara", "Atlantic Series", "Atl-Hybrid Series", "Caribbean Series", "Car-Hybrid Series", "Gulf Series", "EuroBypass", "EuroGlide", "Hybrid Series", "Radiant Series", "Rad-Hybrid Series", "Stock Glass"})
      Me.cmbProd.Location = New System.Drawing.Point(445, 98)
      Me.cmbProd.Name = "cmbProd"
      Me.cmbProd.Size = New System.Drawing.Size(167, 21)
      Me.cmbProd.TabIndex = 8
      '
      'Label4
      '
      Me.Label4.AutoSize = true
      Me.Label4.Location = New System.Drawing.Point(442, 78)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(44, 13)
      Me.Label4.TabIndex = 7
      Me.Label4.Text = "Product"
      '
      'Label5
      '
      Me.Label5.AutoSize = true
      Me.Label5.Location = New System.Drawing.Point(615, 78)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(37, 13)
      Me.Label5.TabIndex = 9
      Me.Label5.Text = "Status"
      Me.ToolTip1.SetToolTip(Me.Label5, "All - Status intentionally excludes:"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   Cancelled"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   Complete "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   Deleted")
      '
      'Label6
      '
      Me.Label6.AutoSize = true
      Me.Label6.Location = New System.Drawing.Point(377, 78)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(48, 13)
      Me.Label6.TabIndex = 5
      Me.Label6.Text = "Location"
      '
      'tCust
      '
      Me.tCust.Enabled = false
      Me.tCust.Location = New System.Drawing.Point(96, 28)
      Me.tCust.Name = "tCust"
      Me.tCust.Size = New System.Drawing.Size(278, 20)
      Me.tCust.TabIndex = 1
      '
      'lCust
      '
      Me.lCust.AutoSize = true
      Me.lCust.Location = New System.Drawing.Point(32, 28)
      Me.lCust.Name = "lCust"
      Me.lCust.Size = New System.Drawing.Size(51, 13)
      Me.lCust.TabIndex = 0
      Me.lCust.Text = "Customer"
      '
      'btnSubmit
      '
      Me.btnSubmit.Location = New System.Drawing.Point(778, 96)
      Me.btnSubmit.Name = "btnSubmit"
      Me.btnSubmit.Size = New System.Drawing.Size(78, 22)
      Me.btnSubmit.TabIndex = 11
      Me.btnSubmit.Text = "Submit"
      Me.ToolTip1.SetToolTip(Me.btnSubmit, "Reload list with current filters")
      Me.btnSubmit.UseVisualStyleBackColor = true
      '
      'lblCount
      '
      Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
      Me.lblCount.Location = New System.Drawing.Point(1420, 687)
      Me.lblCount.Name = "lblCount"
      Me.lblCount.Size = New System.Drawing.Size(70, 18)
      Me.lblCount.TabIndex = 34
      Me.lblCount.Text = "0"
      Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.lblCount, "Items in list")
      '
      'btnCustomer
      '
      Me.btnCustomer.Location = New System.Drawing.Point(380, 28)
      Me.btnCustomer.Name = "btnCustomer"
      Me.btnCustomer.Size = New System.Drawing.Size(78, 22)
      Me.btnCustomer.TabIndex = 2
      Me.btnCustomer.TabStop = false
      Me.btnCustomer.Text = "Select"
      Me.ToolTip1.SetToolTip(Me.btnCustomer, "Set all filters to default")
      Me.btnCustomer.UseVisualStyleBackColor = true
      '
      'Search_Help
      '
      Me.Search_Help.Image = CType(resources.GetObject("Search_Help.Image"),System.Drawing.Image)
      Me.Search_Help.Location = New System.Drawing.Point(59, 93)
      Me.Search_Help.Margin = New System.Windows.Forms.Padding(2)
      Me.Search_Help.Name = "Search_Help"
      Me.Search_Help.Size = New System.Drawing.Size(24, 23)
      Me.Search_Help.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
      Me.Search_Help.TabIndex = 131
      Me.Search_Help.TabStop = false
      Me.ToolTip1.SetToolTip(Me.Search_Help, "New Search Feature Help"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Double-Click to Open")
      '
      'btnExpBom
      '
      Me.btnExpBom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
      Me.btnExpBom.Location = New System.Drawing.Point(1382, 96)
      Me.btnExpBom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
      Me.btnExpBom.Name = "btnExpBom"
      Me.btnExpBom.Size = New System.Drawing.Size(108, 22)
      Me.btnExpBom.TabIndex = 133
      Me.btnExpBom.TabStop = false
      Me.btnExpBom.Text = "Export List"
      Me.ToolTip1.SetToolTip(Me.btnExpBom, "Export to Excel")
      Me.btnExpBom.UseVisualStyleBackColor = true
      '
      'lblNotice
      '
      Me.lblNotice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
      Me.lblNotice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
      Me.lblNotice.Location = New System.Drawing.Point(696, 26)
      Me.lblNotice.Name = "lblNotice"
      Me.lblNotice.Size = New System.Drawing.Size(794, 48)
      Me.lblNotice.TabIndex = 132
      Me.lblNotice.Text = "NOTICE"
      '
      'frmSearch
      '
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
      Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
      Me.BackColor = System.Drawing.SystemColors.Control
      Me.ClientSize = New System.Drawing.Size(1502, 733)
      Me.Controls.Add(Me.btnExpBom)
      Me.Controls.Add(Me.lblNotice)
      Me.Controls.Add(Me.Search_Help)
      Me.Controls.Add(Me.btnCustomer)
      Me.Controls.Add(Me.lblCount)
      Me.Controls.Add(Me.btnSubmit)
      Me.Controls.Add(Me.LV1)
      Me.Controls.Add(Me.tCust)
      Me.Controls.Add(Me.lCust)
      Me.Controls.Add(Me.Label6)
      Me.Controls.Add(Me.Label5)
      Me.Controls.Add(Me.Label4)
      Me.Controls.Add(Me.cmbProd)
      Me.Controls.Add(Me.cmbStat)
      Me.Controls.Add(Me.cmbLoc)
      Me.Controls.Add(Me.btnReset)
      Me.Controls.Add(Me.tSearch)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.Status1)
      Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
      Me.KeyPreview = true
      Me.Name = "frmSearch"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Search"
      Me.Popup.ResumeLayout(false)
      Me.Status1.ResumeLayout(false)
      Me.Status1.PerformLayout
      CType(Me.Search_Help,System.ComponentModel.ISupportInitialize).EndInit
      Me.ResumeLayout(false)
      Me.PerformLayout

End Sub
   Friend WithEvents LV1 As System.Windows.Forms.ListView
   Friend WithEvents Serial As System.Windows.Forms.ColumnHeader
   Friend WithEvents Product As System.Windows.Forms.ColumnHeader
   Friend WithEvents Status As System.Windows.Forms.ColumnHeader
   Friend WithEvents customer As System.Windows.Forms.ColumnHeader
   Friend WithEvents po_number As System.Windows.Forms.ColumnHeader
   Friend WithEvents Created_by As System.Windows.Forms.ColumnHeader
   Friend WithEvents Created_date As System.Windows.Forms.ColumnHeader
   Friend WithEvents Last_Maintained_by As System.Windows.Forms.ColumnHeader
   Friend WithEvents Last_maintained_date As System.Windows.Forms.ColumnHeader
   Friend WithEvents loc As System.Windows.Forms.ColumnHeader
   Friend WithEvents Status1 As System.Windows.Forms.StatusStrip
   Friend WithEvents ssName As System.Windows.Forms.ToolStripStatusLabel
   Friend WithEvents ssRole As System.Windows.Forms.ToolStripStatusLabel
   Friend WithEvents ssLocation As System.Windows.Forms.ToolStripStatusLabel
   Friend WithEvents ssEmail As System.Windows.Forms.ToolStripStatusLabel
   Friend WithEvents ssAccount As System.Windows.Forms.ToolStripStatusLabel
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents tSearch As System.Windows.Forms.TextBox
   Friend WithEvents btnReset As System.Windows.Forms.Button
   Friend WithEvents cmbLoc As System.Windows.Forms.ComboBox
   Friend WithEvents cmbStat As System.Windows.Forms.ComboBox
   Friend WithEvents cmbProd As System.Windows.Forms.ComboBox
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents Label5 As System.Windows.Forms.Label
   Friend WithEvents Label6 As System.Windows.Forms.Label
   Friend WithEvents tCust As System.Windows.Forms.TextBox
   Friend WithEvents lCust As System.Windows.Forms.Label
   Friend WithEvents Builder As System.Windows.Forms.ColumnHeader
   Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
   Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents ssVersion As System.Windows.Forms.ToolStripStatusLabel
   Friend WithEvents btnSubmit As System.Windows.Forms.Button
   Friend WithEvents team As System.Windows.Forms.ColumnHeader
   Friend WithEvents lblCount As System.Windows.Forms.Label
   Friend WithEvents ShipDate As System.Windows.Forms.ColumnHeader
   Friend WithEvents Qty As System.Windows.Forms.ColumnHeader
   Friend WithEvents TID As System.Windows.Forms.ColumnHeader
   Friend WithEvents btnCustomer As System.Windows.Forms.Button
   Friend WithEvents Popup As ContextMenuStrip
   Friend WithEvents mnuCopyCell As ToolStripMenuItem
   Friend WithEvents Search_Help As PictureBox
   Friend WithEvents lblNotice As Label
   Friend WithEvents btnExpBom As Button
   Friend WithEvents Ticket_Number As ColumnHeader
   Friend WithEvents BOM_Price As ColumnHeader
   Friend WithEvents Sales_Order As ColumnHeader
End Class
