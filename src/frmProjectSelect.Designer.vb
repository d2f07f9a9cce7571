<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectSelect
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
        Me.cmbProject = New System.Windows.Forms.ComboBox()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.colSerial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colThis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComplete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ckCloseAll = New System.Windows.Forms.CheckBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 18)
        Me.Label1.Text = "Project"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'cmbProject
        '
        Me.cmbProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProject.FormattingEnabled = True
        Me.cmbProject.Location = New System.Drawing.Point(90, 15)
        Me.cmbProject.Size = New System.Drawing.Size(400, 24)
        Me.cmbProject.Name = "cmbProject"
        Me.cmbProject.TabIndex = 1
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.Location = New System.Drawing.Point(520, 18)
        Me.lblQty.Text = "Units on this order"
        Me.lblQty.Name = "lblQty"
        Me.lblQty.TabIndex = 2
        '
        'DGV
        '
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSerial, Me.colProID, Me.colDesc, Me.colQty, Me.colMade, Me.colThis, Me.colComplete})
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(20, 50)
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 24
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(760, 300)
        Me.DGV.Name = "DGV"
        Me.DGV.TabIndex = 3
        '
        'colSerial
        '
        Me.colSerial.HeaderText = "Serial"
        Me.colSerial.Name = "colSerial"
        Me.colSerial.ReadOnly = True
        Me.colSerial.Width = 80
        '
        'colProID
        '
        Me.colProID.HeaderText = "Project ID"
        Me.colProID.Name = "colProID"
        Me.colProID.ReadOnly = True
        Me.colProID.Width = 80
        '
        'colDesc
        '
        Me.colDesc.HeaderText = "Description"
        Me.colDesc.Name = "colDesc"
        Me.colDesc.ReadOnly = True
        Me.colDesc.Width = 250
        '
        'colQty
        '
        Me.colQty.HeaderText = "Project Qty"
        Me.colQty.Name = "colQty"
        Me.colQty.ReadOnly = True
        Me.colQty.Width = 80
        '
        'colMade
        '
        Me.colMade.HeaderText = "Made"
        Me.colMade.Name = "colMade"
        Me.colMade.ReadOnly = True
        Me.colMade.Width = 60
        '
        'colThis
        '
        Me.colThis.HeaderText = "This Order"
        Me.colThis.Name = "colThis"
        Me.colThis.Width = 80
        '
        'colComplete
        '
        Me.colComplete.HeaderText = "Complete"
        Me.colComplete.Name = "colComplete"
        Me.colComplete.Width = 70
        '
        'ckCloseAll
        '
        Me.ckCloseAll.AutoSize = True
        Me.ckCloseAll.Location = New System.Drawing.Point(20, 365)
        Me.ckCloseAll.Text = "Close all other units of this project"
        Me.ckCloseAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckCloseAll.Name = "ckCloseAll"
        Me.ckCloseAll.TabIndex = 4
        Me.ckCloseAll.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(620, 360)
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(703, 360)
        Me.btnOK.Size = New System.Drawing.Size(77, 29)
        Me.btnOK.Text = "&OK"
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmProjectSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 405)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.ckCloseAll)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.cmbProject)
        Me.Controls.Add(Me.Label1)
        Me.CancelButton = Me.btnCancel
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmProjectSelect"
        Me.ShowIcon = False
        Me.Text = "Project Units for this Order"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents cmbProject As ComboBox
    Friend WithEvents lblQty As Label
    Friend WithEvents DGV As DataGridView
    Friend WithEvents colSerial As DataGridViewTextBoxColumn
    Friend WithEvents colProID As DataGridViewTextBoxColumn
    Friend WithEvents colDesc As DataGridViewTextBoxColumn
    Friend WithEvents colQty As DataGridViewTextBoxColumn
    Friend WithEvents colMade As DataGridViewTextBoxColumn
    Friend WithEvents colThis As DataGridViewTextBoxColumn
    Friend WithEvents colComplete As DataGridViewCheckBoxColumn
    Friend WithEvents ckCloseAll As CheckBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button
End Class
