''' <summary>
''' Main window after sign-in: opens every module from its menu, as the user's role and
''' permission flags allow, and signs the user out when it closes.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Set by frmLogin when this version differs from the one the user last signed in with.
    ''' </summary>
    Public newVersion As Boolean

    ''' <summary>
    ''' Each entry is a header name and a number joined by an underscore, in the same form as every
    ''' header list passed to ShowReport here. The leading comma lets this list be appended straight
    ''' after another column list.
    ''' </summary>
    Private Const prodCols As String = ",P_50,D_50,H_50,A_50,G_50"
    ''' <summary>
    ''' Built on prodCols and appended after one leading column. For example, "Customer_160" &amp;
    ''' sumCols gives "Customer_160,Qty_60,Value_90,P_50,D_50,H_50,A_50,G_50".
    ''' </summary>
    Private Const sumCols As String = ",Qty_60,Value_90" & prodCols
    ''' <summary>
    ''' Used only by the detail Quote to Order report. It is the Ship report's list with Status,
    ''' Order Date and Order ID added at the end.
    ''' </summary>
    Private Const orderCols As String = "Serial_60,Created By_90,Product_70,Door Type_70,Color_60,Height_50,QT SO_45,SB SO_45,Customer_160,PO_90,Qty_40,Price_70,Order By_80,Build At_55,Ordered_120,Transfer_60,Transfer Date_120,Ship Date_70,Route_60,Glass Prod_120,Lites_40,Shipped_120,Team_60,Project_50,Status_50,Order Date_120,Order ID_70"

    ''' <summary>
    ''' Runs once when the form loads. It sets the dev colors and the status line, then shows or
    ''' hides each menu by role and permission flag.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set screen and menu for dev
        If Dev Then
            Me.BackColor = DevColor
            Me.MenuStrip.BackColor = DevColor
        End If
        ' The status line holds the user's full name, the role as text and the location, separated
        ' by three spaces.
        statusLbl.Text = String.Format("{0}   {1}   {2}", MyUser(UserData.FullName), Role_toString(MyUser(UserData.Role)), MyUser(UserData.Location))

        ' Each permission is worked out once here and reused for every menu that shares it.
        Dim inhouseUser As Boolean = RoleIsInhouse()
        Dim glass As Boolean = allowed(UserData.UserGlass)
        Dim logistics As Boolean = allowed(UserData.LogiDash)
        Dim stock As Boolean = allowed(UserData.StockGlass)
        ' The direct glass, glass item and cross reference menus all depend on the single
        ' UserGlass permission.
        mnuDirectGlass.Visible = glass
        mnuGlassItem.Visible = glass
        mnuCrossRef.Visible = glass
        mnuMultiOrder.Visible = inhouseUser
        ' Status change is shown only to admins, with no per-user flag.
        mnuStatusChange.Visible = RoleIsAdmin()
        mnuPOD.Visible = inhouseUser
        mnuProjects.Visible = allowed(UserData.Projects)
        mnuProduction.Visible = inhouseUser
        ' The logistics dashboard, ripped list and logistics print log all share the LogiDash
        ' flag.
        mnuLogistics.Visible = logistics
        mnuRipped.Visible = logistics
        mnuPrintLogL.Visible = logistics
        ' The tempering print log has its own TempDash flag, even though both print log menus go
        ' to the same handler.
        mnuPrintLogT.Visible = allowed(UserData.TempDash)
        mnuWIP.Visible = stock
        mnuStockWIP.Visible = stock
        mnuBELRATO.Visible = allowed(UserData.BELRATO)
        ' The three bucket menus are for admins only, like status change and the Admin menu.
        mnuBucketBuild.Visible = RoleIsAdmin()
        mnuBucketPieces.Visible = RoleIsAdmin()
        mnuBucketTempering.Visible = RoleIsAdmin()
        mnuReports.Visible = allowed(UserData.Reports)
        ' The Admin menu and every item under it appear only for admins.
        mnuAdmin.Visible = RoleIsAdmin()
    End Sub

    ''' <summary>
    ''' Admins have every feature; other in-house users only those their flag grants.
    ''' </summary>
    Private Function allowed(flag As UserData) As Boolean
        ' An admin passes without the flag being read. Anyone else needs an in-house role and the
        ' user field equal to exactly "1". For example, "0", "" or "True" all give False.
        Return RoleIsAdmin() OrElse (RoleIsInhouse() AndAlso MyUser(flag) = "1")
    End Function

    ''' <summary>
    ''' Runs after the window first appears, so these dialogs open on top of it. They run in order:
    ''' security questions, then program notes for a new version, then the 1 April dialog.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Without both security questions the user must set them; frmSecurity signs out on cancel.
        If MyUser(UserData.Q1_id) = "" Or MyUser(UserData.Q1_id) = "0" Or MyUser(UserData.Q2_id) = "" Or MyUser(UserData.Q2_id) = "0" Then
            frmSecurity.ShowDialog()
            ' Each dialog is disposed after use, so the next use of its default instance builds a
            ' fresh form.
            frmSecurity.Dispose()
        End If
        If newVersion Then
            ' weeklyUpdate is True here and False when opened from the Notes menu. That is the
            ' only difference between the two ways frmProgramNotes is opened in this file.
            weeklyUpdate = True
            frmProgramNotes.ShowDialog()
            frmProgramNotes.Dispose()
        End If
        ' Matches 1 April of any year, by month and day only.
        If Today.Month = 4 And Today.Day = 1 Then
            frmAprilFools.ShowDialog()
            frmAprilFools.Dispose()
        End If
    End Sub

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The session is logged out in the database before the process ends.
        dbLogout()
        ' Forms opened from the menu close with the main window.
        Application.Exit()
    End Sub

    Private Sub mnuSignOut_Click(sender As Object, e As EventArgs) Handles mnuSignOut.Click
        ' Closing raises FormClosed, which logs out and exits the whole application. Signing out
        ' therefore ends the program rather than returning to sign-in.
        Close()
    End Sub

#Region "Configure"
    ''' <summary>
    ''' SerialNum 0 makes the configurator start a new configuration.
    ''' </summary>
    Private Sub newConfig(frm As Form)
        ' SerialNum is shared state read by the configurator. It is reset before every
        ' configurator opens, so an earlier serial is never carried in.
        SerialNum = 0
        ' The configurator is modal, so the menu handler waits until it closes before disposing
        ' it.
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub mnuPacific_Click(sender As Object, e As EventArgs) Handles mnuPacific.Click
        newConfig(frmPacific)
    End Sub
    Private Sub mnuHeavy_Click(sender As Object, e As EventArgs) Handles mnuHeavy.Click
        newConfig(frmHeavy)
    End Sub
    Private Sub mnuAtlantic_Click(sender As Object, e As EventArgs) Handles mnuAtlantic.Click
        newConfig(frmAtlantic)
    End Sub
    Private Sub mnuHybrid_Click(sender As Object, e As EventArgs) Handles mnuHybrid.Click
        ' The reset names the series (Product) that its contract lookup reads; the last form closed left its own.
        HybridReset()
        newConfig(frmHybrid)
    End Sub
    Private Sub mnuCaribbean_Click(sender As Object, e As EventArgs) Handles mnuCaribbean.Click
        newConfig(frmCaribbean)
    End Sub
    Private Sub mnuCarHybrid_Click(sender As Object, e As EventArgs) Handles mnuCarHybrid.Click
        newConfig(frmCarHybrid)
    End Sub
    Private Sub mnuGulf_Click(sender As Object, e As EventArgs) Handles mnuGulf.Click
        newConfig(frmGulf)
    End Sub
    Private Sub mnuNiagara_Click(sender As Object, e As EventArgs) Handles mnuNiagara.Click
        newConfig(frmNiagara)
    End Sub
    Private Sub mnuEuroGlide_Click(sender As Object, e As EventArgs) Handles mnuEuroGlide.Click
        newConfig(frmEuroGlide)
    End Sub
    Private Sub mnuEuroBypass_Click(sender As Object, e As EventArgs) Handles mnuEuroBypass.Click
        newConfig(frmEuroBypass)
    End Sub
    Private Sub mnuDirectGlass_Click(sender As Object, e As EventArgs) Handles mnuDirectGlass.Click
        frmDirectGlassItem.ShowDialog()
        frmDirectGlassItem.Dispose()
    End Sub
    Private Sub mnuGlassItem_Click(sender As Object, e As EventArgs) Handles mnuGlassItem.Click
        ' The action is set on the default instance before showing, so the dialog opens in Add
        ' mode.
        frmGlassItem.action = frmGlassItem.formActions.Add
        frmGlassItem.ShowDialog()
        frmGlassItem.Dispose()
    End Sub
    Private Sub mnuCrossRef_Click(sender As Object, e As EventArgs) Handles mnuCrossRef.Click
        frmDirectCrossRef.ShowDialog()
        frmDirectCrossRef.Dispose()
    End Sub
#End Region

#Region "Orders"
    ''' <summary>
    ''' Asks for a configuration serial; returns "" when cancelled or when no such configuration
    ''' exists.
    ''' </summary>
    Private Function askSerial(Optional serial As String = Nothing) As String
        ' When a serial is passed in, no prompt is shown. A cancelled InputBox returns "", which
        ' the next line treats as no serial.
        If serial Is Nothing Then serial = InputBox("Serial Number", Me.Text).Trim
        ' Blank input returns "" silently, with no "not found" message.
        If serial = "" Then Return ""
        ' Non-numeric input skips the database and uses an empty array. For example, "A12" gives
        ' {} and then the not-found message.
        Dim config() As String = If(IsNumeric(serial), dbConfig(serial), {})
        ' OrElse keeps config(0) from being read when the array is empty. A blank first field also
        ' counts as not found.
        If config.Length = 0 OrElse config(0) = "" Then
            MsgBox(String.Format("Configuration {0} not found", serial), MsgBoxStyle.Exclamation)
            Return ""
        End If
        ' Returns the serial as typed, trimmed when it came from the prompt.
        Return serial
    End Function
    Private Sub mnuSearch_Click(sender As Object, e As EventArgs) Handles mnuSearch.Click
        ' Opens without a modal wait, so the default instance stays alive and is not disposed
        ' here.
        frmSearch.Show()
    End Sub
    Private Sub mnuMultiOrder_Click(sender As Object, e As EventArgs) Handles mnuMultiOrder.Click
        ' Spaces are removed before splitting. For example, "101, 102" gives {"101","102"}. Empty
        ' input gives one empty entry, which askSerial rejects without a message.
        Dim serials() As String = Split(InputBox("Serial Numbers, separated by commas", mnuMultiOrder.Text).Replace(" ", ""), ",")
        For Each s In serials
            ' Every serial must pass. The first blank, non-numeric or unknown one ends the handler
            ' before the multi-order form opens.
            If askSerial(s) = "" Then Exit Sub
        Next
        ' The checked array goes over as it is, already free of spaces.
        frmMultiConfigOrder.serials = serials
        frmMultiConfigOrder.ShowDialog()
        frmMultiConfigOrder.Dispose()
    End Sub
    Private Sub mnuStatusChange_Click(sender As Object, e As EventArgs) Handles mnuStatusChange.Click
        Dim serial As String = askSerial()
        If serial = "" Then Exit Sub
        ' askSerial has already checked that the serial is numeric and exists. SerialNum and
        ' MyOrder are filled for frmStatusChange to read.
        SerialNum = CInt(serial)
        MyOrder = dbConfig(serial)
        frmStatusChange.ShowDialog()
        frmStatusChange.Dispose()
        ' Put back to 0, the same value newConfig uses for a new configuration.
        SerialNum = 0
    End Sub
    Private Sub mnuPOD_Click(sender As Object, e As EventArgs) Handles mnuPOD.Click
        Dim serial As String = askSerial()
        If serial = "" Then Exit Sub
        ' Only the serial string is passed. No order is loaded here, unlike status change.
        frmPOD.serial = serial
        frmPOD.ShowDialog()
        frmPOD.Dispose()
    End Sub
    Private Sub mnuProjects_Click(sender As Object, e As EventArgs) Handles mnuProjects.Click
        ' Modeless, like the other dashboards opened with Show. The user can keep using the menu
        ' while it is open.
        frmProjectMain.Show()
    End Sub
#End Region

#Region "Production"
    Private Sub mnuLogistics_Click(sender As Object, e As EventArgs) Handles mnuLogistics.Click
        frmLogisticsDB.Show()
    End Sub
    Private Sub mnuRipped_Click(sender As Object, e As EventArgs) Handles mnuRipped.Click
        frmRipped.Show()
    End Sub
    Private Sub mnuPrintLog_Click(sender As Object, e As EventArgs) Handles mnuPrintLogL.Click, mnuPrintLogT.Click
        ' L = Logistics, T = Tempering.
        frmMyPrintLog.Dept = IIf(sender Is mnuPrintLogL, "L", "T")
        ' The department is set before showing so the log opens for the menu that was clicked.
        frmMyPrintLog.ShowDialog()
        frmMyPrintLog.Dispose()
    End Sub
    Private Sub mnuCutSummary_Click(sender As Object, e As EventArgs) Handles mnuCutSummary.Click
        frmCutSummary.Show()
    End Sub
    Private Sub mnuWIP_Click(sender As Object, e As EventArgs) Handles mnuWIP.Click
        ' Modeless, while the stock WIP below is modal and disposed after use.
        frmWIP_Main.Show()
    End Sub
    Private Sub mnuStockWIP_Click(sender As Object, e As EventArgs) Handles mnuStockWIP.Click
        frmStockWIP.ShowDialog()
        frmStockWIP.Dispose()
    End Sub
    Private Sub mnuBELRATO_Click(sender As Object, e As EventArgs) Handles mnuBELRATO.Click
        frmBELRATO_Main.Show()
    End Sub
    Private Sub mnuBucketBuild_Click(sender As Object, e As EventArgs) Handles mnuBucketBuild.Click
        frmBucketBuild.ShowDialog()
        frmBucketBuild.Dispose()
    End Sub
    Private Sub mnuBucketPieces_Click(sender As Object, e As EventArgs) Handles mnuBucketPieces.Click
        frmBucketPieces.ShowDialog()
        frmBucketPieces.Dispose()
    End Sub
    Private Sub mnuBucketTempering_Click(sender As Object, e As EventArgs) Handles mnuBucketTempering.Click
        frmBucketTempering.ShowDialog()
        frmBucketTempering.Dispose()
    End Sub
#End Region

#Region "Reports"
    ''' <summary>
    ''' Asks for the date range, then shows the report for it.
    ''' </summary>
    Private Sub dateReport(name As String, headers As String, report As Func(Of String, String, String(,)))
        ' The labels and date formats are set on the default instance each time, since the
        ' previous instance was disposed.
        frmDateSelect.dt1Label.Text = "From"
        frmDateSelect.dt2Label.Text = "To"
        frmDateSelect.dt1.CustomFormat = "MM/dd/yyyy"
        frmDateSelect.dt2.CustomFormat = "MM/dd/yyyy"
        frmDateSelect.ShowDialog()
        ' Both dates are read before Dispose, because the values live on the form.
        Dim dt1 As String = frmDateSelect.thisDT1, dt2 As String = frmDateSelect.thisDT2
        frmDateSelect.Dispose()
        ' Nothing was chosen when the window was closed without OK.
        If dt1 = "" Then Exit Sub
        ' The title takes the form "name dt1 - dt2". The report function gets the same two strings
        ' that frmDateSelect returned.
        ShowReport(String.Format("{0} {1} - {2}", name, dt1, dt2), headers, report(dt1, dt2))
    End Sub
    Private Sub mnuReportsPlus_Click(sender As Object, e As EventArgs) Handles mnuReportsPlus.Click
        frmReportsPlus.Show()
    End Sub
    Private Sub mnuRptConfig_Click(sender As Object, e As EventArgs) Handles mnuRptConfig.Click
        ' mnuSummary switches every report that has two variants. A summary uses a fixed title,
        ' and a detail report uses the menu item's own text.
        If mnuSummary.Checked Then dateReport("Configuration Summary", "Created By_90,Configs_60" & prodCols, AddressOf dbConfigSummaryReport) Else dateReport(mnuRptConfig.Text, "Created By_90,Status_90,Product_70,Qty_40,Serial_60,Status Date_120,Order Date_120", AddressOf dbConfigUsageReport)
    End Sub
    Private Sub mnuRptCustConfig_Click(sender As Object, e As EventArgs) Handles mnuRptCustConfig.Click
        If mnuSummary.Checked Then dateReport("Customer Configuration Summary", "Customer_160,Created By_90,Configs_60" & prodCols, AddressOf dbCustConfigSummaryReport) Else dateReport(mnuRptCustConfig.Text, "Customer_160,Created By_90,Status_90,Product_70,Serial_60,Status Date_120,Order Date_120,Team_60", AddressOf dbCustConfigUsageReport)
    End Sub
    Private Sub mnuRptQuotes_Click(sender As Object, e As EventArgs) Handles mnuRptQuotes.Click
        ' The quote summary leads with Location, while most other summaries lead with Customer.
        If mnuSummary.Checked Then dateReport("Quote Summary", "Location_60" & sumCols, AddressOf dbQuoteSummaryReport) Else dateReport(mnuRptQuotes.Text, "Created_120,Created By_90,Location_60,Product_70,Qty_40,BOM Price_70", AddressOf dbQuoteReport)
    End Sub
    Private Sub mnuRptOrders_Click(sender As Object, e As EventArgs) Handles mnuRptOrders.Click
        If mnuSummary.Checked Then
            dateReport("Order Summary", "Customer_160" & sumCols, AddressOf dbOrderSummaryReport)
        Else
            dateReport(mnuRptOrders.Text, "Created By_90,Serial_60,Product_70,Color_60,Glass_60,PO_90,Customer_160,Qty_40,Price_70,Ordered_70,Order ID_70,QT SO_45,Order Date_120,Build At_55,Track_45,Lead Time_60,Priority_55,Addon_50,Transfer Date_80,Transfer_60,Route_60,Ship Date_70,SB SO_45,Glass Prod_70,Lites_40,Door Type_70,Team_60,Order By_80,Height_50,Fab Stock_55,Project_50,RMA_60,NORREVO_55", AddressOf dbOrderReport)
        End If
    End Sub
    Private Sub mnuRptShip_Click(sender As Object, e As EventArgs) Handles mnuRptShip.Click
        ' The ship report has only a detail form, so mnuSummary has no effect on it.
        dateReport(mnuRptShip.Text, "Created By_90,Serial_60,Product_70,Door Type_70,Color_60,Height_50,QT SO_45,SB SO_45,Customer_160,PO_90,Qty_40,Price_70,Order By_80,Build At_55,Ordered_120,Transfer_60,Transfer Date_120,Ship Date_70,Route_60,Glass Prod_120,Lites_40,Shipped_120,Team_60,Project_50", AddressOf dbShipReport)
    End Sub
    Private Sub mnuRptQuoteToOrder_Click(sender As Object, e As EventArgs) Handles mnuRptQuoteToOrder.Click
        ' The detail form reuses orderCols. The summary shares the Customer plus sumCols layout
        ' used for orders and submit to order.
        If mnuSummary.Checked Then dateReport("Quote to Order Summary", "Customer_160" & sumCols, AddressOf dbQuoteToOrderSummaryReport) Else dateReport(mnuRptQuoteToOrder.Text, orderCols, AddressOf dbQuoteToOrderReport)
    End Sub
    Private Sub mnuRptSubmitToOrder_Click(sender As Object, e As EventArgs) Handles mnuRptSubmitToOrder.Click
        If mnuSummary.Checked Then dateReport("Submit to Order Summary", "Customer_160" & sumCols, AddressOf dbSubmitToOrderSummaryReport) Else dateReport(mnuRptSubmitToOrder.Text, "Created By_90,Serial_60,Product_70,Color_60,PO_90,Customer_160,Qty_40,Price_70,Ordered_120,Order ID_70,SB SO_45,Order Date_120", AddressOf dbSubmitToOrderReport)
    End Sub
    Private Sub mnuRptETA_Click(sender As Object, e As EventArgs) Handles mnuRptETA.Click
        ' The ETA summary puts Ship Date between the customer and the shared summary columns.
        If mnuSummary.Checked Then dateReport("Order ETA Summary", "Customer_160,Ship Date_70" & sumCols, AddressOf dbOrderETASummaryReport) Else dateReport(mnuRptETA.Text, "Serial_60,Customer_160,Product_70,Qty_40,Price_70,Build At_55,Route_60,Team_60,Order Date_120,Ship Date_70", AddressOf dbOrderETAReport)
    End Sub
    Private Sub mnuRptPriceVar_Click(sender As Object, e As EventArgs) Handles mnuRptPriceVar.Click
        ' Price variance and NORREVO have only a detail form, so mnuSummary is ignored for both.
        dateReport(mnuRptPriceVar.Text, "Serial_60,Order Date_120,Customer_160,Product_70,Qty_40,BOM Price_70,User Price_70,Variance_70,Reason_200,Order By_80", AddressOf dbOrderPriceVariance)
    End Sub
    Private Sub mnuRptNorrevo_Click(sender As Object, e As EventArgs) Handles mnuRptNorrevo.Click
        dateReport(mnuRptNorrevo.Text, "Location_60,Customer_60,Customer Name_160,NORREVO Qty_80,Lites_60", AddressOf dbNorrevoOrderedReport)
    End Sub
    Private Sub mnuRpt3rd_Click(sender As Object, e As EventArgs) Handles mnuRpt3rd.Click
        ' The third party summary has its own full column list rather than sumCols.
        If mnuSummary.Checked Then dateReport("Third Party Summary", "Vendor_120,Vendor PO_90,Tracking ID_90,Location_60,Lines_40,Part Cost_70,Customer Cost_80,Entered_120,Needed_120", AddressOf db3rdSummaryReport) Else dateReport(mnuRpt3rd.Text, "Serial_60,Line_40,Vendor_120,Vendor PO_90,Tracking ID_90,Location_60,Customer_60,Part_100,Qty_40,Part Cost_70,List Price_70,Customer Cost_80,Entered_120,Needed_120,Comments_200", AddressOf db3rdDetailReport)
    End Sub
    Private Sub mnuRptProjects_Click(sender As Object, e As EventArgs) Handles mnuRptProjects.Click
        If mnuSummary.Checked Then dateReport("Project Summary", "Team_90" & sumCols, AddressOf dbProjectSummaryReport) Else dateReport(mnuRptProjects.Text, "Serial_60,Project_60,Project Name_160,Customer_160,Team_60,Product_70,Qty_40,Value_80,Order Date_120", AddressOf dbProjectReport)
    End Sub
    Private Sub mnuRptUsers_Click(sender As Object, e As EventArgs) Handles mnuRptUsers.Click
        ' These reports take no date range, so they skip dateReport and call ShowReport at once.
        ShowReport(mnuRptUsers.Text, "Role_130,User ID_90,Full Name_150,Location_60,Account_70,Customer_160,Last Login_120", dbUserReport())
    End Sub
    Private Sub mnuRptCustomers_Click(sender As Object, e As EventArgs) Handles mnuRptCustomers.Click
        ShowReport(mnuRptCustomers.Text, "Number_60,Customer_160,Company_160,Location_60,Team_60,Route_60,Shipping_90,Route Num_70,Itemize_50,Email_160,Framed_50,Semi_50,Heavy_50,Address ID_70,Address 1_160,Address 2_120,City_100,State_45,Zip_60", dbCustomerReport())
    End Sub
    Private Sub mnuRptMultipliers_Click(sender As Object, e As EventArgs) Handles mnuRptMultipliers.Click
        ShowReport(mnuRptMultipliers.Text, "Number_60,Customer_160,Company_160,Framed_60,Semi_60,Heavy_60", dbCustomerMultReport())
    End Sub
    Private Sub mnuRptParts_Click(sender As Object, e As EventArgs) Handles mnuRptParts.Click
        ShowReport(mnuRptParts.Text, "Internal ID_70,Item_120,Description_250,UOM_45,Price_70,Group_60,Color_50", dbPartMaster())
    End Sub
    Private Sub mnuRptGrid_Click(sender As Object, e As EventArgs) Handles mnuRptGrid.Click
        ShowReport(mnuRptGrid.Text, "Part_120,Description_250,Price_70", dbGridPrice())
    End Sub
    Private Sub mnuRptPrintLog_Click(sender As Object, e As EventArgs) Handles mnuRptPrintLog.Click
        dateReport(mnuRptPrintLog.Text, "Serial_60,Time_130,Message_400", AddressOf dbPrintLog)
    End Sub
    Private Sub mnuRptErrorLog_Click(sender As Object, e As EventArgs) Handles mnuRptErrorLog.Click
        dateReport(mnuRptErrorLog.Text, "Serial_60,User_90,Time_130,Code_60,Message_400", AddressOf dbErrorLog)
    End Sub
    Private Sub mnuRptTransLog_Click(sender As Object, e As EventArgs) Handles mnuRptTransLog.Click
        dateReport(mnuRptTransLog.Text, "Serial_60,Item_120,Type_70,Build At_55,Ship At_55,NS ID_70,NS Name_100,Time_130,Qty_40,Item Type_60,Qty Done_60,Location_60,Bin_50,User_90,Due_120,SqFt_50", AddressOf dbTransLog)
    End Sub
    Private Sub mnuRptScanLog_Click(sender As Object, e As EventArgs) Handles mnuRptScanLog.Click
        dateReport(mnuRptScanLog.Text, "Serial_60,User_90,Time_130,Item_100,Event_200,BELRATO ID_70,BELRATO Event_100,Rack_60", AddressOf dbScanLog)
    End Sub
#End Region

#Region "Admin"
    ''' <summary>
    ''' Picks a customer from any branch; False when none was picked.
    ''' </summary>
    Private Function pickCustomer() As Boolean
        ' Cleared first so that a customer left over from an earlier pick cannot count as a new
        ' one. Success means customer is set again after the dialog.
        customer = Nothing
        ' "All" is the value that lets the picker offer customers from any branch.
        frmCustomer.cloc = "All"
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        Return customer IsNot Nothing
    End Function
    Private Sub mnuUsers_Click(sender As Object, e As EventArgs) Handles mnuUsers.Click
        frmSystem_Users.ShowDialog()
        frmSystem_Users.Dispose()
    End Sub
    Private Sub mnuContracts_Click(sender As Object, e As EventArgs) Handles mnuContracts.Click
        frmContracts.ShowDialog()
        frmContracts.Dispose()
    End Sub
    Private Sub mnuCustPrice_Click(sender As Object, e As EventArgs) Handles mnuCustPrice.Click
        If Not pickCustomer() Then Exit Sub
        ' Here customer(0) is used as the customer number and customer(1) as the name. Both are
        ' copied before the shared value is cleared.
        frmCustomerPriceMaintenance.cust = customer(0)
        frmCustomerPriceMaintenance.custName = customer(1)
        customer = Nothing
        frmCustomerPriceMaintenance.ShowDialog()
        frmCustomerPriceMaintenance.Dispose()
    End Sub
    Private Sub mnuParts_Click(sender As Object, e As EventArgs) Handles mnuParts.Click
        frmPartsMaintenance.ShowDialog()
        frmPartsMaintenance.Dispose()
    End Sub
    Private Sub mnuDirectSettings_Click(sender As Object, e As EventArgs) Handles mnuDirectSettings.Click
        frmDirectSettings.ShowDialog()
        frmDirectSettings.Dispose()
    End Sub
    Private Sub mnuDirectDefaults_Click(sender As Object, e As EventArgs) Handles mnuDirectDefaults.Click
        If Not pickCustomer() Then Exit Sub
        ' Only the customer number is needed here. The shared value is cleared straight after, as
        ' in the price maintenance handler.
        frmDirectDefaults.CustomerNumber = customer(0)
        customer = Nothing
        frmDirectDefaults.ShowDialog()
        frmDirectDefaults.Dispose()
    End Sub
#End Region

#Region "Help"
    Private Sub mnuHelpSearch_Click(sender As Object, e As EventArgs) Handles mnuHelpSearch.Click
        frmHelpSearch.Show()
    End Sub
    Private Sub mnuNotes_Click(sender As Object, e As EventArgs) Handles mnuNotes.Click
        ' False marks a manual opening, as opposed to the new-version opening in frmMain_Shown.
        weeklyUpdate = False
        frmProgramNotes.ShowDialog()
        frmProgramNotes.Dispose()
    End Sub
    Private Sub mnuSecurity_Click(sender As Object, e As EventArgs) Handles mnuSecurity.Click
        ' The same security dialog that frmMain_Shown opens when a question is missing, here
        ' opened on request.
        frmSecurity.ShowDialog()
        frmSecurity.Dispose()
    End Sub
#End Region
End Class
