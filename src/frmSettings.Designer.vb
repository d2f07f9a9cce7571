<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHngTop = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHngBtm = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtClipEdge = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbGTW_Standard = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbGTW_Offset = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TwoWall = New System.Windows.Forms.RadioButton()
        Me.TwoBtmAndWall = New System.Windows.Forms.RadioButton()
        Me.TwoBtm = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ckAutoClamp = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ckTop = New System.Windows.Forms.CheckBox()
        Me.ckBtm = New System.Windows.Forms.CheckBox()
        Me.ckWall = New System.Windows.Forms.CheckBox()
        Me.ckSeat = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMin0 = New System.Windows.Forms.TextBox()
        Me.lblRec1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtMin1 = New System.Windows.Forms.TextBox()
        Me.lblRec2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtMin2 = New System.Windows.Forms.TextBox()
        Me.lblRec3 = New System.Windows.Forms.Label()
        Me.txtEdge1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtMin3 = New System.Windows.Forms.TextBox()
        Me.lblRec4 = New System.Windows.Forms.Label()
        Me.txtEdge2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPrev = New System.Windows.Forms.TextBox()
        Me.lblRec5 = New System.Windows.Forms.Label()
        Me.txtEdge3 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Text = "Vertical Hinge, Clamp && Clip Position Rules"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 42)
        Me.Label2.Text = "Hinges positioned"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 1
        '
        'txtHngTop
        '
        Me.txtHngTop.Location = New System.Drawing.Point(210, 39)
        Me.txtHngTop.Size = New System.Drawing.Size(85, 22)
        Me.txtHngTop.Name = "txtHngTop"
        Me.txtHngTop.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(305, 42)
        Me.Label3.Text = "Inches from Top"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 3
        '
        'txtHngBtm
        '
        Me.txtHngBtm.Location = New System.Drawing.Point(210, 69)
        Me.txtHngBtm.Size = New System.Drawing.Size(85, 22)
        Me.txtHngBtm.Name = "txtHngBtm"
        Me.txtHngBtm.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(305, 72)
        Me.Label4.Text = "Inches from Bottom"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 102)
        Me.Label5.Text = "Clamps && Clips positioned"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 6
        '
        'txtClipEdge
        '
        Me.txtClipEdge.Location = New System.Drawing.Point(210, 99)
        Me.txtClipEdge.Size = New System.Drawing.Size(85, 22)
        Me.txtClipEdge.Name = "txtClipEdge"
        Me.txtClipEdge.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(305, 102)
        Me.Label6.Text = "Inches from Top and Bottom"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 134)
        Me.Label7.Text = "GTW Clamp Fabrication"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 9
        '
        'cmbGTW_Standard
        '
        Me.cmbGTW_Standard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGTW_Standard.FormattingEnabled = True
        Me.cmbGTW_Standard.Items.AddRange(New Object() {"U-Notch", "V-Notch", "FabHole", "F - U Notch", "G - U Notch", "Q - U Notch", "N - U Notch", "O - U Notch", "P - U Notch", "L - U Notch", "I - V Notch", "J - V Notch"})
        Me.cmbGTW_Standard.Location = New System.Drawing.Point(210, 131)
        Me.cmbGTW_Standard.Size = New System.Drawing.Size(140, 24)
        Me.cmbGTW_Standard.Name = "cmbGTW_Standard"
        Me.cmbGTW_Standard.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 166)
        Me.Label8.Text = "GTW Clamp Offset Back"
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 11
        '
        'cmbGTW_Offset
        '
        Me.cmbGTW_Offset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGTW_Offset.FormattingEnabled = True
        Me.cmbGTW_Offset.Items.AddRange(New Object() {"U-Notch", "V-Notch", "FabHole", "F - U Notch", "G - U Notch", "Q - U Notch", "N - U Notch", "O - U Notch", "P - U Notch", "L - U Notch", "I - V Notch", "J - V Notch"})
        Me.cmbGTW_Offset.Location = New System.Drawing.Point(210, 163)
        Me.cmbGTW_Offset.Size = New System.Drawing.Size(140, 24)
        Me.cmbGTW_Offset.Name = "cmbGTW_Offset"
        Me.cmbGTW_Offset.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 204)
        Me.Label9.Text = "Basic Clamp Location Rule"
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 13
        '
        'TwoWall
        '
        Me.TwoWall.AutoSize = True
        Me.TwoWall.Location = New System.Drawing.Point(20, 228)
        Me.TwoWall.Text = "Two Clamps Vertical, One Horizontal"
        Me.TwoWall.Name = "TwoWall"
        Me.TwoWall.TabIndex = 14
        Me.TwoWall.UseVisualStyleBackColor = True
        '
        'TwoBtmAndWall
        '
        Me.TwoBtmAndWall.AutoSize = True
        Me.TwoBtmAndWall.Location = New System.Drawing.Point(20, 254)
        Me.TwoBtmAndWall.Text = "Two Clamps Vertical, Two Horizontal"
        Me.TwoBtmAndWall.Name = "TwoBtmAndWall"
        Me.TwoBtmAndWall.TabIndex = 15
        Me.TwoBtmAndWall.UseVisualStyleBackColor = True
        '
        'TwoBtm
        '
        Me.TwoBtm.AutoSize = True
        Me.TwoBtm.Location = New System.Drawing.Point(20, 280)
        Me.TwoBtm.Text = "Two Clamps Horizontal, One Vertical"
        Me.TwoBtm.Name = "TwoBtm"
        Me.TwoBtm.TabIndex = 16
        Me.TwoBtm.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 318)
        Me.Label10.Text = "Horizontal Clamp && Clip Position Rules"
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 17
        '
        'ckAutoClamp
        '
        Me.ckAutoClamp.AutoSize = True
        Me.ckAutoClamp.Location = New System.Drawing.Point(420, 316)
        Me.ckAutoClamp.Text = "&Auto Locate Clamps"
        Me.ckAutoClamp.Name = "ckAutoClamp"
        Me.ckAutoClamp.TabIndex = 18
        Me.ckAutoClamp.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 346)
        Me.Label11.Text = "Auto clamps at"
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 19
        '
        'ckTop
        '
        Me.ckTop.AutoSize = True
        Me.ckTop.Location = New System.Drawing.Point(140, 344)
        Me.ckTop.Text = "Top"
        Me.ckTop.Name = "ckTop"
        Me.ckTop.TabIndex = 20
        Me.ckTop.UseVisualStyleBackColor = True
        '
        'ckBtm
        '
        Me.ckBtm.AutoSize = True
        Me.ckBtm.Location = New System.Drawing.Point(210, 344)
        Me.ckBtm.Text = "Bottom"
        Me.ckBtm.Name = "ckBtm"
        Me.ckBtm.TabIndex = 21
        Me.ckBtm.UseVisualStyleBackColor = True
        '
        'ckWall
        '
        Me.ckWall.AutoSize = True
        Me.ckWall.Location = New System.Drawing.Point(300, 344)
        Me.ckWall.Text = "Wall"
        Me.ckWall.Name = "ckWall"
        Me.ckWall.TabIndex = 22
        Me.ckWall.UseVisualStyleBackColor = True
        '
        'ckSeat
        '
        Me.ckSeat.AutoSize = True
        Me.ckSeat.Location = New System.Drawing.Point(375, 344)
        Me.ckSeat.Text = "Seat"
        Me.ckSeat.Name = "ckSeat"
        Me.ckSeat.TabIndex = 23
        Me.ckSeat.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(20, 381)
        Me.Label12.Text = "Panel width less than or equal to"
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 24
        '
        'txtMin0
        '
        Me.txtMin0.Location = New System.Drawing.Point(250, 378)
        Me.txtMin0.Size = New System.Drawing.Size(85, 22)
        Me.txtMin0.Name = "txtMin0"
        Me.txtMin0.TabIndex = 25
        '
        'lblRec1
        '
        Me.lblRec1.AutoSize = True
        Me.lblRec1.Location = New System.Drawing.Point(345, 381)
        Me.lblRec1.Text = "receive none"
        Me.lblRec1.Name = "lblRec1"
        Me.lblRec1.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 411)
        Me.Label13.Text = "Panel width less than or equal to"
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 27
        '
        'txtMin1
        '
        Me.txtMin1.Location = New System.Drawing.Point(250, 408)
        Me.txtMin1.Size = New System.Drawing.Size(85, 22)
        Me.txtMin1.Name = "txtMin1"
        Me.txtMin1.TabIndex = 28
        '
        'lblRec2
        '
        Me.lblRec2.AutoSize = True
        Me.lblRec2.Location = New System.Drawing.Point(345, 411)
        Me.lblRec2.Text = "receive 1 centered"
        Me.lblRec2.Name = "lblRec2"
        Me.lblRec2.TabIndex = 29
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 441)
        Me.Label14.Text = "Panel width less than or equal to"
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 30
        '
        'txtMin2
        '
        Me.txtMin2.Location = New System.Drawing.Point(250, 438)
        Me.txtMin2.Size = New System.Drawing.Size(85, 22)
        Me.txtMin2.Name = "txtMin2"
        Me.txtMin2.TabIndex = 31
        '
        'lblRec3
        '
        Me.lblRec3.AutoSize = True
        Me.lblRec3.Location = New System.Drawing.Point(345, 441)
        Me.lblRec3.Text = "receive 2"
        Me.lblRec3.Name = "lblRec3"
        Me.lblRec3.TabIndex = 32
        '
        'txtEdge1
        '
        Me.txtEdge1.Location = New System.Drawing.Point(480, 438)
        Me.txtEdge1.Size = New System.Drawing.Size(60, 22)
        Me.txtEdge1.Name = "txtEdge1"
        Me.txtEdge1.TabIndex = 33
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(548, 441)
        Me.Label17.Text = "Inches inset"
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 34
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 471)
        Me.Label15.Text = "Panel width less than or equal to"
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 35
        '
        'txtMin3
        '
        Me.txtMin3.Location = New System.Drawing.Point(250, 468)
        Me.txtMin3.Size = New System.Drawing.Size(85, 22)
        Me.txtMin3.Name = "txtMin3"
        Me.txtMin3.TabIndex = 36
        '
        'lblRec4
        '
        Me.lblRec4.AutoSize = True
        Me.lblRec4.Location = New System.Drawing.Point(345, 471)
        Me.lblRec4.Text = "receive 2"
        Me.lblRec4.Name = "lblRec4"
        Me.lblRec4.TabIndex = 37
        '
        'txtEdge2
        '
        Me.txtEdge2.Location = New System.Drawing.Point(480, 468)
        Me.txtEdge2.Size = New System.Drawing.Size(60, 22)
        Me.txtEdge2.Name = "txtEdge2"
        Me.txtEdge2.TabIndex = 38
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(548, 471)
        Me.Label18.Text = "Inches inset"
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 39
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(20, 501)
        Me.Label16.Text = "Panel width greater than"
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 40
        '
        'txtPrev
        '
        Me.txtPrev.Location = New System.Drawing.Point(250, 498)
        Me.txtPrev.Size = New System.Drawing.Size(85, 22)
        Me.txtPrev.Enabled = False
        Me.txtPrev.Name = "txtPrev"
        Me.txtPrev.TabIndex = 41
        '
        'lblRec5
        '
        Me.lblRec5.AutoSize = True
        Me.lblRec5.Location = New System.Drawing.Point(345, 501)
        Me.lblRec5.Text = "receive 2"
        Me.lblRec5.Name = "lblRec5"
        Me.lblRec5.TabIndex = 42
        '
        'txtEdge3
        '
        Me.txtEdge3.Location = New System.Drawing.Point(480, 498)
        Me.txtEdge3.Size = New System.Drawing.Size(60, 22)
        Me.txtEdge3.Name = "txtEdge3"
        Me.txtEdge3.TabIndex = 43
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(548, 501)
        Me.Label19.Text = "Inches inset"
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 44
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(452, 542)
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 45
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(535, 542)
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.Text = "&Save"
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 46
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 586)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtEdge3)
        Me.Controls.Add(Me.lblRec5)
        Me.Controls.Add(Me.txtPrev)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtEdge2)
        Me.Controls.Add(Me.lblRec4)
        Me.Controls.Add(Me.txtMin3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtEdge1)
        Me.Controls.Add(Me.lblRec3)
        Me.Controls.Add(Me.txtMin2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblRec2)
        Me.Controls.Add(Me.txtMin1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblRec1)
        Me.Controls.Add(Me.txtMin0)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ckSeat)
        Me.Controls.Add(Me.ckWall)
        Me.Controls.Add(Me.ckBtm)
        Me.Controls.Add(Me.ckTop)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ckAutoClamp)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TwoBtm)
        Me.Controls.Add(Me.TwoBtmAndWall)
        Me.Controls.Add(Me.TwoWall)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbGTW_Offset)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbGTW_Standard)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtClipEdge)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtHngBtm)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtHngTop)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmSettings"
        Me.ShowIcon = False
        Me.Text = "Unit Settings - Hinges, Clamps & Clips"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtHngTop As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtHngBtm As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtClipEdge As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents cmbGTW_Standard As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmbGTW_Offset As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TwoWall As RadioButton
    Friend WithEvents TwoBtmAndWall As RadioButton
    Friend WithEvents TwoBtm As RadioButton
    Friend WithEvents Label10 As Label
    Friend WithEvents ckAutoClamp As CheckBox
    Friend WithEvents Label11 As Label
    Friend WithEvents ckTop As CheckBox
    Friend WithEvents ckBtm As CheckBox
    Friend WithEvents ckWall As CheckBox
    Friend WithEvents ckSeat As CheckBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtMin0 As TextBox
    Friend WithEvents lblRec1 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents txtMin1 As TextBox
    Friend WithEvents lblRec2 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtMin2 As TextBox
    Friend WithEvents lblRec3 As Label
    Friend WithEvents txtEdge1 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents txtMin3 As TextBox
    Friend WithEvents lblRec4 As Label
    Friend WithEvents txtEdge2 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txtPrev As TextBox
    Friend WithEvents lblRec5 As Label
    Friend WithEvents txtEdge3 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
End Class
