<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutage2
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
        Me.lblReset = New System.Windows.Forms.Label()
        Me.lblOutage = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbStyle = New System.Windows.Forms.ComboBox()
        Me.cmbOutage = New System.Windows.Forms.ComboBox()
        Me.cmbOutageVal = New System.Windows.Forms.ComboBox()
        Me.txtDist = New QE_Creator.DimensionBox(Me.components)
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblReset
        '
        Me.lblReset.ForeColor = System.Drawing.Color.Blue
        Me.lblReset.Location = New System.Drawing.Point(12, 8)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(80, 16)
        Me.lblReset.TabIndex = 6
        Me.lblReset.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.lblReset, "Set the wall back to Plumb")
        '
        'lblOutage
        '
        Me.lblOutage.Location = New System.Drawing.Point(12, 31)
        Me.lblOutage.Name = "lblOutage"
        Me.lblOutage.Size = New System.Drawing.Size(100, 20)
        Me.lblOutage.TabIndex = 7
        Me.lblOutage.Text = "Wall"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(117, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Out of Plumb"
        Me.ToolTip1.SetToolTip(Me.Label1, "Upper, Lower or K-Cut: only part of the wall is out of plumb")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(227, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Direction"
        Me.ToolTip1.SetToolTip(Me.Label2, "IN makes opening smaller at upper most position, OUT makes it larger")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(327, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Amount"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(427, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "From Bottom"
        Me.ToolTip1.SetToolTip(Me.Label4, "Height where the out of plumb part of the wall starts or ends")
        '
        'cmbStyle
        '
        Me.cmbStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStyle.FormattingEnabled = True
        Me.cmbStyle.Items.AddRange(New Object() {"Full Height", "Upper", "Lower", "K-Cut"})
        Me.cmbStyle.Location = New System.Drawing.Point(117, 28)
        Me.cmbStyle.Name = "cmbStyle"
        Me.cmbStyle.Size = New System.Drawing.Size(100, 21)
        Me.cmbStyle.TabIndex = 0
        '
        'cmbOutage
        '
        Me.cmbOutage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutage.FormattingEnabled = True
        Me.cmbOutage.Location = New System.Drawing.Point(227, 28)
        Me.cmbOutage.Name = "cmbOutage"
        Me.cmbOutage.Size = New System.Drawing.Size(90, 21)
        Me.cmbOutage.TabIndex = 1
        '
        'cmbOutageVal
        '
        Me.cmbOutageVal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutageVal.FormattingEnabled = True
        Me.cmbOutageVal.Location = New System.Drawing.Point(327, 28)
        Me.cmbOutageVal.Name = "cmbOutageVal"
        Me.cmbOutageVal.Size = New System.Drawing.Size(90, 21)
        Me.cmbOutageVal.TabIndex = 2
        '
        'txtDist
        '
        Me.txtDist.Location = New System.Drawing.Point(427, 27)
        Me.txtDist.Name = "txtDist"
        Me.txtDist.Size = New System.Drawing.Size(70, 23)
        Me.txtDist.TabIndex = 3
        Me.txtDist.Text = "0"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(512, 20)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(55, 32)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmOutage2
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 70)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDist)
        Me.Controls.Add(Me.cmbOutageVal)
        Me.Controls.Add(Me.cmbOutage)
        Me.Controls.Add(Me.cmbStyle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblOutage)
        Me.Controls.Add(Me.lblReset)
        Me.Name = "frmOutage2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Wall Outage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblReset As System.Windows.Forms.Label
    Friend WithEvents lblOutage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbStyle As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOutage As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOutageVal As System.Windows.Forms.ComboBox
    Friend WithEvents txtDist As DimensionBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
