<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEuroDefaults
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
        Me.tCust1 = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.tCust2 = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.lblDefaultChangeReport = New System.Windows.Forms.Label()
        Me.lblBNO = New System.Windows.Forms.Label()
        Me.cmbBNO = New System.Windows.Forms.ComboBox()
        Me.lblBCP = New System.Windows.Forms.Label()
        Me.cmbBCP = New System.Windows.Forms.ComboBox()
        Me.lblBCL = New System.Windows.Forms.Label()
        Me.cmbBCL = New System.Windows.Forms.ComboBox()
        Me.lblBLO = New System.Windows.Forms.Label()
        Me.cmbBLO = New System.Windows.Forms.ComboBox()
        Me.lblBHI = New System.Windows.Forms.Label()
        Me.cmbBHI = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblWCP = New System.Windows.Forms.Label()
        Me.cmbWCP = New System.Windows.Forms.ComboBox()
        Me.lblWCL = New System.Windows.Forms.Label()
        Me.cmbWCL = New System.Windows.Forms.ComboBox()
        Me.lblWLO = New System.Windows.Forms.Label()
        Me.cmbWLO = New System.Windows.Forms.ComboBox()
        Me.lblWHI = New System.Windows.Forms.Label()
        Me.cmbWHI = New System.Windows.Forms.ComboBox()
        Me.lblWNO = New System.Windows.Forms.Label()
        Me.cmbWNO = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblBTM = New System.Windows.Forms.Label()
        Me.cmbBTM = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.lblWTL = New System.Windows.Forms.Label()
        Me.cmbWTL = New System.Windows.Forms.ComboBox()
        Me.cmbBTL = New System.Windows.Forms.ComboBox()
        Me.lblBTL = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tCust1
        '
        Me.tCust1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tCust1.Enabled = False
        Me.tCust1.Location = New System.Drawing.Point(301, 28)
        Me.tCust1.Margin = New System.Windows.Forms.Padding(2)
        Me.tCust1.Name = "tCust1"
        Me.tCust1.Size = New System.Drawing.Size(46, 20)
        Me.tCust1.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(505, 275)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(58, 24)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tCust2
        '
        Me.tCust2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tCust2.Enabled = False
        Me.tCust2.Location = New System.Drawing.Point(350, 28)
        Me.tCust2.Margin = New System.Windows.Forms.Padding(2)
        Me.tCust2.Name = "tCust2"
        Me.tCust2.Size = New System.Drawing.Size(189, 20)
        Me.tCust2.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(443, 275)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(58, 24)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnDefault
        '
        Me.btnDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDefault.Location = New System.Drawing.Point(543, 28)
        Me.btnDefault.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(20, 19)
        Me.btnDefault.TabIndex = 262
        Me.ToolTip1.SetToolTip(Me.btnDefault, "Green if Customer Defaults Used")
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'lblDefaultChangeReport
        '
        Me.lblDefaultChangeReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDefaultChangeReport.ForeColor = System.Drawing.Color.Blue
        Me.lblDefaultChangeReport.Location = New System.Drawing.Point(347, 58)
        Me.lblDefaultChangeReport.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDefaultChangeReport.Name = "lblDefaultChangeReport"
        Me.lblDefaultChangeReport.Size = New System.Drawing.Size(128, 15)
        Me.lblDefaultChangeReport.TabIndex = 276
        Me.lblDefaultChangeReport.Tag = ""
        Me.lblDefaultChangeReport.Text = "Default Change Report"
        Me.ToolTip1.SetToolTip(Me.lblDefaultChangeReport, "Double-Click to view report")
        '
        'lblBNO
        '
        Me.lblBNO.AutoSize = True
        Me.lblBNO.Location = New System.Drawing.Point(226, 224)
        Me.lblBNO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBNO.Name = "lblBNO"
        Me.lblBNO.Size = New System.Drawing.Size(44, 13)
        Me.lblBNO.TabIndex = 254
        Me.lblBNO.Text = "Nothing"
        '
        'cmbBNO
        '
        Me.cmbBNO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBNO.FormattingEnabled = True
        Me.cmbBNO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8"})
        Me.cmbBNO.Location = New System.Drawing.Point(344, 222)
        Me.cmbBNO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBNO.Name = "cmbBNO"
        Me.cmbBNO.Size = New System.Drawing.Size(60, 21)
        Me.cmbBNO.TabIndex = 14
        '
        'lblBCP
        '
        Me.lblBCP.AutoSize = True
        Me.lblBCP.Location = New System.Drawing.Point(226, 135)
        Me.lblBCP.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBCP.Name = "lblBCP"
        Me.lblBCP.Size = New System.Drawing.Size(29, 13)
        Me.lblBCP.TabIndex = 248
        Me.lblBCP.Text = "Clips"
        '
        'cmbBCP
        '
        Me.cmbBCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCP.FormattingEnabled = True
        Me.cmbBCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbBCP.Location = New System.Drawing.Point(344, 132)
        Me.cmbBCP.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBCP.Name = "cmbBCP"
        Me.cmbBCP.Size = New System.Drawing.Size(60, 21)
        Me.cmbBCP.TabIndex = 10
        '
        'lblBCL
        '
        Me.lblBCL.AutoSize = True
        Me.lblBCL.Location = New System.Drawing.Point(226, 112)
        Me.lblBCL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBCL.Name = "lblBCL"
        Me.lblBCL.Size = New System.Drawing.Size(41, 13)
        Me.lblBCL.TabIndex = 247
        Me.lblBCL.Text = "Clamps"
        '
        'cmbBCL
        '
        Me.cmbBCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCL.FormattingEnabled = True
        Me.cmbBCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbBCL.Location = New System.Drawing.Point(344, 109)
        Me.cmbBCL.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBCL.Name = "cmbBCL"
        Me.cmbBCL.Size = New System.Drawing.Size(60, 21)
        Me.cmbBCL.TabIndex = 9
        '
        'lblBLO
        '
        Me.lblBLO.AutoSize = True
        Me.lblBLO.Location = New System.Drawing.Point(226, 202)
        Me.lblBLO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBLO.Name = "lblBLO"
        Me.lblBLO.Size = New System.Drawing.Size(69, 13)
        Me.lblBLO.TabIndex = 246
        Me.lblBLO.Text = "Low Channel"
        '
        'cmbBLO
        '
        Me.cmbBLO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBLO.FormattingEnabled = True
        Me.cmbBLO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbBLO.Location = New System.Drawing.Point(344, 199)
        Me.cmbBLO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBLO.Name = "cmbBLO"
        Me.cmbBLO.Size = New System.Drawing.Size(60, 21)
        Me.cmbBLO.TabIndex = 13
        '
        'lblBHI
        '
        Me.lblBHI.AutoSize = True
        Me.lblBHI.Location = New System.Drawing.Point(226, 179)
        Me.lblBHI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBHI.Name = "lblBHI"
        Me.lblBHI.Size = New System.Drawing.Size(59, 13)
        Me.lblBHI.TabIndex = 245
        Me.lblBHI.Text = "Hi Channel"
        '
        'cmbBHI
        '
        Me.cmbBHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBHI.FormattingEnabled = True
        Me.cmbBHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbBHI.Location = New System.Drawing.Point(344, 177)
        Me.cmbBHI.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBHI.Name = "cmbBHI"
        Me.cmbBHI.Size = New System.Drawing.Size(60, 21)
        Me.cmbBHI.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(226, 90)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(163, 13)
        Me.Label25.TabIndex = 244
        Me.Label25.Text = "Bottom Deduction for Panel"
        '
        'lblWCP
        '
        Me.lblWCP.AutoSize = True
        Me.lblWCP.Location = New System.Drawing.Point(29, 135)
        Me.lblWCP.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWCP.Name = "lblWCP"
        Me.lblWCP.Size = New System.Drawing.Size(29, 13)
        Me.lblWCP.TabIndex = 243
        Me.lblWCP.Text = "Clips"
        '
        'cmbWCP
        '
        Me.cmbWCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWCP.FormattingEnabled = True
        Me.cmbWCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWCP.Location = New System.Drawing.Point(147, 132)
        Me.cmbWCP.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWCP.Name = "cmbWCP"
        Me.cmbWCP.Size = New System.Drawing.Size(60, 21)
        Me.cmbWCP.TabIndex = 4
        '
        'lblWCL
        '
        Me.lblWCL.AutoSize = True
        Me.lblWCL.Location = New System.Drawing.Point(29, 112)
        Me.lblWCL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWCL.Name = "lblWCL"
        Me.lblWCL.Size = New System.Drawing.Size(41, 13)
        Me.lblWCL.TabIndex = 242
        Me.lblWCL.Text = "Clamps"
        '
        'cmbWCL
        '
        Me.cmbWCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWCL.FormattingEnabled = True
        Me.cmbWCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbWCL.Location = New System.Drawing.Point(147, 109)
        Me.cmbWCL.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWCL.Name = "cmbWCL"
        Me.cmbWCL.Size = New System.Drawing.Size(60, 21)
        Me.cmbWCL.TabIndex = 3
        '
        'lblWLO
        '
        Me.lblWLO.AutoSize = True
        Me.lblWLO.Location = New System.Drawing.Point(29, 204)
        Me.lblWLO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWLO.Name = "lblWLO"
        Me.lblWLO.Size = New System.Drawing.Size(69, 13)
        Me.lblWLO.TabIndex = 241
        Me.lblWLO.Text = "Low Channel"
        '
        'cmbWLO
        '
        Me.cmbWLO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWLO.FormattingEnabled = True
        Me.cmbWLO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWLO.Location = New System.Drawing.Point(147, 200)
        Me.cmbWLO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWLO.Name = "cmbWLO"
        Me.cmbWLO.Size = New System.Drawing.Size(60, 21)
        Me.cmbWLO.TabIndex = 7
        '
        'lblWHI
        '
        Me.lblWHI.AutoSize = True
        Me.lblWHI.Location = New System.Drawing.Point(29, 181)
        Me.lblWHI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWHI.Name = "lblWHI"
        Me.lblWHI.Size = New System.Drawing.Size(59, 13)
        Me.lblWHI.TabIndex = 240
        Me.lblWHI.Text = "Hi Channel"
        '
        'cmbWHI
        '
        Me.cmbWHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWHI.FormattingEnabled = True
        Me.cmbWHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbWHI.Location = New System.Drawing.Point(147, 178)
        Me.cmbWHI.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWHI.Name = "cmbWHI"
        Me.cmbWHI.Size = New System.Drawing.Size(60, 21)
        Me.cmbWHI.TabIndex = 6
        '
        'lblWNO
        '
        Me.lblWNO.AutoSize = True
        Me.lblWNO.Location = New System.Drawing.Point(29, 226)
        Me.lblWNO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWNO.Name = "lblWNO"
        Me.lblWNO.Size = New System.Drawing.Size(44, 13)
        Me.lblWNO.TabIndex = 239
        Me.lblWNO.Text = "Nothing"
        '
        'cmbWNO
        '
        Me.cmbWNO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWNO.FormattingEnabled = True
        Me.cmbWNO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8"})
        Me.cmbWNO.Location = New System.Drawing.Point(147, 223)
        Me.cmbWNO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWNO.Name = "cmbWNO"
        Me.cmbWNO.Size = New System.Drawing.Size(60, 21)
        Me.cmbWNO.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(29, 90)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(149, 13)
        Me.Label17.TabIndex = 238
        Me.Label17.Text = "Wall Deduction for Panel"
        '
        'lblBTM
        '
        Me.lblBTM.AutoSize = True
        Me.lblBTM.Location = New System.Drawing.Point(29, 55)
        Me.lblBTM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBTM.Name = "lblBTM"
        Me.lblBTM.Size = New System.Drawing.Size(62, 13)
        Me.lblBTM.TabIndex = 230
        Me.lblBTM.Text = "Below Door"
        '
        'cmbBTM
        '
        Me.cmbBTM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBTM.FormattingEnabled = True
        Me.cmbBTM.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "5/8", "3/4", "7/8", "1", "1 1/8"})
        Me.cmbBTM.Location = New System.Drawing.Point(147, 52)
        Me.cmbBTM.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBTM.Name = "cmbBTM"
        Me.cmbBTM.Size = New System.Drawing.Size(60, 21)
        Me.cmbBTM.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(29, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 226
        Me.Label1.Text = "Door Deductions"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(443, 224)
        Me.btnReset.Margin = New System.Windows.Forms.Padding(2)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(92, 24)
        Me.btnReset.TabIndex = 17
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "Reset Defaults"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'lblWTL
        '
        Me.lblWTL.AutoSize = True
        Me.lblWTL.Location = New System.Drawing.Point(29, 158)
        Me.lblWTL.Name = "lblWTL"
        Me.lblWTL.Size = New System.Drawing.Size(66, 13)
        Me.lblWTL.TabIndex = 280
        Me.lblWTL.Text = "Tall Channel"
        '
        'cmbWTL
        '
        Me.cmbWTL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWTL.FormattingEnabled = True
        Me.cmbWTL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "9/16", "5/8", "11/16", "3/4", "13/16", "7/8", "15/16", "1"})
        Me.cmbWTL.Location = New System.Drawing.Point(147, 155)
        Me.cmbWTL.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWTL.Name = "cmbWTL"
        Me.cmbWTL.Size = New System.Drawing.Size(60, 21)
        Me.cmbWTL.TabIndex = 5
        '
        'cmbBTL
        '
        Me.cmbBTL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBTL.FormattingEnabled = True
        Me.cmbBTL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "9/16", "5/8", "11/16", "3/4", "13/16", "7/8", "15/16", "1"})
        Me.cmbBTL.Location = New System.Drawing.Point(344, 155)
        Me.cmbBTL.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBTL.Name = "cmbBTL"
        Me.cmbBTL.Size = New System.Drawing.Size(60, 21)
        Me.cmbBTL.TabIndex = 11
        '
        'lblBTL
        '
        Me.lblBTL.AutoSize = True
        Me.lblBTL.Location = New System.Drawing.Point(226, 158)
        Me.lblBTL.Name = "lblBTL"
        Me.lblBTL.Size = New System.Drawing.Size(66, 13)
        Me.lblBTL.TabIndex = 282
        Me.lblBTL.Text = "Tall Channel"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Yellow
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(27, 281)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(209, 13)
        Me.Label27.TabIndex = 284
        Me.Label27.Text = "Yellow highlights Non-Standard deductions"
        '
        'frmEuroDefaults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(584, 307)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.cmbBTL)
        Me.Controls.Add(Me.lblBTL)
        Me.Controls.Add(Me.cmbWTL)
        Me.Controls.Add(Me.lblWTL)
        Me.Controls.Add(Me.lblDefaultChangeReport)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.lblBNO)
        Me.Controls.Add(Me.cmbBNO)
        Me.Controls.Add(Me.lblBCP)
        Me.Controls.Add(Me.cmbBCP)
        Me.Controls.Add(Me.lblBCL)
        Me.Controls.Add(Me.cmbBCL)
        Me.Controls.Add(Me.lblBLO)
        Me.Controls.Add(Me.cmbBLO)
        Me.Controls.Add(Me.lblBHI)
        Me.Controls.Add(Me.cmbBHI)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.lblWCP)
        Me.Controls.Add(Me.cmbWCP)
        Me.Controls.Add(Me.lblWCL)
        Me.Controls.Add(Me.cmbWCL)
        Me.Controls.Add(Me.lblWLO)
        Me.Controls.Add(Me.cmbWLO)
        Me.Controls.Add(Me.lblWHI)
        Me.Controls.Add(Me.cmbWHI)
        Me.Controls.Add(Me.lblWNO)
        Me.Controls.Add(Me.cmbWNO)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblBTM)
        Me.Controls.Add(Me.cmbBTM)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tCust2)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tCust1)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmEuroDefaults"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer Defaults Euro Glide"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tCust1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents tCust2 As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblBNO As System.Windows.Forms.Label
    Friend WithEvents cmbBNO As System.Windows.Forms.ComboBox
    Friend WithEvents lblBCP As System.Windows.Forms.Label
    Friend WithEvents cmbBCP As System.Windows.Forms.ComboBox
    Friend WithEvents lblBCL As System.Windows.Forms.Label
    Friend WithEvents cmbBCL As System.Windows.Forms.ComboBox
    Friend WithEvents lblBLO As System.Windows.Forms.Label
    Friend WithEvents cmbBLO As System.Windows.Forms.ComboBox
    Friend WithEvents lblBHI As System.Windows.Forms.Label
    Friend WithEvents cmbBHI As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblWCP As System.Windows.Forms.Label
    Friend WithEvents cmbWCP As System.Windows.Forms.ComboBox
    Friend WithEvents lblWCL As System.Windows.Forms.Label
    Friend WithEvents cmbWCL As System.Windows.Forms.ComboBox
    Friend WithEvents lblWLO As System.Windows.Forms.Label
    Friend WithEvents cmbWLO As System.Windows.Forms.ComboBox
    Friend WithEvents lblWHI As System.Windows.Forms.Label
    Friend WithEvents cmbWHI As System.Windows.Forms.ComboBox
    Friend WithEvents lblWNO As System.Windows.Forms.Label
    Friend WithEvents cmbWNO As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblBTM As System.Windows.Forms.Label
    Friend WithEvents cmbBTM As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents lblDefaultChangeReport As System.Windows.Forms.Label
    Friend WithEvents lblWTL As Label
    Friend WithEvents cmbWTL As ComboBox
    Friend WithEvents cmbBTL As ComboBox
    Friend WithEvents lblBTL As Label
    Friend WithEvents Label27 As Label
End Class
