<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEuroDeductions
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBTM = New System.Windows.Forms.Label()
        Me.cmbBtm = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblBtmDeduct = New System.Windows.Forms.Label()
        Me.lblWLO = New System.Windows.Forms.Label()
        Me.cmbWLO = New System.Windows.Forms.ComboBox()
        Me.lblWHI = New System.Windows.Forms.Label()
        Me.cmbWHI = New System.Windows.Forms.ComboBox()
        Me.lblWNO = New System.Windows.Forms.Label()
        Me.cmbWNO = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblWCP = New System.Windows.Forms.Label()
        Me.cmbWCP = New System.Windows.Forms.ComboBox()
        Me.lblWCL = New System.Windows.Forms.Label()
        Me.cmbWCL = New System.Windows.Forms.ComboBox()
        Me.lblBCP = New System.Windows.Forms.Label()
        Me.cmbBCP = New System.Windows.Forms.ComboBox()
        Me.lblBCL = New System.Windows.Forms.Label()
        Me.cmbBCL = New System.Windows.Forms.ComboBox()
        Me.lblBLO = New System.Windows.Forms.Label()
        Me.cmbBLO = New System.Windows.Forms.ComboBox()
        Me.lblBHI = New System.Windows.Forms.Label()
        Me.cmbBHI = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblBNO = New System.Windows.Forms.Label()
        Me.cmbBNO = New System.Windows.Forms.ComboBox()
        Me.pnlHeavy = New System.Windows.Forms.Panel()
        Me.lblReset = New System.Windows.Forms.Label()
        Me.lblWTL = New System.Windows.Forms.Label()
        Me.lblBTL = New System.Windows.Forms.Label()
        Me.cmbWTL = New System.Windows.Forms.ComboBox()
        Me.cmbBTL = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.pnlHeavy.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Euro Glide Deductions"
        '
        'lblBTM
        '
        Me.lblBTM.AutoSize = True
        Me.lblBTM.Location = New System.Drawing.Point(11, 44)
        Me.lblBTM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBTM.Name = "lblBTM"
        Me.lblBTM.Size = New System.Drawing.Size(62, 13)
        Me.lblBTM.TabIndex = 10
        Me.lblBTM.Text = "Below Door"
        Me.ToolTip1.SetToolTip(Me.lblBTM, "Without Sweep or Dam")
        '
        'cmbBtm
        '
        Me.cmbBtm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBtm.FormattingEnabled = True
        Me.cmbBtm.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "5/8", "3/4", "7/8", "1", "1 1/8"})
        Me.cmbBtm.Location = New System.Drawing.Point(129, 41)
        Me.cmbBtm.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBtm.Name = "cmbBtm"
        Me.cmbBtm.Size = New System.Drawing.Size(60, 21)
        Me.cmbBtm.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbBtm, "Without Sweep or Dam")
        '
        'lblBtmDeduct
        '
        Me.lblBtmDeduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBtmDeduct.AutoSize = True
        Me.lblBtmDeduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBtmDeduct.Location = New System.Drawing.Point(213, 95)
        Me.lblBtmDeduct.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBtmDeduct.Name = "lblBtmDeduct"
        Me.lblBtmDeduct.Size = New System.Drawing.Size(163, 13)
        Me.lblBtmDeduct.TabIndex = 37
        Me.lblBtmDeduct.Text = "Bottom Deduction for Panel"
        Me.ToolTip1.SetToolTip(Me.lblBtmDeduct, "Right click for quick settings")
        '
        'lblWLO
        '
        Me.lblWLO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWLO.AutoSize = True
        Me.lblWLO.Location = New System.Drawing.Point(16, 186)
        Me.lblWLO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWLO.Name = "lblWLO"
        Me.lblWLO.Size = New System.Drawing.Size(69, 13)
        Me.lblWLO.TabIndex = 32
        Me.lblWLO.Text = "Low Channel"
        '
        'cmbWLO
        '
        Me.cmbWLO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbWLO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWLO.FormattingEnabled = True
        Me.cmbWLO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWLO.Location = New System.Drawing.Point(134, 183)
        Me.cmbWLO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWLO.Name = "cmbWLO"
        Me.cmbWLO.Size = New System.Drawing.Size(60, 21)
        Me.cmbWLO.TabIndex = 4
        '
        'lblWHI
        '
        Me.lblWHI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWHI.AutoSize = True
        Me.lblWHI.Location = New System.Drawing.Point(16, 163)
        Me.lblWHI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWHI.Name = "lblWHI"
        Me.lblWHI.Size = New System.Drawing.Size(59, 13)
        Me.lblWHI.TabIndex = 30
        Me.lblWHI.Text = "Hi Channel"
        '
        'cmbWHI
        '
        Me.cmbWHI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbWHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWHI.FormattingEnabled = True
        Me.cmbWHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbWHI.Location = New System.Drawing.Point(134, 160)
        Me.cmbWHI.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWHI.Name = "cmbWHI"
        Me.cmbWHI.Size = New System.Drawing.Size(60, 21)
        Me.cmbWHI.TabIndex = 3
        '
        'lblWNO
        '
        Me.lblWNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWNO.AutoSize = True
        Me.lblWNO.Location = New System.Drawing.Point(16, 210)
        Me.lblWNO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWNO.Name = "lblWNO"
        Me.lblWNO.Size = New System.Drawing.Size(44, 13)
        Me.lblWNO.TabIndex = 28
        Me.lblWNO.Text = "Nothing"
        '
        'cmbWNO
        '
        Me.cmbWNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbWNO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWNO.FormattingEnabled = True
        Me.cmbWNO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8"})
        Me.cmbWNO.Location = New System.Drawing.Point(134, 206)
        Me.cmbWNO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWNO.Name = "cmbWNO"
        Me.cmbWNO.Size = New System.Drawing.Size(60, 21)
        Me.cmbWNO.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(16, 95)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(149, 13)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "Wall Deduction for Panel"
        '
        'lblWCP
        '
        Me.lblWCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWCP.AutoSize = True
        Me.lblWCP.Location = New System.Drawing.Point(16, 140)
        Me.lblWCP.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWCP.Name = "lblWCP"
        Me.lblWCP.Size = New System.Drawing.Size(29, 13)
        Me.lblWCP.TabIndex = 36
        Me.lblWCP.Text = "Clips"
        '
        'cmbWCP
        '
        Me.cmbWCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbWCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWCP.FormattingEnabled = True
        Me.cmbWCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbWCP.Location = New System.Drawing.Point(134, 137)
        Me.cmbWCP.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWCP.Name = "cmbWCP"
        Me.cmbWCP.Size = New System.Drawing.Size(60, 21)
        Me.cmbWCP.TabIndex = 2
        '
        'lblWCL
        '
        Me.lblWCL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWCL.AutoSize = True
        Me.lblWCL.Location = New System.Drawing.Point(16, 117)
        Me.lblWCL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWCL.Name = "lblWCL"
        Me.lblWCL.Size = New System.Drawing.Size(41, 13)
        Me.lblWCL.TabIndex = 34
        Me.lblWCL.Text = "Clamps"
        '
        'cmbWCL
        '
        Me.cmbWCL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbWCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWCL.FormattingEnabled = True
        Me.cmbWCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbWCL.Location = New System.Drawing.Point(134, 114)
        Me.cmbWCL.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWCL.Name = "cmbWCL"
        Me.cmbWCL.Size = New System.Drawing.Size(60, 21)
        Me.cmbWCL.TabIndex = 1
        '
        'lblBCP
        '
        Me.lblBCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBCP.AutoSize = True
        Me.lblBCP.Location = New System.Drawing.Point(213, 140)
        Me.lblBCP.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBCP.Name = "lblBCP"
        Me.lblBCP.Size = New System.Drawing.Size(29, 13)
        Me.lblBCP.TabIndex = 47
        Me.lblBCP.Text = "Clips"
        '
        'cmbBCP
        '
        Me.cmbBCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbBCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCP.FormattingEnabled = True
        Me.cmbBCP.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbBCP.Location = New System.Drawing.Point(331, 137)
        Me.cmbBCP.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBCP.Name = "cmbBCP"
        Me.cmbBCP.Size = New System.Drawing.Size(60, 21)
        Me.cmbBCP.TabIndex = 8
        '
        'lblBCL
        '
        Me.lblBCL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBCL.AutoSize = True
        Me.lblBCL.Location = New System.Drawing.Point(213, 117)
        Me.lblBCL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBCL.Name = "lblBCL"
        Me.lblBCL.Size = New System.Drawing.Size(41, 13)
        Me.lblBCL.TabIndex = 45
        Me.lblBCL.Text = "Clamps"
        '
        'cmbBCL
        '
        Me.cmbBCL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbBCL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCL.FormattingEnabled = True
        Me.cmbBCL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16"})
        Me.cmbBCL.Location = New System.Drawing.Point(331, 114)
        Me.cmbBCL.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBCL.Name = "cmbBCL"
        Me.cmbBCL.Size = New System.Drawing.Size(60, 21)
        Me.cmbBCL.TabIndex = 7
        '
        'lblBLO
        '
        Me.lblBLO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBLO.AutoSize = True
        Me.lblBLO.Location = New System.Drawing.Point(213, 186)
        Me.lblBLO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBLO.Name = "lblBLO"
        Me.lblBLO.Size = New System.Drawing.Size(69, 13)
        Me.lblBLO.TabIndex = 43
        Me.lblBLO.Text = "Low Channel"
        '
        'cmbBLO
        '
        Me.cmbBLO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbBLO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBLO.FormattingEnabled = True
        Me.cmbBLO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4"})
        Me.cmbBLO.Location = New System.Drawing.Point(331, 183)
        Me.cmbBLO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBLO.Name = "cmbBLO"
        Me.cmbBLO.Size = New System.Drawing.Size(60, 21)
        Me.cmbBLO.TabIndex = 10
        '
        'lblBHI
        '
        Me.lblBHI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBHI.AutoSize = True
        Me.lblBHI.Location = New System.Drawing.Point(213, 164)
        Me.lblBHI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBHI.Name = "lblBHI"
        Me.lblBHI.Size = New System.Drawing.Size(59, 13)
        Me.lblBHI.TabIndex = 41
        Me.lblBHI.Text = "Hi Channel"
        '
        'cmbBHI
        '
        Me.cmbBHI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbBHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBHI.FormattingEnabled = True
        Me.cmbBHI.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2"})
        Me.cmbBHI.Location = New System.Drawing.Point(331, 160)
        Me.cmbBHI.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBHI.Name = "cmbBHI"
        Me.cmbBHI.Size = New System.Drawing.Size(60, 21)
        Me.cmbBHI.TabIndex = 9
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(470, 252)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(58, 24)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(532, 251)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(58, 24)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblBNO
        '
        Me.lblBNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBNO.AutoSize = True
        Me.lblBNO.Location = New System.Drawing.Point(213, 209)
        Me.lblBNO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBNO.Name = "lblBNO"
        Me.lblBNO.Size = New System.Drawing.Size(44, 13)
        Me.lblBNO.TabIndex = 121
        Me.lblBNO.Text = "Nothing"
        '
        'cmbBNO
        '
        Me.cmbBNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbBNO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBNO.FormattingEnabled = True
        Me.cmbBNO.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8"})
        Me.cmbBNO.Location = New System.Drawing.Point(331, 206)
        Me.cmbBNO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBNO.Name = "cmbBNO"
        Me.cmbBNO.Size = New System.Drawing.Size(60, 21)
        Me.cmbBNO.TabIndex = 11
        '
        'pnlHeavy
        '
        Me.pnlHeavy.Controls.Add(Me.Label1)
        Me.pnlHeavy.Controls.Add(Me.cmbBtm)
        Me.pnlHeavy.Controls.Add(Me.lblBTM)
        Me.pnlHeavy.Location = New System.Drawing.Point(5, 1)
        Me.pnlHeavy.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlHeavy.Name = "pnlHeavy"
        Me.pnlHeavy.Size = New System.Drawing.Size(585, 75)
        Me.pnlHeavy.TabIndex = 0
        '
        'lblReset
        '
        Me.lblReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblReset.ForeColor = System.Drawing.Color.Blue
        Me.lblReset.Location = New System.Drawing.Point(408, 222)
        Me.lblReset.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(151, 16)
        Me.lblReset.TabIndex = 128
        Me.lblReset.Tag = "LV"
        Me.lblReset.Text = "Restore Standard Deductions"
        '
        'lblWTL
        '
        Me.lblWTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWTL.AutoSize = True
        Me.lblWTL.Location = New System.Drawing.Point(15, 234)
        Me.lblWTL.Name = "lblWTL"
        Me.lblWTL.Size = New System.Drawing.Size(66, 13)
        Me.lblWTL.TabIndex = 129
        Me.lblWTL.Text = "Tall Channel"
        '
        'lblBTL
        '
        Me.lblBTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBTL.AutoSize = True
        Me.lblBTL.Location = New System.Drawing.Point(212, 232)
        Me.lblBTL.Name = "lblBTL"
        Me.lblBTL.Size = New System.Drawing.Size(66, 13)
        Me.lblBTL.TabIndex = 130
        Me.lblBTL.Text = "Tall Channel"
        '
        'cmbWTL
        '
        Me.cmbWTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbWTL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWTL.FormattingEnabled = True
        Me.cmbWTL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "9/16", "5/8", "11/16", "3/4", "13/16", "7/8", "15/16", "1"})
        Me.cmbWTL.Location = New System.Drawing.Point(134, 229)
        Me.cmbWTL.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWTL.Name = "cmbWTL"
        Me.cmbWTL.Size = New System.Drawing.Size(60, 21)
        Me.cmbWTL.TabIndex = 6
        '
        'cmbBTL
        '
        Me.cmbBTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbBTL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBTL.FormattingEnabled = True
        Me.cmbBTL.Items.AddRange(New Object() {"0", "1/16", "1/8", "3/16", "1/4", "5/16", "3/8", "7/16", "1/2", "9/16", "5/8", "11/16", "3/4", "13/16", "7/8", "15/16", "1"})
        Me.cmbBTL.Location = New System.Drawing.Point(331, 229)
        Me.cmbBTL.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBTL.Name = "cmbBTL"
        Me.cmbBTL.Size = New System.Drawing.Size(60, 21)
        Me.cmbBTL.TabIndex = 12
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Yellow
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(17, 288)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(240, 13)
        Me.Label27.TabIndex = 126
        Me.Label27.Text = "Yellow highlights inidcate active width deductions"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Lime
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(263, 288)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(242, 13)
        Me.Label29.TabIndex = 133
        Me.Label29.Text = "Green highlights indicate active height deductions"
        '
        'frmEuroDeductions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 312)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.cmbBTL)
        Me.Controls.Add(Me.cmbWTL)
        Me.Controls.Add(Me.lblBTL)
        Me.Controls.Add(Me.lblReset)
        Me.Controls.Add(Me.lblWTL)
        Me.Controls.Add(Me.pnlHeavy)
        Me.Controls.Add(Me.lblBNO)
        Me.Controls.Add(Me.cmbBNO)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblBCP)
        Me.Controls.Add(Me.cmbBCP)
        Me.Controls.Add(Me.lblBCL)
        Me.Controls.Add(Me.cmbBCL)
        Me.Controls.Add(Me.lblBLO)
        Me.Controls.Add(Me.cmbBLO)
        Me.Controls.Add(Me.lblBHI)
        Me.Controls.Add(Me.cmbBHI)
        Me.Controls.Add(Me.lblBtmDeduct)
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
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmEuroDeductions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Glass Deductions"
        Me.pnlHeavy.ResumeLayout(False)
        Me.pnlHeavy.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblBTM As System.Windows.Forms.Label
    Friend WithEvents cmbBtm As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblWLO As System.Windows.Forms.Label
    Friend WithEvents cmbWLO As System.Windows.Forms.ComboBox
    Friend WithEvents lblWHI As System.Windows.Forms.Label
    Friend WithEvents cmbWHI As System.Windows.Forms.ComboBox
    Friend WithEvents lblWNO As System.Windows.Forms.Label
    Friend WithEvents cmbWNO As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblWCP As System.Windows.Forms.Label
    Friend WithEvents cmbWCP As System.Windows.Forms.ComboBox
    Friend WithEvents lblWCL As System.Windows.Forms.Label
    Friend WithEvents cmbWCL As System.Windows.Forms.ComboBox
    Friend WithEvents lblBCP As System.Windows.Forms.Label
    Friend WithEvents cmbBCP As System.Windows.Forms.ComboBox
    Friend WithEvents lblBCL As System.Windows.Forms.Label
    Friend WithEvents cmbBCL As System.Windows.Forms.ComboBox
    Friend WithEvents lblBLO As System.Windows.Forms.Label
    Friend WithEvents cmbBLO As System.Windows.Forms.ComboBox
    Friend WithEvents lblBHI As System.Windows.Forms.Label
    Friend WithEvents cmbBHI As System.Windows.Forms.ComboBox
    Friend WithEvents lblBtmDeduct As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblBNO As System.Windows.Forms.Label
    Friend WithEvents cmbBNO As System.Windows.Forms.ComboBox
    Friend WithEvents pnlHeavy As System.Windows.Forms.Panel
    Friend WithEvents lblReset As System.Windows.Forms.Label
    Friend WithEvents lblWTL As System.Windows.Forms.Label
    Friend WithEvents lblBTL As System.Windows.Forms.Label
    Friend WithEvents cmbWTL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBTL As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
