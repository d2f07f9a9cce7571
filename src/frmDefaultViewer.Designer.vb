<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefaultViewer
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
        Me.txtList = New System.Windows.Forms.TextBox()
        Me.ckShow = New System.Windows.Forms.CheckBox()
        Me.cmb = New System.Windows.Forms.ComboBox()
        Me.lblCust = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtList
        '
        Me.txtList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtList.Location = New System.Drawing.Point(22, 66)
        Me.txtList.Multiline = True
        Me.txtList.Name = "txtList"
        Me.txtList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtList.Size = New System.Drawing.Size(621, 330)
        Me.txtList.TabIndex = 0
        '
        'ckShow
        '
        Me.ckShow.AutoSize = True
        Me.ckShow.Location = New System.Drawing.Point(22, 43)
        Me.ckShow.Name = "ckShow"
        Me.ckShow.Size = New System.Drawing.Size(226, 17)
        Me.ckShow.TabIndex = 1
        Me.ckShow.Text = "Show All -vs- Show non-Standard Defaults"
        Me.ckShow.UseVisualStyleBackColor = True
        '
        'cmb
        '
        Me.cmb.Enabled = False
        Me.cmb.FormattingEnabled = True
        Me.cmb.Items.AddRange(New Object() {"Direct", "Pacific"})
        Me.cmb.Location = New System.Drawing.Point(22, 15)
        Me.cmb.Name = "cmb"
        Me.cmb.Size = New System.Drawing.Size(105, 21)
        Me.cmb.TabIndex = 2
        Me.cmb.Text = "Direct"
        '
        'lblCust
        '
        Me.lblCust.AutoSize = True
        Me.lblCust.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCust.Location = New System.Drawing.Point(262, 15)
        Me.lblCust.Name = "lblCust"
        Me.lblCust.Size = New System.Drawing.Size(84, 20)
        Me.lblCust.TabIndex = 3
        Me.lblCust.Text = "CustName"
        '
        'frmDefaultViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 417)
        Me.Controls.Add(Me.lblCust)
        Me.Controls.Add(Me.cmb)
        Me.Controls.Add(Me.ckShow)
        Me.Controls.Add(Me.txtList)
        Me.Name = "frmDefaultViewer"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Viewer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtList As TextBox
    Friend WithEvents ckShow As CheckBox
    Friend WithEvents cmb As ComboBox
    Friend WithEvents lblCust As Label
End Class
