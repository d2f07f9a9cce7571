<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeductions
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
        Me.ckOutside = New System.Windows.Forms.CheckBox()
        Me.cmbFB = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSB = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbOb = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbBtmH = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTop = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbStr = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblBtmDeduct = New System.Windows.Forms.Label()
        Me.lblTopDeduct = New System.Windows.Forms.Label()
        Me.cmbBtmP = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbSL = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbHS = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbDD = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbSW = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbWLO = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbWHI = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbWNO = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbWCP = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbWCL = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbBCP = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbBCL = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbBLO = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbBHI = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbTCP = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbTCL = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbTHI = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.cmbBNO = New System.Windows.Forms.ComboBox()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuLiftDrop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSlideIn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbPV = New System.Windows.Forms.ComboBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.cmbWHD = New System.Windows.Forms.ComboBox()
        Me.lblLiftDrop = New System.Windows.Forms.Label()
        Me.pnlHeavy = New System.Windows.Forms.Panel()
        Me.Popup.SuspendLayout()
        Me.pnlHeavy.SuspendLayout()
        Me.SuspendLayout()
        '
        'ckOutside
        '
        Me.ckOutside.AutoSize = True
        Me.ckOutside.Location = New System.Drawing.Point(25, 247)
        Me.ckOutside.Name = "ckOutside"
        Me.ckOutside.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckOutside.Size = New System.Drawing.Size(176, 21)
        Me.ckOutside.TabIndex = 1
        Me.ckOutside.TabStop = False
        Me.ckOutside.Text = "Outside Measurements"
        Me.ckOutside.UseVisualStyleBackColor = False
        '
        'cmbFB
        '
        Me.cmbFB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFB.FormattingEnabled = True
        Me.cmbFB.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbFB.Location = New System.Drawing.Point(172, 38)
        Me.cmbFB.Name = "cmbFB"
        Me.cmbFB.Size = New System.Drawing.Size(79, 24)
        Me.cmbFB.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(191, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Hinge && Door Deductions"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Full or H Back Plate"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Short Back Plate"
        '
        'cmbSB
        '
        Me.cmbSB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSB.FormattingEnabled = True
        Me.cmbSB.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbSB.Location = New System.Drawing.Point(172, 67)
        Me.cmbSB.Name = "cmbSB"
        Me.cmbSB.Size = New System.Drawing.Size(79, 24)
        Me.cmbSB.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Offset Back Plate"
        '
        'cmbOb
        '
        Me.cmbOb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOb.FormattingEnabled = True
        Me.cmbOb.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbOb.Location = New System.Drawing.Point(172, 96)
        Me.cmbOb.Name = "cmbOb"
        Me.cmbOb.Size = New System.Drawing.Size(79, 24)
        Me.cmbOb.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(277, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Below Hinge Door"
        Me.ToolTip1.SetToolTip(Me.Label5, "Without Sweep or Dam")
        '
        'cmbBtmH
        '
        Me.cmbBtmH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBtmH.FormattingEnabled = True
        Me.cmbBtmH.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "5/8", "3/4", "7/8", "1", "1 1/8"})
        Me.cmbBtmH.Location = New System.Drawing.Point(434, 38)
        Me.cmbBtmH.Name = "cmbBtmH"
        Me.cmbBtmH.Size = New System.Drawing.Size(79, 24)
        Me.cmbBtmH.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbBtmH, "Without Sweep or Dam")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(277, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Above Door to Soffit"
        '
        'cmbTop
        '
        Me.cmbTop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTop.FormattingEnabled = True
        Me.cmbTop.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbTop.Location = New System.Drawing.Point(434, 126)
        Me.cmbTop.Name = "cmbTop"
        Me.cmbTop.Size = New System.Drawing.Size(79, 24)
        Me.cmbTop.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(277, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 17)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Strike Side of Door"
        Me.ToolTip1.SetToolTip(Me.Label7, "Without Poly Carb ")
        '
        'cmbStr
        '
        Me.cmbStr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStr.FormattingEnabled = True
        Me.cmbStr.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbStr.Location = New System.Drawing.Point(434, 97)
        Me.cmbStr.Name = "cmbStr"
        Me.cmbStr.Size = New System.Drawing.Size(79, 24)
        Me.cmbStr.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbStr, "Without Poly Carb ")
        '
        'lblInfo
        '
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInfo.Location = New System.Drawing.Point(541, 38)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(233, 116)
        Me.lblInfo.TabIndex = 57
        Me.lblInfo.Text = "Horizontal Door deductions apply to the door glass itself if the door is between " &
    "two walls or two return panels, otherwise these values are deducted from one or " &
    "more full height inline panels."
        Me.ToolTip1.SetToolTip(Me.lblInfo, "Without Sweep or Dam")
        '
        'lblBtmDeduct
        '
        Me.lblBtmDeduct.AutoSize = True
        Me.lblBtmDeduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBtmDeduct.Location = New System.Drawing.Point(284, 280)
        Me.lblBtmDeduct.Name = "lblBtmDeduct"
        Me.lblBtmDeduct.Size = New System.Drawing.Size(207, 17)
        Me.lblBtmDeduct.TabIndex = 37
        Me.lblBtmDeduct.Text = "Bottom Deduction for Panel"
        Me.ToolTip1.SetToolTip(Me.lblBtmDeduct, "Right click for quick settings")
        '
        'lblTopDeduct
        '
        Me.lblTopDeduct.AutoSize = True
        Me.lblTopDeduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTopDeduct.Location = New System.Drawing.Point(551, 280)
        Me.lblTopDeduct.Name = "lblTopDeduct"
        Me.lblTopDeduct.Size = New System.Drawing.Size(247, 17)
        Me.lblTopDeduct.TabIndex = 48
        Me.lblTopDeduct.Text = "Top Deduction for Panel to Soffit"
        Me.ToolTip1.SetToolTip(Me.lblTopDeduct, "Right click for quick settings")
        '
        'cmbBtmP
        '
        Me.cmbBtmP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBtmP.FormattingEnabled = True
        Me.cmbBtmP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "5/8", "3/4", "7/8", "1", "1 1/8"})
        Me.cmbBtmP.Location = New System.Drawing.Point(434, 67)
        Me.cmbBtmP.Name = "cmbBtmP"
        Me.cmbBtmP.Size = New System.Drawing.Size(79, 24)
        Me.cmbBtmP.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbBtmP, "Without Sweep or Dam")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(277, 71)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(115, 17)
        Me.Label25.TabIndex = 125
        Me.Label25.Text = "Below Pivot Door"
        Me.ToolTip1.SetToolTip(Me.Label25, "Without Sweep or Dam")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(183, 17)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Additional Deduction for"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 212)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 17)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Strike Seal"
        '
        'cmbSL
        '
        Me.cmbSL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSL.FormattingEnabled = True
        Me.cmbSL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbSL.Location = New System.Drawing.Point(172, 208)
        Me.cmbSL.Name = "cmbSL"
        Me.cmbSL.Size = New System.Drawing.Size(79, 24)
        Me.cmbSL.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 182)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 17)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Hinge Seal"
        '
        'cmbHS
        '
        Me.cmbHS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHS.FormattingEnabled = True
        Me.cmbHS.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbHS.Location = New System.Drawing.Point(172, 178)
        Me.cmbHS.Name = "cmbHS"
        Me.cmbHS.Size = New System.Drawing.Size(79, 24)
        Me.cmbHS.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(277, 212)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 17)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Door Dam"
        '
        'cmbDD
        '
        Me.cmbDD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDD.FormattingEnabled = True
        Me.cmbDD.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbDD.Location = New System.Drawing.Point(434, 208)
        Me.cmbDD.Name = "cmbDD"
        Me.cmbDD.Size = New System.Drawing.Size(79, 24)
        Me.cmbDD.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(277, 182)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 17)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Drip Sweep"
        '
        'cmbSW
        '
        Me.cmbSW.AccessibleName = ""
        Me.cmbSW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSW.FormattingEnabled = True
        Me.cmbSW.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbSW.Location = New System.Drawing.Point(434, 178)
        Me.cmbSW.Name = "cmbSW"
        Me.cmbSW.Size = New System.Drawing.Size(79, 24)
        Me.cmbSW.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 392)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 17)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Low Channel"
        '
        'cmbWLO
        '
        Me.cmbWLO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWLO.FormattingEnabled = True
        Me.cmbWLO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWLO.Location = New System.Drawing.Point(179, 388)
        Me.cmbWLO.Name = "cmbWLO"
        Me.cmbWLO.Size = New System.Drawing.Size(79, 24)
        Me.cmbWLO.TabIndex = 20
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(22, 364)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 17)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Hi Channel"
        '
        'cmbWHI
        '
        Me.cmbWHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWHI.FormattingEnabled = True
        Me.cmbWHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbWHI.Location = New System.Drawing.Point(179, 360)
        Me.cmbWHI.Name = "cmbWHI"
        Me.cmbWHI.Size = New System.Drawing.Size(79, 24)
        Me.cmbWHI.TabIndex = 17
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(22, 420)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 17)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "Nothing"
        '
        'cmbWNO
        '
        Me.cmbWNO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWNO.FormattingEnabled = True
        Me.cmbWNO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8"})
        Me.cmbWNO.Location = New System.Drawing.Point(179, 416)
        Me.cmbWNO.Name = "cmbWNO"
        Me.cmbWNO.Size = New System.Drawing.Size(79, 24)
        Me.cmbWNO.TabIndex = 22
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(22, 280)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(188, 17)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "Wall Deduction for Panel"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(22, 336)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 17)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Clips"
        '
        'cmbWCP
        '
        Me.cmbWCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWCP.FormattingEnabled = True
        Me.cmbWCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWCP.Location = New System.Drawing.Point(179, 332)
        Me.cmbWCP.Name = "cmbWCP"
        Me.cmbWCP.Size = New System.Drawing.Size(79, 24)
        Me.cmbWCP.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(22, 308)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 17)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Clamps"
        '
        'cmbWCL
        '
        Me.cmbWCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWCL.FormattingEnabled = True
        Me.cmbWCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbWCL.Location = New System.Drawing.Point(179, 304)
        Me.cmbWCL.Name = "cmbWCL"
        Me.cmbWCL.Size = New System.Drawing.Size(79, 24)
        Me.cmbWCL.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(284, 336)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 17)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "Clips"
        '
        'cmbBCP
        '
        Me.cmbBCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCP.FormattingEnabled = True
        Me.cmbBCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbBCP.Location = New System.Drawing.Point(441, 332)
        Me.cmbBCP.Name = "cmbBCP"
        Me.cmbBCP.Size = New System.Drawing.Size(79, 24)
        Me.cmbBCP.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(284, 308)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 17)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "Clamps"
        '
        'cmbBCL
        '
        Me.cmbBCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCL.FormattingEnabled = True
        Me.cmbBCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbBCL.Location = New System.Drawing.Point(441, 304)
        Me.cmbBCL.Name = "cmbBCL"
        Me.cmbBCL.Size = New System.Drawing.Size(79, 24)
        Me.cmbBCL.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(284, 392)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 17)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "Low Channel"
        '
        'cmbBLO
        '
        Me.cmbBLO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBLO.FormattingEnabled = True
        Me.cmbBLO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbBLO.Location = New System.Drawing.Point(441, 388)
        Me.cmbBLO.Name = "cmbBLO"
        Me.cmbBLO.Size = New System.Drawing.Size(79, 24)
        Me.cmbBLO.TabIndex = 21
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(284, 364)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 17)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "Hi Channel"
        '
        'cmbBHI
        '
        Me.cmbBHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBHI.FormattingEnabled = True
        Me.cmbBHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbBHI.Location = New System.Drawing.Point(441, 360)
        Me.cmbBHI.Name = "cmbBHI"
        Me.cmbBHI.Size = New System.Drawing.Size(79, 24)
        Me.cmbBHI.TabIndex = 18
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(551, 336)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 17)
        Me.Label24.TabIndex = 56
        Me.Label24.Text = "Clips"
        '
        'cmbTCP
        '
        Me.cmbTCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTCP.FormattingEnabled = True
        Me.cmbTCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbTCP.Location = New System.Drawing.Point(708, 332)
        Me.cmbTCP.Name = "cmbTCP"
        Me.cmbTCP.Size = New System.Drawing.Size(79, 24)
        Me.cmbTCP.TabIndex = 16
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(551, 308)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 17)
        Me.Label26.TabIndex = 54
        Me.Label26.Text = "Clamps"
        '
        'cmbTCL
        '
        Me.cmbTCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTCL.FormattingEnabled = True
        Me.cmbTCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbTCL.Location = New System.Drawing.Point(708, 304)
        Me.cmbTCL.Name = "cmbTCL"
        Me.cmbTCL.Size = New System.Drawing.Size(79, 24)
        Me.cmbTCL.TabIndex = 13
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(551, 364)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 17)
        Me.Label28.TabIndex = 50
        Me.Label28.Text = "Hi Channel"
        '
        'cmbTHI
        '
        Me.cmbTHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTHI.FormattingEnabled = True
        Me.cmbTHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbTHI.Location = New System.Drawing.Point(708, 360)
        Me.cmbTHI.Name = "cmbTHI"
        Me.cmbTHI.Size = New System.Drawing.Size(79, 24)
        Me.cmbTHI.TabIndex = 19
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(627, 441)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(710, 441)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 23
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(284, 420)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(57, 17)
        Me.Label58.TabIndex = 121
        Me.Label58.Text = "Nothing"
        '
        'cmbBNO
        '
        Me.cmbBNO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBNO.FormattingEnabled = True
        Me.cmbBNO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8"})
        Me.cmbBNO.Location = New System.Drawing.Point(441, 416)
        Me.cmbBNO.Name = "cmbBNO"
        Me.cmbBNO.Size = New System.Drawing.Size(79, 24)
        Me.cmbBNO.TabIndex = 120
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLiftDrop, Me.mnuSlideIn, Me.mnuSetDefault})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(252, 76)
        '
        'mnuLiftDrop
        '
        Me.mnuLiftDrop.Name = "mnuLiftDrop"
        Me.mnuLiftDrop.Size = New System.Drawing.Size(251, 24)
        Me.mnuLiftDrop.Text = "Set for Soffit - Lift && Drop"
        '
        'mnuSlideIn
        '
        Me.mnuSlideIn.Name = "mnuSlideIn"
        Me.mnuSlideIn.Size = New System.Drawing.Size(251, 24)
        Me.mnuSlideIn.Text = "Set For Soffit - Slide In"
        '
        'mnuSetDefault
        '
        Me.mnuSetDefault.Name = "mnuSetDefault"
        Me.mnuSetDefault.Size = New System.Drawing.Size(251, 24)
        Me.mnuSetDefault.Text = "Set Back to Default"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 17)
        Me.Label9.TabIndex = 123
        Me.Label9.Text = "Pivot side"
        '
        'cmbPV
        '
        Me.cmbPV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPV.FormattingEnabled = True
        Me.cmbPV.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbPV.Location = New System.Drawing.Point(172, 126)
        Me.cmbPV.Name = "cmbPV"
        Me.cmbPV.Size = New System.Drawing.Size(79, 24)
        Me.cmbPV.TabIndex = 122
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(22, 448)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(78, 17)
        Me.Label75.TabIndex = 125
        Me.Label75.Text = "HD Clamps"
        '
        'cmbWHD
        '
        Me.cmbWHD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWHD.FormattingEnabled = True
        Me.cmbWHD.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWHD.Location = New System.Drawing.Point(179, 444)
        Me.cmbWHD.Name = "cmbWHD"
        Me.cmbWHD.Size = New System.Drawing.Size(79, 24)
        Me.cmbWHD.TabIndex = 124
        '
        'lblLiftDrop
        '
        Me.lblLiftDrop.ForeColor = System.Drawing.Color.Blue
        Me.lblLiftDrop.Location = New System.Drawing.Point(570, 259)
        Me.lblLiftDrop.Name = "lblLiftDrop"
        Me.lblLiftDrop.Size = New System.Drawing.Size(201, 21)
        Me.lblLiftDrop.TabIndex = 126
        Me.lblLiftDrop.Tag = "LV"
        Me.lblLiftDrop.Text = "Set deductions for Lift && Drop"
        '
        'pnlHeavy
        '
        Me.pnlHeavy.Controls.Add(Me.cmbBtmP)
        Me.pnlHeavy.Controls.Add(Me.Label25)
        Me.pnlHeavy.Controls.Add(Me.Label1)
        Me.pnlHeavy.Controls.Add(Me.cmbFB)
        Me.pnlHeavy.Controls.Add(Me.Label2)
        Me.pnlHeavy.Controls.Add(Me.cmbSB)
        Me.pnlHeavy.Controls.Add(Me.Label3)
        Me.pnlHeavy.Controls.Add(Me.Label9)
        Me.pnlHeavy.Controls.Add(Me.cmbOb)
        Me.pnlHeavy.Controls.Add(Me.lblInfo)
        Me.pnlHeavy.Controls.Add(Me.cmbPV)
        Me.pnlHeavy.Controls.Add(Me.Label4)
        Me.pnlHeavy.Controls.Add(Me.cmbBtmH)
        Me.pnlHeavy.Controls.Add(Me.Label5)
        Me.pnlHeavy.Controls.Add(Me.cmbTop)
        Me.pnlHeavy.Controls.Add(Me.Label6)
        Me.pnlHeavy.Controls.Add(Me.cmbStr)
        Me.pnlHeavy.Controls.Add(Me.Label7)
        Me.pnlHeavy.Controls.Add(Me.Label8)
        Me.pnlHeavy.Controls.Add(Me.cmbHS)
        Me.pnlHeavy.Controls.Add(Me.Label11)
        Me.pnlHeavy.Controls.Add(Me.cmbSL)
        Me.pnlHeavy.Controls.Add(Me.Label10)
        Me.pnlHeavy.Controls.Add(Me.cmbSW)
        Me.pnlHeavy.Controls.Add(Me.Label14)
        Me.pnlHeavy.Controls.Add(Me.cmbDD)
        Me.pnlHeavy.Controls.Add(Me.Label13)
        Me.pnlHeavy.Location = New System.Drawing.Point(7, 1)
        Me.pnlHeavy.Name = "pnlHeavy"
        Me.pnlHeavy.Size = New System.Drawing.Size(780, 240)
        Me.pnlHeavy.TabIndex = 127
        '
        'frmDeductions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(808, 492)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlHeavy)
        Me.Controls.Add(Me.lblLiftDrop)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.cmbWHD)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.cmbBNO)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.cmbTCP)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.cmbTCL)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cmbTHI)
        Me.Controls.Add(Me.lblTopDeduct)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cmbBCP)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.cmbBCL)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cmbBLO)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmbBHI)
        Me.Controls.Add(Me.lblBtmDeduct)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cmbWCP)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.cmbWCL)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbWLO)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbWHI)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmbWNO)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.ckOutside)
        Me.Name = "frmDeductions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Glass Deductions"
        Me.Popup.ResumeLayout(False)
        Me.pnlHeavy.ResumeLayout(False)
        Me.pnlHeavy.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ckOutside As CheckBox
    Friend WithEvents cmbFB As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbSB As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbOb As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbBtmH As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbTop As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cmbStr As ComboBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents cmbSL As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cmbHS As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents cmbDD As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cmbSW As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cmbWLO As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cmbWHI As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents cmbWNO As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents cmbWCP As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents cmbWCL As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents cmbBCP As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents cmbBCL As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents cmbBLO As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents cmbBHI As ComboBox
    Friend WithEvents lblBtmDeduct As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents cmbTCP As ComboBox
    Friend WithEvents Label26 As Label
    Friend WithEvents cmbTCL As ComboBox
    Friend WithEvents Label28 As Label
    Friend WithEvents cmbTHI As ComboBox
    Friend WithEvents lblTopDeduct As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents lblInfo As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents cmbBNO As ComboBox
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents mnuLiftDrop As ToolStripMenuItem
    Friend WithEvents mnuSlideIn As ToolStripMenuItem
    Friend WithEvents mnuSetDefault As ToolStripMenuItem
    Friend WithEvents Label9 As Label
    Friend WithEvents cmbPV As ComboBox
    Friend WithEvents Label75 As Label
    Friend WithEvents cmbWHD As ComboBox
    Friend WithEvents lblLiftDrop As Label
    Friend WithEvents pnlHeavy As Panel
    Friend WithEvents cmbBtmP As ComboBox
    Friend WithEvents Label25 As Label
End Class
