<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEuroAddPanel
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
        Me.lblAngle = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbReturn = New System.Windows.Forms.ComboBox()
        Me.lblReturn = New System.Windows.Forms.Label()
        Me.lblOutage = New System.Windows.Forms.Label()
        Me.lblPlm1 = New System.Windows.Forms.Label()
        Me.lblLev2 = New System.Windows.Forms.Label()
        Me.lblLev = New System.Windows.Forms.Label()
        Me.lblPH2 = New System.Windows.Forms.Label()
        Me.lblPH = New System.Windows.Forms.Label()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblBH = New System.Windows.Forms.Label()
        Me.lblBW = New System.Windows.Forms.Label()
        Me.lblPW = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPanels = New System.Windows.Forms.ComboBox()
        Me.txtAngle = New QE_Creator.DimensionBox(Me.components)
        Me.txtPH2 = New QE_Creator.DimensionBox(Me.components)
        Me.txtPH = New QE_Creator.DimensionBox(Me.components)
        Me.txtBH = New QE_Creator.DimensionBox(Me.components)
        Me.txtBW = New QE_Creator.DimensionBox(Me.components)
        Me.txtPW = New QE_Creator.DimensionBox(Me.components)
        Me.frmReturn.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmReturn
        '
        Me.frmReturn.Controls.Add(Me.lblAngle)
        Me.frmReturn.Controls.Add(Me.Label4)
        Me.frmReturn.Controls.Add(Me.txtAngle)
        Me.frmReturn.Controls.Add(Me.cmbReturn)
        Me.frmReturn.Location = New System.Drawing.Point(21, 354)
        Me.frmReturn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.frmReturn.Name = "frmReturn"
        Me.frmReturn.Size = New System.Drawing.Size(588, 69)
        Me.frmReturn.TabIndex = 56
        Me.frmReturn.Visible = False
        '
        'lblAngle
        '
        Me.lblAngle.AutoSize = True
        Me.lblAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAngle.Location = New System.Drawing.Point(173, 7)
        Me.lblAngle.Name = "lblAngle"
        Me.lblAngle.Size = New System.Drawing.Size(44, 17)
        Me.lblAngle.TabIndex = 52
        Me.lblAngle.Tag = "H"
        Me.lblAngle.Text = "Angle"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(-3, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 17)
        Me.Label4.TabIndex = 51
        Me.Label4.Tag = "H"
        Me.Label4.Text = "Angle Option"
        '
        'cmbReturn
        '
        Me.cmbReturn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReturn.DropDownWidth = 145
        Me.cmbReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReturn.FormattingEnabled = True
        Me.cmbReturn.Items.AddRange(New Object() {"90 Deg Return"})
        Me.cmbReturn.Location = New System.Drawing.Point(0, 27)
        Me.cmbReturn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbReturn.Name = "cmbReturn"
        Me.cmbReturn.Size = New System.Drawing.Size(171, 26)
        Me.cmbReturn.TabIndex = 0
        '
        'lblReturn
        '
        Me.lblReturn.AutoSize = True
        Me.lblReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.Location = New System.Drawing.Point(19, 334)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(65, 17)
        Me.lblReturn.TabIndex = 57
        Me.lblReturn.Tag = "H"
        Me.lblReturn.Text = "Returns"
        Me.lblReturn.Visible = False
        '
        'lblOutage
        '
        Me.lblOutage.AutoSize = True
        Me.lblOutage.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutage.Location = New System.Drawing.Point(457, 49)
        Me.lblOutage.Name = "lblOutage"
        Me.lblOutage.Size = New System.Drawing.Size(69, 17)
        Me.lblOutage.TabIndex = 76
        Me.lblOutage.Tag = "H"
        Me.lblOutage.Text = "Outages"
        Me.lblOutage.Visible = False
        '
        'lblPlm1
        '
        Me.lblPlm1.AutoSize = True
        Me.lblPlm1.ForeColor = System.Drawing.Color.Blue
        Me.lblPlm1.Location = New System.Drawing.Point(457, 143)
        Me.lblPlm1.Name = "lblPlm1"
        Me.lblPlm1.Size = New System.Drawing.Size(47, 17)
        Me.lblPlm1.TabIndex = 73
        Me.lblPlm1.Tag = "V"
        Me.lblPlm1.Text = "Plumb"
        Me.lblPlm1.Visible = False
        '
        'lblLev2
        '
        Me.lblLev2.AutoSize = True
        Me.lblLev2.ForeColor = System.Drawing.Color.Blue
        Me.lblLev2.Location = New System.Drawing.Point(457, 110)
        Me.lblLev2.Name = "lblLev2"
        Me.lblLev2.Size = New System.Drawing.Size(42, 17)
        Me.lblLev2.TabIndex = 72
        Me.lblLev2.Tag = "H"
        Me.lblLev2.Text = "Level"
        Me.lblLev2.Visible = False
        '
        'lblLev
        '
        Me.lblLev.AutoSize = True
        Me.lblLev.ForeColor = System.Drawing.Color.Blue
        Me.lblLev.Location = New System.Drawing.Point(457, 75)
        Me.lblLev.Name = "lblLev"
        Me.lblLev.Size = New System.Drawing.Size(42, 17)
        Me.lblLev.TabIndex = 71
        Me.lblLev.Tag = "H"
        Me.lblLev.Text = "Level"
        Me.lblLev.Visible = False
        '
        'lblPH2
        '
        Me.lblPH2.AutoSize = True
        Me.lblPH2.Location = New System.Drawing.Point(304, 278)
        Me.lblPH2.Name = "lblPH2"
        Me.lblPH2.Size = New System.Drawing.Size(101, 17)
        Me.lblPH2.TabIndex = 70
        Me.lblPH2.Text = "Panel Height 2"
        Me.lblPH2.Visible = False
        '
        'lblPH
        '
        Me.lblPH.AutoSize = True
        Me.lblPH.Location = New System.Drawing.Point(304, 244)
        Me.lblPH.Name = "lblPH"
        Me.lblPH.Size = New System.Drawing.Size(89, 17)
        Me.lblPH.TabIndex = 69
        Me.lblPH.Text = "Panel Height"
        Me.lblPH.Visible = False
        '
        'txtHelp
        '
        Me.txtHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelp.ForeColor = System.Drawing.Color.Orange
        Me.txtHelp.Location = New System.Drawing.Point(21, 430)
        Me.txtHelp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Size = New System.Drawing.Size(588, 70)
        Me.txtHelp.TabIndex = 57
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = "test"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(445, 278)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 30)
        Me.btnCancel.TabIndex = 59
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(529, 278)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 30)
        Me.btnSave.TabIndex = 58
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblBH
        '
        Me.lblBH.AutoSize = True
        Me.lblBH.Location = New System.Drawing.Point(304, 143)
        Me.lblBH.Name = "lblBH"
        Me.lblBH.Size = New System.Drawing.Size(105, 17)
        Me.lblBH.TabIndex = 64
        Me.lblBH.Text = "Buttress Height"
        Me.lblBH.Visible = False
        '
        'lblBW
        '
        Me.lblBW.AutoSize = True
        Me.lblBW.Location = New System.Drawing.Point(304, 110)
        Me.lblBW.Name = "lblBW"
        Me.lblBW.Size = New System.Drawing.Size(100, 17)
        Me.lblBW.TabIndex = 63
        Me.lblBW.Text = "Buttress Width"
        Me.lblBW.Visible = False
        '
        'lblPW
        '
        Me.lblPW.AutoSize = True
        Me.lblPW.Location = New System.Drawing.Point(304, 75)
        Me.lblPW.Name = "lblPW"
        Me.lblPW.Size = New System.Drawing.Size(122, 17)
        Me.lblPW.TabIndex = 62
        Me.lblPW.Text = "Level Panel Width"
        Me.lblPW.Visible = False
        '
        'Image1
        '
        Me.Image1.Location = New System.Drawing.Point(21, 57)
        Me.Image1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(157, 242)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 61
        Me.Image1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(83, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 17)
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
        Me.cmbPanels.Location = New System.Drawing.Point(184, 20)
        Me.cmbPanels.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPanels.Name = "cmbPanels"
        Me.cmbPanels.Size = New System.Drawing.Size(233, 26)
        Me.cmbPanels.TabIndex = 48
        '
        'txtAngle
        '
        Me.txtAngle.Enabled = False
        Me.txtAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtAngle.ForeColor = System.Drawing.Color.Black
        Me.txtAngle.Location = New System.Drawing.Point(179, 27)
        Me.txtAngle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.Size = New System.Drawing.Size(80, 27)
        Me.txtAngle.TabIndex = 1
        Me.txtAngle.Text = "0"
        '
        'txtPH2
        '
        Me.txtPH2.Enabled = False
        Me.txtPH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPH2.ForeColor = System.Drawing.Color.Black
        Me.txtPH2.Location = New System.Drawing.Point(197, 272)
        Me.txtPH2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtPH2.Name = "txtPH2"
        Me.txtPH2.Size = New System.Drawing.Size(85, 27)
        Me.txtPH2.TabIndex = 55
        Me.txtPH2.Text = "0"
        Me.txtPH2.Visible = False
        '
        'txtPH
        '
        Me.txtPH.Enabled = False
        Me.txtPH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPH.ForeColor = System.Drawing.Color.Black
        Me.txtPH.Location = New System.Drawing.Point(197, 238)
        Me.txtPH.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtPH.Name = "txtPH"
        Me.txtPH.Size = New System.Drawing.Size(85, 27)
        Me.txtPH.TabIndex = 54
        Me.txtPH.Text = "0"
        Me.txtPH.Visible = False
        '
        'txtBH
        '
        Me.txtBH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBH.ForeColor = System.Drawing.Color.Black
        Me.txtBH.Location = New System.Drawing.Point(197, 137)
        Me.txtBH.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(85, 27)
        Me.txtBH.TabIndex = 51
        Me.txtBH.Text = "0"
        Me.txtBH.Visible = False
        '
        'txtBW
        '
        Me.txtBW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBW.ForeColor = System.Drawing.Color.Black
        Me.txtBW.Location = New System.Drawing.Point(197, 103)
        Me.txtBW.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBW.Name = "txtBW"
        Me.txtBW.Size = New System.Drawing.Size(85, 27)
        Me.txtBW.TabIndex = 50
        Me.txtBW.Text = "0"
        Me.txtBW.Visible = False
        '
        'txtPW
        '
        Me.txtPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPW.ForeColor = System.Drawing.Color.Black
        Me.txtPW.Location = New System.Drawing.Point(197, 69)
        Me.txtPW.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtPW.Name = "txtPW"
        Me.txtPW.Size = New System.Drawing.Size(85, 27)
        Me.txtPW.TabIndex = 49
        Me.txtPW.Text = "0"
        Me.txtPW.Visible = False
        '
        'frmEuroAddPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 510)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmReturn)
        Me.Controls.Add(Me.lblReturn)
        Me.Controls.Add(Me.lblOutage)
        Me.Controls.Add(Me.lblPlm1)
        Me.Controls.Add(Me.lblLev2)
        Me.Controls.Add(Me.lblLev)
        Me.Controls.Add(Me.lblPH2)
        Me.Controls.Add(Me.lblPH)
        Me.Controls.Add(Me.txtPH2)
        Me.Controls.Add(Me.txtPH)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblBH)
        Me.Controls.Add(Me.lblBW)
        Me.Controls.Add(Me.lblPW)
        Me.Controls.Add(Me.txtBH)
        Me.Controls.Add(Me.txtBW)
        Me.Controls.Add(Me.txtPW)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbPanels)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmEuroAddPanel"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Euro Glide Add Panel"
        Me.frmReturn.ResumeLayout(False)
        Me.frmReturn.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frmReturn As System.Windows.Forms.Panel
    Friend WithEvents lblAngle As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAngle As DimensionBox
    Friend WithEvents cmbReturn As System.Windows.Forms.ComboBox
    Friend WithEvents lblReturn As System.Windows.Forms.Label
    Friend WithEvents lblOutage As System.Windows.Forms.Label
    Friend WithEvents lblPlm1 As System.Windows.Forms.Label
    Friend WithEvents lblLev2 As System.Windows.Forms.Label
    Friend WithEvents lblLev As System.Windows.Forms.Label
    Friend WithEvents lblPH2 As System.Windows.Forms.Label
    Friend WithEvents lblPH As System.Windows.Forms.Label
    Friend WithEvents txtPH2 As DimensionBox
    Friend WithEvents txtPH As DimensionBox
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblBH As System.Windows.Forms.Label
    Friend WithEvents lblBW As System.Windows.Forms.Label
    Friend WithEvents lblPW As System.Windows.Forms.Label
    Friend WithEvents txtBH As DimensionBox
    Friend WithEvents txtBW As DimensionBox
    Friend WithEvents txtPW As DimensionBox
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPanels As System.Windows.Forms.ComboBox
End Class
