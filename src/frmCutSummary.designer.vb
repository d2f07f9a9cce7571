<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCutSummary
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCutSummary))
        Me.LV1 = New System.Windows.Forms.ListView()
        Me.Serial = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Qty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Product = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.customer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._Color = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmbLoc = New System.Windows.Forms.ComboBox()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExpBom = New System.Windows.Forms.Button()
        Me.HelpIcon = New System.Windows.Forms.PictureBox()
        Me.ckcmbColr = New CheckCombo(Me.components)
        Me.minS = New cIntegerBox(Me.components)
        Me.minD = New cIntegerBox(Me.components)
        Me.ckcmbProd = New CheckCombo(Me.components)
        Me.minB = New cIntegerBox(Me.components)
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnCutsD = New System.Windows.Forms.Button()
        Me.btnCutsS = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbMo = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnCutsB = New System.Windows.Forms.Button()
        CType(Me.HelpIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Popup.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV1
        '
        Me.LV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Serial, Me.Qty, Me.ColumnHeader1, Me.Product, Me.customer, Me._Color})
        Me.LV1.FullRowSelect = True
        Me.LV1.Location = New System.Drawing.Point(12, 146)
        Me.LV1.MultiSelect = False
        Me.LV1.Name = "LV1"
        Me.LV1.ShowItemToolTips = True
        Me.LV1.Size = New System.Drawing.Size(947, 542)
        Me.LV1.TabIndex = 37
        Me.LV1.TabStop = False
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'Serial
        '
        Me.Serial.Text = "Serial Num"
        Me.Serial.Width = 70
        '
        'Qty
        '
        Me.Qty.Text = "Qty"
        Me.Qty.Width = 40
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "BuildAt"
        '
        'Product
        '
        Me.Product.Text = "Product"
        Me.Product.Width = 100
        '
        'customer
        '
        Me.customer.Text = "Customer"
        Me.customer.Width = 240
        '
        '_Color
        '
        Me._Color.Text = "Color"
        Me._Color.Width = 120
        '
        'cmbLoc
        '
        Me.cmbLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoc.FormattingEnabled = True
        Me.cmbLoc.Items.AddRange(New Object() {"All", "01", "06", "07"})
        Me.cmbLoc.Location = New System.Drawing.Point(83, 89)
        Me.cmbLoc.Name = "cmbLoc"
        Me.cmbLoc.Size = New System.Drawing.Size(57, 21)
        Me.cmbLoc.TabIndex = 0
        '
        'lblProgress
        '
        Me.lblProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProgress.AutoSize = True
        Me.lblProgress.Location = New System.Drawing.Point(424, 720)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(48, 13)
        Me.lblProgress.TabIndex = 89
        Me.lblProgress.Text = "Progress"
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Location = New System.Drawing.Point(889, 691)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(70, 18)
        Me.lblCount.TabIndex = 91
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExpBom
        '
        Me.btnExpBom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExpBom.Location = New System.Drawing.Point(788, 711)
        Me.btnExpBom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnExpBom.Name = "btnExpBom"
        Me.btnExpBom.Size = New System.Drawing.Size(171, 30)
        Me.btnExpBom.TabIndex = 11
        Me.btnExpBom.Text = "Export List"
        Me.ToolTip1.SetToolTip(Me.btnExpBom, "Export to Excel")
        Me.btnExpBom.UseVisualStyleBackColor = True
        '
        'HelpIcon
        '
        Me.HelpIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpIcon.Image = CType(resources.GetObject("HelpIcon.Image"), System.Drawing.Image)
        Me.HelpIcon.Location = New System.Drawing.Point(943, 11)
        Me.HelpIcon.Margin = New System.Windows.Forms.Padding(2)
        Me.HelpIcon.Name = "HelpIcon"
        Me.HelpIcon.Size = New System.Drawing.Size(24, 23)
        Me.HelpIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HelpIcon.TabIndex = 190
        Me.HelpIcon.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HelpIcon, "Cut Summary Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Double-Click to open")
        '
        'ckcmbColr
        '
        Me.ckcmbColr.CheckOnClick = True
        Me.ckcmbColr.DisplayMember = "Name"
        Me.ckcmbColr.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ckcmbColr.DropDownHeight = 1
        Me.ckcmbColr.FormattingEnabled = True
        Me.ckcmbColr.IntegralHeight = False
        Me.ckcmbColr.Location = New System.Drawing.Point(239, 115)
        Me.ckcmbColr.MaxDropDownItems = 12
        Me.ckcmbColr.Name = "ckcmbColr"
        Me.ckcmbColr.Size = New System.Drawing.Size(264, 21)
        Me.ckcmbColr.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ckcmbColr, "Multi Select Check Box" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select none = All")
        Me.ckcmbColr.ValueSeparator = ", "
        '
        'minS
        '
        Me.minS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.minS.ForeColor = System.Drawing.Color.Black
        Me.minS.Location = New System.Drawing.Point(903, 74)
        Me.minS.Name = "minS"
        Me.minS.Size = New System.Drawing.Size(31, 23)
        Me.minS.TabIndex = 6
        Me.minS.Text = "10"
        Me.ToolTip1.SetToolTip(Me.minS, "Min Qty")
        '
        'minD
        '
        Me.minD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.minD.ForeColor = System.Drawing.Color.Black
        Me.minD.Location = New System.Drawing.Point(903, 40)
        Me.minD.Name = "minD"
        Me.minD.Size = New System.Drawing.Size(31, 23)
        Me.minD.TabIndex = 5
        Me.minD.Text = "10"
        Me.ToolTip1.SetToolTip(Me.minD, "Min Qty")
        '
        'ckcmbProd
        '
        Me.ckcmbProd.CheckOnClick = True
        Me.ckcmbProd.DisplayMember = "Name"
        Me.ckcmbProd.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ckcmbProd.DropDownHeight = 1
        Me.ckcmbProd.FormattingEnabled = True
        Me.ckcmbProd.IntegralHeight = False
        Me.ckcmbProd.Location = New System.Drawing.Point(239, 89)
        Me.ckcmbProd.MaxDropDownItems = 12
        Me.ckcmbProd.Name = "ckcmbProd"
        Me.ckcmbProd.Size = New System.Drawing.Size(264, 21)
        Me.ckcmbProd.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ckcmbProd, "Multi Select Check Box" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select none = All")
        Me.ckcmbProd.ValueSeparator = ", "
        '
        'minB
        '
        Me.minB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.minB.ForeColor = System.Drawing.Color.Black
        Me.minB.Location = New System.Drawing.Point(903, 108)
        Me.minB.Name = "minB"
        Me.minB.Size = New System.Drawing.Size(31, 23)
        Me.minB.TabIndex = 7
        Me.minB.Text = "10"
        Me.ToolTip1.SetToolTip(Me.minB, "Min Qty")
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(511, 110)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(67, 26)
        Me.btnSubmit.TabIndex = 4
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyCell})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(195, 26)
        '
        'mnuCopyCell
        '
        Me.mnuCopyCell.Name = "mnuCopyCell"
        Me.mnuCopyCell.Size = New System.Drawing.Size(194, 22)
        Me.mnuCopyCell.Text = "Copy Cell to Clipboard"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(174, 92)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(44, 13)
        Me.Label26.TabIndex = 160
        Me.Label26.Text = "Product"
        '
        'btnCutsD
        '
        Me.btnCutsD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCutsD.Location = New System.Drawing.Point(763, 36)
        Me.btnCutsD.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCutsD.Name = "btnCutsD"
        Me.btnCutsD.Size = New System.Drawing.Size(136, 30)
        Me.btnCutsD.TabIndex = 8
        Me.btnCutsD.Tag = "Door"
        Me.btnCutsD.Text = "Door Cut List"
        Me.btnCutsD.UseVisualStyleBackColor = True
        '
        'btnCutsS
        '
        Me.btnCutsS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCutsS.Location = New System.Drawing.Point(763, 70)
        Me.btnCutsS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCutsS.Name = "btnCutsS"
        Me.btnCutsS.Size = New System.Drawing.Size(136, 30)
        Me.btnCutsS.TabIndex = 9
        Me.btnCutsS.Tag = "Setup"
        Me.btnCutsS.Text = "Setup Cut List"
        Me.btnCutsS.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Build At"
        '
        'cmbMo
        '
        Me.cmbMo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMo.FormattingEnabled = True
        Me.cmbMo.Items.AddRange(New Object() {"3", "2", "1"})
        Me.cmbMo.Location = New System.Drawing.Point(83, 115)
        Me.cmbMo.Name = "cmbMo"
        Me.cmbMo.Size = New System.Drawing.Size(57, 21)
        Me.cmbMo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 195
        Me.Label2.Text = "Months"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(174, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "Color"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Location = New System.Drawing.Point(584, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 18)
        Me.Label4.TabIndex = 198
        Me.Label4.Text = "1"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(942, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 18)
        Me.Label5.TabIndex = 199
        Me.Label5.Text = "2"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label6.Location = New System.Drawing.Point(740, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 18)
        Me.Label6.TabIndex = 200
        Me.Label6.Text = "3"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label7.Location = New System.Drawing.Point(26, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(571, 71)
        Me.Label7.TabIndex = 201
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.UseMnemonic = False
        '
        'btnCutsB
        '
        Me.btnCutsB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCutsB.Location = New System.Drawing.Point(763, 104)
        Me.btnCutsB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCutsB.Name = "btnCutsB"
        Me.btnCutsB.Size = New System.Drawing.Size(136, 30)
        Me.btnCutsB.TabIndex = 10
        Me.btnCutsB.Tag = "Both"
        Me.btnCutsB.Text = "Both Door & Setup List"
        Me.btnCutsB.UseMnemonic = False
        Me.btnCutsB.UseVisualStyleBackColor = True
        '
        'frmCutSummary
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(978, 752)
        Me.Controls.Add(Me.minB)
        Me.Controls.Add(Me.btnCutsB)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ckcmbColr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbMo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.minS)
        Me.Controls.Add(Me.minD)
        Me.Controls.Add(Me.HelpIcon)
        Me.Controls.Add(Me.btnCutsS)
        Me.Controls.Add(Me.btnCutsD)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.ckcmbProd)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnExpBom)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.cmbLoc)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.lblCount)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCutSummary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cut Summary"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.HelpIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Popup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LV1 As System.Windows.Forms.ListView
    Friend WithEvents Serial As System.Windows.Forms.ColumnHeader
    Friend WithEvents Qty As System.Windows.Forms.ColumnHeader
    Friend WithEvents Product As System.Windows.Forms.ColumnHeader
    Friend WithEvents customer As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbLoc As System.Windows.Forms.ComboBox
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnExpBom As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents Popup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopyCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ckcmbProd As CheckCombo
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnCutsD As System.Windows.Forms.Button
    Friend WithEvents btnCutsS As System.Windows.Forms.Button
    Friend WithEvents HelpIcon As System.Windows.Forms.PictureBox
    Friend WithEvents minD As cIntegerBox
    Friend WithEvents minS As cIntegerBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbMo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents _Color As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ckcmbColr As CheckCombo
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents minB As cIntegerBox
    Friend WithEvents btnCutsB As System.Windows.Forms.Button
End Class
