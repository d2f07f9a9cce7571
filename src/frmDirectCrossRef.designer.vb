<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectCrossRef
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
        Me.cmbItems = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cmbGroup = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVendor = New System.Windows.Forms.Label()
        Me.txtPart = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmbItems
        '
        Me.cmbItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbItems.FormattingEnabled = True
        Me.cmbItems.Location = New System.Drawing.Point(29, 83)
        Me.cmbItems.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbItems.MaxDropDownItems = 10
        Me.cmbItems.Name = "cmbItems"
        Me.cmbItems.Size = New System.Drawing.Size(741, 26)
        Me.cmbItems.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(617, 230)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(69, 30)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cmbGroup
        '
        Me.cmbGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGroup.FormattingEnabled = True
        Me.cmbGroup.Items.AddRange(New Object() {"Select Hardware Type", "Clips & Clamps", "Hinge & Pivots", "Handles ", "Metals", "Polycarbs", "Other"})
        Me.cmbGroup.Location = New System.Drawing.Point(150, 28)
        Me.cmbGroup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbGroup.Name = "cmbGroup"
        Me.cmbGroup.Size = New System.Drawing.Size(220, 26)
        Me.cmbGroup.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Hardware type"
        '
        'lblVendor
        '
        Me.lblVendor.AutoSize = True
        Me.lblVendor.Location = New System.Drawing.Point(567, 127)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(54, 17)
        Me.lblVendor.TabIndex = 14
        Me.lblVendor.Text = "Vendor"
        '
        'txtPart
        '
        Me.txtPart.Location = New System.Drawing.Point(570, 156)
        Me.txtPart.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtPart.MaxLength = 40
        Me.txtPart.Name = "txtPart"
        Me.txtPart.Size = New System.Drawing.Size(200, 22)
        Me.txtPart.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtPart, "Double-Click to Select")
        '
        'txtDesc
        '
        Me.txtDesc.Enabled = False
        Me.txtDesc.Location = New System.Drawing.Point(340, 182)
        Me.txtDesc.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(430, 22)
        Me.txtDesc.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtDesc, "Double-Click to Select")
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(701, 230)
        Me.btnSelect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(69, 30)
        Me.btnSelect.TabIndex = 4
        Me.btnSelect.Text = "Select"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'frmDirectCrossRef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 282)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.txtPart)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbGroup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cmbItems)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmDirectCrossRef"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cross Refereence"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbItems As Windows.Forms.ComboBox
    Friend WithEvents btnCancel As Windows.Forms.Button
    Friend WithEvents cmbGroup As Windows.Forms.ComboBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents lblVendor As Windows.Forms.Label
    Friend WithEvents txtPart As Windows.Forms.TextBox
    Friend WithEvents btnSelect As Windows.Forms.Button
    Friend WithEvents txtDesc As Windows.Forms.TextBox
End Class
