<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWIP_Overview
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
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rptWPL = New System.Windows.Forms.Label()
        Me.rptWBL = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lAHtd = New System.Windows.Forms.Label()
        Me.lTDtd = New System.Windows.Forms.Label()
        Me.lBFtd = New System.Windows.Forms.Label()
        Me.lAHby = New System.Windows.Forms.Label()
        Me.lTDby = New System.Windows.Forms.Label()
        Me.lBFby = New System.Windows.Forms.Label()
        Me.dtOrder = New System.Windows.Forms.DateTimePicker()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.wTpl = New System.Windows.Forms.Label()
        Me.wTby = New System.Windows.Forms.Label()
        Me.wTpd = New System.Windows.Forms.Label()
        Me.wQpd = New System.Windows.Forms.Label()
        Me.wQby = New System.Windows.Forms.Label()
        Me.wQpl = New System.Windows.Forms.Label()
        Me.wMpd = New System.Windows.Forms.Label()
        Me.wMby = New System.Windows.Forms.Label()
        Me.wMpl = New System.Windows.Forms.Label()
        Me.wApd = New System.Windows.Forms.Label()
        Me.wAby = New System.Windows.Forms.Label()
        Me.wApl = New System.Windows.Forms.Label()
        Me.lblNote1 = New System.Windows.Forms.Label()
        Me.wAdt = New System.Windows.Forms.Label()
        Me.wMdt = New System.Windows.Forms.Label()
        Me.wQdt = New System.Windows.Forms.Label()
        Me.wTdt = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.wAbt = New System.Windows.Forms.Label()
        Me.wMbt = New System.Windows.Forms.Label()
        Me.wQbt = New System.Windows.Forms.Label()
        Me.wTbt = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.wCbt = New System.Windows.Forms.Label()
        Me.wCdt = New System.Windows.Forms.Label()
        Me.wCpd = New System.Windows.Forms.Label()
        Me.wCby = New System.Windows.Forms.Label()
        Me.wCpl = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.wSbt = New System.Windows.Forms.Label()
        Me.wDbt = New System.Windows.Forms.Label()
        Me.wSdt = New System.Windows.Forms.Label()
        Me.wDdt = New System.Windows.Forms.Label()
        Me.wSpd = New System.Windows.Forms.Label()
        Me.wSby = New System.Windows.Forms.Label()
        Me.wSpl = New System.Windows.Forms.Label()
        Me.wDpd = New System.Windows.Forms.Label()
        Me.wDby = New System.Windows.Forms.Label()
        Me.wDpl = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmbLocation
        '
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Items.AddRange(New Object() {"01-Sarasota", "06-Albemarle", "07-Port Orange", "", "All Location Reporting"})
        Me.cmbLocation.Location = New System.Drawing.Point(128, 15)
        Me.cmbLocation.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(306, 37)
        Me.cmbLocation.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 18)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 31)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Location"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 188)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(197, 31)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Built Yesterday"
        Me.ToolTip1.SetToolTip(Me.Label2, "Processed Yesterday" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mondays Include " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Weekend Production")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 127)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 31)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Past Due"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 96)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 31)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Pipeline"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 65)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(167, 31)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Work Orders"
        '
        'rptWPL
        '
        Me.rptWPL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rptWPL.AutoSize = True
        Me.rptWPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rptWPL.ForeColor = System.Drawing.Color.Blue
        Me.rptWPL.Location = New System.Drawing.Point(1053, 105)
        Me.rptWPL.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.rptWPL.Name = "rptWPL"
        Me.rptWPL.Size = New System.Drawing.Size(103, 20)
        Me.rptWPL.TabIndex = 12
        Me.rptWPL.Text = "Report Detail"
        Me.ToolTip1.SetToolTip(Me.rptWPL, "Complete Pipeline" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Left-Click" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Export to Excel")
        '
        'rptWBL
        '
        Me.rptWBL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rptWBL.AutoSize = True
        Me.rptWBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rptWBL.ForeColor = System.Drawing.Color.Blue
        Me.rptWBL.Location = New System.Drawing.Point(1053, 169)
        Me.rptWBL.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.rptWBL.Name = "rptWBL"
        Me.rptWBL.Size = New System.Drawing.Size(103, 20)
        Me.rptWBL.TabIndex = 13
        Me.rptWBL.Text = "Report Detail"
        Me.ToolTip1.SetToolTip(Me.rptWBL, "Production Detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Today & Yesterday" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Left-Click : Export to Excel")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 219)
        Me.Label17.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 31)
        Me.Label17.TabIndex = 73
        Me.Label17.Text = "Built Today"
        Me.ToolTip1.SetToolTip(Me.Label17, "Processed Yesterday" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mondays Include " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Weekend Production")
        '
        'lAHtd
        '
        Me.lAHtd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lAHtd.AutoSize = True
        Me.lAHtd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAHtd.Location = New System.Drawing.Point(1144, 231)
        Me.lAHtd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lAHtd.Name = "lAHtd"
        Me.lAHtd.Size = New System.Drawing.Size(18, 20)
        Me.lAHtd.TabIndex = 136
        Me.lAHtd.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lAHtd, "Built Ahead")
        '
        'lTDtd
        '
        Me.lTDtd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lTDtd.AutoSize = True
        Me.lTDtd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTDtd.Location = New System.Drawing.Point(1095, 231)
        Me.lTDtd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lTDtd.Name = "lTDtd"
        Me.lTDtd.Size = New System.Drawing.Size(18, 20)
        Me.lTDtd.TabIndex = 135
        Me.lTDtd.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lTDtd, "Ontime Delivery ")
        '
        'lBFtd
        '
        Me.lBFtd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lBFtd.AutoSize = True
        Me.lBFtd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBFtd.Location = New System.Drawing.Point(1045, 231)
        Me.lBFtd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lBFtd.Name = "lBFtd"
        Me.lBFtd.Size = New System.Drawing.Size(18, 20)
        Me.lBFtd.TabIndex = 134
        Me.lBFtd.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lBFtd, "Past Due")
        '
        'lAHby
        '
        Me.lAHby.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lAHby.AutoSize = True
        Me.lAHby.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAHby.Location = New System.Drawing.Point(1144, 200)
        Me.lAHby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lAHby.Name = "lAHby"
        Me.lAHby.Size = New System.Drawing.Size(18, 20)
        Me.lAHby.TabIndex = 139
        Me.lAHby.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lAHby, "Built Ahead")
        '
        'lTDby
        '
        Me.lTDby.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lTDby.AutoSize = True
        Me.lTDby.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTDby.Location = New System.Drawing.Point(1095, 200)
        Me.lTDby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lTDby.Name = "lTDby"
        Me.lTDby.Size = New System.Drawing.Size(18, 20)
        Me.lTDby.TabIndex = 138
        Me.lTDby.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lTDby, "Ontime Delivery ")
        '
        'lBFby
        '
        Me.lBFby.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lBFby.AutoSize = True
        Me.lBFby.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBFby.Location = New System.Drawing.Point(1045, 200)
        Me.lBFby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lBFby.Name = "lBFby"
        Me.lBFby.Size = New System.Drawing.Size(18, 20)
        Me.lBFby.TabIndex = 137
        Me.lBFby.Text = "0"
        Me.ToolTip1.SetToolTip(Me.lBFby, "Past Due")
        '
        'dtOrder
        '
        Me.dtOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtOrder.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtOrder.Location = New System.Drawing.Point(1062, 24)
        Me.dtOrder.Margin = New System.Windows.Forms.Padding(2)
        Me.dtOrder.Name = "dtOrder"
        Me.dtOrder.Size = New System.Drawing.Size(86, 20)
        Me.dtOrder.TabIndex = 176
        Me.dtOrder.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dtOrder, "Drives Shipping Review")
        Me.dtOrder.Visible = False
        '
        'btnHistory
        '
        Me.btnHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHistory.Location = New System.Drawing.Point(1057, 52)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(96, 22)
        Me.btnHistory.TabIndex = 178
        Me.btnHistory.Text = "Historical"
        Me.ToolTip1.SetToolTip(Me.btnHistory, "Review Built, Transferred & Received" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For select Location and Date")
        Me.btnHistory.UseVisualStyleBackColor = True
        Me.btnHistory.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(662, 66)
        Me.Label8.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 31)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Miter"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(555, 66)
        Me.Label9.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 31)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Sq Cut"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(343, 66)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 31)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Pcs"
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(452, 20)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 27)
        Me.btnRefresh.TabIndex = 15
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'wTpl
        '
        Me.wTpl.AutoSize = True
        Me.wTpl.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wTpl.Location = New System.Drawing.Point(344, 100)
        Me.wTpl.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wTpl.Name = "wTpl"
        Me.wTpl.Size = New System.Drawing.Size(24, 26)
        Me.wTpl.TabIndex = 16
        Me.wTpl.Text = "0"
        '
        'wTby
        '
        Me.wTby.AutoSize = True
        Me.wTby.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wTby.Location = New System.Drawing.Point(344, 194)
        Me.wTby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wTby.Name = "wTby"
        Me.wTby.Size = New System.Drawing.Size(24, 26)
        Me.wTby.TabIndex = 25
        Me.wTby.Text = "0"
        '
        'wTpd
        '
        Me.wTpd.AutoSize = True
        Me.wTpd.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wTpd.Location = New System.Drawing.Point(344, 131)
        Me.wTpd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wTpd.Name = "wTpd"
        Me.wTpd.Size = New System.Drawing.Size(24, 26)
        Me.wTpd.TabIndex = 26
        Me.wTpd.Text = "0"
        '
        'wQpd
        '
        Me.wQpd.AutoSize = True
        Me.wQpd.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wQpd.Location = New System.Drawing.Point(569, 131)
        Me.wQpd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wQpd.Name = "wQpd"
        Me.wQpd.Size = New System.Drawing.Size(24, 26)
        Me.wQpd.TabIndex = 29
        Me.wQpd.Text = "0"
        '
        'wQby
        '
        Me.wQby.AutoSize = True
        Me.wQby.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wQby.Location = New System.Drawing.Point(569, 194)
        Me.wQby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wQby.Name = "wQby"
        Me.wQby.Size = New System.Drawing.Size(24, 26)
        Me.wQby.TabIndex = 28
        Me.wQby.Text = "0"
        '
        'wQpl
        '
        Me.wQpl.AutoSize = True
        Me.wQpl.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wQpl.Location = New System.Drawing.Point(569, 100)
        Me.wQpl.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wQpl.Name = "wQpl"
        Me.wQpl.Size = New System.Drawing.Size(24, 26)
        Me.wQpl.TabIndex = 27
        Me.wQpl.Text = "0"
        '
        'wMpd
        '
        Me.wMpd.AutoSize = True
        Me.wMpd.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wMpd.Location = New System.Drawing.Point(663, 130)
        Me.wMpd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wMpd.Name = "wMpd"
        Me.wMpd.Size = New System.Drawing.Size(24, 26)
        Me.wMpd.TabIndex = 32
        Me.wMpd.Text = "0"
        '
        'wMby
        '
        Me.wMby.AutoSize = True
        Me.wMby.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wMby.Location = New System.Drawing.Point(663, 193)
        Me.wMby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wMby.Name = "wMby"
        Me.wMby.Size = New System.Drawing.Size(24, 26)
        Me.wMby.TabIndex = 31
        Me.wMby.Text = "0"
        '
        'wMpl
        '
        Me.wMpl.AutoSize = True
        Me.wMpl.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wMpl.Location = New System.Drawing.Point(663, 99)
        Me.wMpl.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wMpl.Name = "wMpl"
        Me.wMpl.Size = New System.Drawing.Size(24, 26)
        Me.wMpl.TabIndex = 30
        Me.wMpl.Text = "0"
        '
        'wApd
        '
        Me.wApd.AutoSize = True
        Me.wApd.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wApd.Location = New System.Drawing.Point(447, 131)
        Me.wApd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wApd.Name = "wApd"
        Me.wApd.Size = New System.Drawing.Size(24, 26)
        Me.wApd.TabIndex = 35
        Me.wApd.Text = "0"
        '
        'wAby
        '
        Me.wAby.AutoSize = True
        Me.wAby.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wAby.Location = New System.Drawing.Point(447, 194)
        Me.wAby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wAby.Name = "wAby"
        Me.wAby.Size = New System.Drawing.Size(24, 26)
        Me.wAby.TabIndex = 34
        Me.wAby.Text = "0"
        '
        'wApl
        '
        Me.wApl.AutoSize = True
        Me.wApl.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wApl.Location = New System.Drawing.Point(446, 100)
        Me.wApl.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wApl.Name = "wApl"
        Me.wApl.Size = New System.Drawing.Size(24, 26)
        Me.wApl.TabIndex = 33
        Me.wApl.Text = "0"
        '
        'lblNote1
        '
        Me.lblNote1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNote1.AutoSize = True
        Me.lblNote1.Location = New System.Drawing.Point(16, 375)
        Me.lblNote1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblNote1.Name = "lblNote1"
        Me.lblNote1.Size = New System.Drawing.Size(45, 13)
        Me.lblNote1.TabIndex = 61
        Me.lblNote1.Text = "Label11"
        '
        'wAdt
        '
        Me.wAdt.AutoSize = True
        Me.wAdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wAdt.Location = New System.Drawing.Point(447, 162)
        Me.wAdt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wAdt.Name = "wAdt"
        Me.wAdt.Size = New System.Drawing.Size(24, 26)
        Me.wAdt.TabIndex = 66
        Me.wAdt.Text = "0"
        '
        'wMdt
        '
        Me.wMdt.AutoSize = True
        Me.wMdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wMdt.Location = New System.Drawing.Point(663, 161)
        Me.wMdt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wMdt.Name = "wMdt"
        Me.wMdt.Size = New System.Drawing.Size(24, 26)
        Me.wMdt.TabIndex = 65
        Me.wMdt.Text = "0"
        '
        'wQdt
        '
        Me.wQdt.AutoSize = True
        Me.wQdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wQdt.Location = New System.Drawing.Point(569, 162)
        Me.wQdt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wQdt.Name = "wQdt"
        Me.wQdt.Size = New System.Drawing.Size(24, 26)
        Me.wQdt.TabIndex = 64
        Me.wQdt.Text = "0"
        '
        'wTdt
        '
        Me.wTdt.AutoSize = True
        Me.wTdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wTdt.Location = New System.Drawing.Point(344, 162)
        Me.wTdt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wTdt.Name = "wTdt"
        Me.wTdt.Size = New System.Drawing.Size(24, 26)
        Me.wTdt.TabIndex = 63
        Me.wTdt.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 158)
        Me.Label15.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(147, 31)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "Due Today"
        '
        'wAbt
        '
        Me.wAbt.AutoSize = True
        Me.wAbt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wAbt.Location = New System.Drawing.Point(447, 225)
        Me.wAbt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wAbt.Name = "wAbt"
        Me.wAbt.Size = New System.Drawing.Size(24, 26)
        Me.wAbt.TabIndex = 77
        Me.wAbt.Text = "0"
        '
        'wMbt
        '
        Me.wMbt.AutoSize = True
        Me.wMbt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wMbt.Location = New System.Drawing.Point(663, 224)
        Me.wMbt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wMbt.Name = "wMbt"
        Me.wMbt.Size = New System.Drawing.Size(24, 26)
        Me.wMbt.TabIndex = 76
        Me.wMbt.Text = "0"
        '
        'wQbt
        '
        Me.wQbt.AutoSize = True
        Me.wQbt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wQbt.Location = New System.Drawing.Point(569, 225)
        Me.wQbt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wQbt.Name = "wQbt"
        Me.wQbt.Size = New System.Drawing.Size(24, 26)
        Me.wQbt.TabIndex = 75
        Me.wQbt.Text = "0"
        '
        'wTbt
        '
        Me.wTbt.AutoSize = True
        Me.wTbt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wTbt.Location = New System.Drawing.Point(344, 225)
        Me.wTbt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wTbt.Name = "wTbt"
        Me.wTbt.Size = New System.Drawing.Size(24, 26)
        Me.wTbt.TabIndex = 74
        Me.wTbt.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(446, 66)
        Me.Label11.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 31)
        Me.Label11.TabIndex = 133
        Me.Label11.Text = "Assy"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(1071, 9)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 177
        Me.Label18.Text = "Review Thru"
        Me.Label18.Visible = False
        '
        'wCbt
        '
        Me.wCbt.AutoSize = True
        Me.wCbt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wCbt.Location = New System.Drawing.Point(258, 225)
        Me.wCbt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wCbt.Name = "wCbt"
        Me.wCbt.Size = New System.Drawing.Size(24, 26)
        Me.wCbt.TabIndex = 184
        Me.wCbt.Text = "0"
        '
        'wCdt
        '
        Me.wCdt.AutoSize = True
        Me.wCdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wCdt.Location = New System.Drawing.Point(258, 162)
        Me.wCdt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wCdt.Name = "wCdt"
        Me.wCdt.Size = New System.Drawing.Size(24, 26)
        Me.wCdt.TabIndex = 183
        Me.wCdt.Text = "0"
        '
        'wCpd
        '
        Me.wCpd.AutoSize = True
        Me.wCpd.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wCpd.Location = New System.Drawing.Point(258, 131)
        Me.wCpd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wCpd.Name = "wCpd"
        Me.wCpd.Size = New System.Drawing.Size(24, 26)
        Me.wCpd.TabIndex = 182
        Me.wCpd.Text = "0"
        '
        'wCby
        '
        Me.wCby.AutoSize = True
        Me.wCby.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wCby.Location = New System.Drawing.Point(258, 194)
        Me.wCby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wCby.Name = "wCby"
        Me.wCby.Size = New System.Drawing.Size(24, 26)
        Me.wCby.TabIndex = 181
        Me.wCby.Text = "0"
        '
        'wCpl
        '
        Me.wCpl.AutoSize = True
        Me.wCpl.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wCpl.Location = New System.Drawing.Point(258, 100)
        Me.wCpl.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wCpl.Name = "wCpl"
        Me.wCpl.Size = New System.Drawing.Size(24, 26)
        Me.wCpl.TabIndex = 180
        Me.wCpl.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(257, 66)
        Me.Label16.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 31)
        Me.Label16.TabIndex = 179
        Me.Label16.Text = "Cnt"
        '
        'wSbt
        '
        Me.wSbt.AutoSize = True
        Me.wSbt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wSbt.Location = New System.Drawing.Point(860, 224)
        Me.wSbt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wSbt.Name = "wSbt"
        Me.wSbt.Size = New System.Drawing.Size(24, 26)
        Me.wSbt.TabIndex = 196
        Me.wSbt.Text = "0"
        '
        'wDbt
        '
        Me.wDbt.AutoSize = True
        Me.wDbt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wDbt.Location = New System.Drawing.Point(790, 225)
        Me.wDbt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wDbt.Name = "wDbt"
        Me.wDbt.Size = New System.Drawing.Size(24, 26)
        Me.wDbt.TabIndex = 195
        Me.wDbt.Text = "0"
        '
        'wSdt
        '
        Me.wSdt.AutoSize = True
        Me.wSdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wSdt.Location = New System.Drawing.Point(860, 161)
        Me.wSdt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wSdt.Name = "wSdt"
        Me.wSdt.Size = New System.Drawing.Size(24, 26)
        Me.wSdt.TabIndex = 194
        Me.wSdt.Text = "0"
        '
        'wDdt
        '
        Me.wDdt.AutoSize = True
        Me.wDdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wDdt.Location = New System.Drawing.Point(790, 162)
        Me.wDdt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wDdt.Name = "wDdt"
        Me.wDdt.Size = New System.Drawing.Size(24, 26)
        Me.wDdt.TabIndex = 193
        Me.wDdt.Text = "0"
        '
        'wSpd
        '
        Me.wSpd.AutoSize = True
        Me.wSpd.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wSpd.Location = New System.Drawing.Point(860, 130)
        Me.wSpd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wSpd.Name = "wSpd"
        Me.wSpd.Size = New System.Drawing.Size(24, 26)
        Me.wSpd.TabIndex = 192
        Me.wSpd.Text = "0"
        '
        'wSby
        '
        Me.wSby.AutoSize = True
        Me.wSby.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wSby.Location = New System.Drawing.Point(860, 193)
        Me.wSby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wSby.Name = "wSby"
        Me.wSby.Size = New System.Drawing.Size(24, 26)
        Me.wSby.TabIndex = 191
        Me.wSby.Text = "0"
        '
        'wSpl
        '
        Me.wSpl.AutoSize = True
        Me.wSpl.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wSpl.Location = New System.Drawing.Point(860, 99)
        Me.wSpl.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wSpl.Name = "wSpl"
        Me.wSpl.Size = New System.Drawing.Size(24, 26)
        Me.wSpl.TabIndex = 190
        Me.wSpl.Text = "0"
        '
        'wDpd
        '
        Me.wDpd.AutoSize = True
        Me.wDpd.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wDpd.Location = New System.Drawing.Point(790, 131)
        Me.wDpd.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wDpd.Name = "wDpd"
        Me.wDpd.Size = New System.Drawing.Size(24, 26)
        Me.wDpd.TabIndex = 189
        Me.wDpd.Text = "0"
        '
        'wDby
        '
        Me.wDby.AutoSize = True
        Me.wDby.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wDby.Location = New System.Drawing.Point(790, 194)
        Me.wDby.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wDby.Name = "wDby"
        Me.wDby.Size = New System.Drawing.Size(24, 26)
        Me.wDby.TabIndex = 188
        Me.wDby.Text = "0"
        '
        'wDpl
        '
        Me.wDpl.AutoSize = True
        Me.wDpl.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wDpl.Location = New System.Drawing.Point(790, 100)
        Me.wDpl.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.wDpl.Name = "wDpl"
        Me.wDpl.Size = New System.Drawing.Size(24, 26)
        Me.wDpl.TabIndex = 187
        Me.wDpl.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(776, 66)
        Me.Label24.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(73, 31)
        Me.Label24.TabIndex = 186
        Me.Label24.Text = "Door"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(859, 66)
        Me.Label25.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 31)
        Me.Label25.TabIndex = 185
        Me.Label25.Text = "Setup"
        '
        'frmWIP_Overview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1177, 421)
        Me.Controls.Add(Me.wSbt)
        Me.Controls.Add(Me.wDbt)
        Me.Controls.Add(Me.wSdt)
        Me.Controls.Add(Me.wDdt)
        Me.Controls.Add(Me.wSpd)
        Me.Controls.Add(Me.wSby)
        Me.Controls.Add(Me.wSpl)
        Me.Controls.Add(Me.wDpd)
        Me.Controls.Add(Me.wDby)
        Me.Controls.Add(Me.wDpl)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.wCbt)
        Me.Controls.Add(Me.wCdt)
        Me.Controls.Add(Me.wCpd)
        Me.Controls.Add(Me.wCby)
        Me.Controls.Add(Me.wCpl)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.btnHistory)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.dtOrder)
        Me.Controls.Add(Me.lAHby)
        Me.Controls.Add(Me.lTDby)
        Me.Controls.Add(Me.lBFby)
        Me.Controls.Add(Me.lAHtd)
        Me.Controls.Add(Me.lTDtd)
        Me.Controls.Add(Me.lBFtd)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.wAbt)
        Me.Controls.Add(Me.wMbt)
        Me.Controls.Add(Me.wQbt)
        Me.Controls.Add(Me.wTbt)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.wAdt)
        Me.Controls.Add(Me.wMdt)
        Me.Controls.Add(Me.wQdt)
        Me.Controls.Add(Me.wTdt)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblNote1)
        Me.Controls.Add(Me.wApd)
        Me.Controls.Add(Me.wAby)
        Me.Controls.Add(Me.wApl)
        Me.Controls.Add(Me.wMpd)
        Me.Controls.Add(Me.wMby)
        Me.Controls.Add(Me.wMpl)
        Me.Controls.Add(Me.wQpd)
        Me.Controls.Add(Me.wQby)
        Me.Controls.Add(Me.wQpl)
        Me.Controls.Add(Me.wTpd)
        Me.Controls.Add(Me.wTby)
        Me.Controls.Add(Me.wTpl)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.rptWBL)
        Me.Controls.Add(Me.rptWPL)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbLocation)
        Me.Controls.Add(Me.Label4)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmWIP_Overview"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Overview & Reports"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbLocation As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents rptWPL As Label
    Friend WithEvents rptWBL As Label
    Friend WithEvents btnRefresh As Button
    Friend WithEvents wTpl As Label
    Friend WithEvents wTby As Label
    Friend WithEvents wTpd As Label
    Friend WithEvents wQpd As Label
    Friend WithEvents wQby As Label
    Friend WithEvents wQpl As Label
    Friend WithEvents wMpd As Label
    Friend WithEvents wMby As Label
    Friend WithEvents wMpl As Label
    Friend WithEvents wApd As Label
    Friend WithEvents wAby As Label
    Friend WithEvents wApl As Label
    Friend WithEvents lblNote1 As Label
    Friend WithEvents wAdt As Label
    Friend WithEvents wMdt As Label
    Friend WithEvents wQdt As Label
    Friend WithEvents wTdt As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents wAbt As Label
    Friend WithEvents wMbt As Label
    Friend WithEvents wQbt As Label
    Friend WithEvents wTbt As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lAHtd As Label
    Friend WithEvents lTDtd As Label
    Friend WithEvents lBFtd As Label
    Friend WithEvents lAHby As Label
    Friend WithEvents lTDby As Label
    Friend WithEvents lBFby As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents dtOrder As DateTimePicker
    Friend WithEvents btnHistory As Button
    Friend WithEvents wCbt As Label
    Friend WithEvents wCdt As Label
    Friend WithEvents wCpd As Label
    Friend WithEvents wCby As Label
    Friend WithEvents wCpl As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents wSbt As Label
    Friend WithEvents wDbt As Label
    Friend WithEvents wSdt As Label
    Friend WithEvents wDdt As Label
    Friend WithEvents wSpd As Label
    Friend WithEvents wSby As Label
    Friend WithEvents wSpl As Label
    Friend WithEvents wDpd As Label
    Friend WithEvents wDby As Label
    Friend WithEvents wDpl As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
End Class
