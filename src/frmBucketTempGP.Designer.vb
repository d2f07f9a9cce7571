<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBucketTempGP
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
        Me.lblBucketReport = New System.Windows.Forms.Label()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.txtVal = New System.Windows.Forms.TextBox()
        Me.btnSaveDetail = New System.Windows.Forms.Button()
        Me.txt16T = New System.Windows.Forms.TextBox()
        Me.txt16H = New System.Windows.Forms.TextBox()
        Me.txt11T = New System.Windows.Forms.TextBox()
        Me.txt11H = New System.Windows.Forms.TextBox()
        Me.btnSaveTemp = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtLV1Add = New System.Windows.Forms.TextBox()
        Me.btnSaveAdd = New System.Windows.Forms.Button()
        Me.btnLV1Add = New System.Windows.Forms.Button()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.ckActive = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbLoc = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlLV1Change = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancelDetail = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblVal = New System.Windows.Forms.Label()
        Me.lblMax = New System.Windows.Forms.Label()
        Me.lblLoc = New System.Windows.Forms.Label()
        Me.lblEta = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pnlLV1Add = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbLV1Add = New System.Windows.Forms.ComboBox()
        Me.dtVL1Add = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnCancelAdd = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlLV1Change.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlLV1Add.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblBucketReport
        '
        Me.lblBucketReport.ForeColor = System.Drawing.Color.Blue
        Me.lblBucketReport.Location = New System.Drawing.Point(22, 14)
        Me.lblBucketReport.Name = "lblBucketReport"
        Me.lblBucketReport.Size = New System.Drawing.Size(238, 23)
        Me.lblBucketReport.TabIndex = 69
        Me.lblBucketReport.Tag = "LV"
        Me.lblBucketReport.Text = "Tempering Glass Prod Report"
        Me.ToolTip1.SetToolTip(Me.lblBucketReport, "Double-Click to view report")
        '
        'lv1
        '
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lv1.FullRowSelect = True
        Me.lv1.Location = New System.Drawing.Point(296, 42)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(409, 173)
        Me.lv1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.lv1, "Double-Click Item to Change Max and Value")
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "GProd"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Location"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Max"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Value"
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Avail"
        '
        'txtMax
        '
        Me.txtMax.Location = New System.Drawing.Point(166, 29)
        Me.txtMax.MaxLength = 255
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(95, 22)
        Me.txtMax.TabIndex = 0
        Me.txtMax.Tag = "       "
        Me.ToolTip1.SetToolTip(Me.txtMax, "Enter Dollar Value " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'txtVal
        '
        Me.txtVal.Location = New System.Drawing.Point(283, 29)
        Me.txtVal.MaxLength = 255
        Me.txtVal.Name = "txtVal"
        Me.txtVal.Size = New System.Drawing.Size(95, 22)
        Me.txtVal.TabIndex = 1
        Me.txtVal.Tag = "       "
        Me.ToolTip1.SetToolTip(Me.txtVal, "Enter Dollar Value " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'btnSaveDetail
        '
        Me.btnSaveDetail.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetail.Location = New System.Drawing.Point(344, 70)
        Me.btnSaveDetail.Name = "btnSaveDetail"
        Me.btnSaveDetail.Size = New System.Drawing.Size(61, 22)
        Me.btnSaveDetail.TabIndex = 2
        Me.btnSaveDetail.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveDetail, "Save Detail Changes")
        Me.btnSaveDetail.UseVisualStyleBackColor = True
        '
        'txt16T
        '
        Me.txt16T.Location = New System.Drawing.Point(131, 57)
        Me.txt16T.MaxLength = 255
        Me.txt16T.Name = "txt16T"
        Me.txt16T.Size = New System.Drawing.Size(95, 22)
        Me.txt16T.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txt16T, "Enter SqFt Capacity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'txt16H
        '
        Me.txt16H.Location = New System.Drawing.Point(131, 84)
        Me.txt16H.MaxLength = 255
        Me.txt16H.Name = "txt16H"
        Me.txt16H.Size = New System.Drawing.Size(95, 22)
        Me.txt16H.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txt16H, "Enter SqFt Capacity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'txt11T
        '
        Me.txt11T.Location = New System.Drawing.Point(131, 3)
        Me.txt11T.MaxLength = 255
        Me.txt11T.Name = "txt11T"
        Me.txt11T.Size = New System.Drawing.Size(95, 22)
        Me.txt11T.TabIndex = 0
        Me.txt11T.Tag = "       "
        Me.ToolTip1.SetToolTip(Me.txt11T, "Enter SqFt Capacity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'txt11H
        '
        Me.txt11H.Location = New System.Drawing.Point(131, 30)
        Me.txt11H.MaxLength = 255
        Me.txt11H.Name = "txt11H"
        Me.txt11H.Size = New System.Drawing.Size(95, 22)
        Me.txt11H.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txt11H, "Enter SqFt Capacity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'btnSaveTemp
        '
        Me.btnSaveTemp.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveTemp.Location = New System.Drawing.Point(3, 84)
        Me.btnSaveTemp.Name = "btnSaveTemp"
        Me.btnSaveTemp.Size = New System.Drawing.Size(61, 22)
        Me.btnSaveTemp.TabIndex = 5
        Me.btnSaveTemp.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveTemp, "Save Default Changes")
        Me.btnSaveTemp.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 17)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "Defaults"
        Me.ToolTip1.SetToolTip(Me.Label12, "Daily Temp SqFt")
        '
        'txtLV1Add
        '
        Me.txtLV1Add.Location = New System.Drawing.Point(190, 23)
        Me.txtLV1Add.MaxLength = 255
        Me.txtLV1Add.Name = "txtLV1Add"
        Me.txtLV1Add.Size = New System.Drawing.Size(95, 22)
        Me.txtLV1Add.TabIndex = 2
        Me.txtLV1Add.Tag = "       "
        Me.ToolTip1.SetToolTip(Me.txtLV1Add, "Enter Dollar Value " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'btnSaveAdd
        '
        Me.btnSaveAdd.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAdd.Location = New System.Drawing.Point(344, 70)
        Me.btnSaveAdd.Name = "btnSaveAdd"
        Me.btnSaveAdd.Size = New System.Drawing.Size(61, 22)
        Me.btnSaveAdd.TabIndex = 3
        Me.btnSaveAdd.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveAdd, "Save Detail Changes")
        Me.btnSaveAdd.UseVisualStyleBackColor = True
        '
        'btnLV1Add
        '
        Me.btnLV1Add.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLV1Add.Location = New System.Drawing.Point(711, 42)
        Me.btnLV1Add.Name = "btnLV1Add"
        Me.btnLV1Add.Size = New System.Drawing.Size(61, 22)
        Me.btnLV1Add.TabIndex = 5
        Me.btnLV1Add.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.btnLV1Add, "Add Empty Bucket")
        Me.btnLV1Add.UseVisualStyleBackColor = True
        '
        'lblClose
        '
        Me.lblClose.ForeColor = System.Drawing.Color.Blue
        Me.lblClose.Location = New System.Drawing.Point(3, 29)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(93, 22)
        Me.lblClose.TabIndex = 73
        Me.lblClose.Tag = "LV"
        Me.lblClose.Text = "Close Date"
        Me.ToolTip1.SetToolTip(Me.lblClose, "Double-Click to Close Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sets Value to Max")
        '
        'ckActive
        '
        Me.ckActive.AutoSize = True
        Me.ckActive.Location = New System.Drawing.Point(25, 194)
        Me.ckActive.Name = "ckActive"
        Me.ckActive.Size = New System.Drawing.Size(68, 21)
        Me.ckActive.TabIndex = 74
        Me.ckActive.Text = "Active"
        Me.ToolTip1.SetToolTip(Me.ckActive, "Used to Restrict Order Submission")
        Me.ckActive.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(68, 283)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 17)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "25% Avail"
        Me.ToolTip1.SetToolTip(Me.Label1, "Or Less")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(68, 255)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 17)
        Me.Label15.TabIndex = 87
        Me.Label15.Text = "10% Avail"
        Me.ToolTip1.SetToolTip(Me.Label15, "Or Less")
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TextBox3.Location = New System.Drawing.Point(25, 280)
        Me.TextBox3.MaxLength = 255
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(31, 22)
        Me.TextBox3.TabIndex = 85
        Me.TextBox3.Tag = "       "
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Pink
        Me.TextBox2.Location = New System.Drawing.Point(25, 252)
        Me.TextBox2.MaxLength = 255
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(31, 22)
        Me.TextBox2.TabIndex = 84
        Me.TextBox2.Tag = "       "
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.OrangeRed
        Me.TextBox1.Location = New System.Drawing.Point(25, 224)
        Me.TextBox1.MaxLength = 255
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(31, 22)
        Me.TextBox1.TabIndex = 83
        Me.TextBox1.Tag = "       "
        '
        'dt1
        '
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(368, 15)
        Me.dt1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(100, 22)
        Me.dt1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(296, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 17)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Start"
        '
        'cmbLoc
        '
        Me.cmbLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoc.FormattingEnabled = True
        Me.cmbLoc.Items.AddRange(New Object() {"All", "11T", "11H", "16T", "16H"})
        Me.cmbLoc.Location = New System.Drawing.Point(617, 15)
        Me.cmbLoc.Name = "cmbLoc"
        Me.cmbLoc.Size = New System.Drawing.Size(57, 24)
        Me.cmbLoc.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(536, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 17)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "Location"
        '
        'pnlLV1Change
        '
        Me.pnlLV1Change.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLV1Change.Controls.Add(Me.lblClose)
        Me.pnlLV1Change.Controls.Add(Me.Label14)
        Me.pnlLV1Change.Controls.Add(Me.Label5)
        Me.pnlLV1Change.Controls.Add(Me.Label4)
        Me.pnlLV1Change.Controls.Add(Me.btnCancelDetail)
        Me.pnlLV1Change.Controls.Add(Me.txtVal)
        Me.pnlLV1Change.Controls.Add(Me.txtMax)
        Me.pnlLV1Change.Controls.Add(Me.Label8)
        Me.pnlLV1Change.Controls.Add(Me.btnSaveDetail)
        Me.pnlLV1Change.Controls.Add(Me.lblVal)
        Me.pnlLV1Change.Controls.Add(Me.lblMax)
        Me.pnlLV1Change.Controls.Add(Me.lblLoc)
        Me.pnlLV1Change.Controls.Add(Me.lblEta)
        Me.pnlLV1Change.Location = New System.Drawing.Point(296, 226)
        Me.pnlLV1Change.Name = "pnlLV1Change"
        Me.pnlLV1Change.Size = New System.Drawing.Size(408, 95)
        Me.pnlLV1Change.TabIndex = 6
        Me.pnlLV1Change.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(143, 17)
        Me.Label14.TabIndex = 79
        Me.Label14.Text = "Change Max or Value"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(283, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 17)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Value"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(166, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 17)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Max"
        '
        'btnCancelDetail
        '
        Me.btnCancelDetail.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelDetail.Location = New System.Drawing.Point(262, 70)
        Me.btnCancelDetail.Name = "btnCancelDetail"
        Me.btnCancelDetail.Size = New System.Drawing.Size(61, 22)
        Me.btnCancelDetail.TabIndex = 3
        Me.btnCancelDetail.Text = "Cancel"
        Me.btnCancelDetail.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(125, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 17)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "New"
        '
        'lblVal
        '
        Me.lblVal.AutoSize = True
        Me.lblVal.Location = New System.Drawing.Point(338, 0)
        Me.lblVal.Name = "lblVal"
        Me.lblVal.Size = New System.Drawing.Size(26, 17)
        Me.lblVal.TabIndex = 71
        Me.lblVal.Text = "val"
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.Location = New System.Drawing.Point(223, 0)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(26, 17)
        Me.lblMax.TabIndex = 70
        Me.lblMax.Text = "val"
        '
        'lblLoc
        '
        Me.lblLoc.AutoSize = True
        Me.lblLoc.Location = New System.Drawing.Point(84, 0)
        Me.lblLoc.Name = "lblLoc"
        Me.lblLoc.Size = New System.Drawing.Size(31, 17)
        Me.lblLoc.TabIndex = 69
        Me.lblLoc.Text = "Loc"
        '
        'lblEta
        '
        Me.lblEta.AutoSize = True
        Me.lblEta.Location = New System.Drawing.Point(3, 0)
        Me.lblEta.Name = "lblEta"
        Me.lblEta.Size = New System.Drawing.Size(49, 17)
        Me.lblEta.TabIndex = 68
        Me.lblEta.Text = "GProd"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txt16T)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txt16H)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txt11T)
        Me.Panel3.Controls.Add(Me.txt11H)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.btnSaveTemp)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Location = New System.Drawing.Point(25, 42)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(235, 111)
        Me.Panel3.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(92, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 17)
        Me.Label6.TabIndex = 79
        Me.Label6.Text = "16T"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(92, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 17)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "16H"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(92, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 17)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "11T"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(92, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 17)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "11H"
        '
        'pnlLV1Add
        '
        Me.pnlLV1Add.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLV1Add.Controls.Add(Me.Label9)
        Me.pnlLV1Add.Controls.Add(Me.cmbLV1Add)
        Me.pnlLV1Add.Controls.Add(Me.dtVL1Add)
        Me.pnlLV1Add.Controls.Add(Me.Label13)
        Me.pnlLV1Add.Controls.Add(Me.btnCancelAdd)
        Me.pnlLV1Add.Controls.Add(Me.txtLV1Add)
        Me.pnlLV1Add.Controls.Add(Me.btnSaveAdd)
        Me.pnlLV1Add.Controls.Add(Me.Label17)
        Me.pnlLV1Add.Controls.Add(Me.Label18)
        Me.pnlLV1Add.Location = New System.Drawing.Point(296, 226)
        Me.pnlLV1Add.Name = "pnlLV1Add"
        Me.pnlLV1Add.Size = New System.Drawing.Size(408, 95)
        Me.pnlLV1Add.TabIndex = 7
        Me.pnlLV1Add.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 17)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "New Empty Bucket"
        '
        'cmbLV1Add
        '
        Me.cmbLV1Add.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLV1Add.FormattingEnabled = True
        Me.cmbLV1Add.Items.AddRange(New Object() {"11T", "11H", "16T", "16H"})
        Me.cmbLV1Add.Location = New System.Drawing.Point(115, 23)
        Me.cmbLV1Add.Name = "cmbLV1Add"
        Me.cmbLV1Add.Size = New System.Drawing.Size(57, 24)
        Me.cmbLV1Add.TabIndex = 1
        '
        'dtVL1Add
        '
        Me.dtVL1Add.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVL1Add.Location = New System.Drawing.Point(3, 25)
        Me.dtVL1Add.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtVL1Add.Name = "dtVL1Add"
        Me.dtVL1Add.Size = New System.Drawing.Size(100, 22)
        Me.dtVL1Add.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(187, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 17)
        Me.Label13.TabIndex = 77
        Me.Label13.Text = "Max"
        '
        'btnCancelAdd
        '
        Me.btnCancelAdd.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelAdd.Location = New System.Drawing.Point(262, 70)
        Me.btnCancelAdd.Name = "btnCancelAdd"
        Me.btnCancelAdd.Size = New System.Drawing.Size(61, 22)
        Me.btnCancelAdd.TabIndex = 4
        Me.btnCancelAdd.Text = "Cancel"
        Me.btnCancelAdd.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(112, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 17)
        Me.Label17.TabIndex = 69
        Me.Label17.Text = "Location"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 17)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "GProd"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(68, 225)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 17)
        Me.Label16.TabIndex = 86
        Me.Label16.Text = "Closed"
        '
        'frmBucketTempGP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(779, 335)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ckActive)
        Me.Controls.Add(Me.btnLV1Add)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbLoc)
        Me.Controls.Add(Me.lv1)
        Me.Controls.Add(Me.lblBucketReport)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlLV1Add)
        Me.Controls.Add(Me.pnlLV1Change)
        Me.KeyPreview = True
        Me.Name = "frmBucketTempGP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tempering, Glass Production Date Buckets"
        Me.pnlLV1Change.ResumeLayout(False)
        Me.pnlLV1Change.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlLV1Add.ResumeLayout(False)
        Me.pnlLV1Add.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblBucketReport As Label
    Friend WithEvents dt1 As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents lv1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents cmbLoc As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents pnlLV1Change As Panel
    Friend WithEvents txtVal As TextBox
    Friend WithEvents txtMax As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents btnSaveDetail As Button
    Friend WithEvents lblVal As Label
    Friend WithEvents lblMax As Label
    Friend WithEvents lblLoc As Label
    Friend WithEvents lblEta As Label
    Friend WithEvents btnCancelDetail As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents Panel3 As Panel
    Friend WithEvents txt16T As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txt16H As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txt11T As TextBox
    Friend WithEvents txt11H As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents btnSaveTemp As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents pnlLV1Add As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents btnCancelAdd As Button
    Friend WithEvents txtLV1Add As TextBox
    Friend WithEvents btnSaveAdd As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents cmbLV1Add As ComboBox
    Friend WithEvents dtVL1Add As DateTimePicker
    Friend WithEvents btnLV1Add As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblClose As Label
    Friend WithEvents ckActive As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox1 As TextBox
End Class
