<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBucketPieces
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblBucketReport = New System.Windows.Forms.Label()
        Me.txt06 = New System.Windows.Forms.TextBox()
        Me.txt07 = New System.Windows.Forms.TextBox()
        Me.txt01 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.txtVal = New System.Windows.Forms.TextBox()
        Me.btnSaveVal = New System.Windows.Forms.Button()
        Me.btnSaveDetail = New System.Windows.Forms.Button()
        Me.txtLV1Add = New System.Windows.Forms.TextBox()
        Me.btnSaveAdd = New System.Windows.Forms.Button()
        Me.btnLV1Add = New System.Windows.Forms.Button()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.ckActive = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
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
        Me.pnlLV1Add = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbLV1Add = New System.Windows.Forms.ComboBox()
        Me.dtVL1Add = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnCancelAdd = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblChanges = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.pnlLV1Change.SuspendLayout()
        Me.pnlLV1Add.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblBucketReport
        '
        Me.lblBucketReport.ForeColor = System.Drawing.Color.Blue
        Me.lblBucketReport.Location = New System.Drawing.Point(25, 14)
        Me.lblBucketReport.Name = "lblBucketReport"
        Me.lblBucketReport.Size = New System.Drawing.Size(235, 21)
        Me.lblBucketReport.TabIndex = 69
        Me.lblBucketReport.Tag = "LV"
        Me.lblBucketReport.Text = "Piece Count Bucket Report"
        Me.ToolTip1.SetToolTip(Me.lblBucketReport, "Double-Click to view report")
        '
        'txt06
        '
        Me.txt06.Location = New System.Drawing.Point(131, 29)
        Me.txt06.MaxLength = 255
        Me.txt06.Name = "txt06"
        Me.txt06.Size = New System.Drawing.Size(95, 20)
        Me.txt06.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txt06, "Enter Dollar Value " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'txt07
        '
        Me.txt07.Location = New System.Drawing.Point(131, 56)
        Me.txt07.MaxLength = 255
        Me.txt07.Name = "txt07"
        Me.txt07.Size = New System.Drawing.Size(95, 20)
        Me.txt07.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txt07, "Enter Dollar Value " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'txt01
        '
        Me.txt01.Location = New System.Drawing.Point(131, 3)
        Me.txt01.MaxLength = 255
        Me.txt01.Name = "txt01"
        Me.txt01.Size = New System.Drawing.Size(95, 20)
        Me.txt01.TabIndex = 0
        Me.txt01.Tag = "       "
        Me.ToolTip1.SetToolTip(Me.txt01, "Enter Dollar Value " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Defaults"
        Me.ToolTip1.SetToolTip(Me.Label1, "Daily Sales Dollars")
        '
        'lv1
        '
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lv1.FullRowSelect = True
        Me.lv1.HideSelection = False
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
        Me.ColumnHeader1.Text = "Build Dt"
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
        Me.txtMax.Size = New System.Drawing.Size(95, 20)
        Me.txtMax.TabIndex = 0
        Me.txtMax.Tag = "       "
        Me.ToolTip1.SetToolTip(Me.txtMax, "Enter Dollar Value " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'txtVal
        '
        Me.txtVal.Location = New System.Drawing.Point(283, 29)
        Me.txtVal.MaxLength = 255
        Me.txtVal.Name = "txtVal"
        Me.txtVal.Size = New System.Drawing.Size(95, 20)
        Me.txtVal.TabIndex = 1
        Me.txtVal.Tag = "       "
        Me.ToolTip1.SetToolTip(Me.txtVal, "Enter Dollar Value " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unFormatted")
        '
        'btnSaveVal
        '
        Me.btnSaveVal.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveVal.Location = New System.Drawing.Point(3, 111)
        Me.btnSaveVal.Name = "btnSaveVal"
        Me.btnSaveVal.Size = New System.Drawing.Size(61, 22)
        Me.btnSaveVal.TabIndex = 5
        Me.btnSaveVal.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveVal, "Save Default Changes")
        Me.btnSaveVal.UseVisualStyleBackColor = True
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
        'txtLV1Add
        '
        Me.txtLV1Add.Location = New System.Drawing.Point(190, 23)
        Me.txtLV1Add.MaxLength = 255
        Me.txtLV1Add.Name = "txtLV1Add"
        Me.txtLV1Add.Size = New System.Drawing.Size(95, 20)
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
        Me.ckActive.Size = New System.Drawing.Size(56, 17)
        Me.ckActive.TabIndex = 73
        Me.ckActive.Text = "Active"
        Me.ToolTip1.SetToolTip(Me.ckActive, "Used to Restrict Order Submission")
        Me.ckActive.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(68, 255)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 81
        Me.Label7.Text = "10% Avail"
        Me.ToolTip1.SetToolTip(Me.Label7, "Or Less")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(68, 283)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "25% Avail"
        Me.ToolTip1.SetToolTip(Me.Label10, "Or Less")
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.OrangeRed
        Me.TextBox1.Location = New System.Drawing.Point(25, 224)
        Me.TextBox1.MaxLength = 255
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(31, 20)
        Me.TextBox1.TabIndex = 74
        Me.TextBox1.Tag = "       "
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Pink
        Me.TextBox2.Location = New System.Drawing.Point(25, 252)
        Me.TextBox2.MaxLength = 255
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(31, 20)
        Me.TextBox2.TabIndex = 75
        Me.TextBox2.Tag = "       "
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TextBox3.Location = New System.Drawing.Point(25, 280)
        Me.TextBox3.MaxLength = 255
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(31, 20)
        Me.TextBox3.TabIndex = 76
        Me.TextBox3.Tag = "       "
        '
        'dt1
        '
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(368, 15)
        Me.dt1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(100, 20)
        Me.dt1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(296, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Start"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.txt06)
        Me.Panel1.Controls.Add(Me.txt07)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.txt01)
        Me.Panel1.Controls.Add(Me.btnSaveVal)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(25, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(235, 138)
        Me.Panel1.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(92, 29)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(19, 13)
        Me.Label23.TabIndex = 77
        Me.Label23.Text = "06"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(92, 56)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(19, 13)
        Me.Label24.TabIndex = 78
        Me.Label24.Text = "07"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(92, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(19, 13)
        Me.Label26.TabIndex = 75
        Me.Label26.Text = "01"
        '
        'cmbLoc
        '
        Me.cmbLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoc.FormattingEnabled = True
        Me.cmbLoc.Items.AddRange(New Object() {"All", "01P", "06P", "07P"})
        Me.cmbLoc.Location = New System.Drawing.Point(617, 15)
        Me.cmbLoc.Name = "cmbLoc"
        Me.cmbLoc.Size = New System.Drawing.Size(57, 21)
        Me.cmbLoc.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(536, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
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
        Me.Label14.Size = New System.Drawing.Size(109, 13)
        Me.Label14.TabIndex = 79
        Me.Label14.Text = "Change Max or Value"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(283, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Value"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(166, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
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
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "New"
        '
        'lblVal
        '
        Me.lblVal.AutoSize = True
        Me.lblVal.Location = New System.Drawing.Point(338, 0)
        Me.lblVal.Name = "lblVal"
        Me.lblVal.Size = New System.Drawing.Size(29, 13)
        Me.lblVal.TabIndex = 71
        Me.lblVal.Text = "Start"
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.Location = New System.Drawing.Point(223, 0)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(29, 13)
        Me.lblMax.TabIndex = 70
        Me.lblMax.Text = "Start"
        '
        'lblLoc
        '
        Me.lblLoc.AutoSize = True
        Me.lblLoc.Location = New System.Drawing.Point(84, 0)
        Me.lblLoc.Name = "lblLoc"
        Me.lblLoc.Size = New System.Drawing.Size(29, 13)
        Me.lblLoc.TabIndex = 69
        Me.lblLoc.Text = "Start"
        '
        'lblEta
        '
        Me.lblEta.AutoSize = True
        Me.lblEta.Location = New System.Drawing.Point(3, 0)
        Me.lblEta.Name = "lblEta"
        Me.lblEta.Size = New System.Drawing.Size(29, 13)
        Me.lblEta.TabIndex = 68
        Me.lblEta.Text = "Start"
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
        Me.Label9.Size = New System.Drawing.Size(98, 13)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "New Empty Bucket"
        '
        'cmbLV1Add
        '
        Me.cmbLV1Add.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLV1Add.FormattingEnabled = True
        Me.cmbLV1Add.Items.AddRange(New Object() {"01$", "03$", "04$", "06$", "07$"})
        Me.cmbLV1Add.Location = New System.Drawing.Point(115, 23)
        Me.cmbLV1Add.Name = "cmbLV1Add"
        Me.cmbLV1Add.Size = New System.Drawing.Size(57, 21)
        Me.cmbLV1Add.TabIndex = 1
        '
        'dtVL1Add
        '
        Me.dtVL1Add.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVL1Add.Location = New System.Drawing.Point(3, 25)
        Me.dtVL1Add.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtVL1Add.Name = "dtVL1Add"
        Me.dtVL1Add.Size = New System.Drawing.Size(100, 20)
        Me.dtVL1Add.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(187, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 13)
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
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 69
        Me.Label17.Text = "Location"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 13)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "ETA"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(68, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Closed"
        '
        'lblChanges
        '
        Me.lblChanges.ForeColor = System.Drawing.Color.Blue
        Me.lblChanges.Location = New System.Drawing.Point(140, 194)
        Me.lblChanges.Name = "lblChanges"
        Me.lblChanges.Size = New System.Drawing.Size(120, 17)
        Me.lblChanges.TabIndex = 89
        Me.lblChanges.Tag = ""
        Me.lblChanges.Text = "Change History"
        '
        'frmBucketPieces
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(779, 335)
        Me.Controls.Add(Me.lblChanges)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ckActive)
        Me.Controls.Add(Me.btnLV1Add)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbLoc)
        Me.Controls.Add(Me.lv1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblBucketReport)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlLV1Change)
        Me.Controls.Add(Me.pnlLV1Add)
        Me.KeyPreview = True
        Me.Name = "frmBucketPieces"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Unit Piece Count Buckets"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlLV1Change.ResumeLayout(False)
        Me.pnlLV1Change.PerformLayout()
        Me.pnlLV1Add.ResumeLayout(False)
        Me.pnlLV1Add.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblBucketReport As Label
    Friend WithEvents dt1 As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents txt06 As TextBox
    Friend WithEvents txt07 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents txt01 As TextBox
    Friend WithEvents lv1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents cmbLoc As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnSaveVal As Button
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
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblChanges As Label
End Class
