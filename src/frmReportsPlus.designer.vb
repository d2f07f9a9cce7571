<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportsPlus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportsPlus))
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblContractActivity = New System.Windows.Forms.Label()
        Me.lblContractReview = New System.Windows.Forms.Label()
        Me.lblContractChanges = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblContractInactive = New System.Windows.Forms.Label()
        Me.lblCustInfo = New System.Windows.Forms.Label()
        Me.lblItemPrice = New System.Windows.Forms.Label()
        Me.lblItemPriceChange = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'dt2
        '
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt2.Location = New System.Drawing.Point(82, 72)
        Me.dt2.Margin = New System.Windows.Forms.Padding(2)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(76, 20)
        Me.dt2.TabIndex = 9
        '
        'dt1
        '
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(82, 49)
        Me.dt1.Margin = New System.Windows.Forms.Padding(2)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(76, 20)
        Me.dt1.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 72)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "And"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 49)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Between "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Selection Criteria"
        '
        'lblContractActivity
        '
        Me.lblContractActivity.ForeColor = System.Drawing.Color.Blue
        Me.lblContractActivity.Location = New System.Drawing.Point(11, 154)
        Me.lblContractActivity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblContractActivity.Name = "lblContractActivity"
        Me.lblContractActivity.Size = New System.Drawing.Size(226, 15)
        Me.lblContractActivity.TabIndex = 49
        Me.lblContractActivity.Tag = ""
        Me.lblContractActivity.Text = "Contract Activity within Date Range"
        Me.ToolTip1.SetToolTip(Me.lblContractActivity, "Contracts Ordered " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Within Date Range")
        '
        'lblContractReview
        '
        Me.lblContractReview.ForeColor = System.Drawing.Color.Blue
        Me.lblContractReview.Location = New System.Drawing.Point(11, 108)
        Me.lblContractReview.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblContractReview.Name = "lblContractReview"
        Me.lblContractReview.Size = New System.Drawing.Size(226, 15)
        Me.lblContractReview.TabIndex = 50
        Me.lblContractReview.Tag = ""
        Me.lblContractReview.Text = "Contracts in the System"
        '
        'lblContractChanges
        '
        Me.lblContractChanges.ForeColor = System.Drawing.Color.Blue
        Me.lblContractChanges.Location = New System.Drawing.Point(11, 131)
        Me.lblContractChanges.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblContractChanges.Name = "lblContractChanges"
        Me.lblContractChanges.Size = New System.Drawing.Size(226, 15)
        Me.lblContractChanges.TabIndex = 51
        Me.lblContractChanges.Tag = ""
        Me.lblContractChanges.Text = "Contract Change Logs"
        Me.ToolTip1.SetToolTip(Me.lblContractChanges, "All Changes Logged")
        '
        'lblContractInactive
        '
        Me.lblContractInactive.ForeColor = System.Drawing.Color.Blue
        Me.lblContractInactive.Location = New System.Drawing.Point(11, 177)
        Me.lblContractInactive.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblContractInactive.Name = "lblContractInactive"
        Me.lblContractInactive.Size = New System.Drawing.Size(226, 15)
        Me.lblContractInactive.TabIndex = 52
        Me.lblContractInactive.Tag = ""
        Me.lblContractInactive.Text = "Inactive Contracts, No Orders"
        Me.ToolTip1.SetToolTip(Me.lblContractInactive, "Contracts Ordered " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Within Date Range")
        '
        'lblCustInfo
        '
        Me.lblCustInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblCustInfo.Location = New System.Drawing.Point(241, 108)
        Me.lblCustInfo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCustInfo.Name = "lblCustInfo"
        Me.lblCustInfo.Size = New System.Drawing.Size(226, 15)
        Me.lblCustInfo.TabIndex = 53
        Me.lblCustInfo.Tag = ""
        Me.lblCustInfo.Text = "Customer Info Change Logs"
        '
        'lblItemPrice
        '
        Me.lblItemPrice.ForeColor = System.Drawing.Color.Blue
        Me.lblItemPrice.Location = New System.Drawing.Point(241, 154)
        Me.lblItemPrice.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblItemPrice.Name = "lblItemPrice"
        Me.lblItemPrice.Size = New System.Drawing.Size(226, 15)
        Me.lblItemPrice.TabIndex = 54
        Me.lblItemPrice.Tag = ""
        Me.lblItemPrice.Text = "Customer Item Pricing in the System"
        '
        'lblItemPriceChange
        '
        Me.lblItemPriceChange.ForeColor = System.Drawing.Color.Blue
        Me.lblItemPriceChange.Location = New System.Drawing.Point(241, 177)
        Me.lblItemPriceChange.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblItemPriceChange.Name = "lblItemPriceChange"
        Me.lblItemPriceChange.Size = New System.Drawing.Size(226, 15)
        Me.lblItemPriceChange.TabIndex = 55
        Me.lblItemPriceChange.Tag = ""
        Me.lblItemPriceChange.Text = "Customer Item Pricing Change Logs"
        '
        'frmReportsPlus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 214)
        Me.Controls.Add(Me.lblItemPriceChange)
        Me.Controls.Add(Me.lblItemPrice)
        Me.Controls.Add(Me.lblCustInfo)
        Me.Controls.Add(Me.lblContractInactive)
        Me.Controls.Add(Me.lblContractChanges)
        Me.Controls.Add(Me.lblContractReview)
        Me.Controls.Add(Me.lblContractActivity)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportsPlus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer Pricing & Change Reports"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dt2 As DateTimePicker
    Friend WithEvents dt1 As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblContractActivity As Label
    Friend WithEvents lblContractReview As Label
    Friend WithEvents lblContractChanges As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblContractInactive As Label
    Friend WithEvents lblCustInfo As Label
    Friend WithEvents lblItemPrice As Label
    Friend WithEvents lblItemPriceChange As Label
End Class
