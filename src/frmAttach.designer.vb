<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttach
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
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.Serial = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DateAdded = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtAdditionalNote = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Popup.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV1
        '
        Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Serial, Me.FileName, Me.DateAdded})
        Me.LV1.FullRowSelect = True
        Me.LV1.Location = New System.Drawing.Point(24, 32)
        Me.LV1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LV1.MultiSelect = False
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(647, 207)
        Me.LV1.TabIndex = 0
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'Serial
        '
        Me.Serial.Text = "Serial Number"
        Me.Serial.Width = 120
        '
        'FileName
        '
        Me.FileName.Text = "File Name"
        Me.FileName.Width = 242
        '
        'DateAdded
        '
        Me.DateAdded.Text = "Date Added"
        Me.DateAdded.Width = 120
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(593, 350)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 30)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(24, 350)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(77, 30)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuView, Me.mnuDelete})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(157, 52)
        '
        'mnuView
        '
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(156, 24)
        Me.mnuView.Text = "View Item"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(156, 24)
        Me.mnuDelete.Text = "Delete Item"
        '
        'txtAdditionalNote
        '
        Me.txtAdditionalNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdditionalNote.Location = New System.Drawing.Point(23, 266)
        Me.txtAdditionalNote.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAdditionalNote.Multiline = True
        Me.txtAdditionalNote.Name = "txtAdditionalNote"
        Me.txtAdditionalNote.Size = New System.Drawing.Size(647, 68)
        Me.txtAdditionalNote.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAdditionalNote, "Additional Notes:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Prints on Quote")
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 245)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Additional Notes"
        Me.ToolTip1.SetToolTip(Me.Label1, "Additional Notes:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Prints on Quote")
        '
        'frmAttach
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 404)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAdditionalNote)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmAttach"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration Attachments"
        Me.Popup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LV1 As ListView
    Friend WithEvents Serial As ColumnHeader
    Friend WithEvents FileName As ColumnHeader
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuView As ToolStripMenuItem
    Friend WithEvents txtAdditionalNote As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DateAdded As ColumnHeader
End Class
