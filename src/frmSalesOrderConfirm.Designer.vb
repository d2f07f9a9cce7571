<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesOrderConfirm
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.pnlNORREVO = New System.Windows.Forms.Panel()
        Me.ckNORREVO = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlHeight = New System.Windows.Forms.Panel()
        Me.ckHeight = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlGlass = New System.Windows.Forms.Panel()
        Me.ckGlass = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlColor = New System.Windows.Forms.Panel()
        Me.ckColor = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlNORREVO.SuspendLayout()
        Me.pnlHeight.SuspendLayout()
        Me.pnlGlass.SuspendLayout()
        Me.pnlColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(245, 215)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(53, 26)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnCancel.Location = New System.Drawing.Point(92, 215)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(108, 26)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(12, 10)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(370, 52)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.Text = "lblMsg"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlNORREVO
        '
        Me.pnlNORREVO.Controls.Add(Me.ckNORREVO)
        Me.pnlNORREVO.Controls.Add(Me.Label1)
        Me.pnlNORREVO.Location = New System.Drawing.Point(12, 55)
        Me.pnlNORREVO.Name = "pnlNORREVO"
        Me.pnlNORREVO.Size = New System.Drawing.Size(370, 41)
        Me.pnlNORREVO.TabIndex = 1
        '
        'ckNORREVO
        '
        Me.ckNORREVO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckNORREVO.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckNORREVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckNORREVO.Location = New System.Drawing.Point(88, 10)
        Me.ckNORREVO.Name = "ckNORREVO"
        Me.ckNORREVO.Size = New System.Drawing.Size(269, 22)
        Me.ckNORREVO.TabIndex = 1
        Me.ckNORREVO.Text = "check"
        Me.ckNORREVO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckNORREVO.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Has NORREVO"
        '
        'pnlHeight
        '
        Me.pnlHeight.Controls.Add(Me.ckHeight)
        Me.pnlHeight.Controls.Add(Me.Label2)
        Me.pnlHeight.Location = New System.Drawing.Point(12, 93)
        Me.pnlHeight.Name = "pnlHeight"
        Me.pnlHeight.Size = New System.Drawing.Size(370, 41)
        Me.pnlHeight.TabIndex = 2
        '
        'ckHeight
        '
        Me.ckHeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckHeight.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckHeight.Location = New System.Drawing.Point(88, 9)
        Me.ckHeight.Name = "ckHeight"
        Me.ckHeight.Size = New System.Drawing.Size(269, 22)
        Me.ckHeight.TabIndex = 1
        Me.ckHeight.Text = "check"
        Me.ckHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckHeight.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Height"
        '
        'pnlGlass
        '
        Me.pnlGlass.Controls.Add(Me.ckGlass)
        Me.pnlGlass.Controls.Add(Me.Label3)
        Me.pnlGlass.Location = New System.Drawing.Point(12, 130)
        Me.pnlGlass.Name = "pnlGlass"
        Me.pnlGlass.Size = New System.Drawing.Size(370, 41)
        Me.pnlGlass.TabIndex = 3
        '
        'ckGlass
        '
        Me.ckGlass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckGlass.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckGlass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckGlass.Location = New System.Drawing.Point(88, 9)
        Me.ckGlass.Name = "ckGlass"
        Me.ckGlass.Size = New System.Drawing.Size(269, 22)
        Me.ckGlass.TabIndex = 1
        Me.ckGlass.Text = "check"
        Me.ckGlass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckGlass.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Glass Color"
        '
        'pnlColor
        '
        Me.pnlColor.Controls.Add(Me.ckColor)
        Me.pnlColor.Controls.Add(Me.Label4)
        Me.pnlColor.Location = New System.Drawing.Point(12, 167)
        Me.pnlColor.Name = "pnlColor"
        Me.pnlColor.Size = New System.Drawing.Size(370, 41)
        Me.pnlColor.TabIndex = 4
        '
        'ckColor
        '
        Me.ckColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckColor.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckColor.Location = New System.Drawing.Point(88, 9)
        Me.ckColor.Name = "ckColor"
        Me.ckColor.Size = New System.Drawing.Size(269, 22)
        Me.ckColor.TabIndex = 1
        Me.ckColor.Text = "check"
        Me.ckColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckColor.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Hardware"
        '
        'frmSalesOrderConfirm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(405, 246)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlColor)
        Me.Controls.Add(Me.pnlGlass)
        Me.Controls.Add(Me.pnlHeight)
        Me.Controls.Add(Me.pnlNORREVO)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "frmSalesOrderConfirm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sales Order Confirmation"
        Me.pnlNORREVO.ResumeLayout(False)
        Me.pnlNORREVO.PerformLayout()
        Me.pnlHeight.ResumeLayout(False)
        Me.pnlHeight.PerformLayout()
        Me.pnlGlass.ResumeLayout(False)
        Me.pnlGlass.PerformLayout()
        Me.pnlColor.ResumeLayout(False)
        Me.pnlColor.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents pnlNORREVO As System.Windows.Forms.Panel
    Friend WithEvents ckNORREVO As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlHeight As System.Windows.Forms.Panel
    Friend WithEvents ckHeight As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlGlass As System.Windows.Forms.Panel
    Friend WithEvents ckGlass As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlColor As System.Windows.Forms.Panel
    Friend WithEvents ckColor As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
