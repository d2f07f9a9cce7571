<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBadge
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
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbOperator = New System.Windows.Forms.ComboBox()
        Me.cmbFacility = New System.Windows.Forms.ComboBox()
        Me.btnBadge = New System.Windows.Forms.Button()
        Me.lblNumb = New System.Windows.Forms.Label()
        Me.lblAdmin = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 17)
        Me.Label21.TabIndex = 137
        Me.Label21.Text = "Facility"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(80, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 136
        Me.Label4.Text = "Operator"
        '
        'cmbOperator
        '
        Me.cmbOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperator.FormattingEnabled = True
        Me.cmbOperator.Items.AddRange(New Object() {"All", "REVIEW", "Ordered", "Queued"})
        Me.cmbOperator.Location = New System.Drawing.Point(83, 75)
        Me.cmbOperator.Name = "cmbOperator"
        Me.cmbOperator.Size = New System.Drawing.Size(218, 24)
        Me.cmbOperator.TabIndex = 135
        '
        'cmbFacility
        '
        Me.cmbFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFacility.FormattingEnabled = True
        Me.cmbFacility.Items.AddRange(New Object() {"PO", "NC"})
        Me.cmbFacility.Location = New System.Drawing.Point(83, 9)
        Me.cmbFacility.Name = "cmbFacility"
        Me.cmbFacility.Size = New System.Drawing.Size(57, 24)
        Me.cmbFacility.TabIndex = 134
        '
        'btnBadge
        '
        Me.btnBadge.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBadge.Location = New System.Drawing.Point(344, 129)
        Me.btnBadge.Name = "btnBadge"
        Me.btnBadge.Size = New System.Drawing.Size(137, 22)
        Me.btnBadge.TabIndex = 138
        Me.btnBadge.Text = "Create Badge"
        Me.btnBadge.UseVisualStyleBackColor = True
        '
        'lblNumb
        '
        Me.lblNumb.AutoSize = True
        Me.lblNumb.Location = New System.Drawing.Point(341, 82)
        Me.lblNumb.Name = "lblNumb"
        Me.lblNumb.Size = New System.Drawing.Size(58, 17)
        Me.lblNumb.TabIndex = 139
        Me.lblNumb.Text = "Number"
        '
        'lblAdmin
        '
        Me.lblAdmin.AutoSize = True
        Me.lblAdmin.Location = New System.Drawing.Point(434, 82)
        Me.lblAdmin.Name = "lblAdmin"
        Me.lblAdmin.Size = New System.Drawing.Size(47, 17)
        Me.lblAdmin.TabIndex = 140
        Me.lblAdmin.Text = "Admin"
        '
        'frmBadge
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(512, 172)
        Me.Controls.Add(Me.lblAdmin)
        Me.Controls.Add(Me.lblNumb)
        Me.Controls.Add(Me.btnBadge)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbOperator)
        Me.Controls.Add(Me.cmbFacility)
        Me.Name = "frmBadge"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reprint BELRATO Operator Badge"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label21 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbOperator As ComboBox
    Friend WithEvents cmbFacility As ComboBox
    Friend WithEvents btnBadge As Button
    Friend WithEvents lblNumb As Label
    Friend WithEvents lblAdmin As Label
End Class
