<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNORREVO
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
    Me.ckNORREVO = New System.Windows.Forms.CheckBox()
    Me.btnNORREVOOk = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'ckNORREVO
    '
    Me.ckNORREVO.AutoSize = True
    Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ckNORREVO.Location = New System.Drawing.Point(16, 15)
    Me.ckNORREVO.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.ckNORREVO.Name = "ckNORREVO"
    Me.ckNORREVO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.ckNORREVO.Size = New System.Drawing.Size(218, 22)
    Me.ckNORREVO.TabIndex = 1
    Me.ckNORREVO.Text = "Include NORREVO Glass Protection"
    Me.ckNORREVO.UseVisualStyleBackColor = True
    '
    'btnNORREVOOk
    '
    Me.btnNORREVOOk.Location = New System.Drawing.Point(197, 50)
    Me.btnNORREVOOk.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.btnNORREVOOk.Name = "btnNORREVOOk"
    Me.btnNORREVOOk.Size = New System.Drawing.Size(59, 25)
    Me.btnNORREVOOk.TabIndex = 64
    Me.btnNORREVOOk.Text = "OK"
    Me.btnNORREVOOk.UseVisualStyleBackColor = True
    '
    'frmNORREVO
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(272, 89)
    Me.ControlBox = False
    Me.Controls.Add(Me.btnNORREVOOk)
    Me.Controls.Add(Me.ckNORREVO)
    Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.Name = "frmNORREVO"
    Me.ShowIcon = False
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "NORREVO"
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents ckNORREVO As CheckBox
    Friend WithEvents btnNORREVOOk As Button
End Class
