<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderValidation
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
        Me.ckFab = New System.Windows.Forms.CheckBox()
        Me.LVFab = New System.Windows.Forms.ListView()
        Me.colFabItem = New System.Windows.Forms.ColumnHeader()
        Me.colFabValue = New System.Windows.Forms.ColumnHeader()
        Me.ckUnit = New System.Windows.Forms.CheckBox()
        Me.LVUnit = New System.Windows.Forms.ListView()
        Me.colUnitItem = New System.Windows.Forms.ColumnHeader()
        Me.colUnitValue = New System.Windows.Forms.ColumnHeader()
        Me.ckHardware = New System.Windows.Forms.CheckBox()
        Me.LvHardware = New System.Windows.Forms.ListView()
        Me.colHwItem = New System.Windows.Forms.ColumnHeader()
        Me.colHwValue = New System.Windows.Forms.ColumnHeader()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'ckFab
        '
        Me.ckFab.AutoSize = True
        Me.ckFab.Location = New System.Drawing.Point(12, 12)
        Me.ckFab.Name = "ckFab"
        Me.ckFab.Size = New System.Drawing.Size(160, 21)
        Me.ckFab.TabIndex = 0
        Me.ckFab.Text = "&Fabrication Verified"
        Me.ckFab.UseVisualStyleBackColor = True
        '
        'LVFab
        '
        Me.LVFab.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFabItem, Me.colFabValue})
        Me.LVFab.FullRowSelect = True
        Me.LVFab.GridLines = True
        Me.LVFab.HideSelection = False
        Me.LVFab.Location = New System.Drawing.Point(12, 38)
        Me.LVFab.Name = "LVFab"
        Me.LVFab.Size = New System.Drawing.Size(400, 420)
        Me.LVFab.TabIndex = 1
        Me.LVFab.UseCompatibleStateImageBehavior = False
        Me.LVFab.View = System.Windows.Forms.View.Details
        '
        'colFabItem
        '
        Me.colFabItem.Text = "Fabrication"
        Me.colFabItem.Width = 230
        '
        'colFabValue
        '
        Me.colFabValue.Text = "Value"
        Me.colFabValue.Width = 160
        '
        'ckUnit
        '
        Me.ckUnit.AutoSize = True
        Me.ckUnit.Location = New System.Drawing.Point(424, 12)
        Me.ckUnit.Name = "ckUnit"
        Me.ckUnit.Size = New System.Drawing.Size(160, 21)
        Me.ckUnit.TabIndex = 2
        Me.ckUnit.Text = "&Unit Options Verified"
        Me.ckUnit.UseVisualStyleBackColor = True
        '
        'LVUnit
        '
        Me.LVUnit.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colUnitItem, Me.colUnitValue})
        Me.LVUnit.FullRowSelect = True
        Me.LVUnit.GridLines = True
        Me.LVUnit.HideSelection = False
        Me.LVUnit.Location = New System.Drawing.Point(424, 38)
        Me.LVUnit.Name = "LVUnit"
        Me.LVUnit.Size = New System.Drawing.Size(400, 420)
        Me.LVUnit.TabIndex = 3
        Me.LVUnit.UseCompatibleStateImageBehavior = False
        Me.LVUnit.View = System.Windows.Forms.View.Details
        '
        'colUnitItem
        '
        Me.colUnitItem.Text = "Unit"
        Me.colUnitItem.Width = 230
        '
        'colUnitValue
        '
        Me.colUnitValue.Text = "Value"
        Me.colUnitValue.Width = 160
        '
        'ckHardware
        '
        Me.ckHardware.AutoSize = True
        Me.ckHardware.Location = New System.Drawing.Point(836, 12)
        Me.ckHardware.Name = "ckHardware"
        Me.ckHardware.Size = New System.Drawing.Size(160, 21)
        Me.ckHardware.TabIndex = 4
        Me.ckHardware.Text = "&Hardware Verified"
        Me.ckHardware.UseVisualStyleBackColor = True
        '
        'LvHardware
        '
        Me.LvHardware.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHwItem, Me.colHwValue})
        Me.LvHardware.FullRowSelect = True
        Me.LvHardware.GridLines = True
        Me.LvHardware.HideSelection = False
        Me.LvHardware.Location = New System.Drawing.Point(836, 38)
        Me.LvHardware.Name = "LvHardware"
        Me.LvHardware.Size = New System.Drawing.Size(400, 420)
        Me.LvHardware.TabIndex = 5
        Me.LvHardware.UseCompatibleStateImageBehavior = False
        Me.LvHardware.View = System.Windows.Forms.View.Details
        '
        'colHwItem
        '
        Me.colHwItem.Text = "Hardware"
        Me.colHwItem.Width = 230
        '
        'colHwValue
        '
        Me.colHwValue.Text = "Value"
        Me.colHwValue.Width = 160
        '
        'ckNORREVO
        '
        Me.ckNORREVO.AutoSize = True
        Me.ckNORREVO.Location = New System.Drawing.Point(12, 470)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.Size = New System.Drawing.Size(260, 21)
        Me.ckNORREVO.TabIndex = 6
        Me.ckNORREVO.Text = "Glass &Protection (NORREVO) Verified"
        Me.ckNORREVO.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(421, 471)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Clamp Cutouts"
        Me.ToolTip1.SetToolTip(Me.Label1, "Double Click to view the clamp cutouts")
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(1030, 466)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(100, 28)
        Me.btnSubmit.TabIndex = 7
        Me.btnSubmit.Text = "&Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(1136, 466)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 28)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmOrderValidation
        '
        Me.AcceptButton = Me.btnSubmit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1248, 506)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ckNORREVO)
        Me.Controls.Add(Me.LvHardware)
        Me.Controls.Add(Me.ckHardware)
        Me.Controls.Add(Me.LVUnit)
        Me.Controls.Add(Me.ckUnit)
        Me.Controls.Add(Me.LVFab)
        Me.Controls.Add(Me.ckFab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderValidation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Order Validation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents colFabItem As ColumnHeader
    Friend WithEvents colFabValue As ColumnHeader
    Friend WithEvents colUnitItem As ColumnHeader
    Friend WithEvents colUnitValue As ColumnHeader
    Friend WithEvents colHwItem As ColumnHeader
    Friend WithEvents colHwValue As ColumnHeader
    Friend WithEvents Label1 As Label
    Friend WithEvents btnSubmit As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
