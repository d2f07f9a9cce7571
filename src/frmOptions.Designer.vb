<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.lblQty = New System.Windows.Forms.Label()
        Me.tQty = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbOptionKD = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbHdrFab = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbChanFab = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbGTWoption = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbBlockOption = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbHngSeal = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbDrStrike = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbDrSweep = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbDrDam = New System.Windows.Forms.ComboBox()
        Me.ckCompressClips = New System.Windows.Forms.CheckBox()
        Me.ckOptExcludeHinge = New System.Windows.Forms.CheckBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(20, 20)
        Me.lblQty.Text = "Quantity"
        Me.lblQty.Name = "lblQty"
        Me.lblQty.TabIndex = 0
        '
        'tQty
        '
        Me.tQty.Location = New System.Drawing.Point(190, 17)
        Me.tQty.Size = New System.Drawing.Size(60, 22)
        Me.tQty.Name = "tQty"
        Me.tQty.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 52)
        Me.Label1.Text = "Glazed / KD"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        '
        'cmbOptionKD
        '
        Me.cmbOptionKD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptionKD.FormattingEnabled = True
        Me.cmbOptionKD.Items.AddRange(New Object() {"Complete Unit", "Glass Only", "Hardware Only"})
        Me.cmbOptionKD.Location = New System.Drawing.Point(190, 49)
        Me.cmbOptionKD.Size = New System.Drawing.Size(200, 24)
        Me.cmbOptionKD.Name = "cmbOptionKD"
        Me.cmbOptionKD.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 84)
        Me.Label2.Text = "Header Cutting"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        '
        'cmbHdrFab
        '
        Me.cmbHdrFab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHdrFab.FormattingEnabled = True
        Me.cmbHdrFab.Items.AddRange(New Object() {"Exact Cut", "Plus 2"" Mitered", "Plus 6"" Square Cut", "Stock Length"})
        Me.cmbHdrFab.Location = New System.Drawing.Point(190, 81)
        Me.cmbHdrFab.Size = New System.Drawing.Size(200, 24)
        Me.cmbHdrFab.Name = "cmbHdrFab"
        Me.cmbHdrFab.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 116)
        Me.Label3.Text = "U-Channel Cutting"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        '
        'cmbChanFab
        '
        Me.cmbChanFab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChanFab.FormattingEnabled = True
        Me.cmbChanFab.Items.AddRange(New Object() {"Exact Cut", "Plus 4"" Square Cut", "Stock Length"})
        Me.cmbChanFab.Location = New System.Drawing.Point(190, 113)
        Me.cmbChanFab.Size = New System.Drawing.Size(200, 24)
        Me.cmbChanFab.Name = "cmbChanFab"
        Me.cmbChanFab.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 148)
        Me.Label4.Text = "GTW Clamp Option"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 8
        '
        'cmbGTWoption
        '
        Me.cmbGTWoption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGTWoption.FormattingEnabled = True
        Me.cmbGTWoption.Items.AddRange(New Object() {"Standard 2x2", "Offset Back 2x2 (SGC037) Wall only", "HD Offset Back 3x2 (2 hole)", "HD Offset Back 3x2 (2 hole) Hinge Side Only", "HD Offset Back 3x2 (1 hole)", "HD Offset Back 3x2 (1 hole) Hinge Side Only", "Offset Back 2x2 (SGC037) Wall & Btm"})
        Me.cmbGTWoption.Location = New System.Drawing.Point(190, 145)
        Me.cmbGTWoption.Size = New System.Drawing.Size(330, 24)
        Me.cmbGTWoption.Name = "cmbGTWoption"
        Me.cmbGTWoption.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 180)
        Me.Label5.Text = "Setting Block Option"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        '
        'cmbBlockOption
        '
        Me.cmbBlockOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBlockOption.FormattingEnabled = True
        Me.cmbBlockOption.Items.AddRange(New Object() {"1/8"" Setting Blocks", "1/4"" Setting Blocks", "No Setting Blocks"})
        Me.cmbBlockOption.Location = New System.Drawing.Point(190, 177)
        Me.cmbBlockOption.Size = New System.Drawing.Size(200, 24)
        Me.cmbBlockOption.Name = "cmbBlockOption"
        Me.cmbBlockOption.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 212)
        Me.Label6.Text = "Hinge Seal"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 12
        '
        'cmbHngSeal
        '
        Me.cmbHngSeal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHngSeal.FormattingEnabled = True
        Me.cmbHngSeal.Location = New System.Drawing.Point(190, 209)
        Me.cmbHngSeal.Size = New System.Drawing.Size(420, 24)
        Me.cmbHngSeal.Name = "cmbHngSeal"
        Me.cmbHngSeal.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 244)
        Me.Label7.Text = "Door Striker"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 14
        '
        'cmbDrStrike
        '
        Me.cmbDrStrike.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrStrike.FormattingEnabled = True
        Me.cmbDrStrike.Location = New System.Drawing.Point(190, 241)
        Me.cmbDrStrike.Size = New System.Drawing.Size(420, 24)
        Me.cmbDrStrike.Name = "cmbDrStrike"
        Me.cmbDrStrike.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 276)
        Me.Label8.Text = "Drip Sweep"
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 16
        '
        'cmbDrSweep
        '
        Me.cmbDrSweep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrSweep.FormattingEnabled = True
        Me.cmbDrSweep.Items.AddRange(New Object() {"No Drip Sweep", "Include Sweep"})
        Me.cmbDrSweep.Location = New System.Drawing.Point(190, 273)
        Me.cmbDrSweep.Size = New System.Drawing.Size(200, 24)
        Me.cmbDrSweep.Name = "cmbDrSweep"
        Me.cmbDrSweep.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 308)
        Me.Label9.Text = "Door Dam"
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 18
        '
        'cmbDrDam
        '
        Me.cmbDrDam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrDam.FormattingEnabled = True
        Me.cmbDrDam.Items.AddRange(New Object() {"No Door Dam", "Include Dam"})
        Me.cmbDrDam.Location = New System.Drawing.Point(190, 305)
        Me.cmbDrDam.Size = New System.Drawing.Size(200, 24)
        Me.cmbDrDam.Name = "cmbDrDam"
        Me.cmbDrDam.TabIndex = 19
        '
        'ckCompressClips
        '
        Me.ckCompressClips.AutoSize = True
        Me.ckCompressClips.Location = New System.Drawing.Point(190, 340)
        Me.ckCompressClips.Text = "Panel Clips w/set screws when No-Fab selected"
        Me.ckCompressClips.Name = "ckCompressClips"
        Me.ckCompressClips.TabIndex = 20
        Me.ckCompressClips.UseVisualStyleBackColor = True
        '
        'ckOptExcludeHinge
        '
        Me.ckOptExcludeHinge.AutoSize = True
        Me.ckOptExcludeHinge.Location = New System.Drawing.Point(190, 366)
        Me.ckOptExcludeHinge.Text = "Customer Supplied Hinges/Pivots"
        Me.ckOptExcludeHinge.Name = "ckOptExcludeHinge"
        Me.ckOptExcludeHinge.TabIndex = 21
        Me.ckOptExcludeHinge.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(450, 400)
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(533, 400)
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.Text = "&Save"
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 23
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 445)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.ckOptExcludeHinge)
        Me.Controls.Add(Me.ckCompressClips)
        Me.Controls.Add(Me.cmbDrDam)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbDrSweep)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbDrStrike)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbHngSeal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbBlockOption)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbGTWoption)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbChanFab)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbHdrFab)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbOptionKD)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tQty)
        Me.Controls.Add(Me.lblQty)
        Me.KeyPreview = True
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmOptions"
        Me.ShowIcon = False
        Me.Text = "Unit Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblQty As Label
    Friend WithEvents tQty As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbOptionKD As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbHdrFab As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbChanFab As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbGTWoption As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbBlockOption As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbHngSeal As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cmbDrStrike As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmbDrSweep As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents cmbDrDam As ComboBox
    Friend WithEvents ckCompressClips As CheckBox
    Friend WithEvents ckOptExcludeHinge As CheckBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
End Class
