<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGlassItem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGlassItem))
        Me.Print1 = New System.Windows.Forms.PrintDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pEnt = New System.Windows.Forms.Panel()
        Me.pnlB = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtMR = New System.Windows.Forms.TextBox()
        Me.txtML = New System.Windows.Forms.TextBox()
        Me.txtS2o = New System.Windows.Forms.ComboBox()
        Me.txtR2o = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtS2 = New System.Windows.Forms.TextBox()
        Me.txtR2 = New System.Windows.Forms.TextBox()
        Me.txtS1o = New System.Windows.Forms.ComboBox()
        Me.txtR1o = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtS1 = New System.Windows.Forms.TextBox()
        Me.txtR1 = New System.Windows.Forms.TextBox()
        Me.txtHnd = New System.Windows.Forms.ComboBox()
        Me.btnAddFab = New System.Windows.Forms.Button()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ckReorder = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.txtHole = New System.Windows.Forms.ComboBox()
        Me.txtTB = New System.Windows.Forms.ComboBox()
        Me.txtPS = New System.Windows.Forms.ComboBox()
        Me.txtTop = New System.Windows.Forms.ComboBox()
        Me.txtBtm = New System.Windows.Forms.ComboBox()
        Me.txtRight = New System.Windows.Forms.ComboBox()
        Me.txtLeft = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lItm = New System.Windows.Forms.Label()
        Me.lOrd = New System.Windows.Forms.Label()
        Me.cmbThick = New System.Windows.Forms.ComboBox()
        Me.cmbColor = New System.Windows.Forms.ComboBox()
        Me.cmbEdge = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbHandle = New System.Windows.Forms.ComboBox()
        Me.txtPE = New System.Windows.Forms.TextBox()
        Me.txtPB = New System.Windows.Forms.TextBox()
        Me.bPdf = New System.Windows.Forms.Button()
        Me.txtTL = New System.Windows.Forms.TextBox()
        Me.txtTR = New System.Windows.Forms.TextBox()
        Me.bSave = New System.Windows.Forms.Button()
        Me.txtH = New System.Windows.Forms.TextBox()
        Me.txtW = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lChange = New System.Windows.Forms.Label()
        Me.lDelete = New System.Windows.Forms.Label()
        Me.Popup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.lMono = New System.Windows.Forms.Label()
        Me.pEnt.SuspendLayout()
        Me.pnlB.SuspendLayout()
        Me.Popup.SuspendLayout()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Print1
        '
        Me.Print1.UseEXDialog = True
        '
        'pEnt
        '
        Me.pEnt.Controls.Add(Me.pnlB)
        Me.pEnt.Controls.Add(Me.txtHnd)
        Me.pEnt.Controls.Add(Me.btnAddFab)
        Me.pEnt.Controls.Add(Me.lv1)
        Me.pEnt.Controls.Add(Me.ckReorder)
        Me.pEnt.Controls.Add(Me.Label14)
        Me.pEnt.Controls.Add(Me.txtQty)
        Me.pEnt.Controls.Add(Me.txtHole)
        Me.pEnt.Controls.Add(Me.txtTB)
        Me.pEnt.Controls.Add(Me.txtPS)
        Me.pEnt.Controls.Add(Me.txtTop)
        Me.pEnt.Controls.Add(Me.txtBtm)
        Me.pEnt.Controls.Add(Me.txtRight)
        Me.pEnt.Controls.Add(Me.txtLeft)
        Me.pEnt.Controls.Add(Me.Label10)
        Me.pEnt.Controls.Add(Me.Label11)
        Me.pEnt.Controls.Add(Me.Label12)
        Me.pEnt.Controls.Add(Me.Label13)
        Me.pEnt.Controls.Add(Me.Label6)
        Me.pEnt.Controls.Add(Me.Label7)
        Me.pEnt.Controls.Add(Me.Label8)
        Me.pEnt.Controls.Add(Me.Label9)
        Me.pEnt.Controls.Add(Me.lItm)
        Me.pEnt.Controls.Add(Me.lOrd)
        Me.pEnt.Controls.Add(Me.cmbThick)
        Me.pEnt.Controls.Add(Me.cmbColor)
        Me.pEnt.Controls.Add(Me.cmbEdge)
        Me.pEnt.Controls.Add(Me.Label5)
        Me.pEnt.Controls.Add(Me.Label4)
        Me.pEnt.Controls.Add(Me.Label3)
        Me.pEnt.Controls.Add(Me.Label2)
        Me.pEnt.Controls.Add(Me.Label1)
        Me.pEnt.Controls.Add(Me.cmbHandle)
        Me.pEnt.Controls.Add(Me.txtPE)
        Me.pEnt.Controls.Add(Me.txtPB)
        Me.pEnt.Controls.Add(Me.bPdf)
        Me.pEnt.Controls.Add(Me.txtTL)
        Me.pEnt.Controls.Add(Me.txtTR)
        Me.pEnt.Controls.Add(Me.bSave)
        Me.pEnt.Controls.Add(Me.txtH)
        Me.pEnt.Controls.Add(Me.txtW)
        Me.pEnt.Controls.Add(Me.Label24)
        Me.pEnt.Location = New System.Drawing.Point(16, 15)
        Me.pEnt.Margin = New System.Windows.Forms.Padding(4)
        Me.pEnt.Name = "pEnt"
        Me.pEnt.Size = New System.Drawing.Size(855, 714)
        Me.pEnt.TabIndex = 38
        '
        'pnlB
        '
        Me.pnlB.Controls.Add(Me.Label25)
        Me.pnlB.Controls.Add(Me.Label26)
        Me.pnlB.Controls.Add(Me.txtMR)
        Me.pnlB.Controls.Add(Me.txtML)
        Me.pnlB.Controls.Add(Me.txtS2o)
        Me.pnlB.Controls.Add(Me.txtR2o)
        Me.pnlB.Controls.Add(Me.Label20)
        Me.pnlB.Controls.Add(Me.Label21)
        Me.pnlB.Controls.Add(Me.Label22)
        Me.pnlB.Controls.Add(Me.Label23)
        Me.pnlB.Controls.Add(Me.txtS2)
        Me.pnlB.Controls.Add(Me.txtR2)
        Me.pnlB.Controls.Add(Me.txtS1o)
        Me.pnlB.Controls.Add(Me.txtR1o)
        Me.pnlB.Controls.Add(Me.Label16)
        Me.pnlB.Controls.Add(Me.Label17)
        Me.pnlB.Controls.Add(Me.Label18)
        Me.pnlB.Controls.Add(Me.Label19)
        Me.pnlB.Controls.Add(Me.txtS1)
        Me.pnlB.Controls.Add(Me.txtR1)
        Me.pnlB.Location = New System.Drawing.Point(507, 0)
        Me.pnlB.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlB.Name = "pnlB"
        Me.pnlB.Size = New System.Drawing.Size(337, 300)
        Me.pnlB.TabIndex = 108
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(27, 246)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 17)
        Me.Label25.TabIndex = 107
        Me.Label25.Text = "Miter Right"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(27, 222)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 17)
        Me.Label26.TabIndex = 106
        Me.Label26.Text = "Miter Left"
        '
        'txtMR
        '
        Me.txtMR.Location = New System.Drawing.Point(187, 246)
        Me.txtMR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMR.Name = "txtMR"
        Me.txtMR.Size = New System.Drawing.Size(92, 22)
        Me.txtMR.TabIndex = 105
        Me.txtMR.Text = "0"
        '
        'txtML
        '
        Me.txtML.Location = New System.Drawing.Point(187, 222)
        Me.txtML.Margin = New System.Windows.Forms.Padding(4)
        Me.txtML.Name = "txtML"
        Me.txtML.Size = New System.Drawing.Size(92, 22)
        Me.txtML.TabIndex = 104
        Me.txtML.Text = "0"
        '
        'txtS2o
        '
        Me.txtS2o.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtS2o.FormattingEnabled = True
        Me.txtS2o.Items.AddRange(New Object() {"-1.25", "-1.1875", "-1.125", "-1.0625", "-1", "-0.9375", "-0.875", "-0.8125", "-0.75", "-0.6875", "-0.625", "-0.5625", "-0.5", "-0.4375", "-0.375", "-0.3125", "-0.25", "-0.1875", "-0.125", "-0.0625", "0", "0.0625", "0.1250", "0.1875", "0.25", "0.3125", "0.375", "0.4375", "0.5", "0.5625", "0.625", "0.6875", "0.75", "0.8125", "0.875", "0.9375", "1", "1.0625", "1.125", "1.1875", "1.25"})
        Me.txtS2o.Location = New System.Drawing.Point(187, 197)
        Me.txtS2o.Margin = New System.Windows.Forms.Padding(4)
        Me.txtS2o.Name = "txtS2o"
        Me.txtS2o.Size = New System.Drawing.Size(92, 24)
        Me.txtS2o.TabIndex = 99
        '
        'txtR2o
        '
        Me.txtR2o.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtR2o.FormattingEnabled = True
        Me.txtR2o.Items.AddRange(New Object() {"-1.25", "-1.1875", "-1.125", "-1.0625", "-1", "-0.9375", "-0.875", "-0.8125", "-0.75", "-0.6875", "-0.625", "-0.5625", "-0.5", "-0.4375", "-0.375", "-0.3125", "-0.25", "-0.1875", "-0.125", "-0.0625", "0", "0.0625", "0.1250", "0.1875", "0.25", "0.3125", "0.375", "0.4375", "0.5", "0.5625", "0.625", "0.6875", "0.75", "0.8125", "0.875", "0.9375", "1", "1.0625", "1.125", "1.1875", "1.25"})
        Me.txtR2o.Location = New System.Drawing.Point(187, 172)
        Me.txtR2o.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2o.Name = "txtR2o"
        Me.txtR2o.Size = New System.Drawing.Size(92, 24)
        Me.txtR2o.TabIndex = 98
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(27, 197)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 17)
        Me.Label20.TabIndex = 97
        Me.Label20.Text = "Seat 2 Outage"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(27, 148)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 17)
        Me.Label21.TabIndex = 96
        Me.Label21.Text = "Seat 2"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(27, 172)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(99, 17)
        Me.Label22.TabIndex = 95
        Me.Label22.Text = "Rise 2 Outage"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(27, 123)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 17)
        Me.Label23.TabIndex = 94
        Me.Label23.Text = "Rise 2"
        '
        'txtS2
        '
        Me.txtS2.Location = New System.Drawing.Point(187, 148)
        Me.txtS2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtS2.Name = "txtS2"
        Me.txtS2.Size = New System.Drawing.Size(92, 22)
        Me.txtS2.TabIndex = 93
        Me.txtS2.Text = "0"
        '
        'txtR2
        '
        Me.txtR2.Location = New System.Drawing.Point(187, 123)
        Me.txtR2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2.Name = "txtR2"
        Me.txtR2.Size = New System.Drawing.Size(92, 22)
        Me.txtR2.TabIndex = 92
        Me.txtR2.Text = "0"
        '
        'txtS1o
        '
        Me.txtS1o.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtS1o.FormattingEnabled = True
        Me.txtS1o.Items.AddRange(New Object() {"-1.25", "-1.1875", "-1.125", "-1.0625", "-1", "-0.9375", "-0.875", "-0.8125", "-0.75", "-0.6875", "-0.625", "-0.5625", "-0.5", "-0.4375", "-0.375", "-0.3125", "-0.25", "-0.1875", "-0.125", "-0.0625", "0", "0.0625", "0.1250", "0.1875", "0.25", "0.3125", "0.375", "0.4375", "0.5", "0.5625", "0.625", "0.6875", "0.75", "0.8125", "0.875", "0.9375", "1", "1.0625", "1.125", "1.1875", "1.25"})
        Me.txtS1o.Location = New System.Drawing.Point(187, 98)
        Me.txtS1o.Margin = New System.Windows.Forms.Padding(4)
        Me.txtS1o.Name = "txtS1o"
        Me.txtS1o.Size = New System.Drawing.Size(92, 24)
        Me.txtS1o.TabIndex = 91
        '
        'txtR1o
        '
        Me.txtR1o.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtR1o.FormattingEnabled = True
        Me.txtR1o.Items.AddRange(New Object() {"-1.25", "-1.1875", "-1.125", "-1.0625", "-1", "-0.9375", "-0.875", "-0.8125", "-0.75", "-0.6875", "-0.625", "-0.5625", "-0.5", "-0.4375", "-0.375", "-0.3125", "-0.25", "-0.1875", "-0.125", "-0.0625", "0", "0.0625", "0.1250", "0.1875", "0.25", "0.3125", "0.375", "0.4375", "0.5", "0.5625", "0.625", "0.6875", "0.75", "0.8125", "0.875", "0.9375", "1", "1.0625", "1.125", "1.1875", "1.25"})
        Me.txtR1o.Location = New System.Drawing.Point(187, 74)
        Me.txtR1o.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1o.Name = "txtR1o"
        Me.txtR1o.Size = New System.Drawing.Size(92, 24)
        Me.txtR1o.TabIndex = 90
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(27, 98)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 17)
        Me.Label16.TabIndex = 89
        Me.Label16.Text = "Seat 1 Outage"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(27, 49)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 17)
        Me.Label17.TabIndex = 88
        Me.Label17.Text = "Seat1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(27, 74)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(99, 17)
        Me.Label18.TabIndex = 87
        Me.Label18.Text = "Rise 1 Outage"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(27, 25)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 17)
        Me.Label19.TabIndex = 86
        Me.Label19.Text = "Rise1"
        '
        'txtS1
        '
        Me.txtS1.Location = New System.Drawing.Point(187, 49)
        Me.txtS1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtS1.Name = "txtS1"
        Me.txtS1.Size = New System.Drawing.Size(92, 22)
        Me.txtS1.TabIndex = 85
        Me.txtS1.Text = "0"
        '
        'txtR1
        '
        Me.txtR1.Location = New System.Drawing.Point(187, 25)
        Me.txtR1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1.Name = "txtR1"
        Me.txtR1.Size = New System.Drawing.Size(92, 22)
        Me.txtR1.TabIndex = 84
        Me.txtR1.Text = "0"
        '
        'txtHnd
        '
        Me.txtHnd.DisplayMember = "0"
        Me.txtHnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtHnd.FormattingEnabled = True
        Me.txtHnd.Items.AddRange(New Object() {"Right", "Left"})
        Me.txtHnd.Location = New System.Drawing.Point(160, 320)
        Me.txtHnd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHnd.Name = "txtHnd"
        Me.txtHnd.Size = New System.Drawing.Size(92, 24)
        Me.txtHnd.TabIndex = 102
        '
        'btnAddFab
        '
        Me.btnAddFab.Location = New System.Drawing.Point(320, 295)
        Me.btnAddFab.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAddFab.Name = "btnAddFab"
        Me.btnAddFab.Size = New System.Drawing.Size(121, 25)
        Me.btnAddFab.TabIndex = 101
        Me.btnAddFab.Text = "Add Fab Detail"
        Me.btnAddFab.UseVisualStyleBackColor = True
        '
        'lv1
        '
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader6, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lv1.FullRowSelect = True
        Me.lv1.Location = New System.Drawing.Point(320, 320)
        Me.lv1.Margin = New System.Windows.Forms.Padding(4)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(523, 152)
        Me.lv1.TabIndex = 100
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Type"
        Me.ColumnHeader2.Width = 44
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Detail"
        Me.ColumnHeader6.Width = 158
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Location"
        Me.ColumnHeader3.Width = 58
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 4
        Me.ColumnHeader4.Text = "From"
        Me.ColumnHeader4.Width = 55
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 3
        Me.ColumnHeader5.Text = "Distance"
        Me.ColumnHeader5.Width = 54
        '
        'ckReorder
        '
        Me.ckReorder.AutoSize = True
        Me.ckReorder.Enabled = False
        Me.ckReorder.Location = New System.Drawing.Point(27, 197)
        Me.ckReorder.Margin = New System.Windows.Forms.Padding(4)
        Me.ckReorder.Name = "ckReorder"
        Me.ckReorder.Size = New System.Drawing.Size(96, 21)
        Me.ckReorder.TabIndex = 83
        Me.ckReorder.Text = "Is Reorder"
        Me.ckReorder.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(27, 74)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 17)
        Me.Label14.TabIndex = 82
        Me.Label14.Text = "Quantity"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(107, 74)
        Me.txtQty.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(29, 22)
        Me.txtQty.TabIndex = 0
        Me.txtQty.Text = "1"
        '
        'txtHole
        '
        Me.txtHole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtHole.FormattingEnabled = True
        Me.txtHole.Items.AddRange(New Object() {"0.5", "0.875"})
        Me.txtHole.Location = New System.Drawing.Point(160, 443)
        Me.txtHole.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHole.Name = "txtHole"
        Me.txtHole.Size = New System.Drawing.Size(92, 24)
        Me.txtHole.TabIndex = 80
        '
        'txtTB
        '
        Me.txtTB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTB.FormattingEnabled = True
        Me.txtTB.Items.AddRange(New Object() {"0", "18", "20", "24", "27"})
        Me.txtTB.Location = New System.Drawing.Point(160, 394)
        Me.txtTB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTB.Name = "txtTB"
        Me.txtTB.Size = New System.Drawing.Size(92, 24)
        Me.txtTB.TabIndex = 79
        '
        'txtPS
        '
        Me.txtPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtPS.FormattingEnabled = True
        Me.txtPS.Items.AddRange(New Object() {"0", "6", "8"})
        Me.txtPS.Location = New System.Drawing.Point(160, 345)
        Me.txtPS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPS.Name = "txtPS"
        Me.txtPS.Size = New System.Drawing.Size(92, 24)
        Me.txtPS.TabIndex = 78
        '
        'txtTop
        '
        Me.txtTop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTop.FormattingEnabled = True
        Me.txtTop.Items.AddRange(New Object() {"-1.25", "-1.1875", "-1.125", "-1.0625", "-1", "-0.9375", "-0.875", "-0.8125", "-0.75", "-0.6875", "-0.625", "-0.5625", "-0.5", "-0.4375", "-0.375", "-0.3125", "-0.25", "-0.1875", "-0.125", "-0.0625", "0", "0.0625", "0.1250", "0.1875", "0.25", "0.3125", "0.375", "0.4375", "0.5", "0.5625", "0.625", "0.6875", "0.75", "0.8125", "0.875", "0.9375", "1", "1.0625", "1.125", "1.1875", "1.25"})
        Me.txtTop.Location = New System.Drawing.Point(347, 148)
        Me.txtTop.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTop.Name = "txtTop"
        Me.txtTop.Size = New System.Drawing.Size(92, 24)
        Me.txtTop.TabIndex = 77
        '
        'txtBtm
        '
        Me.txtBtm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtBtm.FormattingEnabled = True
        Me.txtBtm.Items.AddRange(New Object() {"-1.25", "-1.1875", "-1.125", "-1.0625", "-1", "-0.9375", "-0.875", "-0.8125", "-0.75", "-0.6875", "-0.625", "-0.5625", "-0.5", "-0.4375", "-0.375", "-0.3125", "-0.25", "-0.1875", "-0.125", "-0.0625", "0", "0.0625", "0.1250", "0.1875", "0.25", "0.3125", "0.375", "0.4375", "0.5", "0.5625", "0.625", "0.6875", "0.75", "0.8125", "0.875", "0.9375", "1", "1.0625", "1.125", "1.1875", "1.25"})
        Me.txtBtm.Location = New System.Drawing.Point(347, 123)
        Me.txtBtm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBtm.Name = "txtBtm"
        Me.txtBtm.Size = New System.Drawing.Size(92, 24)
        Me.txtBtm.TabIndex = 76
        '
        'txtRight
        '
        Me.txtRight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtRight.FormattingEnabled = True
        Me.txtRight.Items.AddRange(New Object() {"-1.25", "-1.1875", "-1.125", "-1.0625", "-1", "-0.9375", "-0.875", "-0.8125", "-0.75", "-0.6875", "-0.625", "-0.5625", "-0.5", "-0.4375", "-0.375", "-0.3125", "-0.25", "-0.1875", "-0.125", "-0.0625", "0", "0.0625", "0.1250", "0.1875", "0.25", "0.3125", "0.375", "0.4375", "0.5", "0.5625", "0.625", "0.6875", "0.75", "0.8125", "0.875", "0.9375", "1", "1.0625", "1.125", "1.1875", "1.25"})
        Me.txtRight.Location = New System.Drawing.Point(347, 98)
        Me.txtRight.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRight.Name = "txtRight"
        Me.txtRight.Size = New System.Drawing.Size(92, 24)
        Me.txtRight.TabIndex = 75
        '
        'txtLeft
        '
        Me.txtLeft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtLeft.FormattingEnabled = True
        Me.txtLeft.Items.AddRange(New Object() {"-1.25", "-1.1875", "-1.125", "-1.0625", "-1", "-0.9375", "-0.875", "-0.8125", "-0.75", "-0.6875", "-0.625", "-0.5625", "-0.5", "-0.4375", "-0.375", "-0.3125", "-0.25", "-0.1875", "-0.125", "-0.0625", "0", "0.0625", "0.1250", "0.1875", "0.25", "0.3125", "0.375", "0.4375", "0.5", "0.5625", "0.625", "0.6875", "0.75", "0.8125", "0.875", "0.9375", "1", "1.0625", "1.125", "1.1875", "1.25"})
        Me.txtLeft.Location = New System.Drawing.Point(347, 74)
        Me.txtLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.Size = New System.Drawing.Size(92, 24)
        Me.txtLeft.TabIndex = 74
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(213, 197)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 17)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "Right Taper Height"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(213, 148)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 17)
        Me.Label11.TabIndex = 72
        Me.Label11.Text = "Top Outage"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(213, 172)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 17)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "Left Taper Height"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(213, 123)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(103, 17)
        Me.Label13.TabIndex = 70
        Me.Label13.Text = "Bottom Outage"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(213, 98)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 17)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Right Outage"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(213, 49)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 17)
        Me.Label7.TabIndex = 68
        Me.Label7.Text = "Height"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(213, 74)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 17)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Left Outage"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(213, 25)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 17)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "Width"
        '
        'lItm
        '
        Me.lItm.AutoSize = True
        Me.lItm.Enabled = False
        Me.lItm.Location = New System.Drawing.Point(80, 25)
        Me.lItm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lItm.Name = "lItm"
        Me.lItm.Size = New System.Drawing.Size(26, 17)
        Me.lItm.TabIndex = 65
        Me.lItm.Text = "itm"
        '
        'lOrd
        '
        Me.lOrd.AutoSize = True
        Me.lOrd.Enabled = False
        Me.lOrd.Location = New System.Drawing.Point(27, 25)
        Me.lOrd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lOrd.Name = "lOrd"
        Me.lOrd.Size = New System.Drawing.Size(29, 17)
        Me.lOrd.TabIndex = 64
        Me.lOrd.Text = "ord"
        '
        'cmbThick
        '
        Me.cmbThick.DisplayMember = "1"
        Me.cmbThick.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThick.FormattingEnabled = True
        Me.cmbThick.Items.AddRange(New Object() {"3/16", "1/4", "5/16", "3/8", "1/2"})
        Me.cmbThick.Location = New System.Drawing.Point(27, 148)
        Me.cmbThick.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbThick.Name = "cmbThick"
        Me.cmbThick.Size = New System.Drawing.Size(109, 24)
        Me.cmbThick.TabIndex = 62
        Me.cmbThick.ValueMember = "1"
        '
        'cmbColor
        '
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Items.AddRange(New Object() {"Clear", "Pattern62", "Rain", "Aquatex" & Global.Microsoft.VisualBasic.ChrW(9), "Bubble", "Chinchilla"})
        Me.cmbColor.Location = New System.Drawing.Point(27, 123)
        Me.cmbColor.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(109, 24)
        Me.cmbColor.TabIndex = 61
        '
        'cmbEdge
        '
        Me.cmbEdge.DisplayMember = "0"
        Me.cmbEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEdge.FormattingEnabled = True
        Me.cmbEdge.Items.AddRange(New Object() {"Seam All", "Polish All"})
        Me.cmbEdge.Location = New System.Drawing.Point(27, 98)
        Me.cmbEdge.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbEdge.Name = "cmbEdge"
        Me.cmbEdge.Size = New System.Drawing.Size(109, 24)
        Me.cmbEdge.TabIndex = 60
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(53, 443)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 17)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Hole Size"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(53, 418)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 17)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "From Bottom"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(53, 369)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 17)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "From Edge"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(53, 394)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 17)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "T-Bar Size"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 345)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Pull Size"
        '
        'cmbHandle
        '
        Me.cmbHandle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHandle.DropDownWidth = 275
        Me.cmbHandle.FormattingEnabled = True
        Me.cmbHandle.Items.AddRange(New Object() {"Select Handle Option", "6"" Pull, 2"" from Edge Center Vert, 1/2"" Holes", "8"" Pull, 2"" from Edge Center Vert, 1/2"" Holes", "Knob, 2"" from Edge Center Vert, 1/2"" Holes", "Knob, 2"" from Edge Center Vert, 7/8"" Holes", "18"" T-Bar, Center Vert & Horiz, 1/2"" Holes", "18"" T-Bar, Center Vert & Horiz, 7/8"" Holes", "24"" T-Bar, Center Vert & Horiz, 1/2"" Holes", "24"" T-Bar, Center Vert & Horiz, 7/8"" Holes", "Manually Defined Options"})
        Me.cmbHandle.Location = New System.Drawing.Point(27, 271)
        Me.cmbHandle.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.Size = New System.Drawing.Size(264, 24)
        Me.cmbHandle.TabIndex = 2
        '
        'txtPE
        '
        Me.txtPE.Location = New System.Drawing.Point(160, 369)
        Me.txtPE.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPE.Name = "txtPE"
        Me.txtPE.Size = New System.Drawing.Size(92, 22)
        Me.txtPE.TabIndex = 48
        Me.txtPE.Text = "0"
        '
        'txtPB
        '
        Me.txtPB.Location = New System.Drawing.Point(160, 418)
        Me.txtPB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPB.Name = "txtPB"
        Me.txtPB.Size = New System.Drawing.Size(92, 22)
        Me.txtPB.TabIndex = 51
        Me.txtPB.Text = "0"
        '
        'bPdf
        '
        Me.bPdf.Location = New System.Drawing.Point(27, 665)
        Me.bPdf.Margin = New System.Windows.Forms.Padding(4)
        Me.bPdf.Name = "bPdf"
        Me.bPdf.Size = New System.Drawing.Size(111, 25)
        Me.bPdf.TabIndex = 53
        Me.bPdf.Text = "pdf"
        Me.bPdf.UseVisualStyleBackColor = True
        '
        'txtTL
        '
        Me.txtTL.Location = New System.Drawing.Point(347, 172)
        Me.txtTL.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTL.Name = "txtTL"
        Me.txtTL.Size = New System.Drawing.Size(92, 22)
        Me.txtTL.TabIndex = 44
        Me.txtTL.TabStop = False
        Me.txtTL.Text = "0"
        '
        'txtTR
        '
        Me.txtTR.Location = New System.Drawing.Point(347, 197)
        Me.txtTR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTR.Name = "txtTR"
        Me.txtTR.Size = New System.Drawing.Size(92, 22)
        Me.txtTR.TabIndex = 45
        Me.txtTR.TabStop = False
        Me.txtTR.Text = "0"
        '
        'bSave
        '
        Me.bSave.Location = New System.Drawing.Point(720, 665)
        Me.bSave.Margin = New System.Windows.Forms.Padding(4)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(111, 25)
        Me.bSave.TabIndex = 4
        Me.bSave.Text = "Save"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'txtH
        '
        Me.txtH.Location = New System.Drawing.Point(347, 49)
        Me.txtH.Margin = New System.Windows.Forms.Padding(4)
        Me.txtH.Name = "txtH"
        Me.txtH.Size = New System.Drawing.Size(92, 22)
        Me.txtH.TabIndex = 1
        Me.txtH.Text = "0"
        '
        'txtW
        '
        Me.txtW.Location = New System.Drawing.Point(347, 25)
        Me.txtW.Margin = New System.Windows.Forms.Padding(4)
        Me.txtW.Name = "txtW"
        Me.txtW.Size = New System.Drawing.Size(92, 22)
        Me.txtW.TabIndex = 0
        Me.txtW.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(53, 320)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 17)
        Me.Label24.TabIndex = 103
        Me.Label24.Text = "Located on"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(20, 732)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 17)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Last Changed by"
        '
        'lChange
        '
        Me.lChange.AutoSize = True
        Me.lChange.Enabled = False
        Me.lChange.Location = New System.Drawing.Point(136, 732)
        Me.lChange.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lChange.Name = "lChange"
        Me.lChange.Size = New System.Drawing.Size(0, 17)
        Me.lChange.TabIndex = 40
        '
        'lDelete
        '
        Me.lDelete.AutoSize = True
        Me.lDelete.Enabled = False
        Me.lDelete.Location = New System.Drawing.Point(20, 759)
        Me.lDelete.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lDelete.Name = "lDelete"
        Me.lDelete.Size = New System.Drawing.Size(0, 17)
        Me.lDelete.TabIndex = 41
        '
        'Popup
        '
        Me.Popup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Popup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuChange, Me.mnuDelete})
        Me.Popup.Name = "Popup"
        Me.Popup.Size = New System.Drawing.Size(129, 76)
        '
        'mnuAdd
        '
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(128, 24)
        Me.mnuAdd.Text = "Add"
        '
        'mnuChange
        '
        Me.mnuChange.Name = "mnuChange"
        Me.mnuChange.Size = New System.Drawing.Size(128, 24)
        Me.mnuChange.Text = "Change"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(128, 24)
        Me.mnuDelete.Text = "Delete"
        '
        'pic
        '
        Me.pic.BackColor = System.Drawing.Color.White
        Me.pic.Location = New System.Drawing.Point(879, 15)
        Me.pic.Margin = New System.Windows.Forms.Padding(4)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(527, 769)
        Me.pic.TabIndex = 22
        Me.pic.TabStop = False
        '
        'lMono
        '
        Me.lMono.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lMono.AutoSize = True
        Me.lMono.Enabled = False
        Me.lMono.Location = New System.Drawing.Point(752, 732)
        Me.lMono.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lMono.Name = "lMono"
        Me.lMono.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lMono.Size = New System.Drawing.Size(85, 17)
        Me.lMono.TabIndex = 42
        Me.lMono.Text = "Is Monolithic"
        Me.lMono.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmGlassItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1421, 794)
        Me.Controls.Add(Me.lMono)
        Me.Controls.Add(Me.lDelete)
        Me.Controls.Add(Me.lChange)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.pEnt)
        Me.Controls.Add(Me.pic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmGlassItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Glass Only"
        Me.pEnt.ResumeLayout(False)
        Me.pEnt.PerformLayout()
        Me.pnlB.ResumeLayout(False)
        Me.pnlB.PerformLayout()
        Me.Popup.ResumeLayout(False)
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Print1 As PrintDialog
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pic As PictureBox
    Friend WithEvents pEnt As Panel
    Friend WithEvents lItm As Label
    Friend WithEvents lOrd As Label
    Friend WithEvents cmbThick As ComboBox
    Friend WithEvents cmbColor As ComboBox
    Friend WithEvents cmbEdge As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbHandle As ComboBox
    Friend WithEvents txtPE As TextBox
    Friend WithEvents txtPB As TextBox
    Friend WithEvents txtTL As TextBox
    Friend WithEvents txtTR As TextBox
    Friend WithEvents bSave As Button
    Friend WithEvents txtH As TextBox
    Friend WithEvents txtW As TextBox
    Friend WithEvents txtLeft As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtTop As ComboBox
    Friend WithEvents txtBtm As ComboBox
    Friend WithEvents txtRight As ComboBox
    Friend WithEvents txtHole As ComboBox
    Friend WithEvents txtTB As ComboBox
    Friend WithEvents txtPS As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtQty As TextBox
    Friend WithEvents ckReorder As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents lChange As Label
    Friend WithEvents lDelete As Label
    Friend WithEvents txtS2o As ComboBox
    Friend WithEvents txtR2o As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents txtS2 As TextBox
    Friend WithEvents txtR2 As TextBox
    Friend WithEvents txtS1o As ComboBox
    Friend WithEvents txtR1o As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtS1 As TextBox
    Friend WithEvents txtR1 As TextBox
    Friend WithEvents btnAddFab As Button
    Friend WithEvents lv1 As ListView
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents Popup As ContextMenuStrip
    Friend WithEvents mnuAdd As ToolStripMenuItem
    Friend WithEvents mnuChange As ToolStripMenuItem
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents lMono As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents txtHnd As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents txtMR As TextBox
    Friend WithEvents txtML As TextBox
    Friend WithEvents pnlB As Panel
    Friend WithEvents bPdf As Button
End Class
