<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDirectSettings))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.GlasFab = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotchHelpIcon = New System.Windows.Forms.PictureBox()
        Me.cmbGTW_Standard = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnFabDetail = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.NotchHelpIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GlasFab})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(509, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'GlasFab
        '
        Me.GlasFab.Name = "GlasFab"
        Me.GlasFab.Size = New System.Drawing.Size(180, 24)
        Me.GlasFab.Text = "Glass Cutout Fabrication"
        Me.GlasFab.Visible = False
        '
        'NotchHelpIcon
        '
        Me.NotchHelpIcon.Image = CType(resources.GetObject("NotchHelpIcon.Image"), System.Drawing.Image)
        Me.NotchHelpIcon.Location = New System.Drawing.Point(326, 67)
        Me.NotchHelpIcon.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NotchHelpIcon.Name = "NotchHelpIcon"
        Me.NotchHelpIcon.Size = New System.Drawing.Size(32, 28)
        Me.NotchHelpIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.NotchHelpIcon.TabIndex = 87
        Me.NotchHelpIcon.TabStop = False
        Me.ToolTip1.SetToolTip(Me.NotchHelpIcon, "Double-Click to Open")
        '
        'cmbGTW_Standard
        '
        Me.cmbGTW_Standard.FormattingEnabled = True
        Me.cmbGTW_Standard.Items.AddRange(New Object() {"U-Notch", "V-Notch", "FabHole", "F - U Notch", "G - U Notch", "Q - U Notch", "N - U Notch", "O - U Notch", "P - U Notch", "L - U Notch", "I - V Notch", "J - V Notch"})
        Me.cmbGTW_Standard.Location = New System.Drawing.Point(189, 67)
        Me.cmbGTW_Standard.Name = "cmbGTW_Standard"
        Me.cmbGTW_Standard.Size = New System.Drawing.Size(121, 24)
        Me.cmbGTW_Standard.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(25, 67)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(158, 17)
        Me.Label26.TabIndex = 88
        Me.Label26.Text = "GTW Clamp Fabrication"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(338, 151)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(421, 151)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnFabDetail
        '
        Me.btnFabDetail.Location = New System.Drawing.Point(28, 108)
        Me.btnFabDetail.Name = "btnFabDetail"
        Me.btnFabDetail.Size = New System.Drawing.Size(213, 31)
        Me.btnFabDetail.TabIndex = 3
        Me.btnFabDetail.Text = "Glass Cutout Fabrication"
        Me.btnFabDetail.UseVisualStyleBackColor = True
        '
        'frmDirectSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 195)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnFabDetail)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.NotchHelpIcon)
        Me.Controls.Add(Me.cmbGTW_Standard)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.Name = "frmDirectSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Direct Glass Settings"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.NotchHelpIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents GlasFab As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents NotchHelpIcon As PictureBox
    Friend WithEvents cmbGTW_Standard As ComboBox
    Friend WithEvents Label26 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents btnFabDetail As Button
End Class
