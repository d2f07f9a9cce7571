<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGlassView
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
        Me.colThick = New System.Windows.Forms.ColumnHeader()
        Me.colColor = New System.Windows.Forms.ColumnHeader()
        Me.colWidth = New System.Windows.Forms.ColumnHeader()
        Me.colHeight = New System.Windows.Forms.ColumnHeader()
        Me.colSqFt = New System.Windows.Forms.ColumnHeader()
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPart, Me.colDesc, Me.colQty, Me.colThick, Me.colColor, Me.colWidth, Me.colHeight, Me.colSqFt})
        Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV1.FullRowSelect = True
        Me.LV1.GridLines = True
        Me.LV1.HideSelection = False
        Me.LV1.Location = New System.Drawing.Point(12, 44)
        Me.LV1.Size = New System.Drawing.Size(640, 520)
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        Me.LV1.MultiSelect = False
        Me.LV1.Name = "LV1"
        Me.LV1.TabIndex = 1
        '
        'colPart
        '
        Me.colPart.Text = "Part"
        Me.colPart.Width = 130
        '
        'colDesc
        '
        Me.colDesc.Text = "Description"
        Me.colDesc.Width = 140
        '
        'colQty
        '
        Me.colQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colQty.Text = "Qty"
        Me.colQty.Width = 40
        '
        'colThick
        '
        Me.colThick.Text = "Thick"
        Me.colThick.Width = 45
        '
        'colColor
        '
        Me.colColor.Text = "Color"
        Me.colColor.Width = 75
        '
        'colWidth
        '
        Me.colWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colWidth.Text = "Width"
        Me.colWidth.Width = 60
        '
        'colHeight
        '
        Me.colHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colHeight.Text = "Height"
        Me.colHeight.Width = 60
        '
        'colSqFt
        '
        Me.colSqFt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colSqFt.Text = "Sq Ft"
        Me.colSqFt.Width = 55
        '
        'PB1
        '
        Me.PB1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB1.BackColor = System.Drawing.Color.White
        Me.PB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB1.Location = New System.Drawing.Point(662, 44)
        Me.PB1.Size = New System.Drawing.Size(420, 520)
        Me.PB1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB1.TabStop = False
        Me.PB1.Name = "PB1"
        Me.PB1.TabIndex = 2
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(12, 580)
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(1005, 574)
        Me.btnClose.Size = New System.Drawing.Size(77, 29)
        Me.btnClose.Text = "&Close"
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmGlassView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1094, 615)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.lblDesc)
        Me.CancelButton = Me.btnClose
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmGlassView"
        Me.ShowIcon = False
        Me.Text = "Glass Details"
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDesc As Label
    Friend WithEvents LV1 As ListView
    Friend WithEvents colPart As ColumnHeader
    Friend WithEvents colDesc As ColumnHeader
    Friend WithEvents colQty As ColumnHeader
    Friend WithEvents colThick As ColumnHeader
    Friend WithEvents colColor As ColumnHeader
    Friend WithEvents colWidth As ColumnHeader
    Friend WithEvents colHeight As ColumnHeader
    Friend WithEvents colSqFt As ColumnHeader
    Friend WithEvents PB1 As PictureBox
    Friend WithEvents lblTotal As Label
    Friend WithEvents btnClose As Button
End Class
