<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransLog))
        Me.rptCSV = New System.Windows.Forms.Label()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblFilter1 = New System.Windows.Forms.Label()
        Me.cmbFilter1 = New System.Windows.Forms.ComboBox()
        Me.HelpIcon = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenGPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.Popup.SuspendLayout()
        CType(Me.HelpIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rptCSV
        '
        Me.rptCSV.AutoSize = True
        Me.rptCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rptCSV.ForeColor = System.Drawing.Color.Blue
        Me.rptCSV.Location = New System.Drawing.Point(16, 9)
        Me.rptCSV.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.rptCSV.Name = "rptCSV"
        Me.rptCSV.Size = New System.Drawing.Size(119, 25)
        Me.rptCSV.TabIndex = 129
        Me.rptCSV.Text = "Create CSV"
        '
        'lv1
        '
        Me.lv1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.lv1.FullRowSelect = True
        Me.lv1.Location = New System.Drawing.Point(15, 44)
        Me.lv1.Name = "lv1"
        Me.lv1.ShowItemToolTips = True
        Me.lv1.Size = New System.Drawing.Size(855, 208)
        Me.lv1.TabIndex = 130
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Serial"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Item"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "trn"
        Me.ColumnHeader3.Width = 25
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "$ bld"
        Me.ColumnHeader4.Width = 45
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "$ shp"
        Me.ColumnHeader5.Width = 45
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "nsid"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "nsName"
        Me.ColumnHeader7.Width = 150
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Time"
        Me.ColumnHeader8.Width = 125
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Qty"
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "typ"
        Me.ColumnHeader10.Width = 25
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Done"
        Me.ColumnHeader11.Width = 40
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "$ Loc"
        Me.ColumnHeader12.Width = 45
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "$ Rack"
        Me.ColumnHeader13.Width = 200
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "User"
        Me.ColumnHeader14.Width = 100
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Due"
        Me.ColumnHeader15.Width = 80
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyCell, Me.OpenGPS})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(230, 80)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(229, 24)
        Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
        '
        'lblFilter1
        '
        Me.lblFilter1.AutoSize = True
        Me.lblFilter1.Location = New System.Drawing.Point(172, 16)
        Me.lblFilter1.Name = "lblFilter1"
        Me.lblFilter1.Size = New System.Drawing.Size(69, 17)
        Me.lblFilter1.TabIndex = 142
        Me.lblFilter1.Text = "Item Filter"
        '
        'cmbFilter1
        '
        Me.cmbFilter1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilter1.FormattingEnabled = True
        Me.cmbFilter1.Items.AddRange(New Object() {"All", "Yes", "No"})
        Me.cmbFilter1.Location = New System.Drawing.Point(260, 12)
        Me.cmbFilter1.Name = "cmbFilter1"
        Me.cmbFilter1.Size = New System.Drawing.Size(201, 24)
        Me.cmbFilter1.TabIndex = 141
        '
        'HelpIcon
        '
        Me.HelpIcon.Image = CType(resources.GetObject("HelpIcon.Image"), System.Drawing.Image)
        Me.HelpIcon.Location = New System.Drawing.Point(838, 9)
        Me.HelpIcon.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HelpIcon.Name = "HelpIcon"
        Me.HelpIcon.Size = New System.Drawing.Size(32, 28)
        Me.HelpIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HelpIcon.TabIndex = 143
        Me.HelpIcon.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HelpIcon, "Report Codes")
        '
        'OpenGPS
        '
        Me.OpenGPS.Name = "OpenGPS"
        Me.OpenGPS.Size = New System.Drawing.Size(229, 24)
        Me.OpenGPS.Text = "Open GPS in Maps"
        '
        'frmTransLog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(882, 264)
        Me.Controls.Add(Me.HelpIcon)
        Me.Controls.Add(Me.lblFilter1)
        Me.Controls.Add(Me.cmbFilter1)
        Me.Controls.Add(Me.lv1)
        Me.Controls.Add(Me.rptCSV)
        Me.Name = "frmTransLog"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transaction Log"
        Me.Popup.ResumeLayout(False)
        CType(Me.HelpIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rptCSV As Label
    Friend WithEvents lv1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents mnuCopyCell As ToolStripMenuItem
    Friend WithEvents lblFilter1 As Label
    Friend WithEvents cmbFilter1 As ComboBox
    Friend WithEvents HelpIcon As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents OpenGPS As ToolStripMenuItem
End Class
