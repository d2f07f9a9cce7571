<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewValidation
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
        Me.lblCustNumber = New System.Windows.Forms.Label()
        Me.tCust1 = New System.Windows.Forms.TextBox()
        Me.tCust2 = New System.Windows.Forms.TextBox()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.lblDW = New System.Windows.Forms.Label()
        Me.lblOW = New System.Windows.Forms.Label()
        Me.lblUH = New System.Windows.Forms.Label()
        Me.cmbOpt1 = New System.Windows.Forms.ComboBox()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.lblHardwareClr = New System.Windows.Forms.Label()
        Me.lblGlassClr = New System.Windows.Forms.Label()
        Me.lblOpt1 = New System.Windows.Forms.Label()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblSelectCust = New System.Windows.Forms.Label()
        Me.btnAttachments = New System.Windows.Forms.Button()
        Me.cmbOpt2 = New System.Windows.Forms.ComboBox()
        Me.lblopt2 = New System.Windows.Forms.Label()
        Me.cmbOpt3 = New System.Windows.Forms.ComboBox()
        Me.lblOpt3 = New System.Windows.Forms.Label()
        Me.pnlMeasurements = New System.Windows.Forms.Panel()
        Me.ckHandleLeft = New System.Windows.Forms.CheckBox()
        Me.lblDH = New System.Windows.Forms.Label()
        Me.txtDH = New QE_Creator.DimensionBox(Me.components)
        Me.txtUH = New QE_Creator.DimensionBox(Me.components)
        Me.txtDW = New QE_Creator.DimensionBox(Me.components)
        Me.txtTotal = New QE_Creator.DimensionBox(Me.components)
        Me.pnlMeasurements.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCustNumber
        '
        Me.lblCustNumber.AutoSize = True
        Me.lblCustNumber.Location = New System.Drawing.Point(31, 22)
        Me.lblCustNumber.Name = "lblCustNumber"
        Me.lblCustNumber.Size = New System.Drawing.Size(91, 13)
        Me.lblCustNumber.TabIndex = 0
        Me.lblCustNumber.Text = "Customer Number"
        '
        'tCust1
        '
        Me.tCust1.Enabled = False
        Me.tCust1.Location = New System.Drawing.Point(127, 19)
        Me.tCust1.Margin = New System.Windows.Forms.Padding(2)
        Me.tCust1.Name = "tCust1"
        Me.tCust1.Size = New System.Drawing.Size(46, 20)
        Me.tCust1.TabIndex = 1
        '
        'tCust2
        '
        Me.tCust2.Enabled = False
        Me.tCust2.Location = New System.Drawing.Point(127, 43)
        Me.tCust2.Margin = New System.Windows.Forms.Padding(2)
        Me.tCust2.Name = "tCust2"
        Me.tCust2.Size = New System.Drawing.Size(189, 20)
        Me.tCust2.TabIndex = 1
        '
        'lblCustName
        '
        Me.lblCustName.AutoSize = True
        Me.lblCustName.Location = New System.Drawing.Point(40, 46)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.Size = New System.Drawing.Size(82, 13)
        Me.lblCustName.TabIndex = 3
        Me.lblCustName.Text = "Customer Name"
        '
        'lblDW
        '
        Me.lblDW.AutoSize = True
        Me.lblDW.Location = New System.Drawing.Point(27, 18)
        Me.lblDW.Name = "lblDW"
        Me.lblDW.Size = New System.Drawing.Size(61, 13)
        Me.lblDW.TabIndex = 7
        Me.lblDW.Text = "Door Width"
        '
        'lblOW
        '
        Me.lblOW.AutoSize = True
        Me.lblOW.Location = New System.Drawing.Point(185, 18)
        Me.lblOW.Name = "lblOW"
        Me.lblOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOW.Size = New System.Drawing.Size(71, 13)
        Me.lblOW.TabIndex = 8
        Me.lblOW.Text = "Overall Width"
        '
        'lblUH
        '
        Me.lblUH.AutoSize = True
        Me.lblUH.Location = New System.Drawing.Point(184, 54)
        Me.lblUH.Name = "lblUH"
        Me.lblUH.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblUH.Size = New System.Drawing.Size(74, 13)
        Me.lblUH.TabIndex = 9
        Me.lblUH.Text = "Overall Height"
        '
        'cmbOpt1
        '
        Me.cmbOpt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpt1.DropDownWidth = 200
        Me.cmbOpt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOpt1.FormattingEnabled = True
        Me.cmbOpt1.Location = New System.Drawing.Point(127, 167)
        Me.cmbOpt1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbOpt1.Name = "cmbOpt1"
        Me.cmbOpt1.Size = New System.Drawing.Size(129, 23)
        Me.cmbOpt1.TabIndex = 4
        '
        'cmbColor
        '
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.DropDownWidth = 200
        Me.cmbColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Location = New System.Drawing.Point(127, 109)
        Me.cmbColor.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(129, 23)
        Me.cmbColor.TabIndex = 2
        '
        'cmbGlass
        '
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.DropDownWidth = 200
        Me.cmbGlass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Items.AddRange(New Object() {"Clear", "Satin Etched", "Low Iron", "Aquatex", "Pattern 62", "Rain"})
        Me.cmbGlass.Location = New System.Drawing.Point(127, 136)
        Me.cmbGlass.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(129, 23)
        Me.cmbGlass.TabIndex = 3
        '
        'lblHardwareClr
        '
        Me.lblHardwareClr.AutoSize = True
        Me.lblHardwareClr.Location = New System.Drawing.Point(42, 114)
        Me.lblHardwareClr.Name = "lblHardwareClr"
        Me.lblHardwareClr.Size = New System.Drawing.Size(80, 13)
        Me.lblHardwareClr.TabIndex = 13
        Me.lblHardwareClr.Text = "Hardware Color"
        '
        'lblGlassClr
        '
        Me.lblGlassClr.AutoSize = True
        Me.lblGlassClr.Location = New System.Drawing.Point(62, 141)
        Me.lblGlassClr.Name = "lblGlassClr"
        Me.lblGlassClr.Size = New System.Drawing.Size(60, 13)
        Me.lblGlassClr.TabIndex = 14
        Me.lblGlassClr.Text = "Glass Color"
        '
        'lblOpt1
        '
        Me.lblOpt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpt1.Location = New System.Drawing.Point(7, 167)
        Me.lblOpt1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOpt1.Name = "lblOpt1"
        Me.lblOpt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpt1.Size = New System.Drawing.Size(115, 18)
        Me.lblOpt1.TabIndex = 60
        Me.lblOpt1.Text = "Opt1"
        Me.lblOpt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckNORREVO
        '
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckNORREVO.Location = New System.Drawing.Point(6, 76)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckNORREVO.Size = New System.Drawing.Size(137, 19)
        Me.ckNORREVO.TabIndex = 1
        Me.ckNORREVO.Text = "NORREVO Glass &Protection"
        Me.ckNORREVO.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubmit.Location = New System.Drawing.Point(259, 380)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 8
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(178, 380)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblSelectCust
        '
        Me.lblSelectCust.AutoSize = True
        Me.lblSelectCust.ForeColor = System.Drawing.Color.Blue
        Me.lblSelectCust.Location = New System.Drawing.Point(196, 22)
        Me.lblSelectCust.Name = "lblSelectCust"
        Me.lblSelectCust.Size = New System.Drawing.Size(84, 13)
        Me.lblSelectCust.TabIndex = 0
        Me.lblSelectCust.Text = "Select Customer"
        '
        'btnAttachments
        '
        Me.btnAttachments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAttachments.Location = New System.Drawing.Point(12, 380)
        Me.btnAttachments.Name = "btnAttachments"
        Me.btnAttachments.Size = New System.Drawing.Size(75, 23)
        Me.btnAttachments.TabIndex = 10
        Me.btnAttachments.Text = "Attachments"
        Me.btnAttachments.UseVisualStyleBackColor = True
        '
        'cmbOpt2
        '
        Me.cmbOpt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpt2.DropDownWidth = 200
        Me.cmbOpt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOpt2.FormattingEnabled = True
        Me.cmbOpt2.Location = New System.Drawing.Point(127, 194)
        Me.cmbOpt2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbOpt2.Name = "cmbOpt2"
        Me.cmbOpt2.Size = New System.Drawing.Size(129, 23)
        Me.cmbOpt2.TabIndex = 5
        '
        'lblopt2
        '
        Me.lblopt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblopt2.Location = New System.Drawing.Point(7, 197)
        Me.lblopt2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblopt2.Name = "lblopt2"
        Me.lblopt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblopt2.Size = New System.Drawing.Size(115, 15)
        Me.lblopt2.TabIndex = 62
        Me.lblopt2.Text = "Opt2"
        Me.lblopt2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbOpt3
        '
        Me.cmbOpt3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpt3.DropDownWidth = 200
        Me.cmbOpt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOpt3.FormattingEnabled = True
        Me.cmbOpt3.Location = New System.Drawing.Point(127, 221)
        Me.cmbOpt3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbOpt3.Name = "cmbOpt3"
        Me.cmbOpt3.Size = New System.Drawing.Size(129, 23)
        Me.cmbOpt3.TabIndex = 6
        '
        'lblOpt3
        '
        Me.lblOpt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpt3.Location = New System.Drawing.Point(7, 224)
        Me.lblOpt3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOpt3.Name = "lblOpt3"
        Me.lblOpt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpt3.Size = New System.Drawing.Size(115, 15)
        Me.lblOpt3.TabIndex = 64
        Me.lblOpt3.Text = "Opt3"
        Me.lblOpt3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlMeasurements
        '
        Me.pnlMeasurements.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlMeasurements.Controls.Add(Me.ckHandleLeft)
        Me.pnlMeasurements.Controls.Add(Me.lblDH)
        Me.pnlMeasurements.Controls.Add(Me.txtDH)
        Me.pnlMeasurements.Controls.Add(Me.lblDW)
        Me.pnlMeasurements.Controls.Add(Me.txtUH)
        Me.pnlMeasurements.Controls.Add(Me.txtDW)
        Me.pnlMeasurements.Controls.Add(Me.txtTotal)
        Me.pnlMeasurements.Controls.Add(Me.lblOW)
        Me.pnlMeasurements.Controls.Add(Me.lblUH)
        Me.pnlMeasurements.Location = New System.Drawing.Point(6, 247)
        Me.pnlMeasurements.Name = "pnlMeasurements"
        Me.pnlMeasurements.Size = New System.Drawing.Size(332, 121)
        Me.pnlMeasurements.TabIndex = 7
        '
        'ckHandleLeft
        '
        Me.ckHandleLeft.AutoSize = True
        Me.ckHandleLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckHandleLeft.Location = New System.Drawing.Point(37, 86)
        Me.ckHandleLeft.Name = "ckHandleLeft"
        Me.ckHandleLeft.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckHandleLeft.Size = New System.Drawing.Size(89, 19)
        Me.ckHandleLeft.TabIndex = 4
        Me.ckHandleLeft.Text = "&Handle Left"
        Me.ckHandleLeft.UseVisualStyleBackColor = True
        '
        'lblDH
        '
        Me.lblDH.AutoSize = True
        Me.lblDH.Location = New System.Drawing.Point(27, 54)
        Me.lblDH.Name = "lblDH"
        Me.lblDH.Size = New System.Drawing.Size(64, 13)
        Me.lblDH.TabIndex = 11
        Me.lblDH.Text = "Door Height"
        '
        'txtDH
        '
        Me.txtDH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtDH.ForeColor = System.Drawing.Color.Black
        Me.txtDH.Location = New System.Drawing.Point(93, 48)
        Me.txtDH.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDH.Name = "txtDH"
        Me.txtDH.Size = New System.Drawing.Size(65, 23)
        Me.txtDH.TabIndex = 2
        Me.txtDH.Text = "0"
        '
        'txtUH
        '
        Me.txtUH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUH.ForeColor = System.Drawing.Color.Black
        Me.txtUH.Location = New System.Drawing.Point(259, 48)
        Me.txtUH.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUH.Name = "txtUH"
        Me.txtUH.Size = New System.Drawing.Size(65, 23)
        Me.txtUH.TabIndex = 3
        Me.txtUH.Text = "0"
        '
        'txtDW
        '
        Me.txtDW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtDW.ForeColor = System.Drawing.Color.Black
        Me.txtDW.Location = New System.Drawing.Point(93, 12)
        Me.txtDW.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDW.Name = "txtDW"
        Me.txtDW.Size = New System.Drawing.Size(65, 23)
        Me.txtDW.TabIndex = 0
        Me.txtDW.Text = "0"
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.ForeColor = System.Drawing.Color.Black
        Me.txtTotal.Location = New System.Drawing.Point(259, 12)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(65, 23)
        Me.txtTotal.TabIndex = 1
        Me.txtTotal.Text = "0"
        '
        'frmNewValidation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 415)
        Me.Controls.Add(Me.pnlMeasurements)
        Me.Controls.Add(Me.cmbOpt3)
        Me.Controls.Add(Me.lblOpt3)
        Me.Controls.Add(Me.cmbOpt2)
        Me.Controls.Add(Me.lblopt2)
        Me.Controls.Add(Me.btnAttachments)
        Me.Controls.Add(Me.lblSelectCust)
        Me.Controls.Add(Me.cmbOpt1)
        Me.Controls.Add(Me.lblOpt1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.ckNORREVO)
        Me.Controls.Add(Me.lblGlassClr)
        Me.Controls.Add(Me.lblHardwareClr)
        Me.Controls.Add(Me.cmbColor)
        Me.Controls.Add(Me.cmbGlass)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.tCust2)
        Me.Controls.Add(Me.tCust1)
        Me.Controls.Add(Me.lblCustNumber)
        Me.Name = "frmNewValidation"
        Me.ShowIcon = False
        Me.Text = "Order Validation"
        Me.pnlMeasurements.ResumeLayout(False)
        Me.pnlMeasurements.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCustNumber As Label
    Friend WithEvents tCust1 As TextBox
    Friend WithEvents tCust2 As TextBox
    Friend WithEvents lblCustName As Label
    Friend WithEvents txtTotal As DimensionBox
    Friend WithEvents txtDW As DimensionBox
    Friend WithEvents txtUH As DimensionBox
    Friend WithEvents lblDW As Label
    Friend WithEvents lblOW As Label
    Friend WithEvents lblUH As Label
    Friend WithEvents cmbOpt1 As ComboBox
    Friend WithEvents cmbColor As ComboBox
    Friend WithEvents cmbGlass As ComboBox
    Friend WithEvents lblHardwareClr As Label
    Friend WithEvents lblGlassClr As Label
    Friend WithEvents lblOpt1 As Label
    Friend WithEvents ckNORREVO As CheckBox
    Friend WithEvents btnSubmit As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblSelectCust As Label
    Friend WithEvents btnAttachments As Button
    Friend WithEvents cmbOpt2 As ComboBox
    Friend WithEvents lblopt2 As Label
    Friend WithEvents cmbOpt3 As ComboBox
    Friend WithEvents lblOpt3 As Label
    Friend WithEvents pnlMeasurements As Panel
    Friend WithEvents lblDH As Label
    Friend WithEvents txtDH As DimensionBox
    Friend WithEvents ckHandleLeft As CheckBox
End Class
