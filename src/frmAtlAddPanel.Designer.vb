<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtlAddPanel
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
        Me.frmReturn = New System.Windows.Forms.Panel()
        Me.lblStep = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbStep = New System.Windows.Forms.ComboBox()
        Me.ckDeduct = New System.Windows.Forms.CheckBox()
        Me.lblAngle = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ckReverse = New System.Windows.Forms.CheckBox()
        Me.txtAngle = New QE_Creator.DimensionBox(Me.components)
        Me.cmbReturn = New System.Windows.Forms.ComboBox()
        Me.lblReturn = New System.Windows.Forms.Label()
        Me.lblOutage = New System.Windows.Forms.Label()
        Me.lblPlm2 = New System.Windows.Forms.Label()
        Me.lblLev3 = New System.Windows.Forms.Label()
        Me.lblPlm1 = New System.Windows.Forms.Label()
        Me.lblLev2 = New System.Windows.Forms.Label()
        Me.lblLev = New System.Windows.Forms.Label()
        Me.lblPH2 = New System.Windows.Forms.Label()
        Me.lblPH = New System.Windows.Forms.Label()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.lblSplit = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblBH2 = New System.Windows.Forms.Label()
        Me.lblBW2 = New System.Windows.Forms.Label()
        Me.lblBH = New System.Windows.Forms.Label()
        Me.lblBW = New System.Windows.Forms.Label()
        Me.lblPW = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPanels = New System.Windows.Forms.ComboBox()
        Me.txtPH2 = New QE_Creator.DimensionBox(Me.components)
        Me.txtPH = New QE_Creator.DimensionBox(Me.components)
        Me.txtBH2 = New QE_Creator.DimensionBox(Me.components)
        Me.txtBW2 = New QE_Creator.DimensionBox(Me.components)
        Me.txtBH = New QE_Creator.DimensionBox(Me.components)
        Me.txtBW = New QE_Creator.DimensionBox(Me.components)
        Me.txtPW = New QE_Creator.DimensionBox(Me.components)
        Me.frmReturn.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmReturn
        '
        Me.frmReturn.Controls.Add(Me.lblStep)
        Me.frmReturn.Controls.Add(Me.Label5)
        Me.frmReturn.Controls.Add(Me.Label2)
        Me.frmReturn.Controls.Add(Me.cmbStep)
        Me.frmReturn.Controls.Add(Me.lblAngle)
        Me.frmReturn.Controls.Add(Me.Label4)
        Me.frmReturn.Controls.Add(Me.ckReverse)
        Me.frmReturn.Controls.Add(Me.txtAngle)
        Me.frmReturn.Controls.Add(Me.cmbReturn)
        Me.frmReturn.Location = New System.Drawing.Point(16, 288)
        Me.frmReturn.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.frmReturn.Name = "frmReturn"
        Me.frmReturn.Size = New System.Drawing.Size(441, 56)
        Me.frmReturn.TabIndex = 56
        Me.frmReturn.Visible = False
        '
        'lblStep
        '
        Me.lblStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep.Location = New System.Drawing.Point(378, 6)
        Me.lblStep.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Size = New System.Drawing.Size(61, 14)
        Me.lblStep.TabIndex = 60
        Me.lblStep.Tag = "H"
        Me.lblStep.Text = "Metal Stepover"
        Me.lblStep.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(296, 6)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 14)
        Me.Label5.TabIndex = 61
        Me.Label5.Tag = "H"
        Me.Label5.Text = "Centerline effect"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(296, 26)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 59
        Me.Label2.Tag = "H"
        Me.Label2.Text = "Metal Stepover"
        '
        'cmbStep
        '
        Me.cmbStep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStep.DropDownWidth = 145
        Me.cmbStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStep.FormattingEnabled = True
        Me.cmbStep.Items.AddRange(New Object() {"0", "1"})
        Me.cmbStep.Location = New System.Drawing.Point(378, 22)
        Me.cmbStep.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmbStep.Name = "cmbStep"
        Me.cmbStep.Size = New System.Drawing.Size(62, 23)
        Me.cmbStep.TabIndex = 58
        '
        'lblAngle
        '
        Me.lblAngle.AutoSize = True
        Me.lblAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAngle.Location = New System.Drawing.Point(130, 6)
        Me.lblAngle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAngle.Name = "lblAngle"
        Me.lblAngle.Size = New System.Drawing.Size(34, 13)
        Me.lblAngle.TabIndex = 52
        Me.lblAngle.Tag = "H"
        Me.lblAngle.Text = "Angle"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(-2, 6)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Tag = "H"
        Me.Label4.Text = "Angle Option"
        '
        'ckReverse
        '
        Me.ckReverse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckReverse.Location = New System.Drawing.Point(199, 14)
        Me.ckReverse.Name = "ckReverse"
        Me.ckReverse.Size = New System.Drawing.Size(82, 38)
        Me.ckReverse.TabIndex = 2
        Me.ckReverse.TabStop = False
        Me.ckReverse.Text = "&Reverse Return"
        Me.ckReverse.UseVisualStyleBackColor = True
        '
        'txtAngle
        '
        Me.txtAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtAngle.ForeColor = System.Drawing.Color.Black
        Me.txtAngle.Location = New System.Drawing.Point(134, 22)
        Me.txtAngle.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.Size = New System.Drawing.Size(61, 23)
        Me.txtAngle.TabIndex = 1
        Me.txtAngle.Text = "0"
        '
        'cmbReturn
        '
        Me.cmbReturn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReturn.DropDownWidth = 145
        Me.cmbReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReturn.FormattingEnabled = True
        Me.cmbReturn.Items.AddRange(New Object() {"90 Deg Return", "135 Deg Return", "ADJ Angle Return"})
        Me.cmbReturn.Location = New System.Drawing.Point(0, 22)
        Me.cmbReturn.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmbReturn.Name = "cmbReturn"
        Me.cmbReturn.Size = New System.Drawing.Size(129, 23)
        Me.cmbReturn.TabIndex = 0
        '
        'ckDeduct
        '
        Me.ckDeduct.AutoSize = True
        Me.ckDeduct.Location = New System.Drawing.Point(228, 252)
        Me.ckDeduct.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ckDeduct.Name = "ckDeduct"
        Me.ckDeduct.Size = New System.Drawing.Size(103, 17)
        Me.ckDeduct.TabIndex = 60
        Me.ckDeduct.Text = "Deduct For Post"
        Me.ckDeduct.UseVisualStyleBackColor = True
        Me.ckDeduct.Visible = False
        '
        'lblReturn
        '
        Me.lblReturn.AutoSize = True
        Me.lblReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.Location = New System.Drawing.Point(14, 271)
        Me.lblReturn.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(51, 13)
        Me.lblReturn.TabIndex = 57
        Me.lblReturn.Tag = "H"
        Me.lblReturn.Text = "Returns"
        Me.lblReturn.Visible = False
        '
        'lblOutage
        '
        Me.lblOutage.AutoSize = True
        Me.lblOutage.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutage.Location = New System.Drawing.Point(343, 40)
        Me.lblOutage.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOutage.Name = "lblOutage"
        Me.lblOutage.Size = New System.Drawing.Size(54, 13)
        Me.lblOutage.TabIndex = 76
        Me.lblOutage.Tag = "H"
        Me.lblOutage.Text = "Outages"
        Me.lblOutage.Visible = False
        '
        'lblPlm2
        '
        Me.lblPlm2.AutoSize = True
        Me.lblPlm2.ForeColor = System.Drawing.Color.Blue
        Me.lblPlm2.Location = New System.Drawing.Point(343, 171)
        Me.lblPlm2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPlm2.Name = "lblPlm2"
        Me.lblPlm2.Size = New System.Drawing.Size(36, 13)
        Me.lblPlm2.TabIndex = 75
        Me.lblPlm2.Tag = "V"
        Me.lblPlm2.Text = "Plumb"
        Me.lblPlm2.Visible = False
        '
        'lblLev3
        '
        Me.lblLev3.AutoSize = True
        Me.lblLev3.ForeColor = System.Drawing.Color.Blue
        Me.lblLev3.Location = New System.Drawing.Point(343, 144)
        Me.lblLev3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLev3.Name = "lblLev3"
        Me.lblLev3.Size = New System.Drawing.Size(33, 13)
        Me.lblLev3.TabIndex = 74
        Me.lblLev3.Tag = "H"
        Me.lblLev3.Text = "Level"
        Me.lblLev3.Visible = False
        '
        'lblPlm1
        '
        Me.lblPlm1.AutoSize = True
        Me.lblPlm1.ForeColor = System.Drawing.Color.Blue
        Me.lblPlm1.Location = New System.Drawing.Point(343, 116)
        Me.lblPlm1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPlm1.Name = "lblPlm1"
        Me.lblPlm1.Size = New System.Drawing.Size(36, 13)
        Me.lblPlm1.TabIndex = 73
        Me.lblPlm1.Tag = "V"
        Me.lblPlm1.Text = "Plumb"
        Me.lblPlm1.Visible = False
        '
        'lblLev2
        '
        Me.lblLev2.AutoSize = True
        Me.lblLev2.ForeColor = System.Drawing.Color.Blue
        Me.lblLev2.Location = New System.Drawing.Point(343, 89)
        Me.lblLev2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLev2.Name = "lblLev2"
        Me.lblLev2.Size = New System.Drawing.Size(33, 13)
        Me.lblLev2.TabIndex = 72
        Me.lblLev2.Tag = "H"
        Me.lblLev2.Text = "Level"
        Me.lblLev2.Visible = False
        '
        'lblLev
        '
        Me.lblLev.AutoSize = True
        Me.lblLev.ForeColor = System.Drawing.Color.Blue
        Me.lblLev.Location = New System.Drawing.Point(343, 61)
        Me.lblLev.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLev.Name = "lblLev"
        Me.lblLev.Size = New System.Drawing.Size(33, 13)
        Me.lblLev.TabIndex = 71
        Me.lblLev.Tag = "H"
        Me.lblLev.Text = "Level"
        Me.lblLev.Visible = False
        '
        'lblPH2
        '
        Me.lblPH2.AutoSize = True
        Me.lblPH2.Location = New System.Drawing.Point(228, 226)
        Me.lblPH2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPH2.Name = "lblPH2"
        Me.lblPH2.Size = New System.Drawing.Size(77, 13)
        Me.lblPH2.TabIndex = 70
        Me.lblPH2.Text = "Panel Height 2"
        Me.lblPH2.Visible = False
        '
        'lblPH
        '
        Me.lblPH.AutoSize = True
        Me.lblPH.Location = New System.Drawing.Point(228, 198)
        Me.lblPH.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPH.Name = "lblPH"
        Me.lblPH.Size = New System.Drawing.Size(68, 13)
        Me.lblPH.TabIndex = 69
        Me.lblPH.Text = "Panel Height"
        Me.lblPH.Visible = False
        '
        'txtHelp
        '
        Me.txtHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelp.ForeColor = System.Drawing.Color.Orange
        Me.txtHelp.Location = New System.Drawing.Point(16, 349)
        Me.txtHelp.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Size = New System.Drawing.Size(442, 58)
        Me.txtHelp.TabIndex = 57
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = ""
        '
        'lblSplit
        '
        Me.lblSplit.AutoSize = True
        Me.lblSplit.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSplit.ForeColor = System.Drawing.Color.Blue
        Me.lblSplit.Location = New System.Drawing.Point(228, 40)
        Me.lblSplit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSplit.Name = "lblSplit"
        Me.lblSplit.Size = New System.Drawing.Size(60, 13)
        Me.lblSplit.TabIndex = 67
        Me.lblSplit.Text = "Split Inlines"
        Me.lblSplit.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(334, 226)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(58, 24)
        Me.btnCancel.TabIndex = 59
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(397, 226)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(58, 24)
        Me.btnSave.TabIndex = 58
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblBH2
        '
        Me.lblBH2.AutoSize = True
        Me.lblBH2.Location = New System.Drawing.Point(228, 171)
        Me.lblBH2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBH2.Name = "lblBH2"
        Me.lblBH2.Size = New System.Drawing.Size(88, 13)
        Me.lblBH2.TabIndex = 66
        Me.lblBH2.Text = "Buttress Height 2"
        Me.lblBH2.Visible = False
        '
        'lblBW2
        '
        Me.lblBW2.AutoSize = True
        Me.lblBW2.Location = New System.Drawing.Point(228, 144)
        Me.lblBW2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBW2.Name = "lblBW2"
        Me.lblBW2.Size = New System.Drawing.Size(85, 13)
        Me.lblBW2.TabIndex = 65
        Me.lblBW2.Text = "Buttress Width 2"
        Me.lblBW2.Visible = False
        '
        'lblBH
        '
        Me.lblBH.AutoSize = True
        Me.lblBH.Location = New System.Drawing.Point(228, 116)
        Me.lblBH.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBH.Name = "lblBH"
        Me.lblBH.Size = New System.Drawing.Size(79, 13)
        Me.lblBH.TabIndex = 64
        Me.lblBH.Text = "Buttress Height"
        Me.lblBH.Visible = False
        '
        'lblBW
        '
        Me.lblBW.AutoSize = True
        Me.lblBW.Location = New System.Drawing.Point(228, 89)
        Me.lblBW.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBW.Name = "lblBW"
        Me.lblBW.Size = New System.Drawing.Size(76, 13)
        Me.lblBW.TabIndex = 63
        Me.lblBW.Text = "Buttress Width"
        Me.lblBW.Visible = False
        '
        'lblPW
        '
        Me.lblPW.AutoSize = True
        Me.lblPW.Location = New System.Drawing.Point(228, 61)
        Me.lblPW.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPW.Name = "lblPW"
        Me.lblPW.Size = New System.Drawing.Size(94, 13)
        Me.lblPW.TabIndex = 62
        Me.lblPW.Text = "Level Panel Width"
        Me.lblPW.Visible = False
        '
        'Image1
        '
        Me.Image1.Location = New System.Drawing.Point(16, 46)
        Me.Image1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(118, 197)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 61
        Me.Image1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(62, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Type of Panel"
        '
        'cmbPanels
        '
        Me.cmbPanels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPanels.DropDownWidth = 200
        Me.cmbPanels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPanels.FormattingEnabled = True
        Me.cmbPanels.Items.AddRange(New Object() {"Full Panel - Inline", "Full Panel - Return", "Half Panel - Inline", "Half Panel - Return", "Full Notch Panel - Inline", "Full Notch Panel - Return", "Half Notch Panel - Inline", "Half Notch Panel - Return", "Full Double Notch - Inline ", "Full Double Notch - Return"})
        Me.cmbPanels.Location = New System.Drawing.Point(138, 16)
        Me.cmbPanels.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmbPanels.Name = "cmbPanels"
        Me.cmbPanels.Size = New System.Drawing.Size(176, 23)
        Me.cmbPanels.TabIndex = 48
        '
        'txtPH2
        '
        Me.txtPH2.Enabled = False
        Me.txtPH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPH2.ForeColor = System.Drawing.Color.Black
        Me.txtPH2.Location = New System.Drawing.Point(148, 221)
        Me.txtPH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtPH2.Name = "txtPH2"
        Me.txtPH2.Size = New System.Drawing.Size(65, 23)
        Me.txtPH2.TabIndex = 55
        Me.txtPH2.Text = "0"
        Me.txtPH2.Visible = False
        '
        'txtPH
        '
        Me.txtPH.Enabled = False
        Me.txtPH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPH.ForeColor = System.Drawing.Color.Black
        Me.txtPH.Location = New System.Drawing.Point(148, 193)
        Me.txtPH.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtPH.Name = "txtPH"
        Me.txtPH.Size = New System.Drawing.Size(65, 23)
        Me.txtPH.TabIndex = 54
        Me.txtPH.Text = "0"
        Me.txtPH.Visible = False
        '
        'txtBH2
        '
        Me.txtBH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBH2.ForeColor = System.Drawing.Color.Black
        Me.txtBH2.Location = New System.Drawing.Point(148, 167)
        Me.txtBH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtBH2.Name = "txtBH2"
        Me.txtBH2.Size = New System.Drawing.Size(65, 23)
        Me.txtBH2.TabIndex = 53
        Me.txtBH2.Text = "0"
        Me.txtBH2.Visible = False
        '
        'txtBW2
        '
        Me.txtBW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBW2.ForeColor = System.Drawing.Color.Black
        Me.txtBW2.Location = New System.Drawing.Point(148, 139)
        Me.txtBW2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtBW2.Name = "txtBW2"
        Me.txtBW2.Size = New System.Drawing.Size(65, 23)
        Me.txtBW2.TabIndex = 52
        Me.txtBW2.Text = "0"
        Me.txtBW2.Visible = False
        '
        'txtBH
        '
        Me.txtBH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBH.ForeColor = System.Drawing.Color.Black
        Me.txtBH.Location = New System.Drawing.Point(148, 111)
        Me.txtBH.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(65, 23)
        Me.txtBH.TabIndex = 51
        Me.txtBH.Text = "0"
        Me.txtBH.Visible = False
        '
        'txtBW
        '
        Me.txtBW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBW.ForeColor = System.Drawing.Color.Black
        Me.txtBW.Location = New System.Drawing.Point(148, 84)
        Me.txtBW.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtBW.Name = "txtBW"
        Me.txtBW.Size = New System.Drawing.Size(65, 23)
        Me.txtBW.TabIndex = 50
        Me.txtBW.Text = "0"
        Me.txtBW.Visible = False
        '
        'txtPW
        '
        Me.txtPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPW.ForeColor = System.Drawing.Color.Black
        Me.txtPW.Location = New System.Drawing.Point(148, 56)
        Me.txtPW.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtPW.Name = "txtPW"
        Me.txtPW.Size = New System.Drawing.Size(65, 23)
        Me.txtPW.TabIndex = 49
        Me.txtPW.Text = "0"
        Me.txtPW.Visible = False
        '
        'frmAtlAddPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 414)
        Me.ControlBox = False
        Me.Controls.Add(Me.ckDeduct)
        Me.Controls.Add(Me.frmReturn)
        Me.Controls.Add(Me.lblReturn)
        Me.Controls.Add(Me.lblOutage)
        Me.Controls.Add(Me.lblPlm2)
        Me.Controls.Add(Me.lblLev3)
        Me.Controls.Add(Me.lblPlm1)
        Me.Controls.Add(Me.lblLev2)
        Me.Controls.Add(Me.lblLev)
        Me.Controls.Add(Me.lblPH2)
        Me.Controls.Add(Me.lblPH)
        Me.Controls.Add(Me.txtPH2)
        Me.Controls.Add(Me.txtPH)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.lblSplit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblBH2)
        Me.Controls.Add(Me.lblBW2)
        Me.Controls.Add(Me.lblBH)
        Me.Controls.Add(Me.lblBW)
        Me.Controls.Add(Me.lblPW)
        Me.Controls.Add(Me.txtBH2)
        Me.Controls.Add(Me.txtBW2)
        Me.Controls.Add(Me.txtBH)
        Me.Controls.Add(Me.txtBW)
        Me.Controls.Add(Me.txtPW)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbPanels)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "frmAtlAddPanel"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Atlantic Add Panel"
        Me.frmReturn.ResumeLayout(False)
        Me.frmReturn.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frmReturn As Panel
    Friend WithEvents lblAngle As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ckReverse As CheckBox
    Friend WithEvents txtAngle As DimensionBox
    Friend WithEvents cmbReturn As ComboBox
    Friend WithEvents lblReturn As Label
    Friend WithEvents lblOutage As Label
    Friend WithEvents lblPlm2 As Label
    Friend WithEvents lblLev3 As Label
    Friend WithEvents lblPlm1 As Label
    Friend WithEvents lblLev2 As Label
    Friend WithEvents lblLev As Label
    Friend WithEvents lblPH2 As Label
    Friend WithEvents lblPH As Label
    Friend WithEvents txtPH2 As DimensionBox
    Friend WithEvents txtPH As DimensionBox
    Friend WithEvents txtHelp As TextBox
    Friend WithEvents lblSplit As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents lblBH2 As Label
    Friend WithEvents lblBW2 As Label
    Friend WithEvents lblBH As Label
    Friend WithEvents lblBW As Label
    Friend WithEvents lblPW As Label
    Friend WithEvents txtBH2 As DimensionBox
    Friend WithEvents txtBW2 As DimensionBox
    Friend WithEvents txtBH As DimensionBox
    Friend WithEvents txtBW As DimensionBox
    Friend WithEvents txtPW As DimensionBox
    Friend WithEvents Image1 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbPanels As ComboBox
    Friend WithEvents lblStep As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbStep As ComboBox
    Friend WithEvents ckDeduct As CheckBox
End Class
