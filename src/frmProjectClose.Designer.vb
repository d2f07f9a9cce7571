<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectClose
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
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblLost = New System.Windows.Forms.Label()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.cmbStatus2 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(23, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 17)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Status2"
        '
        'lblLost
        '
        Me.lblLost.AutoSize = True
        Me.lblLost.Location = New System.Drawing.Point(23, 60)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(128, 17)
        Me.lblLost.TabIndex = 2
        Me.lblLost.Text = "Reason for Closing"
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(26, 78)
        Me.txtReason.MaxLength = 250
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(411, 22)
        Me.txtReason.TabIndex = 3
        '
        'cmbStatus2
        '
        Me.cmbStatus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus2.DropDownWidth = 140
        Me.cmbStatus2.FormattingEnabled = True
        Me.cmbStatus2.Items.AddRange(New Object() {"Requote", "Ordered Alt Config", "Configured Wrong", "Quoted Wrong", "Duplicate", "Dealer Not Awarded", "Lost to Another Vendor", "Project Cancelled", "Training/Demo", "Unknown"})
        Me.cmbStatus2.Location = New System.Drawing.Point(85, 22)
        Me.cmbStatus2.Name = "cmbStatus2"
        Me.cmbStatus2.Size = New System.Drawing.Size(154, 24)
        Me.cmbStatus2.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(422, 108)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(49, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmProjectClose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 143)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmbStatus2)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.lblLost)
        Me.Controls.Add(Me.txtReason)
        Me.Name = "frmProjectClose"
        Me.ShowIcon = False
        Me.Text = "Project, Close Selected Items"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label25 As Label
    Friend WithEvents lblLost As Label
    Friend WithEvents txtReason As TextBox
    Friend WithEvents cmbStatus2 As ComboBox
    Friend WithEvents Button1 As Button
End Class
