<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectEuroHoles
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnl2Hole = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSpan = New QE_Creator.DimensionBox(Me.components)
        Me.pnl4Hole = New System.Windows.Forms.Panel()
        Me.txtBtmH = New QE_Creator.DimensionBox(Me.components)
        Me.txtBtmD = New QE_Creator.DimensionBox(Me.components)
        Me.tip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtRtD = New QE_Creator.DimensionBox(Me.components)
        Me.txtLtD = New QE_Creator.DimensionBox(Me.components)
        Me.txtTopH = New QE_Creator.DimensionBox(Me.components)
        Me.txtTopD = New QE_Creator.DimensionBox(Me.components)
        Me.pnl2Hole.SuspendLayout()
        Me.pnl4Hole.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(386, 217)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(69, 29)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(489, 217)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(69, 29)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(212, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 17)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Distance from Top"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(240, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Hole Size"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 17)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Distance From Left Edge"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(354, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(173, 17)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Distance From Right Edge"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 17)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Distance From Top Hole"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(57, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 17)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Hole Size"
        '
        'pnl2Hole
        '
        Me.pnl2Hole.Controls.Add(Me.Label7)
        Me.pnl2Hole.Controls.Add(Me.txtSpan)
        Me.pnl2Hole.Location = New System.Drawing.Point(12, 129)
        Me.pnl2Hole.Name = "pnl2Hole"
        Me.pnl2Hole.Size = New System.Drawing.Size(173, 117)
        Me.pnl2Hole.TabIndex = 30
        Me.pnl2Hole.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 17)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Hole Span Helper"
        '
        'txtSpan
        '
        Me.txtSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtSpan.ForeColor = System.Drawing.Color.Black
        Me.txtSpan.Location = New System.Drawing.Point(45, 37)
        Me.txtSpan.Name = "txtSpan"
        Me.txtSpan.Size = New System.Drawing.Size(42, 27)
        Me.txtSpan.TabIndex = 2
        Me.txtSpan.TabStop = False
        Me.txtSpan.Text = "18"
        '
        'pnl4Hole
        '
        Me.pnl4Hole.Controls.Add(Me.txtBtmH)
        Me.pnl4Hole.Controls.Add(Me.Label6)
        Me.pnl4Hole.Controls.Add(Me.txtBtmD)
        Me.pnl4Hole.Controls.Add(Me.Label5)
        Me.pnl4Hole.Location = New System.Drawing.Point(183, 129)
        Me.pnl4Hole.Name = "pnl4Hole"
        Me.pnl4Hole.Size = New System.Drawing.Size(181, 117)
        Me.pnl4Hole.TabIndex = 4
        Me.pnl4Hole.Visible = False
        '
        'txtBtmH
        '
        Me.txtBtmH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBtmH.ForeColor = System.Drawing.Color.Black
        Me.txtBtmH.Location = New System.Drawing.Point(45, 74)
        Me.txtBtmH.Name = "txtBtmH"
        Me.txtBtmH.Size = New System.Drawing.Size(92, 27)
        Me.txtBtmH.TabIndex = 1
        Me.txtBtmH.Text = "0"
        '
        'txtBtmD
        '
        Me.txtBtmD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtBtmD.ForeColor = System.Drawing.Color.Black
        Me.txtBtmD.Location = New System.Drawing.Point(45, 26)
        Me.txtBtmD.Name = "txtBtmD"
        Me.txtBtmD.Size = New System.Drawing.Size(92, 27)
        Me.txtBtmD.TabIndex = 0
        Me.txtBtmD.Text = "0"
        '
        'txtRtD
        '
        Me.txtRtD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtRtD.ForeColor = System.Drawing.Color.Black
        Me.txtRtD.Location = New System.Drawing.Point(394, 90)
        Me.txtRtD.Name = "txtRtD"
        Me.txtRtD.Size = New System.Drawing.Size(92, 27)
        Me.txtRtD.TabIndex = 3
        Me.txtRtD.Text = "0"
        '
        'txtLtD
        '
        Me.txtLtD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtLtD.ForeColor = System.Drawing.Color.Black
        Me.txtLtD.Location = New System.Drawing.Point(57, 94)
        Me.txtLtD.Name = "txtLtD"
        Me.txtLtD.Size = New System.Drawing.Size(92, 27)
        Me.txtLtD.TabIndex = 2
        Me.txtLtD.Text = "0"
        '
        'txtTopH
        '
        Me.txtTopH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTopH.ForeColor = System.Drawing.Color.Black
        Me.txtTopH.Location = New System.Drawing.Point(228, 90)
        Me.txtTopH.Name = "txtTopH"
        Me.txtTopH.Size = New System.Drawing.Size(92, 27)
        Me.txtTopH.TabIndex = 1
        Me.txtTopH.Text = "0"
        '
        'txtTopD
        '
        Me.txtTopD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTopD.ForeColor = System.Drawing.Color.Black
        Me.txtTopD.Location = New System.Drawing.Point(228, 38)
        Me.txtTopD.Name = "txtTopD"
        Me.txtTopD.Size = New System.Drawing.Size(92, 27)
        Me.txtTopD.TabIndex = 0
        Me.txtTopD.Text = "0"
        Me.txtTopD.UseWaitCursor = True
        '
        'frmDirectEuroHoles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 259)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnl4Hole)
        Me.Controls.Add(Me.pnl2Hole)
        Me.Controls.Add(Me.txtRtD)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLtD)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTopH)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTopD)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.KeyPreview = True
        Me.Name = "frmDirectEuroHoles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Hole Sets for Euro Panels"
        Me.pnl2Hole.ResumeLayout(False)
        Me.pnl2Hole.PerformLayout()
        Me.pnl4Hole.ResumeLayout(False)
        Me.pnl4Hole.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents txtTopD As DimensionBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtTopH As DimensionBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtLtD As DimensionBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtRtD As DimensionBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtBtmD As DimensionBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtBtmH As DimensionBox
    Friend WithEvents Label6 As Label
    Friend WithEvents pnl2Hole As Panel
    Friend WithEvents pnl4Hole As Panel
    Friend WithEvents tip As ToolTip
    Friend WithEvents Label7 As Label
    Friend WithEvents txtSpan As DimensionBox
End Class
