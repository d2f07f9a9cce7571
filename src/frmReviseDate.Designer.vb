<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReviseDate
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tTracking = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.pnlTemper = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dtGlassProd = New System.Windows.Forms.DateTimePicker()
        Me.dtBranchDel = New System.Windows.Forms.DateTimePicker()
        Me.lblETA = New System.Windows.Forms.Label()
        Me.lblTransfer = New System.Windows.Forms.Label()
        Me.dtTransfer = New System.Windows.Forms.DateTimePicker()
        Me.dtETA = New System.Windows.Forms.DateTimePicker()
        Me.lblTracking = New System.Windows.Forms.Label()
        Me.cmbAltShip = New System.Windows.Forms.ComboBox()
        Me.lblAltShipping = New System.Windows.Forms.Label()
        Me.txtShipTo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRoute = New System.Windows.Forms.TextBox()
        Me.txtRouteN = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblMulti = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlTemper.SuspendLayout()
        Me.SuspendLayout()
        '
        'tTracking
        '
        Me.tTracking.Enabled = False
        Me.tTracking.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTracking.Location = New System.Drawing.Point(138, 24)
        Me.tTracking.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tTracking.MaxLength = 50
        Me.tTracking.Name = "tTracking"
        Me.tTracking.Size = New System.Drawing.Size(185, 27)
        Me.tTracking.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tTracking, "Tracking ID")
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(528, 311)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(611, 311)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'pnlTemper
        '
        Me.pnlTemper.Controls.Add(Me.Label22)
        Me.pnlTemper.Controls.Add(Me.Label23)
        Me.pnlTemper.Controls.Add(Me.dtGlassProd)
        Me.pnlTemper.Controls.Add(Me.dtBranchDel)
        Me.pnlTemper.Location = New System.Drawing.Point(317, 204)
        Me.pnlTemper.Name = "pnlTemper"
        Me.pnlTemper.Size = New System.Drawing.Size(166, 99)
        Me.pnlTemper.TabIndex = 7
        Me.pnlTemper.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 17)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Glass Production Date"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(142, 17)
        Me.Label23.TabIndex = 115
        Me.Label23.Text = "Branch Delivery Date"
        '
        'dtGlassProd
        '
        Me.dtGlassProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtGlassProd.Location = New System.Drawing.Point(6, 21)
        Me.dtGlassProd.Name = "dtGlassProd"
        Me.dtGlassProd.Size = New System.Drawing.Size(148, 22)
        Me.dtGlassProd.TabIndex = 0
        '
        'dtBranchDel
        '
        Me.dtBranchDel.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtBranchDel.Location = New System.Drawing.Point(6, 68)
        Me.dtBranchDel.Name = "dtBranchDel"
        Me.dtBranchDel.Size = New System.Drawing.Size(148, 22)
        Me.dtBranchDel.TabIndex = 1
        '
        'lblETA
        '
        Me.lblETA.AutoSize = True
        Me.lblETA.Location = New System.Drawing.Point(135, 204)
        Me.lblETA.Name = "lblETA"
        Me.lblETA.Size = New System.Drawing.Size(93, 17)
        Me.lblETA.TabIndex = 120
        Me.lblETA.Text = "Delivery Date"
        '
        'lblTransfer
        '
        Me.lblTransfer.AutoSize = True
        Me.lblTransfer.Location = New System.Drawing.Point(135, 251)
        Me.lblTransfer.Name = "lblTransfer"
        Me.lblTransfer.Size = New System.Drawing.Size(116, 17)
        Me.lblTransfer.TabIndex = 119
        Me.lblTransfer.Text = "Transfer By Date"
        Me.lblTransfer.Visible = False
        '
        'dtTransfer
        '
        Me.dtTransfer.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTransfer.Location = New System.Drawing.Point(138, 272)
        Me.dtTransfer.Name = "dtTransfer"
        Me.dtTransfer.Size = New System.Drawing.Size(148, 22)
        Me.dtTransfer.TabIndex = 6
        Me.dtTransfer.Visible = False
        '
        'dtETA
        '
        Me.dtETA.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtETA.Location = New System.Drawing.Point(138, 225)
        Me.dtETA.Name = "dtETA"
        Me.dtETA.Size = New System.Drawing.Size(148, 22)
        Me.dtETA.TabIndex = 5
        '
        'lblTracking
        '
        Me.lblTracking.AutoSize = True
        Me.lblTracking.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTracking.Location = New System.Drawing.Point(12, 24)
        Me.lblTracking.Name = "lblTracking"
        Me.lblTracking.Size = New System.Drawing.Size(95, 20)
        Me.lblTracking.TabIndex = 123
        Me.lblTracking.Text = "Tracking ID"
        '
        'cmbAltShip
        '
        Me.cmbAltShip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAltShip.DropDownWidth = 140
        Me.cmbAltShip.FormattingEnabled = True
        Me.cmbAltShip.Items.AddRange(New Object() {"Std Route", "Customer Pick Up"})
        Me.cmbAltShip.Location = New System.Drawing.Point(509, 81)
        Me.cmbAltShip.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbAltShip.Name = "cmbAltShip"
        Me.cmbAltShip.Size = New System.Drawing.Size(111, 24)
        Me.cmbAltShip.TabIndex = 2
        '
        'lblAltShipping
        '
        Me.lblAltShipping.AutoSize = True
        Me.lblAltShipping.Location = New System.Drawing.Point(506, 62)
        Me.lblAltShipping.Name = "lblAltShipping"
        Me.lblAltShipping.Size = New System.Drawing.Size(114, 17)
        Me.lblAltShipping.TabIndex = 124
        Me.lblAltShipping.Text = "Shipping Method"
        '
        'txtShipTo
        '
        Me.txtShipTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShipTo.ForeColor = System.Drawing.Color.Black
        Me.txtShipTo.Location = New System.Drawing.Point(138, 81)
        Me.txtShipTo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtShipTo.Multiline = True
        Me.txtShipTo.Name = "txtShipTo"
        Me.txtShipTo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtShipTo.Size = New System.Drawing.Size(345, 111)
        Me.txtShipTo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(135, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 126
        Me.Label1.Text = "Ship To Address"
        '
        'txtRoute
        '
        Me.txtRoute.Location = New System.Drawing.Point(510, 130)
        Me.txtRoute.Name = "txtRoute"
        Me.txtRoute.Size = New System.Drawing.Size(110, 22)
        Me.txtRoute.TabIndex = 3
        '
        'txtRouteN
        '
        Me.txtRouteN.Location = New System.Drawing.Point(626, 130)
        Me.txtRouteN.Name = "txtRouteN"
        Me.txtRouteN.Size = New System.Drawing.Size(74, 22)
        Me.txtRouteN.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(507, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 17)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "Route"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(627, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 17)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Rt #"
        '
        'lblMulti
        '
        Me.lblMulti.AutoSize = True
        Me.lblMulti.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMulti.ForeColor = System.Drawing.Color.Black
        Me.lblMulti.Location = New System.Drawing.Point(372, 17)
        Me.lblMulti.Name = "lblMulti"
        Me.lblMulti.Size = New System.Drawing.Size(203, 40)
        Me.lblMulti.TabIndex = 131
        Me.lblMulti.Text = "Multiple Configs on TID. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All will be updated in QEC"
        Me.lblMulti.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(144, 311)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(333, 40)
        Me.Label4.TabIndex = 132
        Me.Label4.Text = "Date changes will modify QEP Work Order " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Transfer Order due dates accordin" &
    "gly"
        '
        'frmReviseDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 376)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblMulti)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtRouteN)
        Me.Controls.Add(Me.txtRoute)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtShipTo)
        Me.Controls.Add(Me.cmbAltShip)
        Me.Controls.Add(Me.lblAltShipping)
        Me.Controls.Add(Me.lblTracking)
        Me.Controls.Add(Me.tTracking)
        Me.Controls.Add(Me.pnlTemper)
        Me.Controls.Add(Me.lblETA)
        Me.Controls.Add(Me.lblTransfer)
        Me.Controls.Add(Me.dtTransfer)
        Me.Controls.Add(Me.dtETA)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.KeyPreview = True
        Me.Name = "frmReviseDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Revise QEC Shipping Details"
        Me.pnlTemper.ResumeLayout(False)
        Me.pnlTemper.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents pnlTemper As Panel
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents dtGlassProd As DateTimePicker
    Friend WithEvents dtBranchDel As DateTimePicker
    Friend WithEvents lblETA As Label
    Friend WithEvents lblTransfer As Label
    Friend WithEvents dtTransfer As DateTimePicker
    Friend WithEvents dtETA As DateTimePicker
    Friend WithEvents lblTracking As Label
    Friend WithEvents tTracking As TextBox
    Friend WithEvents cmbAltShip As ComboBox
    Friend WithEvents lblAltShipping As Label
    Friend WithEvents txtShipTo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtRoute As TextBox
    Friend WithEvents txtRouteN As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblMulti As Label
    Friend WithEvents Label4 As Label
End Class
