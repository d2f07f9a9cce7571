<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectMade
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.b2 = New System.Windows.Forms.RadioButton()
        Me.b1 = New System.Windows.Forms.RadioButton()
        Me.b3 = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblMade = New System.Windows.Forms.Label()
        Me.txtQty = New QE_Creator.cIntegerBox(Me.components)
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(21, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Adjust Quantity"
        '
        'b2
        '
        Me.b2.AutoSize = True
        Me.b2.Location = New System.Drawing.Point(211, 66)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(250, 21)
        Me.b2.TabIndex = 1
        Me.b2.Text = "Increase Qty Made by This Amount"
        Me.b2.UseVisualStyleBackColor = True
        '
        'b1
        '
        Me.b1.AutoSize = True
        Me.b1.Location = New System.Drawing.Point(211, 93)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(214, 21)
        Me.b1.TabIndex = 2
        Me.b1.Text = "Set Qty Made to This Amount"
        Me.b1.UseVisualStyleBackColor = True
        '
        'b3
        '
        Me.b3.AutoSize = True
        Me.b3.Location = New System.Drawing.Point(211, 120)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(257, 21)
        Me.b3.TabIndex = 3
        Me.b3.Text = "Decrease Qty Made by This Amount"
        Me.b3.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(275, 165)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 31)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(371, 165)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 31)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label19.Location = New System.Drawing.Point(21, 30)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 17)
        Me.Label19.TabIndex = 132
        Me.Label19.Text = "Quantity Made:"
        '
        'lblMade
        '
        Me.lblMade.AutoSize = True
        Me.lblMade.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMade.ForeColor = System.Drawing.Color.Red
        Me.lblMade.Location = New System.Drawing.Point(127, 27)
        Me.lblMade.Name = "lblMade"
        Me.lblMade.Size = New System.Drawing.Size(19, 20)
        Me.lblMade.TabIndex = 131
        Me.lblMade.Text = "0"
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.ForeColor = System.Drawing.Color.Black
        Me.txtQty.Location = New System.Drawing.Point(131, 62)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(51, 27)
        Me.txtQty.TabIndex = 0
        Me.txtQty.Text = "0"
        '
        'frmProjectMade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 217)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblMade)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.b3)
        Me.Controls.Add(Me.b1)
        Me.Controls.Add(Me.b2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtQty)
        Me.Name = "frmProjectMade"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project Made Quantity"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label4 As Label
    Friend WithEvents txtQty As QE_Creator.cIntegerBox
    Friend WithEvents b2 As RadioButton
    Friend WithEvents b1 As RadioButton
    Friend WithEvents b3 As RadioButton
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents lblMade As Label
End Class
