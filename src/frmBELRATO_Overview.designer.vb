Partial Class frmBELRATO_Overview
    Inherits System.Windows.Forms.Form

    'Not: Aşağıdaki yordam Windows Form Tasarımcısı için gereklidir.
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyicisini kullanarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.gCutY = New SpeedGauge.GaugeControls.Gauge()
        Me.gCutT = New SpeedGauge.GaugeControls.Gauge()
        Me.gTmpY = New SpeedGauge.GaugeControls.Gauge()
        Me.gTmpT = New SpeedGauge.GaugeControls.Gauge()
        Me.lCutY = New System.Windows.Forms.Label()
        Me.lCutT = New System.Windows.Forms.Label()
        Me.lTmpY = New System.Windows.Forms.Label()
        Me.lTmpT = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.lbl0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.t14_0 = New System.Windows.Forms.TextBox()
        Me.t38_0 = New System.Windows.Forms.TextBox()
        Me.t12_0 = New System.Windows.Forms.TextBox()
        Me.tDU_0 = New System.Windows.Forms.TextBox()
        Me.tCU_0 = New System.Windows.Forms.TextBox()
        Me.tCU_1 = New System.Windows.Forms.TextBox()
        Me.tDU_1 = New System.Windows.Forms.TextBox()
        Me.t12_1 = New System.Windows.Forms.TextBox()
        Me.t38_1 = New System.Windows.Forms.TextBox()
        Me.t14_1 = New System.Windows.Forms.TextBox()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.tCU_2 = New System.Windows.Forms.TextBox()
        Me.tDU_2 = New System.Windows.Forms.TextBox()
        Me.t12_2 = New System.Windows.Forms.TextBox()
        Me.t38_2 = New System.Windows.Forms.TextBox()
        Me.t14_2 = New System.Windows.Forms.TextBox()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.tCU_3 = New System.Windows.Forms.TextBox()
        Me.tDU_3 = New System.Windows.Forms.TextBox()
        Me.t12_3 = New System.Windows.Forms.TextBox()
        Me.t38_3 = New System.Windows.Forms.TextBox()
        Me.t14_3 = New System.Windows.Forms.TextBox()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.tCU_4 = New System.Windows.Forms.TextBox()
        Me.tDU_4 = New System.Windows.Forms.TextBox()
        Me.t12_4 = New System.Windows.Forms.TextBox()
        Me.t38_4 = New System.Windows.Forms.TextBox()
        Me.t14_4 = New System.Windows.Forms.TextBox()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.tCU_5 = New System.Windows.Forms.TextBox()
        Me.tDU_5 = New System.Windows.Forms.TextBox()
        Me.t12_5 = New System.Windows.Forms.TextBox()
        Me.t38_5 = New System.Windows.Forms.TextBox()
        Me.t14_5 = New System.Windows.Forms.TextBox()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.tCU_6 = New System.Windows.Forms.TextBox()
        Me.tDU_6 = New System.Windows.Forms.TextBox()
        Me.t12_6 = New System.Windows.Forms.TextBox()
        Me.t38_6 = New System.Windows.Forms.TextBox()
        Me.t14_6 = New System.Windows.Forms.TextBox()
        Me.lbl6 = New System.Windows.Forms.Label()
        Me.tCU_7 = New System.Windows.Forms.TextBox()
        Me.tDU_7 = New System.Windows.Forms.TextBox()
        Me.t12_7 = New System.Windows.Forms.TextBox()
        Me.t38_7 = New System.Windows.Forms.TextBox()
        Me.t14_7 = New System.Windows.Forms.TextBox()
        Me.lbl7 = New System.Windows.Forms.Label()
        Me.tTotSqftT = New System.Windows.Forms.TextBox()
        Me.t12SqftT = New System.Windows.Forms.TextBox()
        Me.t38SqftT = New System.Windows.Forms.TextBox()
        Me.t14SqftT = New System.Windows.Forms.TextBox()
        Me.tTotLiteT = New System.Windows.Forms.TextBox()
        Me.t12LiteT = New System.Windows.Forms.TextBox()
        Me.t38LiteT = New System.Windows.Forms.TextBox()
        Me.t14LiteT = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tTotJetTm = New System.Windows.Forms.TextBox()
        Me.cmbReviewDay = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tTotPolTm = New System.Windows.Forms.TextBox()
        Me.t12PolTm = New System.Windows.Forms.TextBox()
        Me.t38PolTm = New System.Windows.Forms.TextBox()
        Me.t14PolTm = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tTotTmpTm = New System.Windows.Forms.TextBox()
        Me.t12TmpTm = New System.Windows.Forms.TextBox()
        Me.t38TmpTm = New System.Windows.Forms.TextBox()
        Me.t14TmpTm = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tTotPolIn = New System.Windows.Forms.TextBox()
        Me.t12PolIn = New System.Windows.Forms.TextBox()
        Me.t38PolIn = New System.Windows.Forms.TextBox()
        Me.t14PolIn = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblToday = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbFacility = New System.Windows.Forms.ComboBox()
        Me.tPO_7 = New System.Windows.Forms.TextBox()
        Me.tPO_6 = New System.Windows.Forms.TextBox()
        Me.tPO_5 = New System.Windows.Forms.TextBox()
        Me.tPO_4 = New System.Windows.Forms.TextBox()
        Me.tPO_3 = New System.Windows.Forms.TextBox()
        Me.tPO_2 = New System.Windows.Forms.TextBox()
        Me.tPO_1 = New System.Windows.Forms.TextBox()
        Me.tPO_0 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tWJ_7 = New System.Windows.Forms.TextBox()
        Me.tWJ_6 = New System.Windows.Forms.TextBox()
        Me.tWJ_5 = New System.Windows.Forms.TextBox()
        Me.tWJ_4 = New System.Windows.Forms.TextBox()
        Me.tWJ_3 = New System.Windows.Forms.TextBox()
        Me.tWJ_2 = New System.Windows.Forms.TextBox()
        Me.tWJ_1 = New System.Windows.Forms.TextBox()
        Me.tWJ_0 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tJetHr = New QE_Creator.cOneDecmBox(Me.components)
        Me.Label22 = New System.Windows.Forms.Label()
        Me.t12PolHr = New QE_Creator.cOneDecmBox(Me.components)
        Me.t38PolHr = New QE_Creator.cOneDecmBox(Me.components)
        Me.t14PolHr = New QE_Creator.cOneDecmBox(Me.components)
        Me.t12TmpHr = New QE_Creator.cOneDecmBox(Me.components)
        Me.t38TmpHr = New QE_Creator.cOneDecmBox(Me.components)
        Me.t14TmpHr = New QE_Creator.cOneDecmBox(Me.components)
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'gCutY
        '
        Me.gCutY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gCutY.BackColor = System.Drawing.Color.Transparent
        Me.gCutY.CalibrationColor = System.Drawing.Color.Lime
        Me.gCutY.DialColor = System.Drawing.Color.Lavender
        Me.gCutY.DialText = "SQ FT"
        Me.gCutY.Gloss = 0!
        Me.gCutY.Location = New System.Drawing.Point(718, 30)
        Me.gCutY.Margin = New System.Windows.Forms.Padding(4)
        Me.gCutY.MaxValue = 7000.0!
        Me.gCutY.MinValue = 0!
        Me.gCutY.Name = "gCutY"
        Me.gCutY.NoOfDivisions = 5
        Me.gCutY.RecommendedValue = 5500.0!
        Me.gCutY.Size = New System.Drawing.Size(195, 195)
        Me.gCutY.TabIndex = 67
        Me.gCutY.ThresholdColor = System.Drawing.Color.Fuchsia
        Me.gCutY.ThresholdPercent = 35.0!
        Me.ToolTip1.SetToolTip(Me.gCutY, "Double-Click for Details")
        Me.gCutY.Value = 0!
        '
        'gCutT
        '
        Me.gCutT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gCutT.BackColor = System.Drawing.Color.Transparent
        Me.gCutT.CalibrationColor = System.Drawing.Color.Lime
        Me.gCutT.DialColor = System.Drawing.Color.Lavender
        Me.gCutT.DialText = "SQ FT"
        Me.gCutT.Gloss = 0!
        Me.gCutT.Location = New System.Drawing.Point(921, 30)
        Me.gCutT.Margin = New System.Windows.Forms.Padding(4)
        Me.gCutT.MaxValue = 7000.0!
        Me.gCutT.MinValue = 0!
        Me.gCutT.Name = "gCutT"
        Me.gCutT.NoOfDivisions = 5
        Me.gCutT.RecommendedValue = 5500.0!
        Me.gCutT.Size = New System.Drawing.Size(195, 195)
        Me.gCutT.TabIndex = 68
        Me.gCutT.ThresholdColor = System.Drawing.Color.Fuchsia
        Me.gCutT.ThresholdPercent = 35.0!
        Me.ToolTip1.SetToolTip(Me.gCutT, "Double-Click for Details")
        Me.gCutT.Value = 0!
        '
        'gTmpY
        '
        Me.gTmpY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gTmpY.BackColor = System.Drawing.Color.Transparent
        Me.gTmpY.CalibrationColor = System.Drawing.Color.Blue
        Me.gTmpY.DialColor = System.Drawing.Color.Lavender
        Me.gTmpY.DialText = "SQ FT"
        Me.gTmpY.Gloss = 0!
        Me.gTmpY.Location = New System.Drawing.Point(718, 269)
        Me.gTmpY.Margin = New System.Windows.Forms.Padding(4)
        Me.gTmpY.MaxValue = 7000.0!
        Me.gTmpY.MinValue = 0!
        Me.gTmpY.Name = "gTmpY"
        Me.gTmpY.NoOfDivisions = 5
        Me.gTmpY.RecommendedValue = 5500.0!
        Me.gTmpY.Size = New System.Drawing.Size(195, 195)
        Me.gTmpY.TabIndex = 69
        Me.gTmpY.ThresholdColor = System.Drawing.Color.Fuchsia
        Me.gTmpY.ThresholdPercent = 35.0!
        Me.ToolTip1.SetToolTip(Me.gTmpY, "Double-Click for Details")
        Me.gTmpY.Value = 0!
        '
        'gTmpT
        '
        Me.gTmpT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gTmpT.BackColor = System.Drawing.Color.Transparent
        Me.gTmpT.CalibrationColor = System.Drawing.Color.Blue
        Me.gTmpT.DialColor = System.Drawing.Color.Lavender
        Me.gTmpT.DialText = "SQ FT"
        Me.gTmpT.Gloss = 0!
        Me.gTmpT.Location = New System.Drawing.Point(921, 269)
        Me.gTmpT.Margin = New System.Windows.Forms.Padding(4)
        Me.gTmpT.MaxValue = 7000.0!
        Me.gTmpT.MinValue = 0!
        Me.gTmpT.Name = "gTmpT"
        Me.gTmpT.NoOfDivisions = 5
        Me.gTmpT.RecommendedValue = 5500.0!
        Me.gTmpT.Size = New System.Drawing.Size(195, 195)
        Me.gTmpT.TabIndex = 70
        Me.gTmpT.ThresholdColor = System.Drawing.Color.Fuchsia
        Me.gTmpT.ThresholdPercent = 35.0!
        Me.ToolTip1.SetToolTip(Me.gTmpT, "Double-Click for Details")
        Me.gTmpT.Value = 0!
        '
        'lCutY
        '
        Me.lCutY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lCutY.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCutY.ForeColor = System.Drawing.Color.Lime
        Me.lCutY.Location = New System.Drawing.Point(759, 209)
        Me.lCutY.Name = "lCutY"
        Me.lCutY.Size = New System.Drawing.Size(112, 36)
        Me.lCutY.TabIndex = 7
        Me.lCutY.Text = "Label1"
        Me.lCutY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lCutT
        '
        Me.lCutT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lCutT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCutT.ForeColor = System.Drawing.Color.Lime
        Me.lCutT.Location = New System.Drawing.Point(962, 209)
        Me.lCutT.Name = "lCutT"
        Me.lCutT.Size = New System.Drawing.Size(112, 36)
        Me.lCutT.TabIndex = 8
        Me.lCutT.Text = "Label2"
        Me.lCutT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lTmpY
        '
        Me.lTmpY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lTmpY.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTmpY.ForeColor = System.Drawing.Color.Blue
        Me.lTmpY.Location = New System.Drawing.Point(759, 449)
        Me.lTmpY.Name = "lTmpY"
        Me.lTmpY.Size = New System.Drawing.Size(112, 36)
        Me.lTmpY.TabIndex = 9
        Me.lTmpY.Text = "Label3"
        Me.lTmpY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lTmpT
        '
        Me.lTmpT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lTmpT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTmpT.ForeColor = System.Drawing.Color.Blue
        Me.lTmpT.Location = New System.Drawing.Point(962, 449)
        Me.lTmpT.Name = "lTmpT"
        Me.lTmpT.Size = New System.Drawing.Size(112, 36)
        Me.lTmpT.TabIndex = 10
        Me.lTmpT.Text = "Label4"
        Me.lTmpT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(715, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(195, 20)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Net Cutting (Yesterday)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(919, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(195, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Net Cutting (Today)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(718, 269)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(195, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Net Temper (Yesterday)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(922, 269)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(195, 20)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Net Temper (Today)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Location = New System.Drawing.Point(1039, -1)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(114, 22)
        Me.btnRefresh.TabIndex = 72
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'lbl0
        '
        Me.lbl0.AutoSize = True
        Me.lbl0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl0.ForeColor = System.Drawing.Color.Red
        Me.lbl0.Location = New System.Drawing.Point(12, 62)
        Me.lbl0.Name = "lbl0"
        Me.lbl0.Size = New System.Drawing.Size(69, 18)
        Me.lbl0.TabIndex = 2
        Me.lbl0.Text = "Past Due"
        Me.ToolTip1.SetToolTip(Me.lbl0, "Double-Click for Details")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(149, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 17)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Thin"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(216, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 17)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "3/8"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(277, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "1/2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(355, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 17)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Due/Total"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(439, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 17)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Cumulative"
        '
        't14_0
        '
        Me.t14_0.BackColor = System.Drawing.Color.White
        Me.t14_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14_0.ForeColor = System.Drawing.Color.Red
        Me.t14_0.Location = New System.Drawing.Point(142, 56)
        Me.t14_0.Name = "t14_0"
        Me.t14_0.ReadOnly = True
        Me.t14_0.Size = New System.Drawing.Size(55, 30)
        Me.t14_0.TabIndex = 3
        Me.t14_0.Text = "0"
        Me.t14_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38_0
        '
        Me.t38_0.BackColor = System.Drawing.Color.White
        Me.t38_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38_0.ForeColor = System.Drawing.Color.Red
        Me.t38_0.Location = New System.Drawing.Point(203, 56)
        Me.t38_0.Name = "t38_0"
        Me.t38_0.ReadOnly = True
        Me.t38_0.Size = New System.Drawing.Size(55, 30)
        Me.t38_0.TabIndex = 4
        Me.t38_0.Text = "0"
        Me.t38_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12_0
        '
        Me.t12_0.BackColor = System.Drawing.Color.White
        Me.t12_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12_0.ForeColor = System.Drawing.Color.Red
        Me.t12_0.Location = New System.Drawing.Point(264, 56)
        Me.t12_0.Name = "t12_0"
        Me.t12_0.ReadOnly = True
        Me.t12_0.Size = New System.Drawing.Size(55, 30)
        Me.t12_0.TabIndex = 5
        Me.t12_0.Text = "0"
        Me.t12_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tDU_0
        '
        Me.tDU_0.BackColor = System.Drawing.Color.White
        Me.tDU_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tDU_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDU_0.ForeColor = System.Drawing.Color.Red
        Me.tDU_0.Location = New System.Drawing.Point(345, 56)
        Me.tDU_0.Name = "tDU_0"
        Me.tDU_0.ReadOnly = True
        Me.tDU_0.Size = New System.Drawing.Size(90, 30)
        Me.tDU_0.TabIndex = 6
        Me.tDU_0.Text = "0/0"
        Me.tDU_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tCU_0
        '
        Me.tCU_0.BackColor = System.Drawing.Color.White
        Me.tCU_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tCU_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCU_0.ForeColor = System.Drawing.Color.Red
        Me.tCU_0.Location = New System.Drawing.Point(441, 56)
        Me.tCU_0.Name = "tCU_0"
        Me.tCU_0.ReadOnly = True
        Me.tCU_0.Size = New System.Drawing.Size(72, 30)
        Me.tCU_0.TabIndex = 7
        Me.tCU_0.Text = "0"
        Me.tCU_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tCU_1
        '
        Me.tCU_1.BackColor = System.Drawing.Color.White
        Me.tCU_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tCU_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCU_1.ForeColor = System.Drawing.Color.Blue
        Me.tCU_1.Location = New System.Drawing.Point(441, 100)
        Me.tCU_1.Name = "tCU_1"
        Me.tCU_1.ReadOnly = True
        Me.tCU_1.Size = New System.Drawing.Size(72, 30)
        Me.tCU_1.TabIndex = 15
        Me.tCU_1.Text = "0"
        Me.tCU_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tDU_1
        '
        Me.tDU_1.BackColor = System.Drawing.Color.White
        Me.tDU_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tDU_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDU_1.ForeColor = System.Drawing.Color.Blue
        Me.tDU_1.Location = New System.Drawing.Point(345, 100)
        Me.tDU_1.Name = "tDU_1"
        Me.tDU_1.ReadOnly = True
        Me.tDU_1.Size = New System.Drawing.Size(90, 30)
        Me.tDU_1.TabIndex = 14
        Me.tDU_1.Text = "0/0"
        Me.tDU_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12_1
        '
        Me.t12_1.BackColor = System.Drawing.Color.White
        Me.t12_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12_1.ForeColor = System.Drawing.Color.Blue
        Me.t12_1.Location = New System.Drawing.Point(264, 100)
        Me.t12_1.Name = "t12_1"
        Me.t12_1.ReadOnly = True
        Me.t12_1.Size = New System.Drawing.Size(55, 30)
        Me.t12_1.TabIndex = 13
        Me.t12_1.Text = "0"
        Me.t12_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38_1
        '
        Me.t38_1.BackColor = System.Drawing.Color.White
        Me.t38_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38_1.ForeColor = System.Drawing.Color.Blue
        Me.t38_1.Location = New System.Drawing.Point(203, 100)
        Me.t38_1.Name = "t38_1"
        Me.t38_1.ReadOnly = True
        Me.t38_1.Size = New System.Drawing.Size(55, 30)
        Me.t38_1.TabIndex = 12
        Me.t38_1.Text = "0"
        Me.t38_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14_1
        '
        Me.t14_1.BackColor = System.Drawing.Color.White
        Me.t14_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14_1.ForeColor = System.Drawing.Color.Blue
        Me.t14_1.Location = New System.Drawing.Point(142, 100)
        Me.t14_1.Name = "t14_1"
        Me.t14_1.ReadOnly = True
        Me.t14_1.Size = New System.Drawing.Size(55, 30)
        Me.t14_1.TabIndex = 11
        Me.t14_1.Text = "0"
        Me.t14_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(12, 106)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(80, 18)
        Me.lbl1.TabIndex = 10
        Me.lbl1.Tag = ""
        Me.lbl1.Text = "Due Today"
        Me.ToolTip1.SetToolTip(Me.lbl1, "Double-Click for Details")
        '
        'tCU_2
        '
        Me.tCU_2.BackColor = System.Drawing.Color.White
        Me.tCU_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tCU_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCU_2.ForeColor = System.Drawing.Color.Blue
        Me.tCU_2.Location = New System.Drawing.Point(441, 144)
        Me.tCU_2.Name = "tCU_2"
        Me.tCU_2.ReadOnly = True
        Me.tCU_2.Size = New System.Drawing.Size(72, 30)
        Me.tCU_2.TabIndex = 23
        Me.tCU_2.Text = "0"
        Me.tCU_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tDU_2
        '
        Me.tDU_2.BackColor = System.Drawing.Color.White
        Me.tDU_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tDU_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDU_2.ForeColor = System.Drawing.Color.Blue
        Me.tDU_2.Location = New System.Drawing.Point(345, 144)
        Me.tDU_2.Name = "tDU_2"
        Me.tDU_2.ReadOnly = True
        Me.tDU_2.Size = New System.Drawing.Size(90, 30)
        Me.tDU_2.TabIndex = 22
        Me.tDU_2.Text = "0/0"
        Me.tDU_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12_2
        '
        Me.t12_2.BackColor = System.Drawing.Color.White
        Me.t12_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12_2.ForeColor = System.Drawing.Color.Blue
        Me.t12_2.Location = New System.Drawing.Point(264, 144)
        Me.t12_2.Name = "t12_2"
        Me.t12_2.ReadOnly = True
        Me.t12_2.Size = New System.Drawing.Size(55, 30)
        Me.t12_2.TabIndex = 21
        Me.t12_2.Text = "0"
        Me.t12_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38_2
        '
        Me.t38_2.BackColor = System.Drawing.Color.White
        Me.t38_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38_2.ForeColor = System.Drawing.Color.Blue
        Me.t38_2.Location = New System.Drawing.Point(203, 144)
        Me.t38_2.Name = "t38_2"
        Me.t38_2.ReadOnly = True
        Me.t38_2.Size = New System.Drawing.Size(55, 30)
        Me.t38_2.TabIndex = 20
        Me.t38_2.Text = "0"
        Me.t38_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14_2
        '
        Me.t14_2.BackColor = System.Drawing.Color.White
        Me.t14_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14_2.ForeColor = System.Drawing.Color.Blue
        Me.t14_2.Location = New System.Drawing.Point(142, 144)
        Me.t14_2.Name = "t14_2"
        Me.t14_2.ReadOnly = True
        Me.t14_2.Size = New System.Drawing.Size(55, 30)
        Me.t14_2.TabIndex = 19
        Me.t14_2.Text = "0"
        Me.t14_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(12, 150)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(71, 18)
        Me.lbl2.TabIndex = 18
        Me.lbl2.Text = "Over Due"
        Me.ToolTip1.SetToolTip(Me.lbl2, "Double-Click for Details")
        '
        'tCU_3
        '
        Me.tCU_3.BackColor = System.Drawing.Color.White
        Me.tCU_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tCU_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCU_3.ForeColor = System.Drawing.Color.Blue
        Me.tCU_3.Location = New System.Drawing.Point(441, 188)
        Me.tCU_3.Name = "tCU_3"
        Me.tCU_3.ReadOnly = True
        Me.tCU_3.Size = New System.Drawing.Size(72, 30)
        Me.tCU_3.TabIndex = 31
        Me.tCU_3.Text = "0"
        Me.tCU_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tDU_3
        '
        Me.tDU_3.BackColor = System.Drawing.Color.White
        Me.tDU_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tDU_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDU_3.ForeColor = System.Drawing.Color.Blue
        Me.tDU_3.Location = New System.Drawing.Point(345, 188)
        Me.tDU_3.Name = "tDU_3"
        Me.tDU_3.ReadOnly = True
        Me.tDU_3.Size = New System.Drawing.Size(90, 30)
        Me.tDU_3.TabIndex = 30
        Me.tDU_3.Text = "0/0"
        Me.tDU_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12_3
        '
        Me.t12_3.BackColor = System.Drawing.Color.White
        Me.t12_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12_3.ForeColor = System.Drawing.Color.Blue
        Me.t12_3.Location = New System.Drawing.Point(264, 188)
        Me.t12_3.Name = "t12_3"
        Me.t12_3.ReadOnly = True
        Me.t12_3.Size = New System.Drawing.Size(55, 30)
        Me.t12_3.TabIndex = 29
        Me.t12_3.Text = "0"
        Me.t12_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38_3
        '
        Me.t38_3.BackColor = System.Drawing.Color.White
        Me.t38_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38_3.ForeColor = System.Drawing.Color.Blue
        Me.t38_3.Location = New System.Drawing.Point(203, 188)
        Me.t38_3.Name = "t38_3"
        Me.t38_3.ReadOnly = True
        Me.t38_3.Size = New System.Drawing.Size(55, 30)
        Me.t38_3.TabIndex = 28
        Me.t38_3.Text = "0"
        Me.t38_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14_3
        '
        Me.t14_3.BackColor = System.Drawing.Color.White
        Me.t14_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14_3.ForeColor = System.Drawing.Color.Blue
        Me.t14_3.Location = New System.Drawing.Point(142, 188)
        Me.t14_3.Name = "t14_3"
        Me.t14_3.ReadOnly = True
        Me.t14_3.Size = New System.Drawing.Size(55, 30)
        Me.t14_3.TabIndex = 27
        Me.t14_3.Text = "0"
        Me.t14_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(12, 194)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(71, 18)
        Me.lbl3.TabIndex = 26
        Me.lbl3.Text = "Over Due"
        Me.ToolTip1.SetToolTip(Me.lbl3, "Double-Click for Details")
        '
        'tCU_4
        '
        Me.tCU_4.BackColor = System.Drawing.Color.White
        Me.tCU_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tCU_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCU_4.ForeColor = System.Drawing.Color.Blue
        Me.tCU_4.Location = New System.Drawing.Point(441, 232)
        Me.tCU_4.Name = "tCU_4"
        Me.tCU_4.ReadOnly = True
        Me.tCU_4.Size = New System.Drawing.Size(72, 30)
        Me.tCU_4.TabIndex = 39
        Me.tCU_4.Text = "0"
        Me.tCU_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tDU_4
        '
        Me.tDU_4.BackColor = System.Drawing.Color.White
        Me.tDU_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tDU_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDU_4.ForeColor = System.Drawing.Color.Blue
        Me.tDU_4.Location = New System.Drawing.Point(345, 232)
        Me.tDU_4.Name = "tDU_4"
        Me.tDU_4.ReadOnly = True
        Me.tDU_4.Size = New System.Drawing.Size(90, 30)
        Me.tDU_4.TabIndex = 38
        Me.tDU_4.Text = "0/0"
        Me.tDU_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12_4
        '
        Me.t12_4.BackColor = System.Drawing.Color.White
        Me.t12_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12_4.ForeColor = System.Drawing.Color.Blue
        Me.t12_4.Location = New System.Drawing.Point(264, 232)
        Me.t12_4.Name = "t12_4"
        Me.t12_4.ReadOnly = True
        Me.t12_4.Size = New System.Drawing.Size(55, 30)
        Me.t12_4.TabIndex = 37
        Me.t12_4.Text = "0"
        Me.t12_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38_4
        '
        Me.t38_4.BackColor = System.Drawing.Color.White
        Me.t38_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38_4.ForeColor = System.Drawing.Color.Blue
        Me.t38_4.Location = New System.Drawing.Point(203, 232)
        Me.t38_4.Name = "t38_4"
        Me.t38_4.ReadOnly = True
        Me.t38_4.Size = New System.Drawing.Size(55, 30)
        Me.t38_4.TabIndex = 36
        Me.t38_4.Text = "0"
        Me.t38_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14_4
        '
        Me.t14_4.BackColor = System.Drawing.Color.White
        Me.t14_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14_4.ForeColor = System.Drawing.Color.Blue
        Me.t14_4.Location = New System.Drawing.Point(142, 232)
        Me.t14_4.Name = "t14_4"
        Me.t14_4.ReadOnly = True
        Me.t14_4.Size = New System.Drawing.Size(55, 30)
        Me.t14_4.TabIndex = 35
        Me.t14_4.Text = "0"
        Me.t14_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Location = New System.Drawing.Point(12, 238)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(71, 18)
        Me.lbl4.TabIndex = 34
        Me.lbl4.Text = "Over Due"
        Me.ToolTip1.SetToolTip(Me.lbl4, "Double-Click for Details")
        '
        'tCU_5
        '
        Me.tCU_5.BackColor = System.Drawing.Color.White
        Me.tCU_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tCU_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCU_5.ForeColor = System.Drawing.Color.Blue
        Me.tCU_5.Location = New System.Drawing.Point(441, 276)
        Me.tCU_5.Name = "tCU_5"
        Me.tCU_5.ReadOnly = True
        Me.tCU_5.Size = New System.Drawing.Size(72, 30)
        Me.tCU_5.TabIndex = 47
        Me.tCU_5.Text = "0"
        Me.tCU_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tDU_5
        '
        Me.tDU_5.BackColor = System.Drawing.Color.White
        Me.tDU_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tDU_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDU_5.ForeColor = System.Drawing.Color.Blue
        Me.tDU_5.Location = New System.Drawing.Point(345, 276)
        Me.tDU_5.Name = "tDU_5"
        Me.tDU_5.ReadOnly = True
        Me.tDU_5.Size = New System.Drawing.Size(90, 30)
        Me.tDU_5.TabIndex = 46
        Me.tDU_5.Text = "0/0"
        Me.tDU_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12_5
        '
        Me.t12_5.BackColor = System.Drawing.Color.White
        Me.t12_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12_5.ForeColor = System.Drawing.Color.Blue
        Me.t12_5.Location = New System.Drawing.Point(264, 276)
        Me.t12_5.Name = "t12_5"
        Me.t12_5.ReadOnly = True
        Me.t12_5.Size = New System.Drawing.Size(55, 30)
        Me.t12_5.TabIndex = 45
        Me.t12_5.Text = "0"
        Me.t12_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38_5
        '
        Me.t38_5.BackColor = System.Drawing.Color.White
        Me.t38_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38_5.ForeColor = System.Drawing.Color.Blue
        Me.t38_5.Location = New System.Drawing.Point(203, 276)
        Me.t38_5.Name = "t38_5"
        Me.t38_5.ReadOnly = True
        Me.t38_5.Size = New System.Drawing.Size(55, 30)
        Me.t38_5.TabIndex = 44
        Me.t38_5.Text = "0"
        Me.t38_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14_5
        '
        Me.t14_5.BackColor = System.Drawing.Color.White
        Me.t14_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14_5.ForeColor = System.Drawing.Color.Blue
        Me.t14_5.Location = New System.Drawing.Point(142, 276)
        Me.t14_5.Name = "t14_5"
        Me.t14_5.ReadOnly = True
        Me.t14_5.Size = New System.Drawing.Size(55, 30)
        Me.t14_5.TabIndex = 43
        Me.t14_5.Text = "0"
        Me.t14_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5.Location = New System.Drawing.Point(12, 282)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(71, 18)
        Me.lbl5.TabIndex = 42
        Me.lbl5.Text = "Over Due"
        Me.ToolTip1.SetToolTip(Me.lbl5, "Double-Click for Details")
        '
        'tCU_6
        '
        Me.tCU_6.BackColor = System.Drawing.Color.White
        Me.tCU_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tCU_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCU_6.ForeColor = System.Drawing.Color.Blue
        Me.tCU_6.Location = New System.Drawing.Point(441, 320)
        Me.tCU_6.Name = "tCU_6"
        Me.tCU_6.ReadOnly = True
        Me.tCU_6.Size = New System.Drawing.Size(72, 30)
        Me.tCU_6.TabIndex = 55
        Me.tCU_6.Text = "0"
        Me.tCU_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tDU_6
        '
        Me.tDU_6.BackColor = System.Drawing.Color.White
        Me.tDU_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tDU_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDU_6.ForeColor = System.Drawing.Color.Blue
        Me.tDU_6.Location = New System.Drawing.Point(345, 320)
        Me.tDU_6.Name = "tDU_6"
        Me.tDU_6.ReadOnly = True
        Me.tDU_6.Size = New System.Drawing.Size(90, 30)
        Me.tDU_6.TabIndex = 54
        Me.tDU_6.Text = "0/0"
        Me.tDU_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12_6
        '
        Me.t12_6.BackColor = System.Drawing.Color.White
        Me.t12_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12_6.ForeColor = System.Drawing.Color.Blue
        Me.t12_6.Location = New System.Drawing.Point(264, 320)
        Me.t12_6.Name = "t12_6"
        Me.t12_6.ReadOnly = True
        Me.t12_6.Size = New System.Drawing.Size(55, 30)
        Me.t12_6.TabIndex = 53
        Me.t12_6.Text = "0"
        Me.t12_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38_6
        '
        Me.t38_6.BackColor = System.Drawing.Color.White
        Me.t38_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38_6.ForeColor = System.Drawing.Color.Blue
        Me.t38_6.Location = New System.Drawing.Point(203, 320)
        Me.t38_6.Name = "t38_6"
        Me.t38_6.ReadOnly = True
        Me.t38_6.Size = New System.Drawing.Size(55, 30)
        Me.t38_6.TabIndex = 52
        Me.t38_6.Text = "0"
        Me.t38_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14_6
        '
        Me.t14_6.BackColor = System.Drawing.Color.White
        Me.t14_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14_6.ForeColor = System.Drawing.Color.Blue
        Me.t14_6.Location = New System.Drawing.Point(142, 320)
        Me.t14_6.Name = "t14_6"
        Me.t14_6.ReadOnly = True
        Me.t14_6.Size = New System.Drawing.Size(55, 30)
        Me.t14_6.TabIndex = 51
        Me.t14_6.Text = "0"
        Me.t14_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl6
        '
        Me.lbl6.AutoSize = True
        Me.lbl6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl6.Location = New System.Drawing.Point(12, 326)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(71, 18)
        Me.lbl6.TabIndex = 50
        Me.lbl6.Text = "Over Due"
        Me.ToolTip1.SetToolTip(Me.lbl6, "Double-Click for Details")
        '
        'tCU_7
        '
        Me.tCU_7.BackColor = System.Drawing.Color.White
        Me.tCU_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tCU_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCU_7.ForeColor = System.Drawing.Color.Blue
        Me.tCU_7.Location = New System.Drawing.Point(441, 364)
        Me.tCU_7.Name = "tCU_7"
        Me.tCU_7.ReadOnly = True
        Me.tCU_7.Size = New System.Drawing.Size(72, 30)
        Me.tCU_7.TabIndex = 63
        Me.tCU_7.Text = "0"
        Me.tCU_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tDU_7
        '
        Me.tDU_7.BackColor = System.Drawing.Color.White
        Me.tDU_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tDU_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDU_7.ForeColor = System.Drawing.Color.Blue
        Me.tDU_7.Location = New System.Drawing.Point(345, 364)
        Me.tDU_7.Name = "tDU_7"
        Me.tDU_7.ReadOnly = True
        Me.tDU_7.Size = New System.Drawing.Size(90, 30)
        Me.tDU_7.TabIndex = 62
        Me.tDU_7.Text = "0/0"
        Me.tDU_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12_7
        '
        Me.t12_7.BackColor = System.Drawing.Color.White
        Me.t12_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12_7.ForeColor = System.Drawing.Color.Blue
        Me.t12_7.Location = New System.Drawing.Point(264, 364)
        Me.t12_7.Name = "t12_7"
        Me.t12_7.ReadOnly = True
        Me.t12_7.Size = New System.Drawing.Size(55, 30)
        Me.t12_7.TabIndex = 61
        Me.t12_7.Text = "0"
        Me.t12_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38_7
        '
        Me.t38_7.BackColor = System.Drawing.Color.White
        Me.t38_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38_7.ForeColor = System.Drawing.Color.Blue
        Me.t38_7.Location = New System.Drawing.Point(203, 364)
        Me.t38_7.Name = "t38_7"
        Me.t38_7.ReadOnly = True
        Me.t38_7.Size = New System.Drawing.Size(55, 30)
        Me.t38_7.TabIndex = 60
        Me.t38_7.Text = "0"
        Me.t38_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14_7
        '
        Me.t14_7.BackColor = System.Drawing.Color.White
        Me.t14_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14_7.ForeColor = System.Drawing.Color.Blue
        Me.t14_7.Location = New System.Drawing.Point(142, 364)
        Me.t14_7.Name = "t14_7"
        Me.t14_7.ReadOnly = True
        Me.t14_7.Size = New System.Drawing.Size(55, 30)
        Me.t14_7.TabIndex = 59
        Me.t14_7.Text = "0"
        Me.t14_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl7
        '
        Me.lbl7.AutoSize = True
        Me.lbl7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl7.Location = New System.Drawing.Point(12, 370)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Size = New System.Drawing.Size(71, 18)
        Me.lbl7.TabIndex = 58
        Me.lbl7.Text = "Over Due"
        Me.ToolTip1.SetToolTip(Me.lbl7, "Double-Click for Details")
        '
        'tTotSqftT
        '
        Me.tTotSqftT.BackColor = System.Drawing.Color.White
        Me.tTotSqftT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tTotSqftT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTotSqftT.Location = New System.Drawing.Point(421, 83)
        Me.tTotSqftT.Name = "tTotSqftT"
        Me.tTotSqftT.ReadOnly = True
        Me.tTotSqftT.Size = New System.Drawing.Size(99, 27)
        Me.tTotSqftT.TabIndex = 8
        Me.tTotSqftT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12SqftT
        '
        Me.t12SqftT.BackColor = System.Drawing.Color.White
        Me.t12SqftT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12SqftT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12SqftT.Location = New System.Drawing.Point(316, 83)
        Me.t12SqftT.Name = "t12SqftT"
        Me.t12SqftT.ReadOnly = True
        Me.t12SqftT.Size = New System.Drawing.Size(99, 27)
        Me.t12SqftT.TabIndex = 7
        Me.t12SqftT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38SqftT
        '
        Me.t38SqftT.BackColor = System.Drawing.Color.White
        Me.t38SqftT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38SqftT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38SqftT.Location = New System.Drawing.Point(211, 83)
        Me.t38SqftT.Name = "t38SqftT"
        Me.t38SqftT.ReadOnly = True
        Me.t38SqftT.Size = New System.Drawing.Size(99, 27)
        Me.t38SqftT.TabIndex = 6
        Me.t38SqftT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14SqftT
        '
        Me.t14SqftT.BackColor = System.Drawing.Color.White
        Me.t14SqftT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14SqftT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14SqftT.Location = New System.Drawing.Point(106, 83)
        Me.t14SqftT.Name = "t14SqftT"
        Me.t14SqftT.ReadOnly = True
        Me.t14SqftT.Size = New System.Drawing.Size(99, 27)
        Me.t14SqftT.TabIndex = 5
        Me.t14SqftT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tTotLiteT
        '
        Me.tTotLiteT.BackColor = System.Drawing.Color.White
        Me.tTotLiteT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tTotLiteT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTotLiteT.Location = New System.Drawing.Point(421, 50)
        Me.tTotLiteT.Name = "tTotLiteT"
        Me.tTotLiteT.ReadOnly = True
        Me.tTotLiteT.Size = New System.Drawing.Size(99, 27)
        Me.tTotLiteT.TabIndex = 4
        Me.tTotLiteT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12LiteT
        '
        Me.t12LiteT.BackColor = System.Drawing.Color.White
        Me.t12LiteT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12LiteT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12LiteT.Location = New System.Drawing.Point(316, 50)
        Me.t12LiteT.Name = "t12LiteT"
        Me.t12LiteT.ReadOnly = True
        Me.t12LiteT.Size = New System.Drawing.Size(99, 27)
        Me.t12LiteT.TabIndex = 3
        Me.t12LiteT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38LiteT
        '
        Me.t38LiteT.BackColor = System.Drawing.Color.White
        Me.t38LiteT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38LiteT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38LiteT.Location = New System.Drawing.Point(211, 50)
        Me.t38LiteT.Name = "t38LiteT"
        Me.t38LiteT.ReadOnly = True
        Me.t38LiteT.Size = New System.Drawing.Size(99, 27)
        Me.t38LiteT.TabIndex = 2
        Me.t38LiteT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14LiteT
        '
        Me.t14LiteT.BackColor = System.Drawing.Color.White
        Me.t14LiteT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14LiteT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14LiteT.Location = New System.Drawing.Point(106, 50)
        Me.t14LiteT.Name = "t14LiteT"
        Me.t14LiteT.ReadOnly = True
        Me.t14LiteT.Size = New System.Drawing.Size(99, 27)
        Me.t14LiteT.TabIndex = 1
        Me.t14LiteT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(450, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 17)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "Total"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(351, 31)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 17)
        Me.Label19.TabIndex = 71
        Me.Label19.Text = "1/2"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(246, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 17)
        Me.Label20.TabIndex = 70
        Me.Label20.Text = "3/8"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(137, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 17)
        Me.Label21.TabIndex = 69
        Me.Label21.Text = "Thin"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.tTotJetTm)
        Me.Panel1.Controls.Add(Me.cmbReviewDay)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.tTotPolTm)
        Me.Panel1.Controls.Add(Me.t12PolTm)
        Me.Panel1.Controls.Add(Me.t38PolTm)
        Me.Panel1.Controls.Add(Me.t14PolTm)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.tTotTmpTm)
        Me.Panel1.Controls.Add(Me.t12TmpTm)
        Me.Panel1.Controls.Add(Me.t38TmpTm)
        Me.Panel1.Controls.Add(Me.t14TmpTm)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.tTotPolIn)
        Me.Panel1.Controls.Add(Me.t12PolIn)
        Me.Panel1.Controls.Add(Me.t38PolIn)
        Me.Panel1.Controls.Add(Me.t14PolIn)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.lblToday)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.tTotSqftT)
        Me.Panel1.Controls.Add(Me.t12SqftT)
        Me.Panel1.Controls.Add(Me.t38SqftT)
        Me.Panel1.Controls.Add(Me.t14SqftT)
        Me.Panel1.Controls.Add(Me.tTotLiteT)
        Me.Panel1.Controls.Add(Me.t12LiteT)
        Me.Panel1.Controls.Add(Me.t38LiteT)
        Me.Panel1.Controls.Add(Me.t14LiteT)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Location = New System.Drawing.Point(19, 402)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(534, 265)
        Me.Panel1.TabIndex = 66
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(37, 235)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(68, 18)
        Me.Label30.TabIndex = 105
        Me.Label30.Tag = ""
        Me.Label30.Text = "WaterJet"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tTotJetTm
        '
        Me.tTotJetTm.BackColor = System.Drawing.Color.White
        Me.tTotJetTm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tTotJetTm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTotJetTm.Location = New System.Drawing.Point(421, 231)
        Me.tTotJetTm.Name = "tTotJetTm"
        Me.tTotJetTm.ReadOnly = True
        Me.tTotJetTm.Size = New System.Drawing.Size(99, 27)
        Me.tTotJetTm.TabIndex = 104
        Me.tTotJetTm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbReviewDay
        '
        Me.cmbReviewDay.FormattingEnabled = True
        Me.cmbReviewDay.Items.AddRange(New Object() {"Today"})
        Me.cmbReviewDay.Location = New System.Drawing.Point(79, 3)
        Me.cmbReviewDay.Name = "cmbReviewDay"
        Me.cmbReviewDay.Size = New System.Drawing.Size(113, 24)
        Me.cmbReviewDay.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(3, 146)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(166, 18)
        Me.Label23.TabIndex = 100
        Me.Label23.Tag = ""
        Me.Label23.Text = "Estimated Time (Hours)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(37, 204)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 18)
        Me.Label16.TabIndex = 99
        Me.Label16.Tag = ""
        Me.Label16.Text = "Polish"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tTotPolTm
        '
        Me.tTotPolTm.BackColor = System.Drawing.Color.White
        Me.tTotPolTm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tTotPolTm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTotPolTm.Location = New System.Drawing.Point(421, 200)
        Me.tTotPolTm.Name = "tTotPolTm"
        Me.tTotPolTm.ReadOnly = True
        Me.tTotPolTm.Size = New System.Drawing.Size(99, 27)
        Me.tTotPolTm.TabIndex = 20
        Me.tTotPolTm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12PolTm
        '
        Me.t12PolTm.BackColor = System.Drawing.Color.White
        Me.t12PolTm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12PolTm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12PolTm.Location = New System.Drawing.Point(316, 200)
        Me.t12PolTm.Name = "t12PolTm"
        Me.t12PolTm.ReadOnly = True
        Me.t12PolTm.Size = New System.Drawing.Size(99, 27)
        Me.t12PolTm.TabIndex = 19
        Me.t12PolTm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38PolTm
        '
        Me.t38PolTm.BackColor = System.Drawing.Color.White
        Me.t38PolTm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38PolTm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38PolTm.Location = New System.Drawing.Point(211, 200)
        Me.t38PolTm.Name = "t38PolTm"
        Me.t38PolTm.ReadOnly = True
        Me.t38PolTm.Size = New System.Drawing.Size(99, 27)
        Me.t38PolTm.TabIndex = 18
        Me.t38PolTm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14PolTm
        '
        Me.t14PolTm.BackColor = System.Drawing.Color.White
        Me.t14PolTm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14PolTm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14PolTm.Location = New System.Drawing.Point(106, 200)
        Me.t14PolTm.Name = "t14PolTm"
        Me.t14PolTm.ReadOnly = True
        Me.t14PolTm.Size = New System.Drawing.Size(99, 27)
        Me.t14PolTm.TabIndex = 17
        Me.t14PolTm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(37, 171)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 18)
        Me.Label17.TabIndex = 94
        Me.Label17.Tag = ""
        Me.Label17.Text = "Temper"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tTotTmpTm
        '
        Me.tTotTmpTm.BackColor = System.Drawing.Color.White
        Me.tTotTmpTm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tTotTmpTm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTotTmpTm.Location = New System.Drawing.Point(421, 167)
        Me.tTotTmpTm.Name = "tTotTmpTm"
        Me.tTotTmpTm.ReadOnly = True
        Me.tTotTmpTm.Size = New System.Drawing.Size(99, 27)
        Me.tTotTmpTm.TabIndex = 16
        Me.tTotTmpTm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12TmpTm
        '
        Me.t12TmpTm.BackColor = System.Drawing.Color.White
        Me.t12TmpTm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12TmpTm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12TmpTm.Location = New System.Drawing.Point(316, 167)
        Me.t12TmpTm.Name = "t12TmpTm"
        Me.t12TmpTm.ReadOnly = True
        Me.t12TmpTm.Size = New System.Drawing.Size(99, 27)
        Me.t12TmpTm.TabIndex = 15
        Me.t12TmpTm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38TmpTm
        '
        Me.t38TmpTm.BackColor = System.Drawing.Color.White
        Me.t38TmpTm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38TmpTm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38TmpTm.Location = New System.Drawing.Point(211, 167)
        Me.t38TmpTm.Name = "t38TmpTm"
        Me.t38TmpTm.ReadOnly = True
        Me.t38TmpTm.Size = New System.Drawing.Size(99, 27)
        Me.t38TmpTm.TabIndex = 14
        Me.t38TmpTm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14TmpTm
        '
        Me.t14TmpTm.BackColor = System.Drawing.Color.White
        Me.t14TmpTm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14TmpTm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14TmpTm.Location = New System.Drawing.Point(106, 167)
        Me.t14TmpTm.Name = "t14TmpTm"
        Me.t14TmpTm.ReadOnly = True
        Me.t14TmpTm.Size = New System.Drawing.Size(99, 27)
        Me.t14TmpTm.TabIndex = 13
        Me.t14TmpTm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(37, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 18)
        Me.Label15.TabIndex = 89
        Me.Label15.Tag = ""
        Me.Label15.Text = "Pol In"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tTotPolIn
        '
        Me.tTotPolIn.BackColor = System.Drawing.Color.White
        Me.tTotPolIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tTotPolIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTotPolIn.Location = New System.Drawing.Point(421, 116)
        Me.tTotPolIn.Name = "tTotPolIn"
        Me.tTotPolIn.ReadOnly = True
        Me.tTotPolIn.Size = New System.Drawing.Size(99, 27)
        Me.tTotPolIn.TabIndex = 12
        Me.tTotPolIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12PolIn
        '
        Me.t12PolIn.BackColor = System.Drawing.Color.White
        Me.t12PolIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t12PolIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12PolIn.Location = New System.Drawing.Point(316, 116)
        Me.t12PolIn.Name = "t12PolIn"
        Me.t12PolIn.ReadOnly = True
        Me.t12PolIn.Size = New System.Drawing.Size(99, 27)
        Me.t12PolIn.TabIndex = 11
        Me.t12PolIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38PolIn
        '
        Me.t38PolIn.BackColor = System.Drawing.Color.White
        Me.t38PolIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t38PolIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38PolIn.Location = New System.Drawing.Point(211, 116)
        Me.t38PolIn.Name = "t38PolIn"
        Me.t38PolIn.ReadOnly = True
        Me.t38PolIn.Size = New System.Drawing.Size(99, 27)
        Me.t38PolIn.TabIndex = 10
        Me.t38PolIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14PolIn
        '
        Me.t14PolIn.BackColor = System.Drawing.Color.White
        Me.t14PolIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t14PolIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14PolIn.Location = New System.Drawing.Point(106, 116)
        Me.t14PolIn.Name = "t14PolIn"
        Me.t14PolIn.ReadOnly = True
        Me.t14PolIn.Size = New System.Drawing.Size(99, 27)
        Me.t14PolIn.TabIndex = 9
        Me.t14PolIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(37, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 18)
        Me.Label14.TabIndex = 84
        Me.Label14.Tag = ""
        Me.Label14.Text = "Sq Ft"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblToday
        '
        Me.lblToday.AutoSize = True
        Me.lblToday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToday.Location = New System.Drawing.Point(6, 6)
        Me.lblToday.Name = "lblToday"
        Me.lblToday.Size = New System.Drawing.Size(67, 18)
        Me.lblToday.TabIndex = 82
        Me.lblToday.Tag = ""
        Me.lblToday.Text = "Work for"
        Me.lblToday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(37, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 18)
        Me.Label13.TabIndex = 83
        Me.Label13.Tag = ""
        Me.Label13.Text = "Lites"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 18)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Facility:"
        '
        'cmbFacility
        '
        Me.cmbFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFacility.FormattingEnabled = True
        Me.cmbFacility.Items.AddRange(New Object() {"PO", "NC"})
        Me.cmbFacility.Location = New System.Drawing.Point(75, 9)
        Me.cmbFacility.Name = "cmbFacility"
        Me.cmbFacility.Size = New System.Drawing.Size(57, 24)
        Me.cmbFacility.TabIndex = 1
        '
        'tPO_7
        '
        Me.tPO_7.BackColor = System.Drawing.Color.White
        Me.tPO_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPO_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPO_7.ForeColor = System.Drawing.Color.Blue
        Me.tPO_7.Location = New System.Drawing.Point(543, 364)
        Me.tPO_7.Name = "tPO_7"
        Me.tPO_7.ReadOnly = True
        Me.tPO_7.Size = New System.Drawing.Size(72, 30)
        Me.tPO_7.TabIndex = 64
        Me.tPO_7.Text = "0"
        Me.tPO_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tPO_6
        '
        Me.tPO_6.BackColor = System.Drawing.Color.White
        Me.tPO_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPO_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPO_6.ForeColor = System.Drawing.Color.Blue
        Me.tPO_6.Location = New System.Drawing.Point(543, 320)
        Me.tPO_6.Name = "tPO_6"
        Me.tPO_6.ReadOnly = True
        Me.tPO_6.Size = New System.Drawing.Size(72, 30)
        Me.tPO_6.TabIndex = 56
        Me.tPO_6.Text = "0"
        Me.tPO_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tPO_5
        '
        Me.tPO_5.BackColor = System.Drawing.Color.White
        Me.tPO_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPO_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPO_5.ForeColor = System.Drawing.Color.Blue
        Me.tPO_5.Location = New System.Drawing.Point(543, 276)
        Me.tPO_5.Name = "tPO_5"
        Me.tPO_5.ReadOnly = True
        Me.tPO_5.Size = New System.Drawing.Size(72, 30)
        Me.tPO_5.TabIndex = 48
        Me.tPO_5.Text = "0"
        Me.tPO_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tPO_4
        '
        Me.tPO_4.BackColor = System.Drawing.Color.White
        Me.tPO_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPO_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPO_4.ForeColor = System.Drawing.Color.Blue
        Me.tPO_4.Location = New System.Drawing.Point(543, 232)
        Me.tPO_4.Name = "tPO_4"
        Me.tPO_4.ReadOnly = True
        Me.tPO_4.Size = New System.Drawing.Size(72, 30)
        Me.tPO_4.TabIndex = 40
        Me.tPO_4.Text = "0"
        Me.tPO_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tPO_3
        '
        Me.tPO_3.BackColor = System.Drawing.Color.White
        Me.tPO_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPO_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPO_3.ForeColor = System.Drawing.Color.Blue
        Me.tPO_3.Location = New System.Drawing.Point(543, 188)
        Me.tPO_3.Name = "tPO_3"
        Me.tPO_3.ReadOnly = True
        Me.tPO_3.Size = New System.Drawing.Size(72, 30)
        Me.tPO_3.TabIndex = 32
        Me.tPO_3.Text = "0"
        Me.tPO_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tPO_2
        '
        Me.tPO_2.BackColor = System.Drawing.Color.White
        Me.tPO_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPO_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPO_2.ForeColor = System.Drawing.Color.Blue
        Me.tPO_2.Location = New System.Drawing.Point(543, 144)
        Me.tPO_2.Name = "tPO_2"
        Me.tPO_2.ReadOnly = True
        Me.tPO_2.Size = New System.Drawing.Size(72, 30)
        Me.tPO_2.TabIndex = 24
        Me.tPO_2.Text = "0"
        Me.tPO_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tPO_1
        '
        Me.tPO_1.BackColor = System.Drawing.Color.White
        Me.tPO_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPO_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPO_1.ForeColor = System.Drawing.Color.Blue
        Me.tPO_1.Location = New System.Drawing.Point(543, 100)
        Me.tPO_1.Name = "tPO_1"
        Me.tPO_1.ReadOnly = True
        Me.tPO_1.Size = New System.Drawing.Size(72, 30)
        Me.tPO_1.TabIndex = 16
        Me.tPO_1.Text = "0"
        Me.tPO_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tPO_0
        '
        Me.tPO_0.BackColor = System.Drawing.Color.White
        Me.tPO_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPO_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPO_0.ForeColor = System.Drawing.Color.Red
        Me.tPO_0.Location = New System.Drawing.Point(543, 56)
        Me.tPO_0.Name = "tPO_0"
        Me.tPO_0.ReadOnly = True
        Me.tPO_0.Size = New System.Drawing.Size(72, 30)
        Me.tPO_0.TabIndex = 8
        Me.tPO_0.Text = "0"
        Me.tPO_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(541, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 84
        Me.Label1.Tag = "Polish"
        Me.Label1.Text = "Polish"
        '
        'tWJ_7
        '
        Me.tWJ_7.BackColor = System.Drawing.Color.White
        Me.tWJ_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tWJ_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tWJ_7.ForeColor = System.Drawing.Color.Blue
        Me.tWJ_7.Location = New System.Drawing.Point(620, 364)
        Me.tWJ_7.Name = "tWJ_7"
        Me.tWJ_7.ReadOnly = True
        Me.tWJ_7.Size = New System.Drawing.Size(72, 30)
        Me.tWJ_7.TabIndex = 65
        Me.tWJ_7.Text = "0"
        Me.tWJ_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tWJ_6
        '
        Me.tWJ_6.BackColor = System.Drawing.Color.White
        Me.tWJ_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tWJ_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tWJ_6.ForeColor = System.Drawing.Color.Blue
        Me.tWJ_6.Location = New System.Drawing.Point(620, 320)
        Me.tWJ_6.Name = "tWJ_6"
        Me.tWJ_6.ReadOnly = True
        Me.tWJ_6.Size = New System.Drawing.Size(72, 30)
        Me.tWJ_6.TabIndex = 57
        Me.tWJ_6.Text = "0"
        Me.tWJ_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tWJ_5
        '
        Me.tWJ_5.BackColor = System.Drawing.Color.White
        Me.tWJ_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tWJ_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tWJ_5.ForeColor = System.Drawing.Color.Blue
        Me.tWJ_5.Location = New System.Drawing.Point(620, 276)
        Me.tWJ_5.Name = "tWJ_5"
        Me.tWJ_5.ReadOnly = True
        Me.tWJ_5.Size = New System.Drawing.Size(72, 30)
        Me.tWJ_5.TabIndex = 49
        Me.tWJ_5.Text = "0"
        Me.tWJ_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tWJ_4
        '
        Me.tWJ_4.BackColor = System.Drawing.Color.White
        Me.tWJ_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tWJ_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tWJ_4.ForeColor = System.Drawing.Color.Blue
        Me.tWJ_4.Location = New System.Drawing.Point(620, 232)
        Me.tWJ_4.Name = "tWJ_4"
        Me.tWJ_4.ReadOnly = True
        Me.tWJ_4.Size = New System.Drawing.Size(72, 30)
        Me.tWJ_4.TabIndex = 41
        Me.tWJ_4.Text = "0"
        Me.tWJ_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tWJ_3
        '
        Me.tWJ_3.BackColor = System.Drawing.Color.White
        Me.tWJ_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tWJ_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tWJ_3.ForeColor = System.Drawing.Color.Blue
        Me.tWJ_3.Location = New System.Drawing.Point(620, 188)
        Me.tWJ_3.Name = "tWJ_3"
        Me.tWJ_3.ReadOnly = True
        Me.tWJ_3.Size = New System.Drawing.Size(72, 30)
        Me.tWJ_3.TabIndex = 33
        Me.tWJ_3.Text = "0"
        Me.tWJ_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tWJ_2
        '
        Me.tWJ_2.BackColor = System.Drawing.Color.White
        Me.tWJ_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tWJ_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tWJ_2.ForeColor = System.Drawing.Color.Blue
        Me.tWJ_2.Location = New System.Drawing.Point(620, 144)
        Me.tWJ_2.Name = "tWJ_2"
        Me.tWJ_2.ReadOnly = True
        Me.tWJ_2.Size = New System.Drawing.Size(72, 30)
        Me.tWJ_2.TabIndex = 25
        Me.tWJ_2.Text = "0"
        Me.tWJ_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tWJ_1
        '
        Me.tWJ_1.BackColor = System.Drawing.Color.White
        Me.tWJ_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tWJ_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tWJ_1.ForeColor = System.Drawing.Color.Blue
        Me.tWJ_1.Location = New System.Drawing.Point(620, 100)
        Me.tWJ_1.Name = "tWJ_1"
        Me.tWJ_1.ReadOnly = True
        Me.tWJ_1.Size = New System.Drawing.Size(72, 30)
        Me.tWJ_1.TabIndex = 17
        Me.tWJ_1.Text = "0"
        Me.tWJ_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tWJ_0
        '
        Me.tWJ_0.BackColor = System.Drawing.Color.White
        Me.tWJ_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tWJ_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tWJ_0.ForeColor = System.Drawing.Color.Red
        Me.tWJ_0.Location = New System.Drawing.Point(620, 56)
        Me.tWJ_0.Name = "tWJ_0"
        Me.tWJ_0.ReadOnly = True
        Me.tWJ_0.Size = New System.Drawing.Size(72, 30)
        Me.tWJ_0.TabIndex = 9
        Me.tWJ_0.Text = "0"
        Me.tWJ_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(618, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 17)
        Me.Label11.TabIndex = 93
        Me.Label11.Text = "WaterJet"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.tJetHr)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.t12PolHr)
        Me.Panel2.Controls.Add(Me.t38PolHr)
        Me.Panel2.Controls.Add(Me.t14PolHr)
        Me.Panel2.Controls.Add(Me.t12TmpHr)
        Me.Panel2.Controls.Add(Me.t38TmpHr)
        Me.Panel2.Controls.Add(Me.t14TmpHr)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Location = New System.Drawing.Point(559, 540)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(390, 127)
        Me.Panel2.TabIndex = 71
        '
        'tJetHr
        '
        Me.tJetHr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tJetHr.ForeColor = System.Drawing.Color.Black
        Me.tJetHr.Location = New System.Drawing.Point(216, 92)
        Me.tJetHr.Name = "tJetHr"
        Me.tJetHr.Size = New System.Drawing.Size(78, 27)
        Me.tJetHr.TabIndex = 90
        Me.tJetHr.Text = "10"
        Me.tJetHr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(20, 96)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(101, 18)
        Me.Label22.TabIndex = 93
        Me.Label22.Tag = ""
        Me.Label22.Text = "WJet Pcs / Hr"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        't12PolHr
        '
        Me.t12PolHr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12PolHr.ForeColor = System.Drawing.Color.Black
        Me.t12PolHr.Location = New System.Drawing.Point(300, 61)
        Me.t12PolHr.Name = "t12PolHr"
        Me.t12PolHr.Size = New System.Drawing.Size(78, 27)
        Me.t12PolHr.TabIndex = 5
        Me.t12PolHr.Text = "1200"
        Me.t12PolHr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38PolHr
        '
        Me.t38PolHr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38PolHr.ForeColor = System.Drawing.Color.Black
        Me.t38PolHr.Location = New System.Drawing.Point(216, 61)
        Me.t38PolHr.Name = "t38PolHr"
        Me.t38PolHr.Size = New System.Drawing.Size(78, 27)
        Me.t38PolHr.TabIndex = 4
        Me.t38PolHr.Text = "1200"
        Me.t38PolHr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14PolHr
        '
        Me.t14PolHr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14PolHr.ForeColor = System.Drawing.Color.Black
        Me.t14PolHr.Location = New System.Drawing.Point(132, 62)
        Me.t14PolHr.Name = "t14PolHr"
        Me.t14PolHr.Size = New System.Drawing.Size(78, 27)
        Me.t14PolHr.TabIndex = 3
        Me.t14PolHr.Text = "1200"
        Me.t14PolHr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't12TmpHr
        '
        Me.t12TmpHr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t12TmpHr.ForeColor = System.Drawing.Color.Black
        Me.t12TmpHr.Location = New System.Drawing.Point(300, 30)
        Me.t12TmpHr.Name = "t12TmpHr"
        Me.t12TmpHr.Size = New System.Drawing.Size(78, 27)
        Me.t12TmpHr.TabIndex = 2
        Me.t12TmpHr.Text = "200"
        Me.t12TmpHr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't38TmpHr
        '
        Me.t38TmpHr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t38TmpHr.ForeColor = System.Drawing.Color.Black
        Me.t38TmpHr.Location = New System.Drawing.Point(216, 31)
        Me.t38TmpHr.Name = "t38TmpHr"
        Me.t38TmpHr.Size = New System.Drawing.Size(78, 27)
        Me.t38TmpHr.TabIndex = 1
        Me.t38TmpHr.Text = "280"
        Me.t38TmpHr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't14TmpHr
        '
        Me.t14TmpHr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t14TmpHr.ForeColor = System.Drawing.Color.Black
        Me.t14TmpHr.Location = New System.Drawing.Point(132, 32)
        Me.t14TmpHr.Name = "t14TmpHr"
        Me.t14TmpHr.Size = New System.Drawing.Size(78, 27)
        Me.t14TmpHr.TabIndex = 0
        Me.t14TmpHr.Text = "480"
        Me.t14TmpHr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(20, 65)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(92, 18)
        Me.Label29.TabIndex = 89
        Me.Label29.Tag = ""
        Me.Label29.Text = "Polish In / Hr"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(3, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(122, 18)
        Me.Label28.TabIndex = 88
        Me.Label28.Tag = ""
        Me.Label28.Text = "Time Calculation "
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(20, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(109, 18)
        Me.Label24.TabIndex = 87
        Me.Label24.Tag = ""
        Me.Label24.Text = "Temp SqFt / Hr"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(325, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(28, 17)
        Me.Label25.TabIndex = 86
        Me.Label25.Text = "1/2"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(235, 13)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(28, 17)
        Me.Label26.TabIndex = 85
        Me.Label26.Text = "3/8"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(148, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 17)
        Me.Label27.TabIndex = 84
        Me.Label27.Text = "Thin"
        '
        'frmBELRATO_Overview
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1165, 674)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tWJ_7)
        Me.Controls.Add(Me.tWJ_6)
        Me.Controls.Add(Me.tWJ_5)
        Me.Controls.Add(Me.tWJ_4)
        Me.Controls.Add(Me.tWJ_3)
        Me.Controls.Add(Me.tWJ_2)
        Me.Controls.Add(Me.tWJ_1)
        Me.Controls.Add(Me.tWJ_0)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tPO_7)
        Me.Controls.Add(Me.tPO_6)
        Me.Controls.Add(Me.tPO_5)
        Me.Controls.Add(Me.tPO_4)
        Me.Controls.Add(Me.tPO_3)
        Me.Controls.Add(Me.tPO_2)
        Me.Controls.Add(Me.tPO_1)
        Me.Controls.Add(Me.tPO_0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbFacility)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tCU_7)
        Me.Controls.Add(Me.tDU_7)
        Me.Controls.Add(Me.t12_7)
        Me.Controls.Add(Me.t38_7)
        Me.Controls.Add(Me.t14_7)
        Me.Controls.Add(Me.lbl7)
        Me.Controls.Add(Me.tCU_6)
        Me.Controls.Add(Me.tDU_6)
        Me.Controls.Add(Me.t12_6)
        Me.Controls.Add(Me.t38_6)
        Me.Controls.Add(Me.t14_6)
        Me.Controls.Add(Me.lbl6)
        Me.Controls.Add(Me.tCU_5)
        Me.Controls.Add(Me.tDU_5)
        Me.Controls.Add(Me.t12_5)
        Me.Controls.Add(Me.t38_5)
        Me.Controls.Add(Me.t14_5)
        Me.Controls.Add(Me.lbl5)
        Me.Controls.Add(Me.tCU_4)
        Me.Controls.Add(Me.tDU_4)
        Me.Controls.Add(Me.t12_4)
        Me.Controls.Add(Me.t38_4)
        Me.Controls.Add(Me.t14_4)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.tCU_3)
        Me.Controls.Add(Me.tDU_3)
        Me.Controls.Add(Me.t12_3)
        Me.Controls.Add(Me.t38_3)
        Me.Controls.Add(Me.t14_3)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.tCU_2)
        Me.Controls.Add(Me.tDU_2)
        Me.Controls.Add(Me.t12_2)
        Me.Controls.Add(Me.t38_2)
        Me.Controls.Add(Me.t14_2)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.tCU_1)
        Me.Controls.Add(Me.tDU_1)
        Me.Controls.Add(Me.t12_1)
        Me.Controls.Add(Me.t38_1)
        Me.Controls.Add(Me.t14_1)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.tCU_0)
        Me.Controls.Add(Me.tDU_0)
        Me.Controls.Add(Me.t12_0)
        Me.Controls.Add(Me.t38_0)
        Me.Controls.Add(Me.t14_0)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl0)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lTmpT)
        Me.Controls.Add(Me.lTmpY)
        Me.Controls.Add(Me.lCutT)
        Me.Controls.Add(Me.lCutY)
        Me.Controls.Add(Me.gTmpT)
        Me.Controls.Add(Me.gTmpY)
        Me.Controls.Add(Me.gCutT)
        Me.Controls.Add(Me.gCutY)
        Me.KeyPreview = True
        Me.Name = "frmBELRATO_Overview"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BELRATO Performance Overview"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
