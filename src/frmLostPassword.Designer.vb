<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLostPassword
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
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblQ = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtQ = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.valid1 = New System.Windows.Forms.Button()
        Me.valid2 = New System.Windows.Forms.Button()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(31, 37)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(51, 17)
        Me.lblID.TabIndex = 0
        Me.lblID.Text = "Label1"
        '
        'lblQ
        '
        Me.lblQ.AutoSize = True
        Me.lblQ.Location = New System.Drawing.Point(31, 76)
        Me.lblQ.Name = "lblQ"
        Me.lblQ.Size = New System.Drawing.Size(65, 17)
        Me.lblQ.TabIndex = 3
        Me.lblQ.Text = "Question"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(217, 32)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(258, 22)
        Me.txtID.TabIndex = 1
        '
        'txtQ
        '
        Me.txtQ.Enabled = False
        Me.txtQ.Location = New System.Drawing.Point(217, 71)
        Me.txtQ.Name = "txtQ"
        Me.txtQ.Size = New System.Drawing.Size(258, 22)
        Me.txtQ.TabIndex = 4
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(533, 173)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(45, 25)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(217, 131)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(258, 22)
        Me.txtResult.TabIndex = 7
        '
        'valid1
        '
        Me.valid1.Location = New System.Drawing.Point(484, 31)
        Me.valid1.Name = "valid1"
        Me.valid1.Size = New System.Drawing.Size(94, 25)
        Me.valid1.TabIndex = 2
        Me.valid1.Text = "Validate"
        Me.valid1.UseVisualStyleBackColor = True
        '
        'valid2
        '
        Me.valid2.Enabled = False
        Me.valid2.Location = New System.Drawing.Point(484, 70)
        Me.valid2.Name = "valid2"
        Me.valid2.Size = New System.Drawing.Size(94, 25)
        Me.valid2.TabIndex = 5
        Me.valid2.Text = "Validate"
        Me.valid2.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.Location = New System.Drawing.Point(31, 131)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(48, 17)
        Me.lblResult.TabIndex = 6
        Me.lblResult.Text = "Result"
        '
        'frmLostPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 210)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.valid2)
        Me.Controls.Add(Me.valid1)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtQ)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.lblQ)
        Me.Controls.Add(Me.lblID)
        Me.KeyPreview = True
        Me.Name = "frmLostPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lost"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblID As Label
    Friend WithEvents lblQ As Label
    Friend WithEvents txtID As TextBox
    Friend WithEvents txtQ As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents txtResult As TextBox
    Friend WithEvents valid1 As Button
    Friend WithEvents valid2 As Button
    Friend WithEvents lblResult As Label
End Class
