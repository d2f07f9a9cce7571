<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectDefaults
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDirectDefaults))
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.btnFabDetail = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.tCust2 = New System.Windows.Forms.TextBox()
        Me.tCust1 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.cmbGlass = New System.Windows.Forms.ComboBox()
        Me.NotchHelpIcon = New System.Windows.Forms.PictureBox()
        Me.cmbGTW_Standard = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        CType(Me.NotchHelpIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ckNORREVO
        '
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckNORREVO.Location = New System.Drawing.Point(25, 35)
        Me.ckNORREVO.Margin = New System.Windows.Forms.Padding(4)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckNORREVO.Size = New System.Drawing.Size(168, 22)
        Me.ckNORREVO.TabIndex = 1
        Me.ckNORREVO.Text = "NORREVO Glass &Protection"
        Me.ckNORREVO.UseVisualStyleBackColor = True
        '
        'btnFabDetail
        '
        Me.btnFabDetail.Location = New System.Drawing.Point(26, 193)
        Me.btnFabDetail.Name = "btnFabDetail"
        Me.btnFabDetail.Size = New System.Drawing.Size(213, 31)
        Me.btnFabDetail.TabIndex = 8
        Me.btnFabDetail.Text = "Glass Cutout Fabrication"
        Me.btnFabDetail.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(548, 223)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(631, 223)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tCust2
        '
        Me.tCust2.Enabled = False
        Me.tCust2.Location = New System.Drawing.Point(429, 35)
        Me.tCust2.Name = "tCust2"
        Me.tCust2.Size = New System.Drawing.Size(251, 22)
        Me.tCust2.TabIndex = 160
        '
        'tCust1
        '
        Me.tCust1.Enabled = False
        Me.tCust1.Location = New System.Drawing.Point(363, 35)
        Me.tCust1.Name = "tCust1"
        Me.tCust1.Size = New System.Drawing.Size(60, 22)
        Me.tCust1.TabIndex = 159
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(25, 104)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(88, 18)
        Me.Label65.TabIndex = 164
        Me.Label65.Text = "Glass Color"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(25, 73)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(113, 18)
        Me.Label66.TabIndex = 163
        Me.Label66.Text = "Hardware Color"
        '
        'cmbColor
        '
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.DropDownWidth = 145
        Me.cmbColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Items.AddRange(New Object() {"Silver", "Polished Nickel", "Brushed Nickel", "Oil-Rubbed Bronze", "Matte Black"})
        Me.cmbColor.Location = New System.Drawing.Point(153, 69)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(171, 26)
        Me.cmbColor.TabIndex = 161
        '
        'cmbGlass
        '
        Me.cmbGlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGlass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGlass.FormattingEnabled = True
        Me.cmbGlass.Items.AddRange(New Object() {"Clear", "Low Iron", "Rain", "Acid/Satin Etched", "Clear Shower Guard", "Low Iron Shower Guard"})
        Me.cmbGlass.Location = New System.Drawing.Point(153, 100)
        Me.cmbGlass.Name = "cmbGlass"
        Me.cmbGlass.Size = New System.Drawing.Size(171, 26)
        Me.cmbGlass.TabIndex = 162
        '
        'NotchHelpIcon
        '
        Me.NotchHelpIcon.Image = CType(resources.GetObject("NotchHelpIcon.Image"), System.Drawing.Image)
        Me.NotchHelpIcon.Location = New System.Drawing.Point(339, 150)
        Me.NotchHelpIcon.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NotchHelpIcon.Name = "NotchHelpIcon"
        Me.NotchHelpIcon.Size = New System.Drawing.Size(32, 28)
        Me.NotchHelpIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.NotchHelpIcon.TabIndex = 166
        Me.NotchHelpIcon.TabStop = False
        '
        'cmbGTW_Standard
        '
        Me.cmbGTW_Standard.FormattingEnabled = True
        Me.cmbGTW_Standard.Items.AddRange(New Object() {"U-Notch", "V-Notch", "FabHole", "F - U Notch", "G - U Notch", "Q - U Notch", "N - U Notch", "O - U Notch", "P - U Notch", "L - U Notch", "I - V Notch", "J - V Notch"})
        Me.cmbGTW_Standard.Location = New System.Drawing.Point(203, 149)
        Me.cmbGTW_Standard.Name = "cmbGTW_Standard"
        Me.cmbGTW_Standard.Size = New System.Drawing.Size(121, 24)
        Me.cmbGTW_Standard.TabIndex = 165
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(23, 152)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(158, 17)
        Me.Label26.TabIndex = 167
        Me.Label26.Text = "GTW Clamp Fabrication"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(339, 223)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(123, 29)
        Me.btnReset.TabIndex = 262
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "Reset Defaults"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnDefault
        '
        Me.btnDefault.Location = New System.Drawing.Point(682, 35)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(26, 23)
        Me.btnDefault.TabIndex = 263
        Me.btnDefault.UseVisualStyleBackColor = True
        '
        'frmDirectDefaults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 277)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.NotchHelpIcon)
        Me.Controls.Add(Me.cmbGTW_Standard)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.cmbColor)
        Me.Controls.Add(Me.cmbGlass)
        Me.Controls.Add(Me.tCust2)
        Me.Controls.Add(Me.tCust1)
        Me.Controls.Add(Me.btnFabDetail)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.ckNORREVO)
        Me.KeyPreview = True
        Me.Name = "frmDirectDefaults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Direct Glass Defaults"
        CType(Me.NotchHelpIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckNORREVO As System.Windows.Forms.CheckBox
    Friend WithEvents btnFabDetail As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents tCust2 As System.Windows.Forms.TextBox
    Friend WithEvents tCust1 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents cmbColor As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGlass As System.Windows.Forms.ComboBox
    Friend WithEvents NotchHelpIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmbGTW_Standard As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
End Class
