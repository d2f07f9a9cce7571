<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtlanticAngWall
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
        Me.btnSave = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ckDeduct = New System.Windows.Forms.RadioButton()
        Me.ckNoDeduct = New System.Windows.Forms.RadioButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(670, 433)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ButtressReturnCenterline
        Me.PictureBox1.Location = New System.Drawing.Point(15, 30)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(520, 402)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'ckDeduct
        '
        Me.ckDeduct.AutoSize = True
        Me.ckDeduct.Location = New System.Drawing.Point(571, 149)
        Me.ckDeduct.Name = "ckDeduct"
        Me.ckDeduct.Size = New System.Drawing.Size(131, 21)
        Me.ckDeduct.TabIndex = 12
        Me.ckDeduct.TabStop = True
        Me.ckDeduct.Text = "Deduct For Post"
        Me.ckDeduct.UseVisualStyleBackColor = True
        '
        'ckNoDeduct
        '
        Me.ckNoDeduct.AutoSize = True
        Me.ckNoDeduct.Location = New System.Drawing.Point(571, 335)
        Me.ckNoDeduct.Name = "ckNoDeduct"
        Me.ckNoDeduct.Size = New System.Drawing.Size(153, 21)
        Me.ckNoDeduct.TabIndex = 13
        Me.ckNoDeduct.TabStop = True
        Me.ckNoDeduct.Text = "Post Accounted For"
        Me.ckNoDeduct.UseVisualStyleBackColor = True
        '
        'frmAtlanticAngWall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 489)
        Me.ControlBox = False
        Me.Controls.Add(Me.ckNoDeduct)
        Me.Controls.Add(Me.ckDeduct)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmAtlanticAngWall"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Centerline Dimension"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnSave As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ckDeduct As RadioButton
    Friend WithEvents ckNoDeduct As RadioButton
End Class
