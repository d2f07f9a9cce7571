<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDateSelect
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
        Me.dt1Label = New System.Windows.Forms.Label()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.dt2Label = New System.Windows.Forms.Label()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        'dt1Label
        '
        Me.dt1Label.AutoSize = True
        Me.dt1Label.Location = New System.Drawing.Point(40, 37)
        Me.dt1Label.Name = "dt1Label"
        Me.dt1Label.Size = New System.Drawing.Size(47, 17)
        Me.dt1Label.TabIndex = 161
        Me.dt1Label.Text = "Select"
        '
        'dt1
        '
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(153, 37)
        Me.dt1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(113, 22)
        Me.dt1.TabIndex = 160
        Me.dt1.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(259, 100)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(47, 21)
        Me.btnOK.TabIndex = 162
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'dt2Label
        '
        Me.dt2Label.AutoSize = True
        Me.dt2Label.Location = New System.Drawing.Point(40, 63)
        Me.dt2Label.Name = "dt2Label"
        Me.dt2Label.Size = New System.Drawing.Size(47, 17)
        Me.dt2Label.TabIndex = 164
        Me.dt2Label.Text = "Select"
        '
        'dt2
        '
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(153, 63)
        Me.dt2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(113, 22)
        Me.dt2.TabIndex = 163
        Me.dt2.TabStop = False
        '
        'frmDateSelect
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(318, 133)
        Me.Controls.Add(Me.dt2Label)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dt1Label)
        Me.Controls.Add(Me.dt1)
        Me.Name = "frmDateSelect"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Date Select"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dt1Label As Label
    Friend WithEvents dt1 As DateTimePicker
    Friend WithEvents btnOK As Button
    Friend WithEvents dt2Label As Label
    Friend WithEvents dt2 As DateTimePicker
End Class
