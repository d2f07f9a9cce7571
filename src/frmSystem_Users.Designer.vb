<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystem_Users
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystem_Users))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lvUser = New System.Windows.Forms.ListView()
        Me.number = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.userName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.fullName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvUserRole = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.userLoc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.userEmail = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.account = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.userLastLogin = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbUserRoleFilter = New System.Windows.Forms.ComboBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlAccess = New System.Windows.Forms.Panel()
        Me.btnBadge = New System.Windows.Forms.Button()
        Me.ckBELRATOAdmin = New System.Windows.Forms.CheckBox()
        Me.ckBELRATOProd = New System.Windows.Forms.CheckBox()
        Me.ckBELRATO = New System.Windows.Forms.CheckBox()
        Me.ckStockGlass = New System.Windows.Forms.CheckBox()
        Me.ckProjects = New System.Windows.Forms.CheckBox()
        Me.ckUnship = New System.Windows.Forms.CheckBox()
        Me.ckUserGlass = New System.Windows.Forms.CheckBox()
        Me.ckOrderDates = New System.Windows.Forms.CheckBox()
        Me.ckZeroSales = New System.Windows.Forms.CheckBox()
        Me.ckReports = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckTempering = New System.Windows.Forms.CheckBox()
        Me.lblShopFloor = New System.Windows.Forms.Label()
        Me.ckLogistics = New System.Windows.Forms.CheckBox()
        Me.ckBuild = New System.Windows.Forms.CheckBox()
        Me.ckShip = New System.Windows.Forms.CheckBox()
        Me.ckTransfer = New System.Windows.Forms.CheckBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.cmbUserRole = New System.Windows.Forms.ComboBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.txtHolidays = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEta06 = New System.Windows.Forms.TextBox()
        Me.txtEta07 = New System.Windows.Forms.TextBox()
        Me.txtEta01 = New System.Windows.Forms.TextBox()
        Me.txtEta03 = New System.Windows.Forms.TextBox()
        Me.txtEta04 = New System.Windows.Forms.TextBox()
        Me.txtNoticeQEC = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNoticeQEP = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnStockDoor = New System.Windows.Forms.Button()
        Me.tSearch = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ckHideDisabled = New System.Windows.Forms.CheckBox()
        Me.pnlFull = New System.Windows.Forms.Panel()
        Me.ckActive = New System.Windows.Forms.CheckBox()
        Me.btn04 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btn07 = New System.Windows.Forms.Button()
        Me.btn06 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btn03 = New System.Windows.Forms.Button()
        Me.btn01 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnBucketSV = New System.Windows.Forms.Button()
        Me.btnBucketGP = New System.Windows.Forms.Button()
        Me.btnBucketTD = New System.Windows.Forms.Button()
        Me.ckBilling = New System.Windows.Forms.CheckBox()
        Me.ckDeliver = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.pnlAccess.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlFull.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Users"
        '
        'lvUser
        '
        Me.lvUser.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.number, Me.userName, Me.fullName, Me.lvUserRole, Me.userLoc, Me.userEmail, Me.account, Me.userLastLogin})
        Me.lvUser.FullRowSelect = True
        Me.lvUser.Location = New System.Drawing.Point(19, 44)
        Me.lvUser.MultiSelect = False
        Me.lvUser.Name = "lvUser"
        Me.lvUser.Size = New System.Drawing.Size(1219, 173)
        Me.lvUser.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.lvUser, "Double-Click User to view the maintenance form below")
        Me.lvUser.UseCompatibleStateImageBehavior = False
        Me.lvUser.View = System.Windows.Forms.View.Details
        '
        'number
        '
        Me.number.Text = "ID"
        Me.number.Width = 30
        '
        'userName
        '
        Me.userName.Text = "User ID"
        Me.userName.Width = 120
        '
        'fullName
        '
        Me.fullName.Text = "Full Name"
        Me.fullName.Width = 150
        '
        'lvUserRole
        '
        Me.lvUserRole.Text = "User Role"
        Me.lvUserRole.Width = 120
        '
        'userLoc
        '
        Me.userLoc.Text = "Loc"
        Me.userLoc.Width = 30
        '
        'userEmail
        '
        Me.userEmail.Text = "Email"
        Me.userEmail.Width = 200
        '
        'account
        '
        Me.account.Text = "Customer #"
        Me.account.Width = 80
        '
        'userLastLogin
        '
        Me.userLastLogin.Text = "Last Login"
        Me.userLastLogin.Width = 130
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(182, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "User Role"
        '
        'cmbUserRoleFilter
        '
        Me.cmbUserRoleFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUserRoleFilter.FormattingEnabled = True
        Me.cmbUserRoleFilter.Items.AddRange(New Object() {"All", "PRINEMEX Admin", "PRINEMEX CSR", "PRINEMEX Production", "Customer (Quote)", "Customer (List)", "Customer (Net)", "Disabled"})
        Me.cmbUserRoleFilter.Location = New System.Drawing.Point(316, 16)
        Me.cmbUserRoleFilter.Name = "cmbUserRoleFilter"
        Me.cmbUserRoleFilter.Size = New System.Drawing.Size(162, 24)
        Me.cmbUserRoleFilter.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(11, 364)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(82, 22)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(352, 151)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(82, 22)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlAccess)
        Me.Panel1.Controls.Add(Me.btnReset)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.cmbLocation)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.cmbUserRole)
        Me.Panel1.Controls.Add(Me.txtEmail)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtCustomer)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtFullName)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtUserID)
        Me.Panel1.Controls.Add(Me.lblUserID)
        Me.Panel1.Location = New System.Drawing.Point(103, 355)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1144, 297)
        Me.Panel1.TabIndex = 4
        Me.Panel1.Visible = False
        '
        'pnlAccess
        '
        Me.pnlAccess.Controls.Add(Me.ckDeliver)
        Me.pnlAccess.Controls.Add(Me.ckBilling)
        Me.pnlAccess.Controls.Add(Me.btnBadge)
        Me.pnlAccess.Controls.Add(Me.ckBELRATOAdmin)
        Me.pnlAccess.Controls.Add(Me.ckBELRATOProd)
        Me.pnlAccess.Controls.Add(Me.ckBELRATO)
        Me.pnlAccess.Controls.Add(Me.ckStockGlass)
        Me.pnlAccess.Controls.Add(Me.ckProjects)
        Me.pnlAccess.Controls.Add(Me.ckUnship)
        Me.pnlAccess.Controls.Add(Me.ckUserGlass)
        Me.pnlAccess.Controls.Add(Me.ckOrderDates)
        Me.pnlAccess.Controls.Add(Me.ckZeroSales)
        Me.pnlAccess.Controls.Add(Me.ckReports)
        Me.pnlAccess.Controls.Add(Me.Label1)
        Me.pnlAccess.Controls.Add(Me.ckTempering)
        Me.pnlAccess.Controls.Add(Me.lblShopFloor)
        Me.pnlAccess.Controls.Add(Me.ckLogistics)
        Me.pnlAccess.Controls.Add(Me.ckBuild)
        Me.pnlAccess.Controls.Add(Me.ckShip)
        Me.pnlAccess.Controls.Add(Me.ckTransfer)
        Me.pnlAccess.Location = New System.Drawing.Point(518, 1)
        Me.pnlAccess.Name = "pnlAccess"
        Me.pnlAccess.Size = New System.Drawing.Size(612, 293)
        Me.pnlAccess.TabIndex = 0
        Me.pnlAccess.Visible = False
        '
        'btnBadge
        '
        Me.btnBadge.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBadge.Location = New System.Drawing.Point(37, 242)
        Me.btnBadge.Name = "btnBadge"
        Me.btnBadge.Size = New System.Drawing.Size(137, 22)
        Me.btnBadge.TabIndex = 19
        Me.btnBadge.Text = "User Badge"
        Me.ToolTip1.SetToolTip(Me.btnBadge, "Barcode Badge for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BELRATO & Delivery Scanning")
        Me.btnBadge.UseVisualStyleBackColor = True
        '
        'ckBELRATOAdmin
        '
        Me.ckBELRATOAdmin.AutoSize = True
        Me.ckBELRATOAdmin.Location = New System.Drawing.Point(37, 27)
        Me.ckBELRATOAdmin.Name = "ckBELRATOAdmin"
        Me.ckBELRATOAdmin.Size = New System.Drawing.Size(144, 21)
        Me.ckBELRATOAdmin.TabIndex = 0
        Me.ckBELRATOAdmin.Text = "QGTracker Admin"
        Me.ToolTip1.SetToolTip(Me.ckBELRATOAdmin, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckBELRATOAdmin.UseVisualStyleBackColor = True
        '
        'ckBELRATOProd
        '
        Me.ckBELRATOProd.AutoSize = True
        Me.ckBELRATOProd.Location = New System.Drawing.Point(37, 54)
        Me.ckBELRATOProd.Name = "ckBELRATOProd"
        Me.ckBELRATOProd.Size = New System.Drawing.Size(164, 21)
        Me.ckBELRATOProd.TabIndex = 1
        Me.ckBELRATOProd.Text = "QGTracker Scanning"
        Me.ToolTip1.SetToolTip(Me.ckBELRATOProd, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckBELRATOProd.UseVisualStyleBackColor = True
        '
        'ckBELRATO
        '
        Me.ckBELRATO.AutoSize = True
        Me.ckBELRATO.ForeColor = System.Drawing.Color.Blue
        Me.ckBELRATO.Location = New System.Drawing.Point(359, 243)
        Me.ckBELRATO.Name = "ckBELRATO"
        Me.ckBELRATO.Size = New System.Drawing.Size(161, 21)
        Me.ckBELRATO.TabIndex = 14
        Me.ckBELRATO.Text = "QGTracker - Admin+"
        Me.ToolTip1.SetToolTip(Me.ckBELRATO, "Only Select Users" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Have Access to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "QG Tracker")
        Me.ckBELRATO.UseVisualStyleBackColor = True
        '
        'ckStockGlass
        '
        Me.ckStockGlass.AutoSize = True
        Me.ckStockGlass.ForeColor = System.Drawing.Color.Blue
        Me.ckStockGlass.Location = New System.Drawing.Point(359, 216)
        Me.ckStockGlass.Name = "ckStockGlass"
        Me.ckStockGlass.Size = New System.Drawing.Size(165, 21)
        Me.ckStockGlass.TabIndex = 13
        Me.ckStockGlass.Text = "Stock Glass - Admin+"
        Me.ToolTip1.SetToolTip(Me.ckStockGlass, "Only Select Users" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Have Access to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Order Stock Glass")
        Me.ckStockGlass.UseVisualStyleBackColor = True
        '
        'ckProjects
        '
        Me.ckProjects.AutoSize = True
        Me.ckProjects.Location = New System.Drawing.Point(359, 108)
        Me.ckProjects.Name = "ckProjects"
        Me.ckProjects.Size = New System.Drawing.Size(160, 21)
        Me.ckProjects.TabIndex = 9
        Me.ckProjects.Text = "Project Management"
        Me.ToolTip1.SetToolTip(Me.ckProjects, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckProjects.UseVisualStyleBackColor = True
        '
        'ckUnship
        '
        Me.ckUnship.AutoSize = True
        Me.ckUnship.Location = New System.Drawing.Point(37, 162)
        Me.ckUnship.Name = "ckUnship"
        Me.ckUnship.Size = New System.Drawing.Size(137, 21)
        Me.ckUnship.TabIndex = 5
        Me.ckUnship.Text = "UnBuild / UnShip"
        Me.ToolTip1.SetToolTip(Me.ckUnship, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckUnship.UseVisualStyleBackColor = True
        '
        'ckUserGlass
        '
        Me.ckUserGlass.AutoSize = True
        Me.ckUserGlass.Location = New System.Drawing.Point(359, 81)
        Me.ckUserGlass.Name = "ckUserGlass"
        Me.ckUserGlass.Size = New System.Drawing.Size(192, 21)
        Me.ckUserGlass.TabIndex = 8
        Me.ckUserGlass.Text = "Enter User-Defined Glass"
        Me.ToolTip1.SetToolTip(Me.ckUserGlass, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckUserGlass.UseVisualStyleBackColor = True
        '
        'ckOrderDates
        '
        Me.ckOrderDates.AutoSize = True
        Me.ckOrderDates.Location = New System.Drawing.Point(359, 54)
        Me.ckOrderDates.Name = "ckOrderDates"
        Me.ckOrderDates.Size = New System.Drawing.Size(211, 21)
        Me.ckOrderDates.TabIndex = 7
        Me.ckOrderDates.Text = "Change Dates After Ordered"
        Me.ToolTip1.SetToolTip(Me.ckOrderDates, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckOrderDates.UseVisualStyleBackColor = True
        '
        'ckZeroSales
        '
        Me.ckZeroSales.AutoSize = True
        Me.ckZeroSales.Location = New System.Drawing.Point(359, 27)
        Me.ckZeroSales.Name = "ckZeroSales"
        Me.ckZeroSales.Size = New System.Drawing.Size(189, 21)
        Me.ckZeroSales.TabIndex = 6
        Me.ckZeroSales.Text = "Enter Zero$ Sales (RMA)"
        Me.ToolTip1.SetToolTip(Me.ckZeroSales, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckZeroSales.UseVisualStyleBackColor = True
        '
        'ckReports
        '
        Me.ckReports.AutoSize = True
        Me.ckReports.Location = New System.Drawing.Point(359, 135)
        Me.ckReports.Name = "ckReports"
        Me.ckReports.Size = New System.Drawing.Size(129, 21)
        Me.ckReports.TabIndex = 10
        Me.ckReports.Text = "Reports Screen"
        Me.ToolTip1.SetToolTip(Me.ckReports, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckReports.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(320, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 17)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "QEC Feature Access"
        Me.ToolTip1.SetToolTip(Me.Label1, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        '
        'ckTempering
        '
        Me.ckTempering.AutoSize = True
        Me.ckTempering.Location = New System.Drawing.Point(359, 189)
        Me.ckTempering.Name = "ckTempering"
        Me.ckTempering.Size = New System.Drawing.Size(172, 21)
        Me.ckTempering.TabIndex = 12
        Me.ckTempering.Text = "Tempering Dashboard"
        Me.ToolTip1.SetToolTip(Me.ckTempering, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckTempering.UseVisualStyleBackColor = True
        '
        'lblShopFloor
        '
        Me.lblShopFloor.AutoSize = True
        Me.lblShopFloor.Location = New System.Drawing.Point(15, -1)
        Me.lblShopFloor.Name = "lblShopFloor"
        Me.lblShopFloor.Size = New System.Drawing.Size(139, 17)
        Me.lblShopFloor.TabIndex = 24
        Me.lblShopFloor.Text = "QEP Feature Access"
        Me.ToolTip1.SetToolTip(Me.lblShopFloor, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        '
        'ckLogistics
        '
        Me.ckLogistics.AutoSize = True
        Me.ckLogistics.Location = New System.Drawing.Point(359, 162)
        Me.ckLogistics.Name = "ckLogistics"
        Me.ckLogistics.Size = New System.Drawing.Size(159, 21)
        Me.ckLogistics.TabIndex = 11
        Me.ckLogistics.Text = "Logistics Dashboard"
        Me.ToolTip1.SetToolTip(Me.ckLogistics, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckLogistics.UseVisualStyleBackColor = True
        '
        'ckBuild
        '
        Me.ckBuild.AutoSize = True
        Me.ckBuild.Location = New System.Drawing.Point(37, 81)
        Me.ckBuild.Name = "ckBuild"
        Me.ckBuild.Size = New System.Drawing.Size(211, 21)
        Me.ckBuild.TabIndex = 2
        Me.ckBuild.Text = "Build / Maintain Work Orders"
        Me.ToolTip1.SetToolTip(Me.ckBuild, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckBuild.UseVisualStyleBackColor = True
        '
        'ckShip
        '
        Me.ckShip.AutoSize = True
        Me.ckShip.Location = New System.Drawing.Point(37, 135)
        Me.ckShip.Name = "ckShip"
        Me.ckShip.Size = New System.Drawing.Size(169, 21)
        Me.ckShip.TabIndex = 4
        Me.ckShip.Text = "Shipping / Truck Load"
        Me.ToolTip1.SetToolTip(Me.ckShip, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckShip.UseVisualStyleBackColor = True
        '
        'ckTransfer
        '
        Me.ckTransfer.AutoSize = True
        Me.ckTransfer.Location = New System.Drawing.Point(37, 108)
        Me.ckTransfer.Name = "ckTransfer"
        Me.ckTransfer.Size = New System.Drawing.Size(189, 21)
        Me.ckTransfer.TabIndex = 3
        Me.ckTransfer.Text = "Transfer Out / Receive In"
        Me.ToolTip1.SetToolTip(Me.ckTransfer, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckTransfer.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Location = New System.Drawing.Point(352, 37)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(82, 22)
        Me.btnReset.TabIndex = 18
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.btnReset, "Reset Password")
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(352, 94)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(82, 22)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(352, 9)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(82, 22)
        Me.btnDelete.TabIndex = 16
        Me.btnDelete.TabStop = False
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'cmbLocation
        '
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Items.AddRange(New Object() {"01-Sarasota", "03-Marietta", "04-Murfreesboro", "06-Albemarle", "07-Port Orange", "08-Virginia"})
        Me.cmbLocation.Location = New System.Drawing.Point(153, 93)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(193, 24)
        Me.cmbLocation.TabIndex = 3
        '
        'cmbUserRole
        '
        Me.cmbUserRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUserRole.FormattingEnabled = True
        Me.cmbUserRole.Items.AddRange(New Object() {"PRINEMEX Admin", "PRINEMEX CSR", "PRINEMEX Production", "Customer (Quote)", "Customer (List)", "Customer (Net)", "Disabled"})
        Me.cmbUserRole.Location = New System.Drawing.Point(153, 65)
        Me.cmbUserRole.Name = "cmbUserRole"
        Me.cmbUserRole.Size = New System.Drawing.Size(193, 24)
        Me.cmbUserRole.TabIndex = 2
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(153, 123)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(281, 22)
        Me.txtEmail.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(123, 17)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Customer Account"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 17)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Email"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 17)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Location"
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(153, 151)
        Me.txtCustomer.MaxLength = 6
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(193, 22)
        Me.txtCustomer.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtCustomer, "Double-Click Customer Account field to bring up " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the customer search/selection window")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 17)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "User Role"
        '
        'txtFullName
        '
        Me.txtFullName.Location = New System.Drawing.Point(153, 37)
        Me.txtFullName.MaxLength = 50
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(193, 22)
        Me.txtFullName.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 17)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Full Name"
        '
        'txtUserID
        '
        Me.txtUserID.Enabled = False
        Me.txtUserID.Location = New System.Drawing.Point(153, 9)
        Me.txtUserID.MaxLength = 20
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(193, 22)
        Me.txtUserID.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtUserID, "Double-Click to recreate NewUser email ")
        '
        'lblUserID
        '
        Me.lblUserID.AutoSize = True
        Me.lblUserID.Location = New System.Drawing.Point(3, 12)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(55, 17)
        Me.lblUserID.TabIndex = 0
        Me.lblUserID.Tag = "0"
        Me.lblUserID.Text = "User ID"
        Me.ToolTip1.SetToolTip(Me.lblUserID, "Double-Click to recreate NewUser email ")
        '
        'txtHolidays
        '
        Me.txtHolidays.Location = New System.Drawing.Point(650, 10)
        Me.txtHolidays.MaxLength = 255
        Me.txtHolidays.Name = "txtHolidays"
        Me.txtHolidays.Size = New System.Drawing.Size(578, 22)
        Me.txtHolidays.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtHolidays, "For ETA calculation:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter a series of holiday dates separated by a comma ' , '" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with" & _
        " date format mm/dd/yyyy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SAVES ON CLOSE")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(546, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 17)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Holiday List"
        '
        'txtEta06
        '
        Me.txtEta06.Location = New System.Drawing.Point(37, 116)
        Me.txtEta06.MaxLength = 255
        Me.txtEta06.Name = "txtEta06"
        Me.txtEta06.Size = New System.Drawing.Size(511, 22)
        Me.txtEta06.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtEta06, "Enter a series of dates separated by a comma ' , '" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with" & _
        " date format mm/dd/yyyy")
        '
        'txtEta07
        '
        Me.txtEta07.Location = New System.Drawing.Point(37, 143)
        Me.txtEta07.MaxLength = 255
        Me.txtEta07.Name = "txtEta07"
        Me.txtEta07.Size = New System.Drawing.Size(511, 22)
        Me.txtEta07.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtEta07, "Enter a series of dates separated by a comma ' , '" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with" & _
        " date format mm/dd/yyyy")
        '
        'txtEta01
        '
        Me.txtEta01.Location = New System.Drawing.Point(37, 35)
        Me.txtEta01.MaxLength = 255
        Me.txtEta01.Name = "txtEta01"
        Me.txtEta01.Size = New System.Drawing.Size(511, 22)
        Me.txtEta01.TabIndex = 0
        Me.txtEta01.Tag = "       "
        Me.ToolTip1.SetToolTip(Me.txtEta01, "Enter a series of dates separated by a comma ' , '" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with" & _
        " date format mm/dd/yyyy")
        '
        'txtEta03
        '
        Me.txtEta03.Location = New System.Drawing.Point(37, 62)
        Me.txtEta03.MaxLength = 255
        Me.txtEta03.Name = "txtEta03"
        Me.txtEta03.Size = New System.Drawing.Size(511, 22)
        Me.txtEta03.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtEta03, "Enter a series of dates separated by a comma ' , '" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with" & _
        " date format mm/dd/yyyy")
        '
        'txtEta04
        '
        Me.txtEta04.Location = New System.Drawing.Point(37, 89)
        Me.txtEta04.MaxLength = 255
        Me.txtEta04.Name = "txtEta04"
        Me.txtEta04.Size = New System.Drawing.Size(511, 22)
        Me.txtEta04.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtEta04, "Enter a series of dates separated by a comma ' , '" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with" & _
        " date format mm/dd/yyyy")
        '
        'txtNoticeQEC
        '
        Me.txtNoticeQEC.Location = New System.Drawing.Point(650, 46)
        Me.txtNoticeQEC.MaxLength = 255
        Me.txtNoticeQEC.Name = "txtNoticeQEC"
        Me.txtNoticeQEC.Size = New System.Drawing.Size(578, 22)
        Me.txtNoticeQEC.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.txtNoticeQEC, "System Notice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SAVES ON CLOSE")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(496, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 17)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "QEC System Notice"
        Me.ToolTip1.SetToolTip(Me.Label3, "Message saves on close")
        '
        'txtNoticeQEP
        '
        Me.txtNoticeQEP.Location = New System.Drawing.Point(650, 74)
        Me.txtNoticeQEP.MaxLength = 255
        Me.txtNoticeQEP.Name = "txtNoticeQEP"
        Me.txtNoticeQEP.Size = New System.Drawing.Size(578, 22)
        Me.txtNoticeQEP.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.txtNoticeQEP, "System Notice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SAVES ON CLOSE")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(496, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 17)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "QEP System Notice"
        Me.ToolTip1.SetToolTip(Me.Label5, "Message saves on close")
        '
        'btnStockDoor
        '
        Me.btnStockDoor.Location = New System.Drawing.Point(256, 6)
        Me.btnStockDoor.Name = "btnStockDoor"
        Me.btnStockDoor.Size = New System.Drawing.Size(191, 31)
        Me.btnStockDoor.TabIndex = 81
        Me.btnStockDoor.Text = "Stock Door Glass"
        Me.btnStockDoor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnStockDoor, "Change S/F flags")
        Me.btnStockDoor.UseVisualStyleBackColor = True
        '
        'tSearch
        '
        Me.tSearch.BackColor = System.Drawing.Color.White
        Me.tSearch.Location = New System.Drawing.Point(620, 16)
        Me.tSearch.Name = "tSearch"
        Me.tSearch.Size = New System.Drawing.Size(168, 22)
        Me.tSearch.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(561, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 17)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Search"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ckHideDisabled)
        Me.Panel3.Controls.Add(Me.cmbUserRoleFilter)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.tSearch)
        Me.Panel3.Controls.Add(Me.lvUser)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Location = New System.Drawing.Point(1, 121)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1246, 228)
        Me.Panel3.TabIndex = 2
        '
        'ckHideDisabled
        '
        Me.ckHideDisabled.AutoSize = True
        Me.ckHideDisabled.Location = New System.Drawing.Point(825, 16)
        Me.ckHideDisabled.Name = "ckHideDisabled"
        Me.ckHideDisabled.Size = New System.Drawing.Size(118, 21)
        Me.ckHideDisabled.TabIndex = 30
        Me.ckHideDisabled.Text = "Hide Disabled"
        Me.ckHideDisabled.UseVisualStyleBackColor = True
        '
        'pnlFull
        '
        Me.pnlFull.Controls.Add(Me.ckActive)
        Me.pnlFull.Controls.Add(Me.btn04)
        Me.pnlFull.Controls.Add(Me.txtEta04)
        Me.pnlFull.Controls.Add(Me.Label20)
        Me.pnlFull.Controls.Add(Me.Label23)
        Me.pnlFull.Controls.Add(Me.btn07)
        Me.pnlFull.Controls.Add(Me.txtEta06)
        Me.pnlFull.Controls.Add(Me.txtEta07)
        Me.pnlFull.Controls.Add(Me.btn06)
        Me.pnlFull.Controls.Add(Me.Label24)
        Me.pnlFull.Controls.Add(Me.Label25)
        Me.pnlFull.Controls.Add(Me.Label26)
        Me.pnlFull.Controls.Add(Me.btn03)
        Me.pnlFull.Controls.Add(Me.txtEta01)
        Me.pnlFull.Controls.Add(Me.txtEta03)
        Me.pnlFull.Controls.Add(Me.btn01)
        Me.pnlFull.Controls.Add(Me.Label27)
        Me.pnlFull.Location = New System.Drawing.Point(1253, 6)
        Me.pnlFull.Name = "pnlFull"
        Me.pnlFull.Size = New System.Drawing.Size(629, 172)
        Me.pnlFull.TabIndex = 0
        Me.pnlFull.Visible = False
        '
        'ckActive
        '
        Me.ckActive.AutoSize = True
        Me.ckActive.Location = New System.Drawing.Point(546, 10)
        Me.ckActive.Name = "ckActive"
        Me.ckActive.Size = New System.Drawing.Size(68, 21)
        Me.ckActive.TabIndex = 74
        Me.ckActive.Text = "Active"
        Me.ckActive.UseVisualStyleBackColor = True
        '
        'btn04
        '
        Me.btn04.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn04.Location = New System.Drawing.Point(554, 89)
        Me.btn04.Name = "btn04"
        Me.btn04.Size = New System.Drawing.Size(61, 22)
        Me.btn04.TabIndex = 5
        Me.btn04.Text = "Save"
        Me.btn04.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 89)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 17)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "04"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(7, 116)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 17)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "06"
        '
        'btn07
        '
        Me.btn07.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn07.Location = New System.Drawing.Point(554, 143)
        Me.btn07.Name = "btn07"
        Me.btn07.Size = New System.Drawing.Size(61, 22)
        Me.btn07.TabIndex = 9
        Me.btn07.Text = "Save"
        Me.btn07.UseVisualStyleBackColor = True
        '
        'btn06
        '
        Me.btn06.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn06.Location = New System.Drawing.Point(554, 116)
        Me.btn06.Name = "btn06"
        Me.btn06.Size = New System.Drawing.Size(61, 22)
        Me.btn06.TabIndex = 7
        Me.btn06.Text = "Save"
        Me.btn06.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 143)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 17)
        Me.Label24.TabIndex = 35
        Me.Label24.Text = "07"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(34, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(103, 17)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "Ship Dates Full"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(7, 35)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 17)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "01"
        '
        'btn03
        '
        Me.btn03.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn03.Location = New System.Drawing.Point(554, 62)
        Me.btn03.Name = "btn03"
        Me.btn03.Size = New System.Drawing.Size(61, 22)
        Me.btn03.TabIndex = 3
        Me.btn03.Text = "Save"
        Me.btn03.UseVisualStyleBackColor = True
        '
        'btn01
        '
        Me.btn01.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn01.Location = New System.Drawing.Point(554, 35)
        Me.btn01.Name = "btn01"
        Me.btn01.Size = New System.Drawing.Size(61, 22)
        Me.btn01.TabIndex = 1
        Me.btn01.Text = "Save"
        Me.btn01.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(7, 62)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 17)
        Me.Label27.TabIndex = 28
        Me.Label27.Text = "03"
        '
        'btnBucketSV
        '
        Me.btnBucketSV.Location = New System.Drawing.Point(38, 6)
        Me.btnBucketSV.Name = "btnBucketSV"
        Me.btnBucketSV.Size = New System.Drawing.Size(191, 31)
        Me.btnBucketSV.TabIndex = 5
        Me.btnBucketSV.Text = "Bucket Sales Dollars"
        Me.btnBucketSV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBucketSV.UseVisualStyleBackColor = True
        '
        'btnBucketGP
        '
        Me.btnBucketGP.Location = New System.Drawing.Point(38, 37)
        Me.btnBucketGP.Name = "btnBucketGP"
        Me.btnBucketGP.Size = New System.Drawing.Size(191, 31)
        Me.btnBucketGP.TabIndex = 6
        Me.btnBucketGP.Text = "Bucket Glass Prod Date"
        Me.btnBucketGP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBucketGP.UseVisualStyleBackColor = True
        '
        'btnBucketTD
        '
        Me.btnBucketTD.Location = New System.Drawing.Point(38, 68)
        Me.btnBucketTD.Name = "btnBucketTD"
        Me.btnBucketTD.Size = New System.Drawing.Size(191, 31)
        Me.btnBucketTD.TabIndex = 7
        Me.btnBucketTD.Text = "Bucket Glass Temper Date"
        Me.btnBucketTD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBucketTD.UseVisualStyleBackColor = True
        '
        'ckBilling
        '
        Me.ckBilling.AutoSize = True
        Me.ckBilling.Location = New System.Drawing.Point(37, 215)
        Me.ckBilling.Name = "ckBilling"
        Me.ckBilling.Size = New System.Drawing.Size(67, 21)
        Me.ckBilling.TabIndex = 30
        Me.ckBilling.Text = "Billing"
        Me.ToolTip1.SetToolTip(Me.ckBilling, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckBilling.UseVisualStyleBackColor = True
        '
        'ckDeliver
        '
        Me.ckDeliver.AutoSize = True
        Me.ckDeliver.Location = New System.Drawing.Point(37, 189)
        Me.ckDeliver.Name = "ckDeliver"
        Me.ckDeliver.Size = New System.Drawing.Size(74, 21)
        Me.ckDeliver.TabIndex = 31
        Me.ckDeliver.Text = "Deliver"
        Me.ToolTip1.SetToolTip(Me.ckDeliver, "PRINEMEX Admin have access" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "regardless of checked value")
        Me.ckDeliver.UseVisualStyleBackColor = True
        '
        'frmSystem_Users
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1251, 656)
        Me.Controls.Add(Me.btnStockDoor)
        Me.Controls.Add(Me.txtNoticeQEP)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtHolidays)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtNoticeQEC)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnBucketTD)
        Me.Controls.Add(Me.btnBucketGP)
        Me.Controls.Add(Me.btnBucketSV)
        Me.Controls.Add(Me.pnlFull)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnAdd)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSystem_Users"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Admin Maintenance "
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlAccess.ResumeLayout(False)
        Me.pnlAccess.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlFull.ResumeLayout(False)
        Me.pnlFull.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lvUser As System.Windows.Forms.ListView
    Friend WithEvents number As System.Windows.Forms.ColumnHeader
    Friend WithEvents userName As System.Windows.Forms.ColumnHeader
    Friend WithEvents fullName As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvUserRole As System.Windows.Forms.ColumnHeader
    Friend WithEvents userLoc As System.Windows.Forms.ColumnHeader
    Friend WithEvents userEmail As System.Windows.Forms.ColumnHeader
    Friend WithEvents account As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbUserRoleFilter As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUserRole As System.Windows.Forms.ComboBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCustomer As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtHolidays As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents userLastLogin As System.Windows.Forms.ColumnHeader
    Friend WithEvents tSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents pnlFull As System.Windows.Forms.Panel
    Friend WithEvents btn04 As System.Windows.Forms.Button
    Friend WithEvents txtEta04 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btn07 As System.Windows.Forms.Button
    Friend WithEvents txtEta06 As System.Windows.Forms.TextBox
    Friend WithEvents txtEta07 As System.Windows.Forms.TextBox
    Friend WithEvents btn06 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btn03 As System.Windows.Forms.Button
    Friend WithEvents txtEta01 As System.Windows.Forms.TextBox
    Friend WithEvents txtEta03 As System.Windows.Forms.TextBox
    Friend WithEvents btn01 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ckTransfer As System.Windows.Forms.CheckBox
    Friend WithEvents ckShip As System.Windows.Forms.CheckBox
    Friend WithEvents ckBuild As System.Windows.Forms.CheckBox
    Friend WithEvents lblShopFloor As System.Windows.Forms.Label
    Friend WithEvents ckTempering As System.Windows.Forms.CheckBox
    Friend WithEvents ckLogistics As System.Windows.Forms.CheckBox
    Friend WithEvents btnBucketSV As System.Windows.Forms.Button
    Friend WithEvents btnBucketGP As System.Windows.Forms.Button
    Friend WithEvents btnBucketTD As System.Windows.Forms.Button
    Friend WithEvents ckActive As System.Windows.Forms.CheckBox
    Friend WithEvents pnlAccess As System.Windows.Forms.Panel
    Friend WithEvents ckZeroSales As System.Windows.Forms.CheckBox
    Friend WithEvents ckReports As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ckUserGlass As System.Windows.Forms.CheckBox
    Friend WithEvents ckOrderDates As System.Windows.Forms.CheckBox
    Friend WithEvents txtNoticeQEC As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ckUnship As System.Windows.Forms.CheckBox
    Friend WithEvents ckProjects As System.Windows.Forms.CheckBox
    Friend WithEvents ckStockGlass As System.Windows.Forms.CheckBox
    Friend WithEvents ckBELRATO As System.Windows.Forms.CheckBox
    Friend WithEvents ckBELRATOProd As System.Windows.Forms.CheckBox
    Friend WithEvents btnBadge As System.Windows.Forms.Button
    Friend WithEvents ckBELRATOAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents ckHideDisabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtNoticeQEP As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnStockDoor As System.Windows.Forms.Button
    Friend WithEvents ckDeliver As System.Windows.Forms.CheckBox
    Friend WithEvents ckBilling As System.Windows.Forms.CheckBox
End Class
