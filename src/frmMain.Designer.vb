<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuConfigure = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPacific = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeavy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAtlantic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHybrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCaribbean = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCarHybrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGulf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNiagara = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEuroGlide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEuroBypass = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDirectGlass = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlassItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCrossRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOrders = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMultiOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatusChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPOD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProjects = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProduction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogistics = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRipped = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintLogL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintLogT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCutSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWIP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStockWIP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBELRATO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBucketBuild = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBucketPieces = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBucketTempering = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsPlus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptCustConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptQuotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptOrders = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptShip = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptQuoteToOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptSubmitToOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptETA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptPriceVar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptNorrevo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRpt3rd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptProjects = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRptUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptCustomers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptMultipliers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptParts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRptPrintLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptErrorLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptTransLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptScanLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdmin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContracts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustPrice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuParts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDirectSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDirectDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSecurity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSignOut = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.statusLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConfigure, Me.mnuOrders, Me.mnuProduction, Me.mnuReports, Me.mnuAdmin, Me.mnuHelp, Me.mnuSignOut})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(640, 24)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuConfigure
        '
        Me.mnuConfigure.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPacific, Me.mnuHeavy, Me.mnuAtlantic, Me.mnuHybrid, Me.mnuCaribbean, Me.mnuCarHybrid, Me.mnuGulf, Me.mnuNiagara, Me.mnuEuroGlide, Me.mnuEuroBypass, Me.mnuDirectGlass, Me.mnuGlassItem, Me.mnuCrossRef})
        Me.mnuConfigure.Name = "mnuConfigure"
        Me.mnuConfigure.Text = "Configure"
        '
        'mnuPacific
        '
        Me.mnuPacific.Name = "mnuPacific"
        Me.mnuPacific.Text = "Pacific"
        '
        'mnuHeavy
        '
        Me.mnuHeavy.Name = "mnuHeavy"
        Me.mnuHeavy.Text = "Pacific Heavy Glass"
        '
        'mnuAtlantic
        '
        Me.mnuAtlantic.Name = "mnuAtlantic"
        Me.mnuAtlantic.Text = "Atlantic"
        '
        'mnuHybrid
        '
        Me.mnuHybrid.Name = "mnuHybrid"
        Me.mnuHybrid.Text = "Atl-Hybrid"
        '
        'mnuCaribbean
        '
        Me.mnuCaribbean.Name = "mnuCaribbean"
        Me.mnuCaribbean.Text = "Caribbean"
        '
        'mnuCarHybrid
        '
        Me.mnuCarHybrid.Name = "mnuCarHybrid"
        Me.mnuCarHybrid.Text = "Car-Hybrid"
        '
        'mnuGulf
        '
        Me.mnuGulf.Name = "mnuGulf"
        Me.mnuGulf.Text = "Gulf"
        '
        'mnuNiagara
        '
        Me.mnuNiagara.Name = "mnuNiagara"
        Me.mnuNiagara.Text = "Niagara"
        '
        'mnuEuroGlide
        '
        Me.mnuEuroGlide.Name = "mnuEuroGlide"
        Me.mnuEuroGlide.Text = "Euro Glide"
        '
        'mnuEuroBypass
        '
        Me.mnuEuroBypass.Name = "mnuEuroBypass"
        Me.mnuEuroBypass.Text = "Euro Bypass"
        '
        'mnuDirectGlass
        '
        Me.mnuDirectGlass.Name = "mnuDirectGlass"
        Me.mnuDirectGlass.Text = "Direct Glass Item"
        '
        'mnuGlassItem
        '
        Me.mnuGlassItem.Name = "mnuGlassItem"
        Me.mnuGlassItem.Text = "Glass Only Item"
        '
        'mnuCrossRef
        '
        Me.mnuCrossRef.Name = "mnuCrossRef"
        Me.mnuCrossRef.Text = "Direct Glass Cross Reference"
        '
        'mnuOrders
        '
        Me.mnuOrders.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSearch, Me.mnuMultiOrder, Me.mnuStatusChange, Me.mnuPOD, Me.mnuProjects})
        Me.mnuOrders.Name = "mnuOrders"
        Me.mnuOrders.Text = "Orders"
        '
        'mnuSearch
        '
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.Text = "Search"
        '
        'mnuMultiOrder
        '
        Me.mnuMultiOrder.Name = "mnuMultiOrder"
        Me.mnuMultiOrder.Text = "Multi Config Order"
        '
        'mnuStatusChange
        '
        Me.mnuStatusChange.Name = "mnuStatusChange"
        Me.mnuStatusChange.Text = "Status Change"
        '
        'mnuPOD
        '
        Me.mnuPOD.Name = "mnuPOD"
        Me.mnuPOD.Text = "Proof of Delivery"
        '
        'mnuProjects
        '
        Me.mnuProjects.Name = "mnuProjects"
        Me.mnuProjects.Text = "Projects"
        '
        'mnuProduction
        '
        Me.mnuProduction.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLogistics, Me.mnuRipped, Me.mnuPrintLogL, Me.mnuPrintLogT, Me.mnuCutSummary, Me.mnuWIP, Me.mnuStockWIP, Me.mnuBELRATO, Me.mnuBucketBuild, Me.mnuBucketPieces, Me.mnuBucketTempering})
        Me.mnuProduction.Name = "mnuProduction"
        Me.mnuProduction.Text = "Production"
        '
        'mnuLogistics
        '
        Me.mnuLogistics.Name = "mnuLogistics"
        Me.mnuLogistics.Text = "Logistics Dashboard"
        '
        'mnuRipped
        '
        Me.mnuRipped.Name = "mnuRipped"
        Me.mnuRipped.Text = "Ripped Dashboard"
        '
        'mnuPrintLogL
        '
        Me.mnuPrintLogL.Name = "mnuPrintLogL"
        Me.mnuPrintLogL.Text = "Logistics Print Log"
        '
        'mnuPrintLogT
        '
        Me.mnuPrintLogT.Name = "mnuPrintLogT"
        Me.mnuPrintLogT.Text = "Tempering Print Log"
        '
        'mnuCutSummary
        '
        Me.mnuCutSummary.Name = "mnuCutSummary"
        Me.mnuCutSummary.Text = "Cut Summary"
        '
        'mnuWIP
        '
        Me.mnuWIP.Name = "mnuWIP"
        Me.mnuWIP.Text = "WIP Management"
        '
        'mnuStockWIP
        '
        Me.mnuStockWIP.Name = "mnuStockWIP"
        Me.mnuStockWIP.Text = "Stock WIP Items"
        '
        'mnuBELRATO
        '
        Me.mnuBELRATO.Name = "mnuBELRATO"
        Me.mnuBELRATO.Text = "BELRATO"
        '
        'mnuBucketBuild
        '
        Me.mnuBucketBuild.Name = "mnuBucketBuild"
        Me.mnuBucketBuild.Text = "Built Door Buckets"
        '
        'mnuBucketPieces
        '
        Me.mnuBucketPieces.Name = "mnuBucketPieces"
        Me.mnuBucketPieces.Text = "Unit Piece Count Buckets"
        '
        'mnuBucketTempering
        '
        Me.mnuBucketTempering.Name = "mnuBucketTempering"
        Me.mnuBucketTempering.Text = "Tempering Buckets"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSummary, Me.ToolStripSeparator1, Me.mnuReportsPlus, Me.mnuRptConfig, Me.mnuRptCustConfig, Me.mnuRptQuotes, Me.mnuRptOrders, Me.mnuRptShip, Me.mnuRptQuoteToOrder, Me.mnuRptSubmitToOrder, Me.mnuRptETA, Me.mnuRptPriceVar, Me.mnuRptNorrevo, Me.mnuRpt3rd, Me.mnuRptProjects, Me.ToolStripSeparator2, Me.mnuRptUsers, Me.mnuRptCustomers, Me.mnuRptMultipliers, Me.mnuRptParts, Me.mnuRptGrid, Me.ToolStripSeparator3, Me.mnuRptPrintLog, Me.mnuRptErrorLog, Me.mnuRptTransLog, Me.mnuRptScanLog})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Text = "Reports"
        '
        'mnuSummary
        '
        Me.mnuSummary.CheckOnClick = True
        Me.mnuSummary.Name = "mnuSummary"
        Me.mnuSummary.Text = "Summary Totals"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'mnuReportsPlus
        '
        Me.mnuReportsPlus.Name = "mnuReportsPlus"
        Me.mnuReportsPlus.Text = "Customer Pricing && Change Reports"
        '
        'mnuRptConfig
        '
        Me.mnuRptConfig.Name = "mnuRptConfig"
        Me.mnuRptConfig.Text = "Configuration Usage"
        '
        'mnuRptCustConfig
        '
        Me.mnuRptCustConfig.Name = "mnuRptCustConfig"
        Me.mnuRptCustConfig.Text = "Customer Configuration Usage"
        '
        'mnuRptQuotes
        '
        Me.mnuRptQuotes.Name = "mnuRptQuotes"
        Me.mnuRptQuotes.Text = "Quotes"
        '
        'mnuRptOrders
        '
        Me.mnuRptOrders.Name = "mnuRptOrders"
        Me.mnuRptOrders.Text = "Orders"
        '
        'mnuRptShip
        '
        Me.mnuRptShip.Name = "mnuRptShip"
        Me.mnuRptShip.Text = "Shipped Orders"
        '
        'mnuRptQuoteToOrder
        '
        Me.mnuRptQuoteToOrder.Name = "mnuRptQuoteToOrder"
        Me.mnuRptQuoteToOrder.Text = "Quote to Order"
        '
        'mnuRptSubmitToOrder
        '
        Me.mnuRptSubmitToOrder.Name = "mnuRptSubmitToOrder"
        Me.mnuRptSubmitToOrder.Text = "Submit to Order"
        '
        'mnuRptETA
        '
        Me.mnuRptETA.Name = "mnuRptETA"
        Me.mnuRptETA.Text = "Order ETA"
        '
        'mnuRptPriceVar
        '
        Me.mnuRptPriceVar.Name = "mnuRptPriceVar"
        Me.mnuRptPriceVar.Text = "Order Price Variance"
        '
        'mnuRptNorrevo
        '
        Me.mnuRptNorrevo.Name = "mnuRptNorrevo"
        Me.mnuRptNorrevo.Text = "NORREVO Ordered"
        '
        'mnuRpt3rd
        '
        Me.mnuRpt3rd.Name = "mnuRpt3rd"
        Me.mnuRpt3rd.Text = "Third Party"
        '
        'mnuRptProjects
        '
        Me.mnuRptProjects.Name = "mnuRptProjects"
        Me.mnuRptProjects.Text = "Projects"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'mnuRptUsers
        '
        Me.mnuRptUsers.Name = "mnuRptUsers"
        Me.mnuRptUsers.Text = "Users"
        '
        'mnuRptCustomers
        '
        Me.mnuRptCustomers.Name = "mnuRptCustomers"
        Me.mnuRptCustomers.Text = "Customers"
        '
        'mnuRptMultipliers
        '
        Me.mnuRptMultipliers.Name = "mnuRptMultipliers"
        Me.mnuRptMultipliers.Text = "Customer Multipliers"
        '
        'mnuRptParts
        '
        Me.mnuRptParts.Name = "mnuRptParts"
        Me.mnuRptParts.Text = "Part Master"
        '
        'mnuRptGrid
        '
        Me.mnuRptGrid.Name = "mnuRptGrid"
        Me.mnuRptGrid.Text = "Grid Prices"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'mnuRptPrintLog
        '
        Me.mnuRptPrintLog.Name = "mnuRptPrintLog"
        Me.mnuRptPrintLog.Text = "Print Log"
        '
        'mnuRptErrorLog
        '
        Me.mnuRptErrorLog.Name = "mnuRptErrorLog"
        Me.mnuRptErrorLog.Text = "Error Log"
        '
        'mnuRptTransLog
        '
        Me.mnuRptTransLog.Name = "mnuRptTransLog"
        Me.mnuRptTransLog.Text = "Transaction Log"
        '
        'mnuRptScanLog
        '
        Me.mnuRptScanLog.Name = "mnuRptScanLog"
        Me.mnuRptScanLog.Text = "Scan Log"
        '
        'mnuAdmin
        '
        Me.mnuAdmin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUsers, Me.mnuContracts, Me.mnuCustPrice, Me.mnuParts, Me.mnuDirectSettings, Me.mnuDirectDefaults})
        Me.mnuAdmin.Name = "mnuAdmin"
        Me.mnuAdmin.Text = "Admin"
        '
        'mnuUsers
        '
        Me.mnuUsers.Name = "mnuUsers"
        Me.mnuUsers.Text = "Users"
        '
        'mnuContracts
        '
        Me.mnuContracts.Name = "mnuContracts"
        Me.mnuContracts.Text = "Contracts"
        '
        'mnuCustPrice
        '
        Me.mnuCustPrice.Name = "mnuCustPrice"
        Me.mnuCustPrice.Text = "Customer Price Maintenance"
        '
        'mnuParts
        '
        Me.mnuParts.Name = "mnuParts"
        Me.mnuParts.Text = "Parts Maintenance"
        '
        'mnuDirectSettings
        '
        Me.mnuDirectSettings.Name = "mnuDirectSettings"
        Me.mnuDirectSettings.Text = "Direct Glass Settings"
        '
        'mnuDirectDefaults
        '
        Me.mnuDirectDefaults.Name = "mnuDirectDefaults"
        Me.mnuDirectDefaults.Text = "Direct Glass Defaults"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpSearch, Me.mnuNotes, Me.mnuSecurity})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpSearch
        '
        Me.mnuHelpSearch.Name = "mnuHelpSearch"
        Me.mnuHelpSearch.Text = "Help Search"
        '
        'mnuNotes
        '
        Me.mnuNotes.Name = "mnuNotes"
        Me.mnuNotes.Text = "Release Notes"
        '
        'mnuSecurity
        '
        Me.mnuSecurity.Name = "mnuSecurity"
        Me.mnuSecurity.Text = "Security Questions"
        '
        'mnuSignOut
        '
        Me.mnuSignOut.Name = "mnuSignOut"
        Me.mnuSignOut.Text = "Sign Out"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusLbl})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 138)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(640, 22)
        Me.StatusStrip.TabIndex = 1
        Me.StatusStrip.Text = "StatusStrip"
        '
        'statusLbl
        '
        Me.statusLbl.Name = "statusLbl"
        Me.statusLbl.Size = New System.Drawing.Size(625, 17)
        Me.statusLbl.Spring = True
        Me.statusLbl.Text = "Status"
        Me.statusLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 160)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QE Creator"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuConfigure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPacific As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHeavy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAtlantic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHybrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCaribbean As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCarHybrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGulf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNiagara As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEuroGlide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEuroBypass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDirectGlass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGlassItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCrossRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOrders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMultiOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStatusChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPOD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProjects As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLogistics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRipped As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintLogL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintLogT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCutSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWIP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStockWIP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBELRATO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBucketBuild As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBucketPieces As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBucketTempering As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReportsPlus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptCustConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptQuotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptOrders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptShip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptQuoteToOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptSubmitToOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptETA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptPriceVar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptNorrevo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRpt3rd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptProjects As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRptUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptCustomers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptMultipliers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptParts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRptPrintLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptErrorLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptTransLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRptScanLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdmin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContracts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustPrice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuParts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDirectSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDirectDefaults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSecurity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSignOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents statusLbl As System.Windows.Forms.ToolStripStatusLabel
End Class
