<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatusChange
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
        Me.btnOrder = New System.Windows.Forms.Button()
        Me.btnDeliver = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnShip = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnOrder
        '
        Me.btnOrder.Location = New System.Drawing.Point(42, 47)
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.Size = New System.Drawing.Size(103, 21)
        Me.btnOrder.TabIndex = 0
        Me.btnOrder.Text = "Ordered"
        Me.btnOrder.UseVisualStyleBackColor = True
        '
        'btnDeliver
        '
        Me.btnDeliver.Location = New System.Drawing.Point(42, 101)
        Me.btnDeliver.Name = "btnDeliver"
        Me.btnDeliver.Size = New System.Drawing.Size(103, 21)
        Me.btnDeliver.TabIndex = 1
        Me.btnDeliver.Text = "Delivered"
        Me.btnDeliver.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(219, 101)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(103, 21)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnShip
        '
        Me.btnShip.Location = New System.Drawing.Point(42, 74)
        Me.btnShip.Name = "btnShip"
        Me.btnShip.Size = New System.Drawing.Size(103, 21)
        Me.btnShip.TabIndex = 3
        Me.btnShip.Text = "Shipped"
        Me.btnShip.UseVisualStyleBackColor = True
        '
        'frmStatusChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(362, 163)
        Me.Controls.Add(Me.btnShip)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDeliver)
        Me.Controls.Add(Me.btnOrder)
        Me.Name = "frmStatusChange"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Status Change"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOrder As Button
    Friend WithEvents btnDeliver As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnShip As Button

End Class
