<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOD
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
        Me.pbSig = New System.Windows.Forms.PictureBox()
        Me.lblSign = New System.Windows.Forms.Label()
        Me.btnSaveSignature = New System.Windows.Forms.Button()
        Me.lblTstamp = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblManId = New System.Windows.Forms.Label()
        CType(Me.pbSig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbSig
        '
        Me.pbSig.BackColor = System.Drawing.Color.White
        Me.pbSig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbSig.InitialImage = Nothing
        Me.pbSig.Location = New System.Drawing.Point(41, 88)
        Me.pbSig.Name = "pbSig"
        Me.pbSig.Size = New System.Drawing.Size(464, 105)
        Me.pbSig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbSig.TabIndex = 2
        Me.pbSig.TabStop = False
        '
        'lblSign
        '
        Me.lblSign.AutoSize = True
        Me.lblSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSign.ForeColor = System.Drawing.Color.Black
        Me.lblSign.Location = New System.Drawing.Point(37, 196)
        Me.lblSign.Name = "lblSign"
        Me.lblSign.Size = New System.Drawing.Size(78, 20)
        Me.lblSign.TabIndex = 3
        Me.lblSign.Text = "Signature"
        '
        'btnSaveSignature
        '
        Me.btnSaveSignature.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSignature.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSignature.Location = New System.Drawing.Point(519, 396)
        Me.btnSaveSignature.Name = "btnSaveSignature"
        Me.btnSaveSignature.Size = New System.Drawing.Size(81, 42)
        Me.btnSaveSignature.TabIndex = 5
        Me.btnSaveSignature.Text = "OK"
        Me.btnSaveSignature.UseVisualStyleBackColor = True
        '
        'lblTstamp
        '
        Me.lblTstamp.AutoSize = True
        Me.lblTstamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTstamp.Location = New System.Drawing.Point(163, 56)
        Me.lblTstamp.Name = "lblTstamp"
        Me.lblTstamp.Size = New System.Drawing.Size(89, 20)
        Me.lblTstamp.TabIndex = 6
        Me.lblTstamp.Text = "Type Name"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(163, 21)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(89, 20)
        Me.lblName.TabIndex = 7
        Me.lblName.Text = "Type Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(37, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Tag = ""
        Me.Label3.Text = "Signed for By :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(37, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Time Stamp :"
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtComment.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(41, 219)
        Me.txtComment.MaxLength = 475
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(532, 171)
        Me.txtComment.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(37, 393)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 20)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Manifest Notes"
        '
        'lblManId
        '
        Me.lblManId.AutoSize = True
        Me.lblManId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManId.ForeColor = System.Drawing.Color.Black
        Me.lblManId.Location = New System.Drawing.Point(389, 21)
        Me.lblManId.Name = "lblManId"
        Me.lblManId.Size = New System.Drawing.Size(99, 20)
        Me.lblManId.TabIndex = 13
        Me.lblManId.Text = "Manifest ID :"
        '
        'frmPOD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 441)
        Me.Controls.Add(Me.lblManId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblTstamp)
        Me.Controls.Add(Me.btnSaveSignature)
        Me.Controls.Add(Me.lblSign)
        Me.Controls.Add(Me.pbSig)
        Me.Name = "frmPOD"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Proof of Delivery"
        CType(Me.pbSig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pbSig As PictureBox
    Friend WithEvents lblSign As Label
    Friend WithEvents btnSaveSignature As Button
    Friend WithEvents lblTstamp As Label
    Friend WithEvents lblName As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtComment As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lblManId As Label
End Class
