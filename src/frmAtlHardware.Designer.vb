<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtlHardware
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
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTbBtm = New QE_Creator.DimensionBox(Me.components)
        Me.txtTbEdge = New QE_Creator.DimensionBox(Me.components)
        Me.txtTbSpan = New QE_Creator.DimensionBox(Me.components)
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbTbar = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTbHole = New QE_Creator.DimensionBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Popup.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(277, 178)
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
        Me.btnSave.Location = New System.Drawing.Point(360, 178)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 17)
        Me.Label8.TabIndex = 81
        Me.Label8.Text = "From Edge"
        Me.ToolTip1.SetToolTip(Me.Label8, "Reference Edge Nearest to Door")
        '
        'txtTbBtm
        '
        Me.txtTbBtm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTbBtm.ForeColor = System.Drawing.Color.Black
        Me.txtTbBtm.Location = New System.Drawing.Point(154, 62)
        Me.txtTbBtm.Name = "txtTbBtm"
        Me.txtTbBtm.Size = New System.Drawing.Size(85, 27)
        Me.txtTbBtm.TabIndex = 2
        Me.txtTbBtm.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTbBtm, "Double-Click to Center")
        '
        'txtTbEdge
        '
        Me.txtTbEdge.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTbEdge.ForeColor = System.Drawing.Color.Black
        Me.txtTbEdge.Location = New System.Drawing.Point(154, 95)
        Me.txtTbEdge.Name = "txtTbEdge"
        Me.txtTbEdge.Size = New System.Drawing.Size(85, 27)
        Me.txtTbEdge.TabIndex = 3
        Me.txtTbEdge.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTbEdge, "Double Click to Center")
        '
        'txtTbSpan
        '
        Me.txtTbSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTbSpan.ForeColor = System.Drawing.Color.Black
        Me.txtTbSpan.Location = New System.Drawing.Point(245, 31)
        Me.txtTbSpan.Name = "txtTbSpan"
        Me.txtTbSpan.Size = New System.Drawing.Size(41, 27)
        Me.txtTbSpan.TabIndex = 1
        Me.txtTbSpan.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTbSpan, "Customer Supplied " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Towel Bar Width")
        Me.txtTbSpan.Visible = False
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDelete})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(157, 28)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(156, 24)
        Me.mnuDelete.Text = "Delete Item"
        '
        'cmbTbar
        '
        Me.cmbTbar.FormattingEnabled = True
        Me.cmbTbar.Items.AddRange(New Object() {"No Towel Bar", "18 Single Sided", "24 Single Sided", "24 Back to Back", "Customer Supplied"})
        Me.cmbTbar.Location = New System.Drawing.Point(34, 31)
        Me.cmbTbar.Name = "cmbTbar"
        Me.cmbTbar.Size = New System.Drawing.Size(205, 24)
        Me.cmbTbar.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 17)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "Hole Size"
        '
        'txtTbHole
        '
        Me.txtTbHole.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTbHole.ForeColor = System.Drawing.Color.Black
        Me.txtTbHole.Location = New System.Drawing.Point(154, 127)
        Me.txtTbHole.Name = "txtTbHole"
        Me.txtTbHole.Size = New System.Drawing.Size(85, 27)
        Me.txtTbHole.TabIndex = 4
        Me.txtTbHole.Text = "0.4375"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 17)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "From Bottom"
        '
        'frmAtlHardware
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 226)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtTbSpan)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTbHole)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTbBtm)
        Me.Controls.Add(Me.txtTbEdge)
        Me.Controls.Add(Me.cmbTbar)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.KeyPreview = True
        Me.Name = "frmAtlHardware"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Additional Panel Hardware"
        Me.Popup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbTbar As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTbHole As QE_Creator.DimensionBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTbBtm As QE_Creator.DimensionBox
    Friend WithEvents txtTbEdge As QE_Creator.DimensionBox
    Friend WithEvents txtTbSpan As DimensionBox
End Class
