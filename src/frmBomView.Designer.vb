<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBomView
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
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.colPart = New System.Windows.Forms.ColumnHeader()
        Me.colDesc = New System.Windows.Forms.ColumnHeader()
        Me.colQty = New System.Windows.Forms.ColumnHeader()
        Me.colUom = New System.Windows.Forms.ColumnHeader()
        Me.colList = New System.Windows.Forms.ColumnHeader()
        Me.colNet = New System.Windows.Forms.ColumnHeader()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.Location = New System.Drawing.Point(12, 12)
        Me.lblDesc.Text = "Description"
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.TabIndex = 0
        '
        'LV1
        '
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPart, Me.colDesc, Me.colQty, Me.colUom, Me.colList, Me.colNet})
        Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV1.FullRowSelect = True
        Me.LV1.GridLines = True
        Me.LV1.HideSelection = False
        Me.LV1.Location = New System.Drawing.Point(12, 44)
        Me.LV1.Size = New System.Drawing.Size(956, 520)
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        Me.LV1.Name = "LV1"
        Me.LV1.TabIndex = 1
        '
        'colPart
        '
        Me.colPart.Text = "Part"
        Me.colPart.Width = 190
        '
        'colDesc
        '
        Me.colDesc.Text = "Description"
        Me.colDesc.Width = 380
        '
        'colQty
        '
        Me.colQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colQty.Text = "Qty"
        Me.colQty.Width = 60
        '
        'colUom
        '
        Me.colUom.Text = "UOM"
        Me.colUom.Width = 50
        '
        'colList
        '
        Me.colList.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colList.Text = "List Price"
        Me.colList.Width = 100
        '
        'colNet
        '
        Me.colNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colNet.Text = "Net Price"
        Me.colNet.Width = 100
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(12, 580)
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(891, 574)
        Me.btnClose.Size = New System.Drawing.Size(77, 29)
        Me.btnClose.Text = "&Close"
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 3
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmBomView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 615)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.lblDesc)
        Me.CancelButton = Me.btnClose
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmBomView"
        Me.ShowIcon = False
        Me.Text = "Bill of Materials"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDesc As Label
    Friend WithEvents LV1 As ListView
    Friend WithEvents colPart As ColumnHeader
    Friend WithEvents colDesc As ColumnHeader
    Friend WithEvents colQty As ColumnHeader
    Friend WithEvents colUom As ColumnHeader
    Friend WithEvents colList As ColumnHeader
    Friend WithEvents colNet As ColumnHeader
    Friend WithEvents lblTotal As Label
    Friend WithEvents btnClose As Button
End Class
