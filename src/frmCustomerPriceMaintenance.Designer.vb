<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerPriceMaintenance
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
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.ColPartNum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColPrice = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BtnDeletePrice = New System.Windows.Forms.Button()
        Me.cmbParts = New System.Windows.Forms.ComboBox()
        Me.txtCustPrice = New System.Windows.Forms.TextBox()
        Me.lblPriceInput = New System.Windows.Forms.Label()
        Me.lblSelectPart = New System.Windows.Forms.Label()
        Me.btnAddPricing = New System.Windows.Forms.Button()
        Me.lblListTitle = New System.Windows.Forms.Label()
        Me.lblPricingHistoryReport = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbGrid = New System.Windows.Forms.ComboBox()
        Me.r1 = New System.Windows.Forms.RadioButton()
        Me.r2 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblExport = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LV1
        '
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColPartNum, Me.ColPrice})
        Me.LV1.FullRowSelect = True
        Me.LV1.HideSelection = False
        Me.LV1.Location = New System.Drawing.Point(12, 28)
        Me.LV1.MultiSelect = False
        Me.LV1.Name = "LV1"
        Me.LV1.Size = New System.Drawing.Size(310, 124)
        Me.LV1.TabIndex = 0
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'ColPartNum
        '
        Me.ColPartNum.Text = "Part Number"
        Me.ColPartNum.Width = 162
        '
        'ColPrice
        '
        Me.ColPrice.Text = "Net Price"
        Me.ColPrice.Width = 144
        '
        'BtnDeletePrice
        '
        Me.BtnDeletePrice.Location = New System.Drawing.Point(105, 158)
        Me.BtnDeletePrice.Name = "BtnDeletePrice"
        Me.BtnDeletePrice.Size = New System.Drawing.Size(130, 23)
        Me.BtnDeletePrice.TabIndex = 1
        Me.BtnDeletePrice.Text = "Delete Selected Pricing"
        Me.BtnDeletePrice.UseVisualStyleBackColor = True
        '
        'cmbParts
        '
        Me.cmbParts.FormattingEnabled = True
        Me.cmbParts.Location = New System.Drawing.Point(370, 44)
        Me.cmbParts.Name = "cmbParts"
        Me.cmbParts.Size = New System.Drawing.Size(149, 21)
        Me.cmbParts.TabIndex = 3
        '
        'txtCustPrice
        '
        Me.txtCustPrice.Location = New System.Drawing.Point(370, 133)
        Me.txtCustPrice.MaxLength = 10
        Me.txtCustPrice.Name = "txtCustPrice"
        Me.txtCustPrice.Size = New System.Drawing.Size(119, 20)
        Me.txtCustPrice.TabIndex = 6
        '
        'lblPriceInput
        '
        Me.lblPriceInput.AutoSize = True
        Me.lblPriceInput.Location = New System.Drawing.Point(367, 117)
        Me.lblPriceInput.Name = "lblPriceInput"
        Me.lblPriceInput.Size = New System.Drawing.Size(79, 13)
        Me.lblPriceInput.TabIndex = 5
        Me.lblPriceInput.Text = "Enter Net Price"
        '
        'lblSelectPart
        '
        Me.lblSelectPart.AutoSize = True
        Me.lblSelectPart.Location = New System.Drawing.Point(367, 28)
        Me.lblSelectPart.Name = "lblSelectPart"
        Me.lblSelectPart.Size = New System.Drawing.Size(149, 13)
        Me.lblSelectPart.TabIndex = 6
        Me.lblSelectPart.Text = "Select Inventory Part Number "
        '
        'btnAddPricing
        '
        Me.btnAddPricing.Location = New System.Drawing.Point(370, 158)
        Me.btnAddPricing.Name = "btnAddPricing"
        Me.btnAddPricing.Size = New System.Drawing.Size(149, 23)
        Me.btnAddPricing.TabIndex = 7
        Me.btnAddPricing.Text = "Add / Change Pricing"
        Me.btnAddPricing.UseVisualStyleBackColor = True
        '
        'lblListTitle
        '
        Me.lblListTitle.AutoSize = True
        Me.lblListTitle.Location = New System.Drawing.Point(9, 12)
        Me.lblListTitle.Name = "lblListTitle"
        Me.lblListTitle.Size = New System.Drawing.Size(123, 13)
        Me.lblListTitle.TabIndex = 8
        Me.lblListTitle.Text = "Current Customer Pricing"
        '
        'lblPricingHistoryReport
        '
        Me.lblPricingHistoryReport.BackColor = System.Drawing.SystemColors.Control
        Me.lblPricingHistoryReport.ForeColor = System.Drawing.Color.Blue
        Me.lblPricingHistoryReport.Location = New System.Drawing.Point(9, 202)
        Me.lblPricingHistoryReport.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPricingHistoryReport.Name = "lblPricingHistoryReport"
        Me.lblPricingHistoryReport.Size = New System.Drawing.Size(114, 13)
        Me.lblPricingHistoryReport.TabIndex = 57
        Me.lblPricingHistoryReport.Tag = ""
        Me.lblPricingHistoryReport.Text = "Pricing Change Report"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(367, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Select Grid Price Marker"
        '
        'cmbGrid
        '
        Me.cmbGrid.FormattingEnabled = True
        Me.cmbGrid.Location = New System.Drawing.Point(370, 94)
        Me.cmbGrid.Name = "cmbGrid"
        Me.cmbGrid.Size = New System.Drawing.Size(149, 21)
        Me.cmbGrid.TabIndex = 5
        '
        'r1
        '
        Me.r1.AutoSize = True
        Me.r1.Location = New System.Drawing.Point(352, 46)
        Me.r1.Margin = New System.Windows.Forms.Padding(2)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(14, 13)
        Me.r1.TabIndex = 2
        Me.r1.TabStop = True
        Me.r1.UseVisualStyleBackColor = True
        '
        'r2
        '
        Me.r2.AutoSize = True
        Me.r2.Location = New System.Drawing.Point(352, 97)
        Me.r2.Margin = New System.Windows.Forms.Padding(2)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(14, 13)
        Me.r2.TabIndex = 4
        Me.r2.TabStop = True
        Me.r2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(336, 194)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(215, 32)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Selecting an item with a price will offer an opportunity to change it to the new " &
    "price "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblExport
        '
        Me.lblExport.BackColor = System.Drawing.SystemColors.Control
        Me.lblExport.ForeColor = System.Drawing.Color.Blue
        Me.lblExport.Location = New System.Drawing.Point(208, 202)
        Me.lblExport.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.Size = New System.Drawing.Size(114, 13)
        Me.lblExport.TabIndex = 61
        Me.lblExport.Tag = ""
        Me.lblExport.Text = "Export Current Prices"
        '
        'frmCustomerPriceMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(563, 224)
        Me.Controls.Add(Me.lblExport)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.r2)
        Me.Controls.Add(Me.r1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbGrid)
        Me.Controls.Add(Me.lblPricingHistoryReport)
        Me.Controls.Add(Me.lblListTitle)
        Me.Controls.Add(Me.btnAddPricing)
        Me.Controls.Add(Me.lblSelectPart)
        Me.Controls.Add(Me.lblPriceInput)
        Me.Controls.Add(Me.txtCustPrice)
        Me.Controls.Add(Me.cmbParts)
        Me.Controls.Add(Me.BtnDeletePrice)
        Me.Controls.Add(Me.LV1)
        Me.Name = "frmCustomerPriceMaintenance"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer Price Maintenance"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LV1 As ListView
    Friend WithEvents ColPartNum As ColumnHeader
    Friend WithEvents ColPrice As ColumnHeader
    Friend WithEvents BtnDeletePrice As Button
    Friend WithEvents cmbParts As ComboBox
    Friend WithEvents txtCustPrice As TextBox
    Friend WithEvents lblPriceInput As Label
    Friend WithEvents lblSelectPart As Label
    Friend WithEvents btnAddPricing As Button
    Friend WithEvents lblListTitle As Label
    Friend WithEvents lblPricingHistoryReport As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbGrid As ComboBox
    Friend WithEvents r1 As RadioButton
    Friend WithEvents r2 As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents lblExport As Label
End Class
