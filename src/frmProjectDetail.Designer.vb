<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectDetail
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
        Me.lblSerial = New System.Windows.Forms.Label()
        Me.lblProID = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbCopy = New System.Windows.Forms.ComboBox()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbProName = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtColors = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDisc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBomPrice = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtBuildAt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbDeliverTo = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDeliveries = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDistance = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDelCharge = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtMinOrder = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.dtAward = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.cmbStatus2 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtInternal = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblSerial
        '
        Me.lblSerial.AutoSize = True
        Me.lblSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerial.Location = New System.Drawing.Point(20, 15)
        Me.lblSerial.Text = "Serial"
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.TabIndex = 0
        '
        'lblProID
        '
        Me.lblProID.AutoSize = True
        Me.lblProID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProID.Location = New System.Drawing.Point(450, 15)
        Me.lblProID.Text = ""
        Me.lblProID.Name = "lblProID"
        Me.lblProID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 48)
        Me.Label1.Text = "Copy From"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        '
        'cmbCopy
        '
        Me.cmbCopy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCopy.FormattingEnabled = True
        Me.cmbCopy.Location = New System.Drawing.Point(150, 45)
        Me.cmbCopy.Size = New System.Drawing.Size(420, 24)
        Me.cmbCopy.Name = "cmbCopy"
        Me.cmbCopy.TabIndex = 3
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(580, 43)
        Me.btnCopy.Size = New System.Drawing.Size(70, 28)
        Me.btnCopy.Text = "Co&py"
        Me.btnCopy.CausesValidation = False
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.TabIndex = 4
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 83)
        Me.Label2.Text = "Project Name"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 5
        '
        'cmbProName
        '
        Me.cmbProName.FormattingEnabled = True
        Me.cmbProName.Location = New System.Drawing.Point(150, 80)
        Me.cmbProName.Size = New System.Drawing.Size(420, 24)
        Me.cmbProName.MaxLength = 100
        Me.cmbProName.Name = "cmbProName"
        Me.cmbProName.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 113)
        Me.Label3.Text = "Contact"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 7
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(150, 110)
        Me.txtContact.Size = New System.Drawing.Size(200, 22)
        Me.txtContact.MaxLength = 100
        Me.txtContact.Name = "txtContact"
        Me.txtContact.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(380, 113)
        Me.Label4.Text = "Email"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(450, 110)
        Me.txtEmail.Size = New System.Drawing.Size(200, 22)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 143)
        Me.Label5.Text = "Colors"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 11
        '
        'txtColors
        '
        Me.txtColors.Location = New System.Drawing.Point(150, 140)
        Me.txtColors.Size = New System.Drawing.Size(500, 22)
        Me.txtColors.MaxLength = 100
        Me.txtColors.Name = "txtColors"
        Me.txtColors.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 173)
        Me.Label6.Text = "Unit Description"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 13
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(150, 170)
        Me.txtDesc.Size = New System.Drawing.Size(500, 22)
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.TabStop = False
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 203)
        Me.Label7.Text = "Project Qty"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 15
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(150, 200)
        Me.txtQty.Size = New System.Drawing.Size(70, 22)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(240, 203)
        Me.Label8.Text = "Qty Discount %"
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 17
        '
        'txtDisc
        '
        Me.txtDisc.Location = New System.Drawing.Point(350, 200)
        Me.txtDisc.Size = New System.Drawing.Size(60, 22)
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(440, 203)
        Me.Label9.Text = "BOM Price Each"
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 19
        '
        'lblBomPrice
        '
        Me.lblBomPrice.AutoSize = True
        Me.lblBomPrice.Location = New System.Drawing.Point(560, 203)
        Me.lblBomPrice.Text = "0.00"
        Me.lblBomPrice.Name = "lblBomPrice"
        Me.lblBomPrice.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(20, 233)
        Me.Label10.Text = "Price Each"
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 21
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(150, 230)
        Me.txtPrice.Size = New System.Drawing.Size(90, 22)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(260, 233)
        Me.Label11.Text = "Build At"
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 23
        '
        'txtBuildAt
        '
        Me.txtBuildAt.Location = New System.Drawing.Point(350, 230)
        Me.txtBuildAt.Size = New System.Drawing.Size(60, 22)
        Me.txtBuildAt.MaxLength = 20
        Me.txtBuildAt.Name = "txtBuildAt"
        Me.txtBuildAt.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(20, 263)
        Me.Label12.Text = "Deliver To"
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 25
        '
        'cmbDeliverTo
        '
        Me.cmbDeliverTo.FormattingEnabled = True
        Me.cmbDeliverTo.Items.AddRange(New Object() {"Branch", "Jobsite"})
        Me.cmbDeliverTo.Location = New System.Drawing.Point(150, 260)
        Me.cmbDeliverTo.Size = New System.Drawing.Size(150, 24)
        Me.cmbDeliverTo.Name = "cmbDeliverTo"
        Me.cmbDeliverTo.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(330, 263)
        Me.Label13.Text = "Deliveries"
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 27
        '
        'txtDeliveries
        '
        Me.txtDeliveries.Location = New System.Drawing.Point(420, 260)
        Me.txtDeliveries.Size = New System.Drawing.Size(90, 22)
        Me.txtDeliveries.MaxLength = 50
        Me.txtDeliveries.Name = "txtDeliveries"
        Me.txtDeliveries.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 293)
        Me.Label14.Text = "Address"
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 29
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(150, 290)
        Me.txtAddress.Size = New System.Drawing.Size(500, 22)
        Me.txtAddress.MaxLength = 100
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 323)
        Me.Label15.Text = "City"
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 31
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(150, 320)
        Me.txtCity.Size = New System.Drawing.Size(200, 22)
        Me.txtCity.MaxLength = 50
        Me.txtCity.Name = "txtCity"
        Me.txtCity.TabIndex = 32
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(370, 323)
        Me.Label16.Text = "State"
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 33
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(420, 320)
        Me.txtState.Size = New System.Drawing.Size(50, 22)
        Me.txtState.MaxLength = 20
        Me.txtState.Name = "txtState"
        Me.txtState.TabIndex = 34
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(490, 323)
        Me.Label17.Text = "Zip"
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 35
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(530, 320)
        Me.txtZip.Size = New System.Drawing.Size(120, 22)
        Me.txtZip.MaxLength = 20
        Me.txtZip.Name = "txtZip"
        Me.txtZip.TabIndex = 36
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 353)
        Me.Label18.Text = "Distance"
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 37
        '
        'txtDistance
        '
        Me.txtDistance.Location = New System.Drawing.Point(150, 350)
        Me.txtDistance.Size = New System.Drawing.Size(70, 22)
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.TabIndex = 38
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(240, 353)
        Me.Label19.Text = "Delivery Charge"
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 39
        '
        'txtDelCharge
        '
        Me.txtDelCharge.Location = New System.Drawing.Point(360, 350)
        Me.txtDelCharge.Size = New System.Drawing.Size(80, 22)
        Me.txtDelCharge.Name = "txtDelCharge"
        Me.txtDelCharge.TabIndex = 40
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(470, 353)
        Me.Label20.Text = "Min Order"
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 41
        '
        'txtMinOrder
        '
        Me.txtMinOrder.Location = New System.Drawing.Point(570, 350)
        Me.txtMinOrder.Size = New System.Drawing.Size(80, 22)
        Me.txtMinOrder.Name = "txtMinOrder"
        Me.txtMinOrder.TabIndex = 42
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(20, 385)
        Me.Label21.Text = "Expected Award"
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 43
        '
        'dtAward
        '
        Me.dtAward.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtAward.Location = New System.Drawing.Point(150, 382)
        Me.dtAward.ShowCheckBox = True
        Me.dtAward.Size = New System.Drawing.Size(150, 22)
        Me.dtAward.Name = "dtAward"
        Me.dtAward.TabIndex = 44
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(330, 385)
        Me.Label22.Text = "Status"
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 45
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"Bidding", "Awarded", "In Progress"})
        Me.cmbStatus.Location = New System.Drawing.Point(390, 382)
        Me.cmbStatus.Size = New System.Drawing.Size(120, 24)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.TabIndex = 46
        '
        'cmbStatus2
        '
        Me.cmbStatus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus2.FormattingEnabled = True
        Me.cmbStatus2.Items.AddRange(New Object() {"Uncommitted", "Committed"})
        Me.cmbStatus2.Location = New System.Drawing.Point(520, 382)
        Me.cmbStatus2.Size = New System.Drawing.Size(130, 24)
        Me.cmbStatus2.Name = "cmbStatus2"
        Me.cmbStatus2.TabIndex = 47
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(20, 418)
        Me.Label23.Text = "Comment"
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 48
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(150, 415)
        Me.txtComment.Multiline = True
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(500, 70)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.TabIndex = 49
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(20, 498)
        Me.Label24.Text = "Internal Comment"
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 50
        '
        'txtInternal
        '
        Me.txtInternal.Location = New System.Drawing.Point(150, 495)
        Me.txtInternal.Multiline = True
        Me.txtInternal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInternal.Size = New System.Drawing.Size(500, 50)
        Me.txtInternal.Name = "txtInternal"
        Me.txtInternal.TabIndex = 51
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(490, 560)
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 52
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(573, 560)
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.Text = "&Save"
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 53
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmProjectDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 605)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtInternal)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmbStatus2)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.dtAward)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtMinOrder)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtDelCharge)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtDistance)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtDeliveries)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbDeliverTo)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtBuildAt)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblBomPrice)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDisc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtColors)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbProName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.cmbCopy)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblProID)
        Me.Controls.Add(Me.lblSerial)
        Me.KeyPreview = True
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmProjectDetail"
        Me.ShowIcon = False
        Me.Text = "Project Quote"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSerial As Label
    Friend WithEvents lblProID As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbCopy As ComboBox
    Friend WithEvents btnCopy As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbProName As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtContact As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtColors As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtDesc As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtQty As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtDisc As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents lblBomPrice As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtPrice As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtBuildAt As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cmbDeliverTo As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtDeliveries As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtCity As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents txtState As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtZip As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txtDistance As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtDelCharge As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtMinOrder As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents dtAward As DateTimePicker
    Friend WithEvents Label22 As Label
    Friend WithEvents cmbStatus As ComboBox
    Friend WithEvents cmbStatus2 As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents txtComment As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents txtInternal As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
End Class
