<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFabrication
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
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.cmbHinge = New System.Windows.Forms.ComboBox()
        Me.cmbClamp = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblHoleSpan = New System.Windows.Forms.Label()
        Me.lblCutoutDepth = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.txtHoleDiameter = New QE_Creator.DimensionBox(Me.components)
        Me.txtHoleSpan = New QE_Creator.DimensionBox(Me.components)
        Me.txtCutoutDepth = New QE_Creator.DimensionBox(Me.components)
        Me.txtCutoutSpan = New QE_Creator.DimensionBox(Me.components)
        Me.txtHoleDepth = New QE_Creator.DimensionBox(Me.components)
        Me.lblReset = New System.Windows.Forms.Label()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Hinges", "Clamps"})
        Me.cmbType.Location = New System.Drawing.Point(16, 36)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(131, 24)
        Me.cmbType.TabIndex = 0
        '
        'cmbHinge
        '
        Me.cmbHinge.FormattingEnabled = True
        Me.cmbHinge.Items.AddRange(New Object() {"A - Heavy Duty Square Deep", "B - Heavy Duty MM", "C - Standard MM CRL", "D - Standard MM", "E - Standard Pivot", "H - Heavy Duty Pivot", "K - Standard MM Deep", "M - Heavy Duty Square", "R - Heavy Duty MM Deep"})
        Me.cmbHinge.Location = New System.Drawing.Point(153, 36)
        Me.cmbHinge.Name = "cmbHinge"
        Me.cmbHinge.Size = New System.Drawing.Size(365, 24)
        Me.cmbHinge.TabIndex = 1
        '
        'cmbClamp
        '
        Me.cmbClamp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClamp.FormattingEnabled = True
        Me.cmbClamp.Items.AddRange(New Object() {"Glass to Wall - U-Notch", "Glass to Wall - V-Notch", "Glass to Wall - Hole (Offset Back)", "Glass to Wall - 1 Hole (HD Offset Back)", "Glass to Wall - 2 Hole (HD Offset Back)", "Glass to Glass 135 deg Mitered Corner", "Glass to Glass 90 deg Mitered Corner", "Glass to Glass 90 deg Face Side", "Glass to Glass 90 deg Return Side", "Glass to Glass 180 deg Operable Transom", "Glass to Glass 180 deg Fixed", "Glass to Wall - 2 Hole (Offset Back)", "Glass to Wall - MM (HD Offset Back)", "DUET Running Rail Return Panel Slot"})
        Me.cmbClamp.Location = New System.Drawing.Point(153, 36)
        Me.cmbClamp.Name = "cmbClamp"
        Me.cmbClamp.Size = New System.Drawing.Size(365, 24)
        Me.cmbClamp.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(326, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 17)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Hole Depth"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(326, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 17)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Hole Diameter"
        '
        'lblHoleSpan
        '
        Me.lblHoleSpan.AutoSize = True
        Me.lblHoleSpan.Location = New System.Drawing.Point(326, 206)
        Me.lblHoleSpan.Name = "lblHoleSpan"
        Me.lblHoleSpan.Size = New System.Drawing.Size(74, 17)
        Me.lblHoleSpan.TabIndex = 30
        Me.lblHoleSpan.Text = "Hole Span"
        '
        'lblCutoutDepth
        '
        Me.lblCutoutDepth.AutoSize = True
        Me.lblCutoutDepth.Location = New System.Drawing.Point(326, 234)
        Me.lblCutoutDepth.Name = "lblCutoutDepth"
        Me.lblCutoutDepth.Size = New System.Drawing.Size(91, 17)
        Me.lblCutoutDepth.TabIndex = 32
        Me.lblCutoutDepth.Text = "Cutout Depth"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(326, 262)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 17)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Cutout Span"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(328, 432)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.TabIndex = 99
        Me.btnCancel.Text = "&Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(441, 432)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 98
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'pic
        '
        Me.pic.BackColor = System.Drawing.Color.White
        Me.pic.Location = New System.Drawing.Point(16, 79)
        Me.pic.Margin = New System.Windows.Forms.Padding(4)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(297, 382)
        Me.pic.TabIndex = 24
        Me.pic.TabStop = False
        '
        'txtHoleDiameter
        '
        Me.txtHoleDiameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtHoleDiameter.ForeColor = System.Drawing.Color.Black
        Me.txtHoleDiameter.Location = New System.Drawing.Point(429, 172)
        Me.txtHoleDiameter.Name = "txtHoleDiameter"
        Me.txtHoleDiameter.Size = New System.Drawing.Size(89, 27)
        Me.txtHoleDiameter.TabIndex = 3
        Me.txtHoleDiameter.Text = "0"
        '
        'txtHoleSpan
        '
        Me.txtHoleSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtHoleSpan.ForeColor = System.Drawing.Color.Black
        Me.txtHoleSpan.Location = New System.Drawing.Point(429, 200)
        Me.txtHoleSpan.Name = "txtHoleSpan"
        Me.txtHoleSpan.Size = New System.Drawing.Size(89, 27)
        Me.txtHoleSpan.TabIndex = 4
        Me.txtHoleSpan.Text = "0"
        '
        'txtCutoutDepth
        '
        Me.txtCutoutDepth.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtCutoutDepth.ForeColor = System.Drawing.Color.Black
        Me.txtCutoutDepth.Location = New System.Drawing.Point(429, 228)
        Me.txtCutoutDepth.Name = "txtCutoutDepth"
        Me.txtCutoutDepth.Size = New System.Drawing.Size(89, 27)
        Me.txtCutoutDepth.TabIndex = 5
        Me.txtCutoutDepth.Text = "0"
        '
        'txtCutoutSpan
        '
        Me.txtCutoutSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtCutoutSpan.ForeColor = System.Drawing.Color.Black
        Me.txtCutoutSpan.Location = New System.Drawing.Point(429, 256)
        Me.txtCutoutSpan.Name = "txtCutoutSpan"
        Me.txtCutoutSpan.Size = New System.Drawing.Size(89, 27)
        Me.txtCutoutSpan.TabIndex = 6
        Me.txtCutoutSpan.Text = "0"
        '
        'txtHoleDepth
        '
        Me.txtHoleDepth.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtHoleDepth.ForeColor = System.Drawing.Color.Black
        Me.txtHoleDepth.Location = New System.Drawing.Point(429, 144)
        Me.txtHoleDepth.Name = "txtHoleDepth"
        Me.txtHoleDepth.Size = New System.Drawing.Size(89, 27)
        Me.txtHoleDepth.TabIndex = 2
        Me.txtHoleDepth.Text = "0"
        '
        'lblReset
        '
        Me.lblReset.ForeColor = System.Drawing.Color.Blue
        Me.lblReset.Location = New System.Drawing.Point(426, 111)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(77, 17)
        Me.lblReset.TabIndex = 100
        Me.lblReset.Tag = "LV"
        Me.lblReset.Text = "Reset"
        '
        'frmFabrication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 479)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblReset)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtHoleDiameter)
        Me.Controls.Add(Me.txtHoleSpan)
        Me.Controls.Add(Me.txtCutoutDepth)
        Me.Controls.Add(Me.txtCutoutSpan)
        Me.Controls.Add(Me.txtHoleDepth)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblCutoutDepth)
        Me.Controls.Add(Me.lblHoleSpan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.cmbClamp)
        Me.Controls.Add(Me.cmbHinge)
        Me.Controls.Add(Me.cmbType)
        Me.KeyPreview = True
        Me.Name = "frmFabrication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Glass Fabrication"
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbType As ComboBox
    Friend WithEvents cmbHinge As ComboBox
    Friend WithEvents cmbClamp As ComboBox
    Friend WithEvents pic As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblHoleSpan As Label
    Friend WithEvents lblCutoutDepth As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtHoleDepth As DimensionBox
    Friend WithEvents txtCutoutSpan As DimensionBox
    Friend WithEvents txtCutoutDepth As DimensionBox
    Friend WithEvents txtHoleSpan As DimensionBox
    Friend WithEvents txtHoleDiameter As DimensionBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents lblReset As Label
End Class
