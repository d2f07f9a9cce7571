<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHardware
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.Type = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Edge = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Distance = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.From = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtDist = New QE_Creator.DimensionBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTbBtm = New QE_Creator.DimensionBox(Me.components)
        Me.txtTbEdge = New QE_Creator.DimensionBox(Me.components)
        Me.txtTbSpan = New QE_Creator.DimensionBox(Me.components)
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbEdge = New System.Windows.Forms.ComboBox()
        Me.cmbFrom = New System.Windows.Forms.ComboBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbTbar = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTbHole = New QE_Creator.DimensionBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Popup.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(708, 477)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 29)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleName = "v"
        Me.btnSave.Location = New System.Drawing.Point(791, 477)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 29)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(385, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 17)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "inches from"
        Me.ToolTip1.SetToolTip(Me.Label4, "Reference Edge Nearest to Door")
        '
        'LV1
        '
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Type, Me.Edge, Me.Distance, Me.From})
        Me.LV1.FullRowSelect = True
        Me.LV1.Location = New System.Drawing.Point(15, 52)
        Me.LV1.MultiSelect = False
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(646, 207)
        Me.LV1.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.LV1, "Right Click Item to Delete")
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'Type
        '
        Me.Type.Text = "Type"
        Me.Type.Width = 85
        '
        'Edge
        '
        Me.Edge.Text = "Edge"
        Me.Edge.Width = 102
        '
        'Distance
        '
        Me.Distance.Text = "Distance"
        Me.Distance.Width = 121
        '
        'From
        '
        Me.From.Text = "From"
        Me.From.Width = 93
        '
        'txtDist
        '
        Me.txtDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtDist.ForeColor = System.Drawing.Color.Black
        Me.txtDist.Location = New System.Drawing.Point(294, 11)
        Me.txtDist.Name = "txtDist"
        Me.txtDist.Size = New System.Drawing.Size(85, 27)
        Me.txtDist.TabIndex = 2
        Me.txtDist.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtDist, "Double Click to Center")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(205, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 17)
        Me.Label8.TabIndex = 81
        Me.Label8.Text = "From Edge"
        Me.ToolTip1.SetToolTip(Me.Label8, "Reference Edge Nearest to Door")
        '
        'txtTbBtm
        '
        Me.txtTbBtm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTbBtm.ForeColor = System.Drawing.Color.Black
        Me.txtTbBtm.Location = New System.Drawing.Point(327, 57)
        Me.txtTbBtm.Name = "txtTbBtm"
        Me.txtTbBtm.Size = New System.Drawing.Size(85, 27)
        Me.txtTbBtm.TabIndex = 2
        Me.txtTbBtm.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTbBtm, "Double-Click to Center")
        '
        'txtTbEdge
        '
        Me.txtTbEdge.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTbEdge.ForeColor = System.Drawing.Color.Black
        Me.txtTbEdge.Location = New System.Drawing.Point(327, 90)
        Me.txtTbEdge.Name = "txtTbEdge"
        Me.txtTbEdge.Size = New System.Drawing.Size(85, 27)
        Me.txtTbEdge.TabIndex = 3
        Me.txtTbEdge.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTbEdge, "Double Click to Center")
        '
        'txtTbSpan
        '
        Me.txtTbSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTbSpan.ForeColor = System.Drawing.Color.Black
        Me.txtTbSpan.Location = New System.Drawing.Point(418, 26)
        Me.txtTbSpan.Name = "txtTbSpan"
        Me.txtTbSpan.Size = New System.Drawing.Size(41, 27)
        Me.txtTbSpan.TabIndex = 1
        Me.txtTbSpan.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTbSpan, "Double Click to Center")
        Me.txtTbSpan.Visible = False
        '
        'Image1
        '
        Me.Image1.Location = New System.Drawing.Point(27, 215)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(157, 242)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 62
        Me.Image1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 17)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Add"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.DropDownWidth = 97
        Me.cmbType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(55, 12)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(97, 26)
        Me.cmbType.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(158, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 17)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "On"
        '
        'cmbEdge
        '
        Me.cmbEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEdge.DropDownWidth = 97
        Me.cmbEdge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEdge.FormattingEnabled = True
        Me.cmbEdge.Location = New System.Drawing.Point(191, 12)
        Me.cmbEdge.Name = "cmbEdge"
        Me.cmbEdge.Size = New System.Drawing.Size(97, 26)
        Me.cmbEdge.TabIndex = 1
        '
        'cmbFrom
        '
        Me.cmbFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFrom.DropDownWidth = 97
        Me.cmbFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFrom.FormattingEnabled = True
        Me.cmbFrom.Location = New System.Drawing.Point(472, 12)
        Me.cmbFrom.Name = "cmbFrom"
        Me.cmbFrom.Size = New System.Drawing.Size(97, 26)
        Me.cmbFrom.TabIndex = 3
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(584, 11)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(77, 29)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDelete})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(157, 28)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(156, 24)
        Me.mnuDelete.Text = "Delete Item"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Controls.Add(Me.cmbFrom)
        Me.Panel1.Controls.Add(Me.LV1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtDist)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmbEdge)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmbType)
        Me.Panel1.Location = New System.Drawing.Point(207, 198)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(679, 273)
        Me.Panel1.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(204, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 17)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Clamps && Clips"
        '
        'cmbTbar
        '
        Me.cmbTbar.FormattingEnabled = True
        Me.cmbTbar.Items.AddRange(New Object() {"No Towel Bar", "18 Single Sided", "24 Single Sided", "24 Back to Back", "Customer Supplied"})
        Me.cmbTbar.Location = New System.Drawing.Point(207, 26)
        Me.cmbTbar.Name = "cmbTbar"
        Me.cmbTbar.Size = New System.Drawing.Size(205, 24)
        Me.cmbTbar.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(205, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 17)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "Hole Size"
        '
        'txtTbHole
        '
        Me.txtTbHole.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.txtTbHole.ForeColor = System.Drawing.Color.Black
        Me.txtTbHole.Location = New System.Drawing.Point(327, 122)
        Me.txtTbHole.Name = "txtTbHole"
        Me.txtTbHole.Size = New System.Drawing.Size(85, 27)
        Me.txtTbHole.TabIndex = 4
        Me.txtTbHole.Text = "0.4375"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(205, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 17)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "From Bottom"
        '
        'frmHardware
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(904, 519)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtTbSpan)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTbHole)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTbBtm)
        Me.Controls.Add(Me.txtTbEdge)
        Me.Controls.Add(Me.cmbTbar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.KeyPreview = True
        Me.Name = "frmHardware"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Additional Panel Hardware"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Popup.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Image1 As PictureBox
    Friend WithEvents LV1 As ListView
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbType As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbEdge As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtDist As DimensionBox
    Friend WithEvents cmbFrom As ComboBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents Type As ColumnHeader
    Friend WithEvents Edge As ColumnHeader
    Friend WithEvents Distance As ColumnHeader
    Friend WithEvents From As ColumnHeader
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbTbar As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtTbHole As DimensionBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtTbBtm As DimensionBox
    Friend WithEvents txtTbEdge As DimensionBox
    Friend WithEvents txtTbSpan As DimensionBox
End Class
