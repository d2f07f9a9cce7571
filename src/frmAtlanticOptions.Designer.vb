<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtlanticOptions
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbOptionKD = New System.Windows.Forms.ComboBox()
        Me.ckNoDoor = New System.Windows.Forms.CheckBox()
        Me.ckTrapped = New System.Windows.Forms.CheckBox()
        Me.ckBeautyBar = New System.Windows.Forms.CheckBox()
        Me.cmbTrappedDed = New System.Windows.Forms.ComboBox()
        Me.ckBeautyBar2 = New System.Windows.Forms.CheckBox()
        Me.txtBB = New QE_Creator.DimensionBox(Me.components)
        Me.ckCurbLeveler = New System.Windows.Forms.CheckBox()
        Me.cmbCurbLevelVal = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbHdrFab = New System.Windows.Forms.ComboBox()
        Me.cmbChanFab = New System.Windows.Forms.ComboBox()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PnlOnly = New System.Windows.Forms.Panel()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.tQty = New QE_Creator.cIntegerBox(Me.components)
        Me.PnlOnly.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(601, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(684, 272)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'cmbOptionKD
        '
        Me.cmbOptionKD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptionKD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOptionKD.FormattingEnabled = True
        Me.cmbOptionKD.Items.AddRange(New Object() {"Complete Unit", "KD Door KD Panel", "Glazed Door KD Panel"})
        Me.cmbOptionKD.Location = New System.Drawing.Point(180, 85)
        Me.cmbOptionKD.Name = "cmbOptionKD"
        Me.cmbOptionKD.Size = New System.Drawing.Size(171, 26)
        Me.cmbOptionKD.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbOptionKD, "Glazed or KD")
        '
        'ckNoDoor
        '
        Me.ckNoDoor.AutoSize = True
        Me.ckNoDoor.Location = New System.Drawing.Point(3, 3)
        Me.ckNoDoor.Name = "ckNoDoor"
        Me.ckNoDoor.Size = New System.Drawing.Size(194, 21)
        Me.ckNoDoor.TabIndex = 0
        Me.ckNoDoor.TabStop = False
        Me.ckNoDoor.Text = "Panels Only Configuration"
        Me.ToolTip1.SetToolTip(Me.ckNoDoor, "No Door Option")
        Me.ckNoDoor.UseVisualStyleBackColor = True
        '
        'ckTrapped
        '
        Me.ckTrapped.AutoSize = True
        Me.ckTrapped.Enabled = False
        Me.ckTrapped.Location = New System.Drawing.Point(3, 30)
        Me.ckTrapped.Name = "ckTrapped"
        Me.ckTrapped.Size = New System.Drawing.Size(124, 21)
        Me.ckTrapped.TabIndex = 1
        Me.ckTrapped.TabStop = False
        Me.ckTrapped.Text = "Trapped Panel"
        Me.ToolTip1.SetToolTip(Me.ckTrapped, "U-Channel on both verticals")
        Me.ckTrapped.UseVisualStyleBackColor = True
        '
        'ckBeautyBar
        '
        Me.ckBeautyBar.AutoSize = True
        Me.ckBeautyBar.Enabled = False
        Me.ckBeautyBar.Location = New System.Drawing.Point(3, 57)
        Me.ckBeautyBar.Name = "ckBeautyBar"
        Me.ckBeautyBar.Size = New System.Drawing.Size(100, 21)
        Me.ckBeautyBar.TabIndex = 3
        Me.ckBeautyBar.TabStop = False
        Me.ckBeautyBar.Text = "Beauty Bar"
        Me.ToolTip1.SetToolTip(Me.ckBeautyBar, "U-Channel on both verticals")
        Me.ckBeautyBar.UseVisualStyleBackColor = True
        '
        'cmbTrappedDed
        '
        Me.cmbTrappedDed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTrappedDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTrappedDed.FormattingEnabled = True
        Me.cmbTrappedDed.Items.AddRange(New Object() {"1 1/4", "7/8"})
        Me.cmbTrappedDed.Location = New System.Drawing.Point(151, 26)
        Me.cmbTrappedDed.Name = "cmbTrappedDed"
        Me.cmbTrappedDed.Size = New System.Drawing.Size(96, 26)
        Me.cmbTrappedDed.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmbTrappedDed, "Trapped Panel " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Glass Deduction")
        '
        'ckBeautyBar2
        '
        Me.ckBeautyBar2.AutoSize = True
        Me.ckBeautyBar2.Enabled = False
        Me.ckBeautyBar2.Location = New System.Drawing.Point(3, 84)
        Me.ckBeautyBar2.Name = "ckBeautyBar2"
        Me.ckBeautyBar2.Size = New System.Drawing.Size(172, 21)
        Me.ckBeautyBar2.TabIndex = 5
        Me.ckBeautyBar2.TabStop = False
        Me.ckBeautyBar2.Text = "Beauty Bar Both Sides"
        Me.ToolTip1.SetToolTip(Me.ckBeautyBar2, "U-Channel on both verticals")
        Me.ckBeautyBar2.UseVisualStyleBackColor = True
        '
        'txtBB
        '
        Me.txtBB.Enabled = False
        Me.txtBB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBB.ForeColor = System.Drawing.Color.Black
        Me.txtBB.Location = New System.Drawing.Point(151, 57)
        Me.txtBB.Name = "txtBB"
        Me.txtBB.Size = New System.Drawing.Size(96, 27)
        Me.txtBB.TabIndex = 4
        Me.txtBB.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtBB, "Beauty Bar Length")
        '
        'ckCurbLeveler
        '
        Me.ckCurbLeveler.AutoSize = True
        Me.ckCurbLeveler.Location = New System.Drawing.Point(377, 196)
        Me.ckCurbLeveler.Name = "ckCurbLeveler"
        Me.ckCurbLeveler.Size = New System.Drawing.Size(111, 21)
        Me.ckCurbLeveler.TabIndex = 6
        Me.ckCurbLeveler.TabStop = False
        Me.ckCurbLeveler.Text = "Curb Leveler"
        Me.ToolTip1.SetToolTip(Me.ckCurbLeveler, "Beauty bar ripped from Min to defined height, Max 3/4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For Door with Full Height Inli" &
        "ne configurations" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not compatable with Rises or Returns")
        Me.ckCurbLeveler.UseVisualStyleBackColor = True
        '
        'cmbCurbLevelVal
        '
        Me.cmbCurbLevelVal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurbLevelVal.Enabled = False
        Me.cmbCurbLevelVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurbLevelVal.FormattingEnabled = True
        Me.cmbCurbLevelVal.Items.AddRange(New Object() {"0", "5/16", "3/8", "7/16", "1/2", "9/16", "5/8", "11/16", "3/4"})
        Me.cmbCurbLevelVal.Location = New System.Drawing.Point(525, 192)
        Me.cmbCurbLevelVal.Name = "cmbCurbLevelVal"
        Me.cmbCurbLevelVal.Size = New System.Drawing.Size(96, 26)
        Me.cmbCurbLevelVal.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmbCurbLevelVal, "Beauty bar ripped from Min to defined height, Max 3/4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For Door with Full Height Inli" &
        "ne configurations" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not compatable with Rises or Returns")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(406, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 18)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Header Cutting"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(384, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 18)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "U-Channel Cutting"
        Me.Label4.Visible = False
        '
        'cmbHdrFab
        '
        Me.cmbHdrFab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHdrFab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHdrFab.FormattingEnabled = True
        Me.cmbHdrFab.Items.AddRange(New Object() {"Exact Cut", "Plus 2"" Mitered", "Plus 6"" Square Cut"})
        Me.cmbHdrFab.Location = New System.Drawing.Point(525, 85)
        Me.cmbHdrFab.Name = "cmbHdrFab"
        Me.cmbHdrFab.Size = New System.Drawing.Size(238, 26)
        Me.cmbHdrFab.TabIndex = 3
        '
        'cmbChanFab
        '
        Me.cmbChanFab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChanFab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChanFab.FormattingEnabled = True
        Me.cmbChanFab.Items.AddRange(New Object() {"Exact Cut", "Plus 4"" Square Cut"})
        Me.cmbChanFab.Location = New System.Drawing.Point(525, 115)
        Me.cmbChanFab.Name = "cmbChanFab"
        Me.cmbChanFab.Size = New System.Drawing.Size(238, 26)
        Me.cmbChanFab.TabIndex = 4
        Me.cmbChanFab.Visible = False
        '
        'Timer
        '
        Me.Timer.Interval = 500
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(29, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 18)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Glazed / KD"
        '
        'PnlOnly
        '
        Me.PnlOnly.Controls.Add(Me.ckNoDoor)
        Me.PnlOnly.Controls.Add(Me.ckBeautyBar2)
        Me.PnlOnly.Controls.Add(Me.ckTrapped)
        Me.PnlOnly.Controls.Add(Me.cmbTrappedDed)
        Me.PnlOnly.Controls.Add(Me.ckBeautyBar)
        Me.PnlOnly.Controls.Add(Me.txtBB)
        Me.PnlOnly.Location = New System.Drawing.Point(29, 193)
        Me.PnlOnly.Name = "PnlOnly"
        Me.PnlOnly.Size = New System.Drawing.Size(277, 108)
        Me.PnlOnly.TabIndex = 2
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblQty.Location = New System.Drawing.Point(77, 36)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(70, 18)
        Me.lblQty.TabIndex = 128
        Me.lblQty.Text = "Quantity"
        '
        'tQty
        '
        Me.tQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.tQty.ForeColor = System.Drawing.Color.Black
        Me.tQty.Location = New System.Drawing.Point(29, 32)
        Me.tQty.Name = "tQty"
        Me.tQty.Size = New System.Drawing.Size(42, 27)
        Me.tQty.TabIndex = 0
        Me.tQty.Text = "1"
        '
        'frmAtlanticOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.ckCurbLeveler)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.cmbCurbLevelVal)
        Me.Controls.Add(Me.tQty)
        Me.Controls.Add(Me.PnlOnly)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbChanFab)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbHdrFab)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbOptionKD)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.KeyPreview = True
        Me.Name = "frmAtlanticOptions"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Additional Options"
        Me.PnlOnly.ResumeLayout(False)
        Me.PnlOnly.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents cmbOptionKD As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbHdrFab As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbChanFab As System.Windows.Forms.ComboBox
    Friend WithEvents ckNoDoor As System.Windows.Forms.CheckBox
    Friend WithEvents ckTrapped As System.Windows.Forms.CheckBox
    Friend WithEvents ckBeautyBar As System.Windows.Forms.CheckBox
    Friend WithEvents txtBB As QE_Creator.DimensionBox
    Friend WithEvents cmbTrappedDed As System.Windows.Forms.ComboBox
    Friend WithEvents ckBeautyBar2 As System.Windows.Forms.CheckBox
    Friend WithEvents PnlOnly As System.Windows.Forms.Panel
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents tQty As QE_Creator.cIntegerBox
    Friend WithEvents ckCurbLeveler As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCurbLevelVal As System.Windows.Forms.ComboBox
End Class
