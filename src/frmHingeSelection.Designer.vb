<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHingeSelection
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
        Me.hingePic = New System.Windows.Forms.PictureBox()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.cmbHinge = New System.Windows.Forms.ComboBox()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlColorAvailability = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ckMG = New System.Windows.Forms.CheckBox()
        Me.ckSB = New System.Windows.Forms.CheckBox()
        Me.ckBB = New System.Windows.Forms.CheckBox()
        Me.ckMB = New System.Windows.Forms.CheckBox()
        Me.ckPN = New System.Windows.Forms.CheckBox()
        Me.ckOB = New System.Windows.Forms.CheckBox()
        Me.ckBN = New System.Windows.Forms.CheckBox()
        Me.ckSL = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ckAdj = New System.Windows.Forms.CheckBox()
        Me.ckVertGTW = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fabPic = New System.Windows.Forms.PictureBox()
        Me.colorDev = New System.Windows.Forms.ComboBox()
        Me.pnlHingeInfo = New System.Windows.Forms.Panel()
        Me.lblHingePart = New System.Windows.Forms.Label()
        Me.lblAltInfo = New System.Windows.Forms.Label()
        Me.lblCutoutInfo = New System.Windows.Forms.Label()
        Me.lblMaxWeight = New System.Windows.Forms.Label()
        Me.lblMaxWidth = New System.Windows.Forms.Label()
        Me.ckAlt = New System.Windows.Forms.CheckBox()
        CType(Me.hingePic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlColorAvailability.SuspendLayout()
        CType(Me.fabPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHingeInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'hingePic
        '
        Me.hingePic.BackColor = System.Drawing.Color.White
        Me.hingePic.Image = My.Resources.Resources.No_Img_available
        Me.hingePic.Location = New System.Drawing.Point(12, 68)
        Me.hingePic.Name = "hingePic"
        Me.hingePic.Size = New System.Drawing.Size(223, 299)
        Me.hingePic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.hingePic.TabIndex = 27
        Me.hingePic.TabStop = False
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(8, 11)
        Me.cmbType.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(137, 21)
        Me.cmbType.TabIndex = 0
        '
        'cmbHinge
        '
        Me.cmbHinge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHinge.FormattingEnabled = True
        Me.cmbHinge.Location = New System.Drawing.Point(149, 11)
        Me.cmbHinge.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbHinge.Name = "cmbHinge"
        Me.cmbHinge.Size = New System.Drawing.Size(320, 21)
        Me.cmbHinge.TabIndex = 1
        '
        'txtHelp
        '
        Me.txtHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelp.ForeColor = System.Drawing.Color.Orange
        Me.txtHelp.Location = New System.Drawing.Point(12, 379)
        Me.txtHelp.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Size = New System.Drawing.Size(518, 58)
        Me.txtHelp.TabIndex = 106
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = "test"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(588, 412)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(58, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(663, 412)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(58, 24)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Hinge"
        '
        'pnlColorAvailability
        '
        Me.pnlColorAvailability.Controls.Add(Me.Label3)
        Me.pnlColorAvailability.Controls.Add(Me.ckMG)
        Me.pnlColorAvailability.Controls.Add(Me.ckSB)
        Me.pnlColorAvailability.Controls.Add(Me.ckBB)
        Me.pnlColorAvailability.Controls.Add(Me.ckMB)
        Me.pnlColorAvailability.Controls.Add(Me.ckPN)
        Me.pnlColorAvailability.Controls.Add(Me.ckOB)
        Me.pnlColorAvailability.Controls.Add(Me.ckBN)
        Me.pnlColorAvailability.Controls.Add(Me.ckSL)
        Me.pnlColorAvailability.Location = New System.Drawing.Point(474, 246)
        Me.pnlColorAvailability.Name = "pnlColorAvailability"
        Me.pnlColorAvailability.Size = New System.Drawing.Size(258, 129)
        Me.pnlColorAvailability.TabIndex = 129
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Color Availability"
        '
        'ckMG
        '
        Me.ckMG.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckMG.AutoSize = True
        Me.ckMG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckMG.Enabled = False
        Me.ckMG.Location = New System.Drawing.Point(151, 98)
        Me.ckMG.Name = "ckMG"
        Me.ckMG.Size = New System.Drawing.Size(87, 17)
        Me.ckMG.TabIndex = 136
        Me.ckMG.Text = "Modern Gold"
        Me.ckMG.UseVisualStyleBackColor = True
        '
        'ckSB
        '
        Me.ckSB.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckSB.AutoSize = True
        Me.ckSB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSB.Enabled = False
        Me.ckSB.Location = New System.Drawing.Point(159, 75)
        Me.ckSB.Name = "ckSB"
        Me.ckSB.Size = New System.Drawing.Size(79, 17)
        Me.ckSB.TabIndex = 135
        Me.ckSB.Text = "Satin Brass"
        Me.ckSB.UseVisualStyleBackColor = True
        '
        'ckBB
        '
        Me.ckBB.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckBB.AutoSize = True
        Me.ckBB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckBB.Enabled = False
        Me.ckBB.Location = New System.Drawing.Point(137, 52)
        Me.ckBB.Name = "ckBB"
        Me.ckBB.Size = New System.Drawing.Size(101, 17)
        Me.ckBB.TabIndex = 134
        Me.ckBB.Text = "Brushed Bronze"
        Me.ckBB.UseVisualStyleBackColor = True
        '
        'ckMB
        '
        Me.ckMB.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckMB.AutoSize = True
        Me.ckMB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckMB.Enabled = False
        Me.ckMB.Location = New System.Drawing.Point(155, 29)
        Me.ckMB.Name = "ckMB"
        Me.ckMB.Size = New System.Drawing.Size(83, 17)
        Me.ckMB.TabIndex = 133
        Me.ckMB.Text = "Matte Black"
        Me.ckMB.UseVisualStyleBackColor = True
        '
        'ckPN
        '
        Me.ckPN.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckPN.AutoSize = True
        Me.ckPN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckPN.Enabled = False
        Me.ckPN.Location = New System.Drawing.Point(28, 98)
        Me.ckPN.Name = "ckPN"
        Me.ckPN.Size = New System.Drawing.Size(99, 17)
        Me.ckPN.TabIndex = 132
        Me.ckPN.Text = "Polished Nickel"
        Me.ckPN.UseVisualStyleBackColor = True
        '
        'ckOB
        '
        Me.ckOB.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckOB.AutoSize = True
        Me.ckOB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckOB.Enabled = False
        Me.ckOB.Location = New System.Drawing.Point(12, 75)
        Me.ckOB.Name = "ckOB"
        Me.ckOB.Size = New System.Drawing.Size(115, 17)
        Me.ckOB.TabIndex = 131
        Me.ckOB.Text = "Oil Rubbed Bronze"
        Me.ckOB.UseVisualStyleBackColor = True
        '
        'ckBN
        '
        Me.ckBN.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckBN.AutoSize = True
        Me.ckBN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckBN.Enabled = False
        Me.ckBN.Location = New System.Drawing.Point(29, 52)
        Me.ckBN.Name = "ckBN"
        Me.ckBN.Size = New System.Drawing.Size(98, 17)
        Me.ckBN.TabIndex = 130
        Me.ckBN.Text = "Brushed Nickel"
        Me.ckBN.UseVisualStyleBackColor = True
        '
        'ckSL
        '
        Me.ckSL.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckSL.AutoSize = True
        Me.ckSL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSL.Enabled = False
        Me.ckSL.Location = New System.Drawing.Point(75, 29)
        Me.ckSL.Name = "ckSL"
        Me.ckSL.Size = New System.Drawing.Size(52, 17)
        Me.ckSL.TabIndex = 129
        Me.ckSL.Text = "Silver"
        Me.ckSL.UseVisualStyleBackColor = True
        '
        'ckAdj
        '
        Me.ckAdj.AutoSize = True
        Me.ckAdj.Location = New System.Drawing.Point(481, 45)
        Me.ckAdj.Margin = New System.Windows.Forms.Padding(2)
        Me.ckAdj.Name = "ckAdj"
        Me.ckAdj.Size = New System.Drawing.Size(131, 17)
        Me.ckAdj.TabIndex = 3
        Me.ckAdj.Text = "Use Adjustable Option"
        Me.ckAdj.UseVisualStyleBackColor = True
        '
        'ckVertGTW
        '
        Me.ckVertGTW.AutoSize = True
        Me.ckVertGTW.Location = New System.Drawing.Point(481, 15)
        Me.ckVertGTW.Margin = New System.Windows.Forms.Padding(2)
        Me.ckVertGTW.Name = "ckVertGTW"
        Me.ckVertGTW.Size = New System.Drawing.Size(123, 17)
        Me.ckVertGTW.TabIndex = 2
        Me.ckVertGTW.Text = "Vertical GTW Mount"
        Me.ckVertGTW.UseVisualStyleBackColor = True
        Me.ckVertGTW.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(244, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 135
        Me.Label2.Text = "Fabrication"
        '
        'fabPic
        '
        Me.fabPic.BackColor = System.Drawing.Color.White
        Me.fabPic.Image = My.Resources.Resources.No_Img_available
        Me.fabPic.Location = New System.Drawing.Point(247, 68)
        Me.fabPic.Name = "fabPic"
        Me.fabPic.Size = New System.Drawing.Size(223, 299)
        Me.fabPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.fabPic.TabIndex = 134
        Me.fabPic.TabStop = False
        '
        'colorDev
        '
        Me.colorDev.FormattingEnabled = True
        Me.colorDev.Items.AddRange(New Object() {"Silver", "Brushed Nickel", "Oil Rubbed Bronze", "Polished Nickel", "Matte Black", "Satin Brass", "Brushed Bronze", "Modern Gold"})
        Me.colorDev.Location = New System.Drawing.Point(535, 381)
        Me.colorDev.Name = "colorDev"
        Me.colorDev.Size = New System.Drawing.Size(121, 21)
        Me.colorDev.TabIndex = 136
        '
        'pnlHingeInfo
        '
        Me.pnlHingeInfo.Controls.Add(Me.lblHingePart)
        Me.pnlHingeInfo.Controls.Add(Me.lblAltInfo)
        Me.pnlHingeInfo.Controls.Add(Me.lblCutoutInfo)
        Me.pnlHingeInfo.Controls.Add(Me.lblMaxWeight)
        Me.pnlHingeInfo.Controls.Add(Me.lblMaxWidth)
        Me.pnlHingeInfo.Controls.Add(Me.ckAlt)
        Me.pnlHingeInfo.Location = New System.Drawing.Point(474, 68)
        Me.pnlHingeInfo.Name = "pnlHingeInfo"
        Me.pnlHingeInfo.Size = New System.Drawing.Size(258, 171)
        Me.pnlHingeInfo.TabIndex = 137
        '
        'lblHingePart
        '
        Me.lblHingePart.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHingePart.AutoSize = True
        Me.lblHingePart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHingePart.Location = New System.Drawing.Point(4, 5)
        Me.lblHingePart.Name = "lblHingePart"
        Me.lblHingePart.Size = New System.Drawing.Size(80, 16)
        Me.lblHingePart.TabIndex = 126
        Me.lblHingePart.Text = "Hinge Part"
        '
        'lblAltInfo
        '
        Me.lblAltInfo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAltInfo.AutoSize = True
        Me.lblAltInfo.Location = New System.Drawing.Point(4, 121)
        Me.lblAltInfo.Name = "lblAltInfo"
        Me.lblAltInfo.Size = New System.Drawing.Size(138, 13)
        Me.lblAltInfo.TabIndex = 125
        Me.lblAltInfo.Text = "Alt Cutout / Alt Cutout Code"
        '
        'lblCutoutInfo
        '
        Me.lblCutoutInfo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCutoutInfo.AutoSize = True
        Me.lblCutoutInfo.Location = New System.Drawing.Point(4, 93)
        Me.lblCutoutInfo.Name = "lblCutoutInfo"
        Me.lblCutoutInfo.Size = New System.Drawing.Size(139, 13)
        Me.lblCutoutInfo.TabIndex = 124
        Me.lblCutoutInfo.Text = "Cutout Name / Cutout Code"
        '
        'lblMaxWeight
        '
        Me.lblMaxWeight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMaxWeight.AutoSize = True
        Me.lblMaxWeight.Location = New System.Drawing.Point(4, 64)
        Me.lblMaxWeight.Name = "lblMaxWeight"
        Me.lblMaxWeight.Size = New System.Drawing.Size(64, 13)
        Me.lblMaxWeight.TabIndex = 123
        Me.lblMaxWeight.Text = "Max Weight"
        '
        'lblMaxWidth
        '
        Me.lblMaxWidth.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMaxWidth.AutoSize = True
        Me.lblMaxWidth.Location = New System.Drawing.Point(4, 36)
        Me.lblMaxWidth.Name = "lblMaxWidth"
        Me.lblMaxWidth.Size = New System.Drawing.Size(58, 13)
        Me.lblMaxWidth.TabIndex = 122
        Me.lblMaxWidth.Text = "Max Width"
        '
        'ckAlt
        '
        Me.ckAlt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ckAlt.AutoSize = True
        Me.ckAlt.Location = New System.Drawing.Point(7, 149)
        Me.ckAlt.Margin = New System.Windows.Forms.Padding(2)
        Me.ckAlt.Name = "ckAlt"
        Me.ckAlt.Size = New System.Drawing.Size(124, 17)
        Me.ckAlt.TabIndex = 121
        Me.ckAlt.Text = "Use Alternate Cutout"
        Me.ckAlt.UseVisualStyleBackColor = True
        '
        'frmHingeSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 447)
        Me.Controls.Add(Me.pnlHingeInfo)
        Me.Controls.Add(Me.colorDev)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fabPic)
        Me.Controls.Add(Me.ckAdj)
        Me.Controls.Add(Me.ckVertGTW)
        Me.Controls.Add(Me.pnlColorAvailability)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.hingePic)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.cmbHinge)
        Me.Name = "frmHingeSelection"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hinge Selection"
        CType(Me.hingePic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlColorAvailability.ResumeLayout(False)
        Me.pnlColorAvailability.PerformLayout()
        CType(Me.fabPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHingeInfo.ResumeLayout(False)
        Me.pnlHingeInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents hingePic As PictureBox
    Friend WithEvents cmbType As ComboBox
    Friend WithEvents cmbHinge As ComboBox
    Friend WithEvents txtHelp As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents pnlColorAvailability As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents ckMG As CheckBox
    Friend WithEvents ckSB As CheckBox
    Friend WithEvents ckBB As CheckBox
    Friend WithEvents ckMB As CheckBox
    Friend WithEvents ckPN As CheckBox
    Friend WithEvents ckOB As CheckBox
    Friend WithEvents ckBN As CheckBox
    Friend WithEvents ckSL As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ckAdj As CheckBox
    Friend WithEvents ckVertGTW As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents fabPic As PictureBox
    Friend WithEvents colorDev As ComboBox
    Friend WithEvents pnlHingeInfo As Panel
    Friend WithEvents lblAltInfo As Label
    Friend WithEvents lblCutoutInfo As Label
    Friend WithEvents lblMaxWeight As Label
    Friend WithEvents lblMaxWidth As Label
    Friend WithEvents ckAlt As CheckBox
    Friend WithEvents lblHingePart As Label
End Class
