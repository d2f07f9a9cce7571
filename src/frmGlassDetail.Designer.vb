<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGlassDetail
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtShape = New System.Windows.Forms.TextBox()
        Me.txtNote1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.btnNextSave = New System.Windows.Forms.Button()
        Me.bP = New System.Windows.Forms.Button()
        Me.bM = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.ckLeaveInReview = New System.Windows.Forms.CheckBox()
        Me.pnlOrder = New System.Windows.Forms.Panel()
        Me.ckRush = New System.Windows.Forms.CheckBox()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.txtItem = New QE_Creator.cIntegerBox(Me.components)
        Me.dtDueDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtOrdered = New System.Windows.Forms.DateTimePicker()
        Me.cmbBranch = New System.Windows.Forms.ComboBox()
        Me.txtNote2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlGInfo = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblGlass = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.cmbThick = New System.Windows.Forms.ComboBox()
        Me.pnlDim = New System.Windows.Forms.Panel()
        Me.txtProcess = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtEdge = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.labelS2 = New System.Windows.Forms.Label()
        Me.labelS1 = New System.Windows.Forms.Label()
        Me.labelTop = New System.Windows.Forms.Label()
        Me.labelRight = New System.Windows.Forms.Label()
        Me.labelLeft = New System.Windows.Forms.Label()
        Me.labelBase = New System.Windows.Forms.Label()
        Me.inputS2 = New QE_Creator.DimensionBox(Me.components)
        Me.inputS1 = New QE_Creator.DimensionBox(Me.components)
        Me.inputTop = New QE_Creator.DimensionBox(Me.components)
        Me.inputRight = New QE_Creator.DimensionBox(Me.components)
        Me.inputLeft = New QE_Creator.DimensionBox(Me.components)
        Me.inputBase = New QE_Creator.DimensionBox(Me.components)
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.pShape = New System.Windows.Forms.PictureBox()
        Me.txtWeight = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblEntered = New System.Windows.Forms.Label()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtBlockH = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtBlockW = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblGlassID = New System.Windows.Forms.Label()
        Me.lblEnteredBy = New System.Windows.Forms.Label()
        Me.txtMiter = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPolish = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlSave = New System.Windows.Forms.Panel()
        Me.pnlOrder.SuspendLayout()
        Me.pnlGInfo.SuspendLayout()
        Me.pnlDim.SuspendLayout()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSave.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtShape
        '
        Me.txtShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShape.Location = New System.Drawing.Point(400, 30)
        Me.txtShape.Name = "txtShape"
        Me.txtShape.Size = New System.Drawing.Size(52, 27)
        Me.txtShape.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtShape, "Double-Click " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For Select Window")
        '
        'txtNote1
        '
        Me.txtNote1.Location = New System.Drawing.Point(346, 36)
        Me.txtNote1.Name = "txtNote1"
        Me.txtNote1.Size = New System.Drawing.Size(184, 22)
        Me.txtNote1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtNote1, "REMAKE or RUSH")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(266, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Note"
        Me.ToolTip1.SetToolTip(Me.Label4, "REMAKE or RUSH")
        '
        'txtQty
        '
        Me.txtQty.Enabled = False
        Me.txtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(6, 30)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(43, 27)
        Me.txtQty.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtQty, "Double-Click " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For Select Window")
        '
        'btnNextSave
        '
        Me.btnNextSave.Enabled = False
        Me.btnNextSave.Location = New System.Drawing.Point(592, 102)
        Me.btnNextSave.Name = "btnNextSave"
        Me.btnNextSave.Size = New System.Drawing.Size(141, 22)
        Me.btnNextSave.TabIndex = 3
        Me.btnNextSave.Text = "Save & Next"
        Me.ToolTip1.SetToolTip(Me.btnNextSave, "Next REVIEW item")
        Me.btnNextSave.UseMnemonic = False
        Me.btnNextSave.UseVisualStyleBackColor = True
        '
        'bP
        '
        Me.bP.Location = New System.Drawing.Point(493, 94)
        Me.bP.Name = "bP"
        Me.bP.Size = New System.Drawing.Size(20, 20)
        Me.bP.TabIndex = 155
        Me.bP.Text = "+"
        Me.bP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bP, "One Day After")
        Me.bP.UseVisualStyleBackColor = True
        '
        'bM
        '
        Me.bM.Location = New System.Drawing.Point(467, 94)
        Me.bM.Name = "bM"
        Me.bM.Size = New System.Drawing.Size(20, 20)
        Me.bM.TabIndex = 154
        Me.bM.Text = "-"
        Me.bM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bM, "One Day Before")
        Me.bM.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(592, 74)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(141, 22)
        Me.btnNext.TabIndex = 39
        Me.btnNext.Text = "Next"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Next REVIEW item")
        Me.btnNext.UseMnemonic = False
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(9, 73)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(141, 22)
        Me.btnBack.TabIndex = 40
        Me.btnBack.Text = "Back"
        Me.ToolTip1.SetToolTip(Me.btnBack, "Next REVIEW item")
        Me.btnBack.UseMnemonic = False
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'ckLeaveInReview
        '
        Me.ckLeaveInReview.AutoSize = True
        Me.ckLeaveInReview.Location = New System.Drawing.Point(444, 102)
        Me.ckLeaveInReview.Name = "ckLeaveInReview"
        Me.ckLeaveInReview.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckLeaveInReview.Size = New System.Drawing.Size(147, 21)
        Me.ckLeaveInReview.TabIndex = 41
        Me.ckLeaveInReview.Text = "Leave for REVIEW"
        Me.ToolTip1.SetToolTip(Me.ckLeaveInReview, "Leave in REVIEW Status" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save without setting to Ordered")
        Me.ckLeaveInReview.UseVisualStyleBackColor = True
        '
        'pnlOrder
        '
        Me.pnlOrder.Controls.Add(Me.ckRush)
        Me.pnlOrder.Controls.Add(Me.ckNORREVO)
        Me.pnlOrder.Controls.Add(Me.bP)
        Me.pnlOrder.Controls.Add(Me.bM)
        Me.pnlOrder.Controls.Add(Me.txtItem)
        Me.pnlOrder.Controls.Add(Me.dtDueDate)
        Me.pnlOrder.Controls.Add(Me.Label6)
        Me.pnlOrder.Controls.Add(Me.dtOrdered)
        Me.pnlOrder.Controls.Add(Me.cmbBranch)
        Me.pnlOrder.Controls.Add(Me.txtNote2)
        Me.pnlOrder.Controls.Add(Me.Label5)
        Me.pnlOrder.Controls.Add(Me.txtNote1)
        Me.pnlOrder.Controls.Add(Me.Label4)
        Me.pnlOrder.Controls.Add(Me.Label3)
        Me.pnlOrder.Controls.Add(Me.txtSerial)
        Me.pnlOrder.Controls.Add(Me.Label2)
        Me.pnlOrder.Controls.Add(Me.Label1)
        Me.pnlOrder.Location = New System.Drawing.Point(12, 12)
        Me.pnlOrder.Name = "pnlOrder"
        Me.pnlOrder.Size = New System.Drawing.Size(533, 117)
        Me.pnlOrder.TabIndex = 0
        '
        'ckRush
        '
        Me.ckRush.AutoSize = True
        Me.ckRush.Location = New System.Drawing.Point(346, 7)
        Me.ckRush.Name = "ckRush"
        Me.ckRush.Size = New System.Drawing.Size(63, 21)
        Me.ckRush.TabIndex = 5
        Me.ckRush.Text = "Rush"
        Me.ckRush.UseVisualStyleBackColor = True
        '
        'ckNORREVO
        '
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Location = New System.Drawing.Point(415, 7)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.Size = New System.Drawing.Size(51, 21)
        Me.ckNORREVO.TabIndex = 4
        Me.ckNORREVO.Text = "NORREVO"
        Me.ckNORREVO.UseVisualStyleBackColor = True
        '
        'txtItem
        '
        Me.txtItem.Enabled = False
        Me.txtItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem.ForeColor = System.Drawing.Color.Black
        Me.txtItem.Location = New System.Drawing.Point(221, 39)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(36, 22)
        Me.txtItem.TabIndex = 2
        Me.txtItem.Text = "0"
        '
        'dtDueDate
        '
        Me.dtDueDate.CustomFormat = "MM/dd"
        Me.dtDueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDueDate.Location = New System.Drawing.Point(346, 92)
        Me.dtDueDate.Name = "dtDueDate"
        Me.dtDueDate.Size = New System.Drawing.Size(111, 22)
        Me.dtDueDate.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(266, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Due Date"
        '
        'dtOrdered
        '
        Me.dtOrdered.Enabled = False
        Me.dtOrdered.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtOrdered.Location = New System.Drawing.Point(101, 67)
        Me.dtOrdered.Name = "dtOrdered"
        Me.dtOrdered.Size = New System.Drawing.Size(111, 22)
        Me.dtOrdered.TabIndex = 3
        '
        'cmbBranch
        '
        Me.cmbBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBranch.FormattingEnabled = True
        Me.cmbBranch.Items.AddRange(New Object() {"01 - Sarasota", "03 - Marietta", "04 - Murfreesboro", "06 - Albemarle", "07 - Port Orange"})
        Me.cmbBranch.Location = New System.Drawing.Point(101, 8)
        Me.cmbBranch.Name = "cmbBranch"
        Me.cmbBranch.Size = New System.Drawing.Size(156, 24)
        Me.cmbBranch.TabIndex = 0
        '
        'txtNote2
        '
        Me.txtNote2.Location = New System.Drawing.Point(346, 64)
        Me.txtNote2.Name = "txtNote2"
        Me.txtNote2.Size = New System.Drawing.Size(184, 22)
        Me.txtNote2.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(266, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "NORREVO Note"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Order Date"
        '
        'txtSerial
        '
        Me.txtSerial.Enabled = False
        Me.txtSerial.Location = New System.Drawing.Point(101, 39)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(111, 22)
        Me.txtSerial.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Branch"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Serial / Item"
        '
        'pnlGInfo
        '
        Me.pnlGInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGInfo.Controls.Add(Me.txtQty)
        Me.pnlGInfo.Controls.Add(Me.Label17)
        Me.pnlGInfo.Controls.Add(Me.lblGlass)
        Me.pnlGInfo.Controls.Add(Me.txtShape)
        Me.pnlGInfo.Controls.Add(Me.Label10)
        Me.pnlGInfo.Controls.Add(Me.Label9)
        Me.pnlGInfo.Controls.Add(Me.Label8)
        Me.pnlGInfo.Controls.Add(Me.cmbGlass)
        Me.pnlGInfo.Controls.Add(Me.cmbThick)
        Me.pnlGInfo.Location = New System.Drawing.Point(12, 135)
        Me.pnlGInfo.Name = "pnlGInfo"
        Me.pnlGInfo.Size = New System.Drawing.Size(484, 71)
        Me.pnlGInfo.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 17)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Qty"
        '
        'lblGlass
        '
        Me.lblGlass.Location = New System.Drawing.Point(294, 33)
        Me.lblGlass.Name = "lblGlass"
        Me.lblGlass.ReadOnly = True
        Me.lblGlass.Size = New System.Drawing.Size(82, 22)
        Me.lblGlass.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(397, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 17)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Shape"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(139, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Glass Type"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(55, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 17)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Thickness"
        '
        'cmbGlass
        '
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Items.AddRange(New Object() {"Clear"})
        Me.cmbGlass.Location = New System.Drawing.Point(142, 33)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(136, 24)
        Me.cmbGlass.TabIndex = 2
        '
        'cmbThick
        '
        Me.cmbThick.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThick.FormattingEnabled = True
        Me.cmbThick.Items.AddRange(New Object() {"36", "14", "38", "12"})
        Me.cmbThick.Location = New System.Drawing.Point(58, 33)
        Me.cmbThick.Name = "cmbThick"
        Me.cmbThick.Size = New System.Drawing.Size(58, 24)
        Me.cmbThick.TabIndex = 1
        '
        'pnlDim
        '
        Me.pnlDim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDim.Controls.Add(Me.txtProcess)
        Me.pnlDim.Controls.Add(Me.Label20)
        Me.pnlDim.Controls.Add(Me.txtEdge)
        Me.pnlDim.Controls.Add(Me.Label19)
        Me.pnlDim.Controls.Add(Me.labelS2)
        Me.pnlDim.Controls.Add(Me.labelS1)
        Me.pnlDim.Controls.Add(Me.labelTop)
        Me.pnlDim.Controls.Add(Me.labelRight)
        Me.pnlDim.Controls.Add(Me.labelLeft)
        Me.pnlDim.Controls.Add(Me.labelBase)
        Me.pnlDim.Controls.Add(Me.inputS2)
        Me.pnlDim.Controls.Add(Me.inputS1)
        Me.pnlDim.Controls.Add(Me.inputTop)
        Me.pnlDim.Controls.Add(Me.inputRight)
        Me.pnlDim.Controls.Add(Me.inputLeft)
        Me.pnlDim.Controls.Add(Me.inputBase)
        Me.pnlDim.Location = New System.Drawing.Point(12, 212)
        Me.pnlDim.Name = "pnlDim"
        Me.pnlDim.Size = New System.Drawing.Size(484, 140)
        Me.pnlDim.TabIndex = 2
        '
        'txtProcess
        '
        Me.txtProcess.Location = New System.Drawing.Point(155, 100)
        Me.txtProcess.Name = "txtProcess"
        Me.txtProcess.Size = New System.Drawing.Size(129, 22)
        Me.txtProcess.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(152, 80)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 17)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "Process"
        '
        'txtEdge
        '
        Me.txtEdge.Location = New System.Drawing.Point(20, 100)
        Me.txtEdge.Name = "txtEdge"
        Me.txtEdge.Size = New System.Drawing.Size(129, 22)
        Me.txtEdge.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(17, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 17)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Edgework"
        '
        'labelS2
        '
        Me.labelS2.AutoSize = True
        Me.labelS2.Location = New System.Drawing.Point(397, 15)
        Me.labelS2.Name = "labelS2"
        Me.labelS2.Size = New System.Drawing.Size(25, 17)
        Me.labelS2.TabIndex = 20
        Me.labelS2.Text = "S2"
        '
        'labelS1
        '
        Me.labelS1.AutoSize = True
        Me.labelS1.Location = New System.Drawing.Point(324, 15)
        Me.labelS1.Name = "labelS1"
        Me.labelS1.Size = New System.Drawing.Size(25, 17)
        Me.labelS1.TabIndex = 19
        Me.labelS1.Text = "S1"
        '
        'labelTop
        '
        Me.labelTop.AutoSize = True
        Me.labelTop.Location = New System.Drawing.Point(245, 15)
        Me.labelTop.Name = "labelTop"
        Me.labelTop.Size = New System.Drawing.Size(33, 17)
        Me.labelTop.TabIndex = 18
        Me.labelTop.Text = "Top"
        '
        'labelRight
        '
        Me.labelRight.AutoSize = True
        Me.labelRight.Location = New System.Drawing.Point(172, 15)
        Me.labelRight.Name = "labelRight"
        Me.labelRight.Size = New System.Drawing.Size(41, 17)
        Me.labelRight.TabIndex = 17
        Me.labelRight.Text = "Right"
        '
        'labelLeft
        '
        Me.labelLeft.AutoSize = True
        Me.labelLeft.Location = New System.Drawing.Point(94, 15)
        Me.labelLeft.Name = "labelLeft"
        Me.labelLeft.Size = New System.Drawing.Size(32, 17)
        Me.labelLeft.TabIndex = 16
        Me.labelLeft.Text = "Left"
        '
        'labelBase
        '
        Me.labelBase.AutoSize = True
        Me.labelBase.Location = New System.Drawing.Point(17, 15)
        Me.labelBase.Name = "labelBase"
        Me.labelBase.Size = New System.Drawing.Size(40, 17)
        Me.labelBase.TabIndex = 15
        Me.labelBase.Text = "Base"
        '
        'inputS2
        '
        Me.inputS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.inputS2.ForeColor = System.Drawing.Color.Black
        Me.inputS2.Location = New System.Drawing.Point(400, 35)
        Me.inputS2.Name = "inputS2"
        Me.inputS2.Size = New System.Drawing.Size(70, 27)
        Me.inputS2.TabIndex = 5
        Me.inputS2.Text = "0"
        '
        'inputS1
        '
        Me.inputS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.inputS1.ForeColor = System.Drawing.Color.Black
        Me.inputS1.Location = New System.Drawing.Point(324, 35)
        Me.inputS1.Name = "inputS1"
        Me.inputS1.Size = New System.Drawing.Size(70, 27)
        Me.inputS1.TabIndex = 4
        Me.inputS1.Text = "0"
        '
        'inputTop
        '
        Me.inputTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.inputTop.ForeColor = System.Drawing.Color.Black
        Me.inputTop.Location = New System.Drawing.Point(248, 35)
        Me.inputTop.Name = "inputTop"
        Me.inputTop.Size = New System.Drawing.Size(70, 27)
        Me.inputTop.TabIndex = 3
        Me.inputTop.Text = "0"
        '
        'inputRight
        '
        Me.inputRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.inputRight.ForeColor = System.Drawing.Color.Black
        Me.inputRight.Location = New System.Drawing.Point(172, 35)
        Me.inputRight.Name = "inputRight"
        Me.inputRight.Size = New System.Drawing.Size(70, 27)
        Me.inputRight.TabIndex = 2
        Me.inputRight.Text = "0"
        '
        'inputLeft
        '
        Me.inputLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.inputLeft.ForeColor = System.Drawing.Color.Black
        Me.inputLeft.Location = New System.Drawing.Point(96, 35)
        Me.inputLeft.Name = "inputLeft"
        Me.inputLeft.Size = New System.Drawing.Size(70, 27)
        Me.inputLeft.TabIndex = 1
        Me.inputLeft.Text = "0"
        '
        'inputBase
        '
        Me.inputBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.inputBase.ForeColor = System.Drawing.Color.Black
        Me.inputBase.Location = New System.Drawing.Point(20, 35)
        Me.inputBase.Name = "inputBase"
        Me.inputBase.Size = New System.Drawing.Size(70, 27)
        Me.inputBase.TabIndex = 0
        Me.inputBase.Text = "0"
        '
        'pic
        '
        Me.pic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic.BackColor = System.Drawing.Color.White
        Me.pic.Location = New System.Drawing.Point(928, 12)
        Me.pic.Margin = New System.Windows.Forms.Padding(4)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(400, 625)
        Me.pic.TabIndex = 24
        Me.pic.TabStop = False
        '
        'pShape
        '
        Me.pShape.Location = New System.Drawing.Point(502, 135)
        Me.pShape.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pShape.Name = "pShape"
        Me.pShape.Size = New System.Drawing.Size(246, 224)
        Me.pShape.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pShape.TabIndex = 25
        Me.pShape.TabStop = False
        '
        'txtWeight
        '
        Me.txtWeight.Location = New System.Drawing.Point(266, 36)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.ReadOnly = True
        Me.txtWeight.Size = New System.Drawing.Size(45, 22)
        Me.txtWeight.TabIndex = 17
        Me.txtWeight.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(199, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 17)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Weight"
        '
        'txtArea
        '
        Me.txtArea.Location = New System.Drawing.Point(266, 8)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.ReadOnly = True
        Me.txtArea.Size = New System.Drawing.Size(45, 22)
        Me.txtArea.TabIndex = 15
        Me.txtArea.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(199, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 17)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "SqFt"
        '
        'lblEntered
        '
        Me.lblEntered.AutoSize = True
        Me.lblEntered.Location = New System.Drawing.Point(525, 5)
        Me.lblEntered.Name = "lblEntered"
        Me.lblEntered.Size = New System.Drawing.Size(86, 17)
        Me.lblEntered.TabIndex = 26
        Me.lblEntered.Text = "Entered By :"
        '
        'txtHelp
        '
        Me.txtHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelp.ForeColor = System.Drawing.Color.Orange
        Me.txtHelp.Location = New System.Drawing.Point(12, 520)
        Me.txtHelp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Size = New System.Drawing.Size(736, 152)
        Me.txtHelp.TabIndex = 27
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = "test"
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(9, 101)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(141, 22)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save && Close"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtBlockH
        '
        Me.txtBlockH.Location = New System.Drawing.Point(91, 36)
        Me.txtBlockH.Name = "txtBlockH"
        Me.txtBlockH.ReadOnly = True
        Me.txtBlockH.Size = New System.Drawing.Size(45, 22)
        Me.txtBlockH.TabIndex = 32
        Me.txtBlockH.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(24, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 17)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Block H"
        '
        'txtBlockW
        '
        Me.txtBlockW.Location = New System.Drawing.Point(91, 8)
        Me.txtBlockW.Name = "txtBlockW"
        Me.txtBlockW.ReadOnly = True
        Me.txtBlockW.Size = New System.Drawing.Size(45, 22)
        Me.txtBlockW.TabIndex = 30
        Me.txtBlockW.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(24, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 17)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Block W"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(551, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 17)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Glass ID"
        '
        'lblGlassID
        '
        Me.lblGlassID.AutoSize = True
        Me.lblGlassID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGlassID.Location = New System.Drawing.Point(635, 12)
        Me.lblGlassID.Name = "lblGlassID"
        Me.lblGlassID.Size = New System.Drawing.Size(21, 17)
        Me.lblGlassID.TabIndex = 13
        Me.lblGlassID.Text = "id"
        '
        'lblEnteredBy
        '
        Me.lblEnteredBy.AutoSize = True
        Me.lblEnteredBy.Location = New System.Drawing.Point(617, 5)
        Me.lblEnteredBy.Name = "lblEnteredBy"
        Me.lblEnteredBy.Size = New System.Drawing.Size(86, 17)
        Me.lblEnteredBy.TabIndex = 34
        Me.lblEnteredBy.Text = "Entered By :"
        '
        'txtMiter
        '
        Me.txtMiter.Location = New System.Drawing.Point(444, 41)
        Me.txtMiter.Name = "txtMiter"
        Me.txtMiter.ReadOnly = True
        Me.txtMiter.Size = New System.Drawing.Size(45, 22)
        Me.txtMiter.TabIndex = 38
        Me.txtMiter.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(377, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 17)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Miter"
        '
        'txtPolish
        '
        Me.txtPolish.Location = New System.Drawing.Point(444, 13)
        Me.txtPolish.Name = "txtPolish"
        Me.txtPolish.ReadOnly = True
        Me.txtPolish.Size = New System.Drawing.Size(45, 22)
        Me.txtPolish.TabIndex = 36
        Me.txtPolish.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(377, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 17)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "Polish"
        '
        'pnlSave
        '
        Me.pnlSave.Controls.Add(Me.ckLeaveInReview)
        Me.pnlSave.Controls.Add(Me.btnBack)
        Me.pnlSave.Controls.Add(Me.btnNext)
        Me.pnlSave.Controls.Add(Me.btnNextSave)
        Me.pnlSave.Controls.Add(Me.txtMiter)
        Me.pnlSave.Controls.Add(Me.Label7)
        Me.pnlSave.Controls.Add(Me.txtPolish)
        Me.pnlSave.Controls.Add(Me.Label16)
        Me.pnlSave.Controls.Add(Me.lblEnteredBy)
        Me.pnlSave.Controls.Add(Me.txtBlockH)
        Me.pnlSave.Controls.Add(Me.Label13)
        Me.pnlSave.Controls.Add(Me.txtBlockW)
        Me.pnlSave.Controls.Add(Me.Label14)
        Me.pnlSave.Controls.Add(Me.btnSave)
        Me.pnlSave.Controls.Add(Me.lblEntered)
        Me.pnlSave.Controls.Add(Me.txtWeight)
        Me.pnlSave.Controls.Add(Me.Label11)
        Me.pnlSave.Controls.Add(Me.txtArea)
        Me.pnlSave.Controls.Add(Me.Label12)
        Me.pnlSave.Location = New System.Drawing.Point(12, 358)
        Me.pnlSave.Name = "pnlSave"
        Me.pnlSave.Size = New System.Drawing.Size(736, 128)
        Me.pnlSave.TabIndex = 40
        '
        'frmGlassDetail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1338, 683)
        Me.Controls.Add(Me.pnlSave)
        Me.Controls.Add(Me.lblGlassID)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.pShape)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.pnlDim)
        Me.Controls.Add(Me.pnlGInfo)
        Me.Controls.Add(Me.pnlOrder)
        Me.KeyPreview = True
        Me.Name = "frmGlassDetail"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Glass Order Details"
        Me.pnlOrder.ResumeLayout(False)
        Me.pnlOrder.PerformLayout()
        Me.pnlGInfo.ResumeLayout(False)
        Me.pnlGInfo.PerformLayout()
        Me.pnlDim.ResumeLayout(False)
        Me.pnlDim.PerformLayout()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSave.ResumeLayout(False)
        Me.pnlSave.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pnlOrder As Panel
    Friend WithEvents pnlGInfo As Panel
    Friend WithEvents pnlDim As Panel
    Friend WithEvents pic As PictureBox
    Friend WithEvents dtDueDate As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents dtOrdered As DateTimePicker
    Friend WithEvents cmbBranch As ComboBox
    Friend WithEvents txtNote2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtNote1 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtSerial As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents pShape As PictureBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents cmbGlass As ComboBox
    Friend WithEvents cmbThick As ComboBox
    Friend WithEvents txtWeight As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtArea As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents ckNORREVO As CheckBox
    Friend WithEvents txtProcess As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtEdge As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents labelS2 As Label
    Friend WithEvents labelS1 As Label
    Friend WithEvents labelTop As Label
    Friend WithEvents labelRight As Label
    Friend WithEvents labelLeft As Label
    Friend WithEvents labelBase As Label
    Friend WithEvents inputS2 As DimensionBox
    Friend WithEvents inputS1 As DimensionBox
    Friend WithEvents inputTop As DimensionBox
    Friend WithEvents inputRight As DimensionBox
    Friend WithEvents inputLeft As DimensionBox
    Friend WithEvents inputBase As DimensionBox
    Friend WithEvents lblEntered As Label
    Friend WithEvents txtItem As cIntegerBox
    Friend WithEvents txtShape As TextBox
    Friend WithEvents txtHelp As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents txtBlockH As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtBlockW As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ckRush As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents lblGlassID As Label
    Friend WithEvents lblEnteredBy As Label
    Friend WithEvents lblGlass As TextBox
    Friend WithEvents txtMiter As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtPolish As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents btnNextSave As Button
    Friend WithEvents txtQty As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents bP As Button
    Friend WithEvents bM As Button
    Friend WithEvents btnNext As Button
    Friend WithEvents pnlSave As Panel
    Friend WithEvents btnBack As Button
    Friend WithEvents ckLeaveInReview As CheckBox
End Class
