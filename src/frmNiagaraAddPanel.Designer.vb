<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNiagaraAddPanel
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
        Me.lblOutage = New System.Windows.Forms.Label()
        Me.lblLev = New System.Windows.Forms.Label()
        Me.lblPH2 = New System.Windows.Forms.Label()
        Me.lblPH = New System.Windows.Forms.Label()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblPW = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPanels = New System.Windows.Forms.ComboBox()
        Me.lblLevT = New System.Windows.Forms.Label()
        Me.lblCenter = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCenter2 = New System.Windows.Forms.Label()
        Me.txtCenter = New QE_Creator.DimensionBox(Me.components)
        Me.txtPH2 = New QE_Creator.DimensionBox(Me.components)
        Me.txtPH = New QE_Creator.DimensionBox(Me.components)
        Me.txtPW = New QE_Creator.DimensionBox(Me.components)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'lblLev
        '
        Me.lblLev.AutoSize = True
        Me.lblLev.ForeColor = System.Drawing.Color.Blue
        Me.lblLev.Location = New System.Drawing.Point(457, 75)
        Me.lblLev.Name = "lblLev"
        Me.lblLev.Size = New System.Drawing.Size(42, 17)
        Me.lblLev.TabIndex = 2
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
        Me.btnCancel.TabIndex = 5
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
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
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
        Me.cmbPanels.TabIndex = 0
        '
        'lblLevT
        '
        Me.lblLevT.AutoSize = True
        Me.lblLevT.ForeColor = System.Drawing.Color.Blue
        Me.lblLevT.Location = New System.Drawing.Point(457, 25)
        Me.lblLevT.Name = "lblLevT"
        Me.lblLevT.Size = New System.Drawing.Size(42, 17)
        Me.lblLevT.TabIndex = 3
        Me.lblLevT.Tag = "H"
        Me.lblLevT.Text = "Level"
        Me.lblLevT.Visible = False
        '
        'lblCenter
        '
        Me.lblCenter.AutoSize = True
        Me.lblCenter.Location = New System.Drawing.Point(304, 106)
        Me.lblCenter.Name = "lblCenter"
        Me.lblCenter.Size = New System.Drawing.Size(120, 17)
        Me.lblCenter.TabIndex = 79
        Me.lblCenter.Text = "Centered Position"
        Me.ToolTip1.SetToolTip(Me.lblCenter, "On Face Panel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Referenced from inside" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Double-Click to Center" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 1/4  " &
        "Minimum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.lblCenter.Visible = False
        '
        'lblCenter2
        '
        Me.lblCenter2.AutoSize = True
        Me.lblCenter2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCenter2.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblCenter2.Location = New System.Drawing.Point(304, 123)
        Me.lblCenter2.Name = "lblCenter2"
        Me.lblCenter2.Size = New System.Drawing.Size(171, 17)
        Me.lblCenter2.TabIndex = 80
        Me.lblCenter2.Text = "Double-Click to Center"
        Me.ToolTip1.SetToolTip(Me.lblCenter2, "On Face Panel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Referenced from inside" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Double-Click to Center" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 1/4  " &
        "Minimum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.lblCenter2.Visible = False
        '
        'txtCenter
        '
        Me.txtCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtCenter.ForeColor = System.Drawing.Color.Black
        Me.txtCenter.Location = New System.Drawing.Point(197, 100)
        Me.txtCenter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCenter.Name = "txtCenter"
        Me.txtCenter.Size = New System.Drawing.Size(85, 27)
        Me.txtCenter.TabIndex = 2
        Me.txtCenter.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtCenter, "On Face Panel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Referenced from inside" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Double-Click to Center" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 1/4  " &
        "Minimum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtCenter.Visible = False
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
        Me.txtPH2.TabIndex = 4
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
        Me.txtPH.TabIndex = 3
        Me.txtPH.Text = "0"
        Me.txtPH.Visible = False
        '
        'txtPW
        '
        Me.txtPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtPW.ForeColor = System.Drawing.Color.Black
        Me.txtPW.Location = New System.Drawing.Point(197, 69)
        Me.txtPW.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtPW.Name = "txtPW"
        Me.txtPW.Size = New System.Drawing.Size(85, 27)
        Me.txtPW.TabIndex = 1
        Me.txtPW.Text = "0"
        Me.txtPW.Visible = False
        '
        'frmNiagaraAddPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 510)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCenter2)
        Me.Controls.Add(Me.lblCenter)
        Me.Controls.Add(Me.txtCenter)
        Me.Controls.Add(Me.lblLevT)
        Me.Controls.Add(Me.lblOutage)
        Me.Controls.Add(Me.lblLev)
        Me.Controls.Add(Me.lblPH2)
        Me.Controls.Add(Me.lblPH)
        Me.Controls.Add(Me.txtPH2)
        Me.Controls.Add(Me.txtPH)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblPW)
        Me.Controls.Add(Me.txtPW)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbPanels)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmNiagaraAddPanel"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Niagara Add Panel"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblOutage As Label
    Friend WithEvents lblLev As Label
    Friend WithEvents lblPH2 As Label
    Friend WithEvents lblPH As Label
    Friend WithEvents txtPH2 As DimensionBox
    Friend WithEvents txtPH As DimensionBox
    Friend WithEvents txtHelp As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents lblPW As Label
    Friend WithEvents txtPW As DimensionBox
    Friend WithEvents Image1 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbPanels As ComboBox
    Friend WithEvents lblLevT As Label
    Friend WithEvents lblCenter As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents txtCenter As DimensionBox
    Friend WithEvents lblCenter2 As Label
End Class
