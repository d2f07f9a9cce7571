<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutage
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmbOutage = New System.Windows.Forms.ComboBox()
        Me.lblOutage = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbOutageVal = New System.Windows.Forms.ComboBox()
        Me.lblReset = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(424, 27)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(53, 36)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmbOutage
        '
        Me.cmbOutage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutage.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOutage.FormattingEnabled = True
        Me.cmbOutage.Location = New System.Drawing.Point(191, 34)
        Me.cmbOutage.Name = "cmbOutage"
        Me.cmbOutage.Size = New System.Drawing.Size(103, 25)
        Me.cmbOutage.TabIndex = 0
        '
        'lblOutage
        '
        Me.lblOutage.Location = New System.Drawing.Point(12, 34)
        Me.lblOutage.Name = "lblOutage"
        Me.lblOutage.Size = New System.Drawing.Size(173, 24)
        Me.lblOutage.TabIndex = 2
        Me.lblOutage.Text = "Select Outage"
        Me.ToolTip1.SetToolTip(Me.lblOutage, "Outage always referenced from Door Outward")
        '
        'ToolTip1
        '
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(188, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Direction"
        Me.ToolTip1.SetToolTip(Me.Label1, "Outage always referenced from Door Outward")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(297, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 24)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Amount"
        Me.ToolTip1.SetToolTip(Me.Label2, "Outage always referenced from Door Outward")
        '
        'cmbOutageVal
        '
        Me.cmbOutageVal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutageVal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOutageVal.FormattingEnabled = True
        Me.cmbOutageVal.Location = New System.Drawing.Point(300, 34)
        Me.cmbOutageVal.Name = "cmbOutageVal"
        Me.cmbOutageVal.Size = New System.Drawing.Size(103, 25)
        Me.cmbOutageVal.TabIndex = 1
        '
        'lblReset
        '
        Me.lblReset.ForeColor = System.Drawing.Color.Blue
        Me.lblReset.Location = New System.Drawing.Point(12, 7)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(77, 17)
        Me.lblReset.TabIndex = 47
        Me.lblReset.Tag = "LV"
        Me.lblReset.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.lblReset, "Left Most Wall Condition" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right Click for Advanced Options")
        '
        'frmOutage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 86)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblReset)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbOutageVal)
        Me.Controls.Add(Me.lblOutage)
        Me.Controls.Add(Me.cmbOutage)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "frmOutage"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Outage "
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cmbOutage As System.Windows.Forms.ComboBox
    Friend WithEvents lblOutage As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmbOutageVal As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblReset As Label
End Class
