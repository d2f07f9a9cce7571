<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDupePO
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
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnLoadDupe = New System.Windows.Forms.Button()
        Me.btnLoadThis = New System.Windows.Forms.Button()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lblSO = New System.Windows.Forms.Label()
        Me.lblPO = New System.Windows.Forms.Label()
        Me.lblDt = New System.Windows.Forms.Label()
        Me.lblPrc = New System.Windows.Forms.Label()
        Me.lblDupePOVal = New System.Windows.Forms.Label()
        Me.lblDupeSOVal = New System.Windows.Forms.Label()
        Me.lblDupeCreatedDt = New System.Windows.Forms.Label()
        Me.lblDupeAmtVal = New System.Windows.Forms.Label()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCharCount = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMultiConfig = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.Enabled = False
        Me.btnContinue.Location = New System.Drawing.Point(493, 202)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(75, 23)
        Me.btnContinue.TabIndex = 0
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(412, 202)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnLoadDupe
        '
        Me.btnLoadDupe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoadDupe.Location = New System.Drawing.Point(15, 185)
        Me.btnLoadDupe.Name = "btnLoadDupe"
        Me.btnLoadDupe.Size = New System.Drawing.Size(114, 23)
        Me.btnLoadDupe.TabIndex = 2
        Me.btnLoadDupe.Text = "Original Load Sheet"
        Me.btnLoadDupe.UseVisualStyleBackColor = True
        '
        'btnLoadThis
        '
        Me.btnLoadThis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoadThis.Location = New System.Drawing.Point(15, 156)
        Me.btnLoadThis.Name = "btnLoadThis"
        Me.btnLoadThis.Size = New System.Drawing.Size(114, 23)
        Me.btnLoadThis.TabIndex = 3
        Me.btnLoadThis.Text = "This Load Sheet"
        Me.btnLoadThis.UseVisualStyleBackColor = True
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(37, 8)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(509, 16)
        Me.lbl1.TabIndex = 4
        Me.lbl1.Text = "A recently entered PO for this customer matching this one has been found"
        '
        'lblSO
        '
        Me.lblSO.AutoSize = True
        Me.lblSO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSO.Location = New System.Drawing.Point(12, 74)
        Me.lblSO.Name = "lblSO"
        Me.lblSO.Size = New System.Drawing.Size(128, 13)
        Me.lblSO.TabIndex = 5
        Me.lblSO.Text = "Sales Order Number :"
        '
        'lblPO
        '
        Me.lblPO.AutoSize = True
        Me.lblPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPO.Location = New System.Drawing.Point(61, 47)
        Me.lblPO.Name = "lblPO"
        Me.lblPO.Size = New System.Drawing.Size(79, 13)
        Me.lblPO.TabIndex = 6
        Me.lblPO.Text = "PO Number :"
        '
        'lblDt
        '
        Me.lblDt.AutoSize = True
        Me.lblDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDt.Location = New System.Drawing.Point(63, 102)
        Me.lblDt.Name = "lblDt"
        Me.lblDt.Size = New System.Drawing.Size(77, 13)
        Me.lblDt.TabIndex = 7
        Me.lblDt.Text = "Created on :"
        '
        'lblPrc
        '
        Me.lblPrc.AutoSize = True
        Me.lblPrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrc.Location = New System.Drawing.Point(68, 130)
        Me.lblPrc.Name = "lblPrc"
        Me.lblPrc.Size = New System.Drawing.Size(72, 13)
        Me.lblPrc.TabIndex = 8
        Me.lblPrc.Text = "Amount of :"
        '
        'lblDupePOVal
        '
        Me.lblDupePOVal.AutoSize = True
        Me.lblDupePOVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDupePOVal.Location = New System.Drawing.Point(147, 47)
        Me.lblDupePOVal.Name = "lblDupePOVal"
        Me.lblDupePOVal.Size = New System.Drawing.Size(0, 13)
        Me.lblDupePOVal.TabIndex = 9
        '
        'lblDupeSOVal
        '
        Me.lblDupeSOVal.AutoSize = True
        Me.lblDupeSOVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDupeSOVal.Location = New System.Drawing.Point(147, 74)
        Me.lblDupeSOVal.Name = "lblDupeSOVal"
        Me.lblDupeSOVal.Size = New System.Drawing.Size(0, 13)
        Me.lblDupeSOVal.TabIndex = 10
        '
        'lblDupeCreatedDt
        '
        Me.lblDupeCreatedDt.AutoSize = True
        Me.lblDupeCreatedDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDupeCreatedDt.Location = New System.Drawing.Point(147, 102)
        Me.lblDupeCreatedDt.Name = "lblDupeCreatedDt"
        Me.lblDupeCreatedDt.Size = New System.Drawing.Size(0, 13)
        Me.lblDupeCreatedDt.TabIndex = 11
        '
        'lblDupeAmtVal
        '
        Me.lblDupeAmtVal.AutoSize = True
        Me.lblDupeAmtVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDupeAmtVal.Location = New System.Drawing.Point(147, 130)
        Me.lblDupeAmtVal.Name = "lblDupeAmtVal"
        Me.lblDupeAmtVal.Size = New System.Drawing.Size(0, 13)
        Me.lblDupeAmtVal.TabIndex = 12
        '
        'txtReason
        '
        Me.txtReason.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReason.Location = New System.Drawing.Point(260, 81)
        Me.txtReason.MaxLength = 175
        Me.txtReason.Multiline = True
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(298, 75)
        Me.txtReason.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(147, 185)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(251, 40)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Before continuing please enter a reason this order contains a duplicate PO"
        '
        'lblCharCount
        '
        Me.lblCharCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCharCount.AutoSize = True
        Me.lblCharCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharCount.Location = New System.Drawing.Point(257, 161)
        Me.lblCharCount.Name = "lblCharCount"
        Me.lblCharCount.Size = New System.Drawing.Size(36, 13)
        Me.lblCharCount.TabIndex = 15
        Me.lblCharCount.Text = "0/175"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Orange
        Me.Label1.Location = New System.Drawing.Point(323, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(235, 15)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Reason must contain the word 'Duplicate"""
        '
        'lblMultiConfig
        '
        Me.lblMultiConfig.AutoSize = True
        Me.lblMultiConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMultiConfig.ForeColor = System.Drawing.Color.Red
        Me.lblMultiConfig.Location = New System.Drawing.Point(151, 28)
        Me.lblMultiConfig.Name = "lblMultiConfig"
        Me.lblMultiConfig.Size = New System.Drawing.Size(275, 13)
        Me.lblMultiConfig.TabIndex = 17
        Me.lblMultiConfig.Text = "! The possible duplicate is a multi-configuration"
        Me.lblMultiConfig.Visible = False
        '
        'frmDupePO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 234)
        Me.Controls.Add(Me.lblMultiConfig)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCharCount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.lblDupeAmtVal)
        Me.Controls.Add(Me.lblDupeCreatedDt)
        Me.Controls.Add(Me.lblDupeSOVal)
        Me.Controls.Add(Me.lblDupePOVal)
        Me.Controls.Add(Me.lblPrc)
        Me.Controls.Add(Me.lblDt)
        Me.Controls.Add(Me.lblPO)
        Me.Controls.Add(Me.lblSO)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.btnLoadThis)
        Me.Controls.Add(Me.btnLoadDupe)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnContinue)
        Me.Name = "frmDupePO"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Possible Duplicate Found!"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnContinue As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnLoadDupe As Button
    Friend WithEvents btnLoadThis As Button
    Friend WithEvents lbl1 As Label
    Friend WithEvents lblSO As Label
    Friend WithEvents lblPO As Label
    Friend WithEvents lblDt As Label
    Friend WithEvents lblPrc As Label
    Friend WithEvents lblDupePOVal As Label
    Friend WithEvents lblDupeSOVal As Label
    Friend WithEvents lblDupeCreatedDt As Label
    Friend WithEvents lblDupeAmtVal As Label
    Friend WithEvents txtReason As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lblCharCount As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblMultiConfig As Label
    Friend WithEvents ToolTip1 As ToolTip
End Class
