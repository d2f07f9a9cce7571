<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEuroNotch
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
        Me.lblPlm1 = New System.Windows.Forms.Label()
        Me.lblLev2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblBH = New System.Windows.Forms.Label()
        Me.lblBW = New System.Windows.Forms.Label()
        Me.txtBH = New QE_Creator.DimensionBox(Me.components)
        Me.txtBW = New QE_Creator.DimensionBox(Me.components)
        Me.lblReset = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblPlm1
        '
        Me.lblPlm1.AutoSize = True
        Me.lblPlm1.ForeColor = System.Drawing.Color.Blue
        Me.lblPlm1.Location = New System.Drawing.Point(306, 80)
        Me.lblPlm1.Name = "lblPlm1"
        Me.lblPlm1.Size = New System.Drawing.Size(47, 17)
        Me.lblPlm1.TabIndex = 52
        Me.lblPlm1.Tag = "V"
        Me.lblPlm1.Text = "Plumb"
        '
        'lblLev2
        '
        Me.lblLev2.AutoSize = True
        Me.lblLev2.ForeColor = System.Drawing.Color.Blue
        Me.lblLev2.Location = New System.Drawing.Point(306, 46)
        Me.lblLev2.Name = "lblLev2"
        Me.lblLev2.Size = New System.Drawing.Size(42, 17)
        Me.lblLev2.TabIndex = 51
        Me.lblLev2.Tag = "H"
        Me.lblLev2.Text = "Level"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(195, 126)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.TabIndex = 50
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(278, 126)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 47
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblBH
        '
        Me.lblBH.AutoSize = True
        Me.lblBH.Location = New System.Drawing.Point(153, 80)
        Me.lblBH.Name = "lblBH"
        Me.lblBH.Size = New System.Drawing.Size(105, 17)
        Me.lblBH.TabIndex = 49
        Me.lblBH.Text = "Buttress Height"
        '
        'lblBW
        '
        Me.lblBW.AutoSize = True
        Me.lblBW.Location = New System.Drawing.Point(153, 46)
        Me.lblBW.Name = "lblBW"
        Me.lblBW.Size = New System.Drawing.Size(100, 17)
        Me.lblBW.TabIndex = 48
        Me.lblBW.Text = "Buttress Width"
        '
        'txtBH
        '
        Me.txtBH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBH.ForeColor = System.Drawing.Color.Black
        Me.txtBH.Location = New System.Drawing.Point(47, 74)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(85, 27)
        Me.txtBH.TabIndex = 46
        Me.txtBH.Text = "0"
        '
        'txtBW
        '
        Me.txtBW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBW.ForeColor = System.Drawing.Color.Black
        Me.txtBW.Location = New System.Drawing.Point(47, 40)
        Me.txtBW.Name = "txtBW"
        Me.txtBW.Size = New System.Drawing.Size(85, 27)
        Me.txtBW.TabIndex = 45
        Me.txtBW.Text = "0"
        '
        'lblReset
        '
        Me.lblReset.ForeColor = System.Drawing.Color.Blue
        Me.lblReset.Location = New System.Drawing.Point(16, 9)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(77, 17)
        Me.lblReset.TabIndex = 53
        Me.lblReset.Tag = "LV"
        Me.lblReset.Text = "Reset"
        '
        'frmEuroNotch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(396, 180)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblReset)
        Me.Controls.Add(Me.lblPlm1)
        Me.Controls.Add(Me.lblLev2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblBH)
        Me.Controls.Add(Me.lblBW)
        Me.Controls.Add(Me.txtBH)
        Me.Controls.Add(Me.txtBW)
        Me.KeyPreview = True
        Me.Name = "frmEuroNotch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notch Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPlm1 As Label
    Friend WithEvents lblLev2 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents lblBH As Label
    Friend WithEvents lblBW As Label
    Friend WithEvents txtBH As QE_Creator.DimensionBox
    Friend WithEvents txtBW As QE_Creator.DimensionBox
    Friend WithEvents lblReset As Label
End Class
