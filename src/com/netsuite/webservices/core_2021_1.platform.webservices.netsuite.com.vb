Namespace com.netsuite.webservices
    
    ' Types that the generated proxy and the program name but no other file of this folder declares,
    ' written in the same generated form (schema namespace core, types.core).
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Account)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AdvInterCompanyJournalEntry)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AssemblyBuild)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AssemblyItem)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AssemblyUnbuild)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingAccount)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Bin)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BinTransfer)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BinWorksheet)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BudgetCategory)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignAudience)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignCategory)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignChannel)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignFamily)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignOffer)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignSearchEngine)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignSubscription)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignVertical)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactCategory)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactRole)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CostCategory)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CurrencyRate)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomPurchase)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Customer)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerCategory)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerMessage)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DescriptionItem)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntityGroup)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ExpenseCategory)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GeneralToken)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InterCompanyJournalEntry)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryAdjustment)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryDetail)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryItem)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryNumber)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryTransfer)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemFulfillment)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemGroup)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemReceipt)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemRevision)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobStatus)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LandedCost)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LeadSource)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerchandiseHierarchyNode)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Nexus)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OtherNameCategory)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaycheckJournal)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentCardToken)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PeriodEndJournal)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PricingGroup)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PromotionCode)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PurchaseRequisition)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReturnAuthorization)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecSchedule)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesOrder)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesRole)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesTaxItem)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(StatisticalJournalEntry)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaxGroup)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaxType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Term)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeEntry)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeSheet)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TransferOrder)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSubsidiaryRelationship)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WinLossReason)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WorkOrder)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WorkOrderClose)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WorkOrderCompletion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WorkOrderIssue)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public MustInherit Class Record
    End Class
    
    ''' <summary>
    ''' Abstract root for search criteria sent as XML. XmlSerializer cannot create a MustInherit
    ''' type, so an element typed as SearchRecord only round-trips when its xsi:type names one of
    ''' the types listed below. Writing an instance of an unlisted subclass through a SearchRecord
    ''' member throws InvalidOperationException. Most entries come in pairs, a plain and an Advanced
    ''' form. SearchRecordBasic and CustomSearchJoin, both derived from SearchRecord in this file,
    ''' are also on the list. The class declares no members of its own, so every value that reaches
    ''' the XML lives on a derived type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountingPeriodSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountingPeriodSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingAccountSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingAccountSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingScheduleSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingScheduleSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BinSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BinSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BudgetSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BudgetSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CalendarEventSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CalendarEventSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ChargeSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ChargeSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsolidatedExchangeRateSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsolidatedExchangeRateSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactCategorySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactCategorySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactRoleSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactRoleSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CostCategorySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CostCategorySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CouponCodeSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CouponCodeSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CurrencyRateSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CurrencyRateSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomListSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomListSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomRecordSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomRecordSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomSearchJoin)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerCategorySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerCategorySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerMessageSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerMessageSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerStatusSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerStatusSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSubsidiaryRelationshipSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSubsidiaryRelationshipSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EmployeeSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EmployeeSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntityGroupSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntityGroupSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ExpenseCategorySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ExpenseCategorySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FairValuePriceSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FairValuePriceSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FileSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FileSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FolderSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FolderSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GiftCertificateSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GiftCertificateSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(HcmJobSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(HcmJobSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InboundShipmentSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InboundShipmentSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryNumberSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryNumberSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IssueSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IssueSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemDemandPlanSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemDemandPlanSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemRevisionSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemRevisionSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemSupplyPlanSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemSupplyPlanSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobStatusSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobStatusSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobTypeSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobTypeSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingCostTemplateSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingCostTemplateSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingOperationTaskSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingRoutingSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingRoutingSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerchandiseHierarchyNodeSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerchandiseHierarchyNodeSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MessageSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MessageSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NexusSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NexusSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteTypeSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteTypeSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OriginatingLeadSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OtherNameCategorySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OtherNameCategorySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerCategorySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerCategorySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentInstrumentSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentInstrumentSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentMethodSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentMethodSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentOptionSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentOptionSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PayrollItemSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PayrollItemSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PhoneCallSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PhoneCallSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PriceLevelSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PriceLevelSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PricingGroupSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PricingGroupSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProjectTaskSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProjectTaskSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PromotionCodeSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PromotionCodeSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResourceAllocationSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecScheduleSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecScheduleSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecTemplateSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecTemplateSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesRoleSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesRoleSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchRecordBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SiteCategorySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SiteCategorySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SubsidiarySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SubsidiarySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaskSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaskSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TermSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TermSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeEntrySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeEntrySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeSheetSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeSheetSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TransactionSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UnitsTypeSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UnitsTypeSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorCategorySearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorCategorySearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSubsidiaryRelationshipSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSubsidiaryRelationshipSearchAdvanced)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WinLossReasonSearch)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WinLossReasonSearchAdvanced)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public MustInherit Class SearchRecord
    End Class
    
    ''' <summary>
    ''' Second level of the search criteria hierarchy. It is abstract, like its parent, so the
    ''' xsi:type on an incoming element must still name a concrete type. SearchRecord's include list
    ''' names this class, so a serializer built for a SearchRecord member also imports this type and
    ''' the Basic types named in its own XmlInclude attributes. The set here is not a copy of the
    ''' SearchRecord set. AddressSearchBasic, EntitySearchBasic and LocationSearchBasic, for
    ''' example, appear only here, so a class must be added to the list on the base it actually
    ''' derives from.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountingPeriodSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AddressSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingAccountSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingScheduleSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BinSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BudgetSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CalendarEventSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ChargeSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ClassificationSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsolidatedExchangeRateSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactCategorySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactRoleSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CostCategorySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CouponCodeSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CurrencyRateSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomListSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomRecordSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerCategorySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerMessageSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerStatusSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSubsidiaryRelationshipSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DepartmentSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EmployeeSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntityGroupSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntitySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntityTaxRegistrationSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ExpenseCategorySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FairValuePriceSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FileSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FolderSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GiftCertificateSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GroupMemberSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(HcmJobSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InboundShipmentSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryDetailSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryNumberSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IssueSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemDemandPlanSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemRevisionSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemSupplyPlanSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobStatusSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobTypeSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LocationSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingCostTemplateSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingOperationTaskSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingRoutingSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerchandiseHierarchyNodeSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MessageSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MseSubsidiarySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NexusSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteTypeSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OpportunitySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OriginatingLeadSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OtherNameCategorySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerCategorySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentInstrumentSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentMethodSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentOptionSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PayrollItemSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PhoneCallSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PriceLevelSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PricingGroupSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PricingSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProjectTaskAssignmentSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProjectTaskSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PromotionCodeSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResourceAllocationSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecScheduleSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecTemplateSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesRoleSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SiteCategorySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SubsidiarySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SupportCaseSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaskSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaxGroupSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TermSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeBillSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeEntrySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeSheetSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TransactionSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UnitsTypeSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UsageSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorCategorySearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSubsidiaryRelationshipSearchBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WinLossReasonSearchBasic)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public MustInherit Class SearchRecordBasic
        Inherits SearchRecord
    End Class
    
    ''' <summary>
    ''' Abstract element type of SearchResult.searchRowList. Each &lt;searchRow&gt; child in a
    ''' response carries an xsi:type, and the serializer can only build the row when that name
    ''' matches one of the types included here. Any other name, or one of these names in another
    ''' namespace, makes deserialization fail with InvalidOperationException. SearchRowBasic is on
    ''' the list and derives from this class below. Like SearchRecord, it adds no members, so a
    ''' row's content is whatever its concrete subclass declares.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountingPeriodSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountingTransactionSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingAccountSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingScheduleSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BinSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BomRevisionSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BomSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BudgetSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ClassificationSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsolidatedExchangeRateSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactCategorySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactRoleSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CostCategorySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CouponCodeSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CurrencyRateSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomListSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomRecordSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerCategorySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerMessageSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerStatusSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSubsidiaryRelationshipSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DepartmentSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EmployeeSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntityGroupSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ExpenseCategorySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FairValuePriceSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GiftCertificateSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GlobalAccountMappingSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(HcmJobSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InboundShipmentSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryNumberSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemAccountMappingSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemRevisionSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobStatusSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobTypeSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerchandiseHierarchyNodeSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MessageSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NexusSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteTypeSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OriginatingLeadSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OtherNameCategorySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerCategorySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaycheckSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentInstrumentSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentMethodSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentOptionSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PayrollItemSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PhoneCallSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PriceLevelSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PricingGroupSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProjectTaskSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PromotionCodeSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecScheduleSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecTemplateSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesRoleSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesTaxItemSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SiteCategorySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SubsidiarySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaskSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaxGroupSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaxTypeSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TermSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeEntrySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeSheetSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UnitsTypeSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UsageSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorCategorySearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSearchRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WinLossReasonSearchRow)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public MustInherit Class SearchRow
    End Class
    
    ''' <summary>
    ''' Intermediate abstract row type under SearchRow, paired with SearchRecordBasic on the
    ''' criteria side. SearchRow includes it, so rows typed by the Basic names listed here can be
    ''' read through SearchResult.searchRowList. Adding a Basic row class only to this list, and not
    ''' deriving it from this class, gives a serializer error at construction time, because
    ''' XmlInclude requires the named type to derive from the annotated one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountingPeriodSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AccountingTransactionSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AddressSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AssemblyItemBomSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingAccountSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BillingScheduleSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BinSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BomRevisionComponentSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BomRevisionSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BomSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BudgetSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CalendarEventSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CampaignSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ChargeSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ClassificationSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsolidatedExchangeRateSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactCategorySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactRoleSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CostCategorySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CouponCodeSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CurrencyRateSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomListSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomRecordSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerCategorySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerMessageSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerStatusSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerSubsidiaryRelationshipSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DepartmentSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EmployeeSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntityGroupSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntitySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EntityTaxRegistrationSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ExpenseCategorySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FairValuePriceSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FileSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FolderSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GiftCertificateSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GlobalAccountMappingSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(HcmJobSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryDetailSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryNumberBinSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InventoryNumberSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IssueSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemAccountMappingSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemBinNumberSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemDemandPlanSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemRevisionSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemSupplyPlanSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobStatusSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JobTypeSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LocationSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingCostTemplateSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingOperationTaskSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManufacturingRoutingSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerchandiseHierarchyNodeSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MessageSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MseSubsidiarySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NexusSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NoteTypeSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OpportunitySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OriginatingLeadSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OtherNameCategorySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerCategorySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PartnerSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaycheckSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentInstrumentSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentMethodSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PaymentOptionSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PayrollItemSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PhoneCallSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PriceLevelSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PricingGroupSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PricingSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProjectTaskAssignmentSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProjectTaskSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PromotionCodeSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResourceAllocationSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecScheduleSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RevRecTemplateSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesRoleSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesTaxItemSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SiteCategorySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SolutionSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SubsidiarySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SupportCaseSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaskSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaxGroupSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaxTypeSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TermSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeBillSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeEntrySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TimeSheetSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TopicSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TransactionSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UnitsTypeSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UsageSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorCategorySearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VendorSubsidiaryRelationshipSearchRowBasic)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WinLossReasonSearchRowBasic)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public MustInherit Class SearchRowBasic
        Inherits SearchRow
    End Class
    
    ''' <summary>
    ''' Carrier for one page of a search response. Every property passes straight through to a
    ''' private field: nothing is computed, validated or kept consistent across the counts, the page
    ''' position and the two result arrays. The four Integer values each pair with a Boolean
    ''' Specified flag, which is the only way the XML layer can tell "absent" from "zero". Element
    ''' names come from the property names. Renaming a property changes the XML it reads and writes,
    ''' and breaks matching against incoming responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchResult
        
        ''' <summary>
        ''' Holds whatever Status object the response carried, or Nothing when the element was
        ''' absent. This class never inspects it, so any success check has to be made by the code
        ''' that receives the result.
        ''' </summary>
        Private statusField As Status
        
        ''' <summary>
        ''' An Integer cannot be Nothing, so before any value is read this holds 0. Taken alone, 0
        ''' cannot say whether the count was zero or never sent; totalRecordsFieldSpecified settles
        ''' that.
        ''' </summary>
        Private totalRecordsField As Integer
        
        ''' <summary>
        ''' XmlSerializer pairs a Boolean member named &lt;name&gt;Specified with the property
        ''' &lt;name&gt;. When reading, it sets the flag to True only if the element was present.
        ''' When writing, it emits the element only while the flag is True. It starts False.
        ''' </summary>
        Private totalRecordsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored exactly as received or assigned. There is no lower bound, so 0 or a negative
        ''' number is kept as it stands.
        ''' </summary>
        Private pageSizeField As Integer
        
        ''' <summary>
        ''' Same Specified pairing as for totalRecords. A pageSize of 25 left with this flag False
        ''' is not written out at all.
        ''' </summary>
        Private pageSizeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Not derived from the other counts. With totalRecords 250 and pageSize 100, nothing here
        ''' computes 3; the field holds whatever the XML or a caller put in, even if it disagrees
        ''' with those two numbers.
        ''' </summary>
        Private totalPagesField As Integer
        
        ''' <summary>
        ''' True only when a totalPages element was read, or when a caller sets it, which it must do
        ''' for the value to be written.
        ''' </summary>
        Private totalPagesFieldSpecified As Boolean
        
        ''' <summary>
        ''' No range check ties this to totalPages. A value of 7 is stored even when totalPages is
        ''' 3, so a loop that walks pages should bound itself with the counts rather than trust this
        ''' field.
        ''' </summary>
        Private pageIndexField As Integer
        
        ''' <summary>
        ''' Separates a pageIndex element that was absent from one that carried 0.
        ''' </summary>
        Private pageIndexFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string, so no Specified partner is needed. Nothing leaves the element out on write,
        ''' and an absent element leaves the field Nothing on read. The class never creates or
        ''' checks this value.
        ''' </summary>
        Private searchIdField As String
        
        ''' <summary>
        ''' Array of the abstract Record type, so every element is an instance of a concrete
        ''' subclass chosen by the xsi:type of its &lt;record&gt; item. An absent wrapper element
        ''' leaves this Nothing. Callers should test for Nothing before iterating.
        ''' </summary>
        Private recordListField() As Record
        
        ''' <summary>
        ''' Kept apart from recordListField. Nothing in the class stops both arrays being filled or
        ''' both being Nothing, so callers should check each one.
        ''' </summary>
        Private searchRowListField() As SearchRow
        
        ''' <summary>
        ''' Serialized as a "status" element in the core namespace taken from the class's XmlType.
        ''' It has no Specified partner: a Nothing value is omitted when writing.
        ''' </summary>
        Public Property status() As Status
            Get
                ' Gives back the held reference unchanged. No default object is created, so a
                ' result read without a status element returns Nothing here.
                Return Me.statusField
            End Get
            Set
                ' Replaces the held reference with no checks. Assigning Nothing removes the
                ' element from the next serialization.
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is written only while totalRecordsSpecified is True. For example, a result
        ''' with totalRecords = 40 and the flag still False serializes with no totalRecords element
        ''' at all.
        ''' </summary>
        Public Property totalRecords() As Integer
            Get
                Return Me.totalRecordsField
            End Get
            Set
                ' Assigning here leaves totalRecordsSpecified as it was. Code that builds a
                ' SearchResult for output must set both, or the count is silently dropped.
                Me.totalRecordsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself from being written as a &lt;totalRecordsSpecified&gt;
        ''' element. The serializer still finds it by name to decide whether totalRecords is
        ''' emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRecordsSpecified() As Boolean
            Get
                ' Read this before trusting totalRecords: False means the 0 or stale value beside
                ' it did not come from the XML just read.
                Return Me.totalRecordsFieldSpecified
            End Get
            Set
                ' Setting True while totalRecords is still 0 makes the serializer write an
                ' explicit 0 element.
                Me.totalRecordsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain Integer pass-through. Any page arithmetic built on it must handle 0, which the
        ''' class accepts, before dividing by it.
        ''' </summary>
        Public Property pageSize() As Integer
            Get
                Return Me.pageSizeField
            End Get
            Set
                ' Stores the value only. pageSizeSpecified is not touched, so the new size is not
                ' written until that flag is also True.
                Me.pageSizeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hidden from XML for the same reason as totalRecordsSpecified. Renaming either member of
        ''' the pair breaks the link, because the serializer matches them by name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pageSizeSpecified() As Boolean
            Get
                Return Me.pageSizeFieldSpecified
            End Get
            Set
                Me.pageSizeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized only while totalPagesSpecified is True. Nothing recomputes it when
        ''' totalRecords or pageSize change.
        ''' </summary>
        Public Property totalPages() As Integer
            Get
                Return Me.totalPagesField
            End Get
            Set
                ' Accepts any Integer, including values below pageIndex; no cross-field rule is
                ' kept.
                Me.totalPagesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for totalPages, hidden from XML by the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPagesSpecified() As Boolean
            Get
                Return Me.totalPagesFieldSpecified
            End Get
            Set
                Me.totalPagesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written under the same Specified rule as the other counts. The class does not say
        ''' whether the first page is 0 or 1, so callers must match the convention of the values
        ''' they receive.
        ''' </summary>
        Public Property pageIndex() As Integer
            Get
                Return Me.pageIndexField
            End Get
            Set
                ' Setting pageIndex alone does not advance anything or request a page; this object
                ' only holds data.
                Me.pageIndexField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for pageIndex. Note that a False flag with pageIndex 0 and a True flag
        ''' with pageIndex 0 mean different things to the serializer.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pageIndexSpecified() As Boolean
            Get
                Return Me.pageIndexFieldSpecified
            End Get
            Set
                Me.pageIndexFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Round-trips unchanged as a "searchId" element. Code outside this class that reuses the
        ''' value is responsible for passing it back exactly as received.
        ''' </summary>
        Public Property searchId() As String
            Get
                Return Me.searchIdField
            End Get
            Set
                Me.searchIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The array is written inside a &lt;recordList&gt; wrapper, one &lt;record&gt; child per
        ''' element, each in the core namespace and tagged with xsi:type. IsNullable false means a
        ''' Nothing element is not written as an xsi:nil item.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("record", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property recordList() As Record()
            Get
                ' Returns the stored array itself, not a copy. Writing to an element of the
                ' returned array changes this result's contents.
                Return Me.recordListField
            End Get
            Set
                ' Keeps the caller's array reference. Later changes the caller makes to that array
                ' show through this property.
                Me.recordListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each entry is written as a &lt;searchRow&gt; child with an xsi:type drawn from the
        ''' SearchRow include list. As with recordList, Nothing elements are not written as nil
        ''' items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("searchRow", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property searchRowList() As SearchRow()
            Get
                ' Returns the live array. Nothing here means the searchRowList wrapper element was
                ' absent from the XML read.
                Return Me.searchRowListField
            End Get
            Set
                ' Stores the reference with no check on element types beyond what the compiler
                ' enforces. The serializer itself rejects any item whose runtime type is not known
                ' to it.
                Me.searchRowListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Abstract base for the eight typed result columns declared below. It carries the one value
    ''' they all share, customLabel. The XmlInclude list is what lets a SearchColumnField-typed
    ''' member hold any of these subclasses, and it must grow whenever a new column subclass is
    ''' added. Because the base is abstract, an element declared with this type needs an xsi:type
    ''' naming a listed subclass to be read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchColumnBooleanField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchColumnCustomField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchColumnDateField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchColumnDoubleField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchColumnEnumSelectField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchColumnLongField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchColumnSelectField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchColumnStringField)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public MustInherit Class SearchColumnField
        
        ''' <summary>
        ''' The only state any column class in this file holds. The subclasses add no fields, so
        ''' this is the single value that survives a round trip for each of them.
        ''' </summary>
        Private customLabelField As String
        
        ''' <summary>
        ''' Written as a "customLabel" element when not Nothing; an empty string is written as an
        ''' empty element.
        ''' </summary>
        Public Property customLabel() As String
            Get
                ' Returns Nothing when the XML carried no customLabel element.
                Return Me.customLabelField
            End Get
            Set
                ' Inherited unchanged by every column subclass here, so a label set through any of
                ' them ends up in this one field.
                Me.customLabelField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Concrete, so XmlSerializer can create it when a column's xsi:type names it. It declares no
    ''' members, so any child element other than customLabel in incoming XML is skipped, by default
    ''' without an error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchColumnBooleanField
        Inherits SearchColumnField
    End Class
    
    ''' <summary>
    ''' Separate concrete subtype so the xsi:type names it on the wire. Apart from the inherited
    ''' customLabel, it keeps no data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchColumnCustomField
        Inherits SearchColumnField
    End Class
    
    ''' <summary>
    ''' Its type name alone tells the serializer to create this class. Since it declares nothing, a
    ''' date value in the incoming XML has no field to land in and is discarded while reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchColumnDateField
        Inherits SearchColumnField
    End Class
    
    ''' <summary>
    ''' Adds no members to SearchColumnField. A numeric value inside a column of this type is
    ''' skipped, not stored.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchColumnDoubleField
        Inherits SearchColumnField
    End Class
    
    ''' <summary>
    ''' Declared so that this xsi:type name resolves. Only customLabel is kept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchColumnEnumSelectField
        Inherits SearchColumnField
    End Class
    
    ''' <summary>
    ''' Needed on SearchColumnField's include list; removing it there would make any incoming column
    ''' typed with this name fail to deserialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchColumnLongField
        Inherits SearchColumnField
    End Class
    
    ''' <summary>
    ''' Concrete stand-alone column type; like its siblings, it exposes only the inherited
    ''' customLabel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchColumnSelectField
        Inherits SearchColumnField
    End Class
    
    ''' <summary>
    ''' Last of the eight column subclasses named by SearchColumnField's XmlInclude attributes; it
    ''' holds no value beyond customLabel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchColumnStringField
        Inherits SearchColumnField
    End Class
    
    ''' <summary>
    ''' Derives from SearchCustomField rather than from the column hierarchy above, so it is not
    ''' interchangeable with SearchColumnField. It declares no members, so its content is only what
    ''' SearchCustomField provides.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchDateCustomField
        Inherits SearchCustomField
    End Class
    
    ''' <summary>
    ''' Derives directly from SearchRecord, not from SearchRecordBasic, and appears on
    ''' SearchRecord's include list. It is concrete and memberless: it can be created and
    ''' serialized, but it carries no criteria of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomSearchJoin
        Inherits SearchRecord
    End Class
    
    ''' <summary>
    ''' Concrete class with no members. Serializing it gives an empty element, and reading it drops
    ''' any child content in the incoming XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ChangeEmail
    End Class
    
    ''' <summary>
    ''' Empty holder type; the XML layer can create and write it, but nothing it receives is kept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomizationType
    End Class
    
    ''' <summary>
    ''' No members, so setting up a request with it adds no data beyond the element itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetAllRecord
    End Class
    
    ''' <summary>
    ''' Reading a response into this type keeps none of the elements inside it, because there are no
    ''' properties to fill; only the object's existence tells the caller the element was present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetAllResult
    End Class
    
    ''' <summary>
    ''' Same empty shape; any values under this element are skipped while reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetCustomizationIdResult
    End Class
    
    ''' <summary>
    ''' Declares nothing, so availability data placed under this element would be lost on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetItemAvailabilityResult
    End Class
    
    ''' <summary>
    ''' Empty request-side type: an instance writes an empty element with this type's name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetSavedSearchRecord
    End Class
    
    ''' <summary>
    ''' Memberless, so a response element of this type leaves the caller with an object and no data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetSavedSearchResult
    End Class
    
    ''' <summary>
    ''' No fields, so no description value can be set or read through it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetSelectValueFieldDescription
    End Class
    
    ''' <summary>
    ''' Empty result type; code that needs values from this element cannot get them from this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetSelectValueResult
    End Class
    
    ''' <summary>
    ''' Can be created and serialized, but there is no way to say which record it refers to, because
    ''' it has no properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class InitializeRecord
    End Class
    
    ''' <summary>
    ''' Empty filter type. An instance adds only the element, with no filter values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ItemAvailabilityFilter
    End Class
    
    ''' <summary>
    ''' The only class here whose XmlType uses the messages namespace rather than the core
    ''' namespace, so its qualified XML type name differs from the others. It inherits from
    ''' AsyncResult and adds nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AsyncSearchResult
        Inherits AsyncResult
    End Class
    
    ''' <summary>
    ''' XmlSerializer writes an enum value as its member name, so these names are the exact text
    ''' sent and expected. Reading any other text, such as a record type not listed, throws
    ''' InvalidOperationException. The integer values follow declaration order, from account = 0
    ''' through workOrder = 16, and matter only to code that stores or casts the numbers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum RecordType
        
        ''' <summary>
        ''' Value 0, so any RecordType field that is never assigned holds account. A Specified flag,
        ''' where one exists, is the only way to tell that apart from a real choice.
        ''' </summary>
        account
        
        assemblyBuild
        
        assemblyItem
        
        assemblyUnbuild
        
        ''' <summary>
        ''' Value 4. Inserting a name ahead of it in the list shifts this and every later integer
        ''' value, while the XML text stays the same.
        ''' </summary>
        currency
        
        customer
        
        inventoryItem
        
        inventoryTransfer
        
        itemFulfillment
        
        itemReceipt
        
        ''' <summary>
        ''' Value 10. It is spelled in lower camel case because the serializer writes the name with
        ''' its exact casing.
        ''' </summary>
        location
        
        priceLevel
        
        returnAuthorization
        
        ''' <summary>
        ''' Value 13 here, but InitializeRefType.salesOrder is 0. Converting between the two enums
        ''' must go by name, for example through ToString and [Enum].Parse. A plain cast of
        ''' InitializeRefType.salesOrder would give RecordType.account.
        ''' </summary>
        salesOrder
        
        subsidiary
        
        ''' <summary>
        ''' Value 15, against 1 for the same name in InitializeRefType, so the name-based conversion
        ''' applies here too.
        ''' </summary>
        transferOrder
        
        ''' <summary>
        ''' Last member, value 16; a new record type added after it keeps the values of all existing
        ''' members.
        ''' </summary>
        workOrder
    End Enum
    
    ''' <summary>
    ''' Codes read from response status details. Only these seven texts deserialize; a response
    ''' carrying any other code makes the whole read fail with InvalidOperationException, not just
    ''' this field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum StatusDetailCodeType
        
        ''' <summary>
        ''' Value 0, so an unset field of this type reads as DUP_ITEM. Treat the value as meaningful
        ''' only when its source element was present.
        ''' </summary>
        DUP_ITEM
        
        INSUFFICIENT_PERMISSION
        
        INVALID_KEY_OR_REF
        
        INVALID_RCRD_TYPE
        
        ''' <summary>
        ''' Underscore-separated upper-case names are kept exactly, because the serializer matches
        ''' the text without changing case.
        ''' </summary>
        RCRD_DSNT_EXIST
        
        UNEXPECTED_ERROR
        
        ''' <summary>
        ''' Last code, value 6. Code that ranges over the enum by integer from 0 to 6 covers all
        ''' seven.
        ''' </summary>
        USER_ERROR
    End Enum
    
    ''' <summary>
    ''' Two relative-date keywords. The leading underscore is part of each member name and there is
    ''' no XmlEnum attribute to rename it, so the underscore is part of the text written to and
    ''' expected from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum SearchDate
        
        ''' <summary>
        ''' Value 0, the default. It is serialized as the text "_today", underscore included.
        ''' </summary>
        _today
        
        ''' <summary>
        ''' Value 1, written as "_yesterday". Removing the underscore in the source would change the
        ''' wire text.
        ''' </summary>
        _yesterday
    End Enum
    
    ''' <summary>
    ''' Nine operators for text criteria, numbered from contains = 0 to startsWith = 8. Two members
    ''' are in square brackets only to escape Visual Basic keywords. The brackets are not part of
    ''' the name, so the XML text is "is" and "isNot".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum SearchStringFieldOperator
        
        ''' <summary>
        ''' Value 0. A field of this type that is never assigned carries contains.
        ''' </summary>
        contains
        
        doesNotContain
        
        doesNotStartWith
        
        ''' <summary>
        ''' This member, like notEmpty, needs no search value to make sense. The enum itself does
        ''' not stop a caller from sending one anyway.
        ''' </summary>
        empty
        
        hasKeywords
        
        ''' <summary>
        ''' Brackets escape the keyword Is; elsewhere in code the member is written
        ''' SearchStringFieldOperator.is or with the brackets, and the serialized text is "is".
        ''' </summary>
        [is]
        
        ''' <summary>
        ''' Escaped because IsNot is a Visual Basic operator keyword; its value is 6.
        ''' </summary>
        [isNot]
        
        notEmpty
        
        ''' <summary>
        ''' Value 8, the last; this enum shares no integer layout with the numeric operator enums
        ''' below.
        ''' </summary>
        startsWith
    End Enum
    
    ''' <summary>
    ''' Fourteen date comparisons, from after = 0 to within = 13. Only these texts deserialize into
    ''' a field of this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum SearchDateFieldOperator
        
        ''' <summary>
        ''' Value 0, so an unassigned date-operator field means after.
        ''' </summary>
        after
        
        before
        
        empty
        
        notAfter
        
        notBefore
        
        notEmpty
        
        notOn
        
        notOnOrAfter
        
        notOnOrBefore
        
        ''' <summary>
        ''' This member and within are the range forms. The enum carries no second date, so any
        ''' bounds must come from the field this operator is used with.
        ''' </summary>
        notWithin
        
        ''' <summary>
        ''' Brackets escape the keyword On; the text written is "on", and the value is 10.
        ''' </summary>
        [on]
        
        onOrAfter
        
        onOrBefore
        
        ''' <summary>
        ''' Last member, value 13.
        ''' </summary>
        within
    End Enum
    
    ''' <summary>
    ''' Same fourteen names, in the same order, as the Long and TextNumber operator enums below.
    ''' Because the integer values line up, CType between them keeps the meaning: lessThan is 5 in
    ''' all three. Reordering any one of the three lists breaks such casts, although the XML is
    ''' unaffected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum SearchDoubleFieldOperator
        
        ''' <summary>
        ''' Value 0 and default. A between comparison needs two operands, which this enum does not
        ''' carry.
        ''' </summary>
        between
        
        empty
        
        equalTo
        
        ''' <summary>
        ''' Value 3 here and in the two matching enums.
        ''' </summary>
        greaterThan
        
        greaterThanOrEqualTo
        
        ''' <summary>
        ''' Value 5; cast to SearchLongFieldOperator it is still lessThan.
        ''' </summary>
        lessThan
        
        lessThanOrEqualTo
        
        notBetween
        
        notEmpty
        
        notEqualTo
        
        notGreaterThan
        
        notGreaterThanOrEqualTo
        
        notLessThan
        
        ''' <summary>
        ''' Value 13, the last of the fourteen.
        ''' </summary>
        notLessThanOrEqualTo
    End Enum
    
    ''' <summary>
    ''' Kept as its own type even though its members match SearchDoubleFieldOperator one for one; a
    ''' value of one enum cannot be assigned to the other without a conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum SearchLongFieldOperator
        
        ''' <summary>
        ''' Value 0, matching between in the Double and TextNumber enums.
        ''' </summary>
        between
        
        empty
        
        equalTo
        
        greaterThan
        
        greaterThanOrEqualTo
        
        lessThan
        
        lessThanOrEqualTo
        
        notBetween
        
        notEmpty
        
        ''' <summary>
        ''' Value 9 in all three numeric operator enums.
        ''' </summary>
        notEqualTo
        
        notGreaterThan
        
        notGreaterThanOrEqualTo
        
        notLessThan
        
        notLessThanOrEqualTo
    End Enum
    
    ''' <summary>
    ''' Third copy of the numeric operator list, with the same integer values, serialized under its
    ''' own type name in the types.core namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum SearchTextNumberFieldOperator
        
        ''' <summary>
        ''' Value 0; a field left unset compares with between.
        ''' </summary>
        between
        
        empty
        
        equalTo
        
        greaterThan
        
        greaterThanOrEqualTo
        
        lessThan
        
        lessThanOrEqualTo
        
        notBetween
        
        notEmpty
        
        notEqualTo
        
        notGreaterThan
        
        notGreaterThanOrEqualTo
        
        notLessThan
        
        ''' <summary>
        ''' Value 13, matching the last member of the other two numeric operator enums.
        ''' </summary>
        notLessThanOrEqualTo
    End Enum
    
    ''' <summary>
    ''' Two operators, anyOf = 0 and noneOf = 1; an unassigned field means anyOf.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum SearchMultiSelectFieldOperator
        
        anyOf
        
        noneOf
    End Enum
    
    ''' <summary>
    ''' Same two names and values as SearchMultiSelectFieldOperator but a separate type, so the two
    ''' convert only by cast or by name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum SearchEnumMultiSelectFieldOperator
        
        anyOf
        
        noneOf
    End Enum
    
    ''' <summary>
    ''' Only three names are accepted here, against seventeen in RecordType. Their integer values, 0
    ''' to 2, do not match the RecordType values for the same names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum InitializeRefType
        
        ''' <summary>
        ''' Value 0 and the default, so an unassigned InitializeRefType means salesOrder.
        ''' </summary>
        salesOrder
        
        ''' <summary>
        ''' Value 1; as a RecordType integer, 1 would be assemblyBuild.
        ''' </summary>
        transferOrder
        
        ''' <summary>
        ''' Value 2; the same name is 16 in RecordType.
        ''' </summary>
        workOrder
    End Enum
    
    ''' <summary>
    ''' A single member. Any field of this type always holds customerPayment, and any other text in
    ''' incoming XML fails to deserialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum InitializeAuxRefType
        
        ''' <summary>
        ''' Value 0, the only one.
        ''' </summary>
        customerPayment
    End Enum
    
    ''' <summary>
    ''' A single member whose leading underscore, like those in SearchDate, is part of the
    ''' serialized text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum GetIntegrationGovernanceInfoLimitType
        
        ''' <summary>
        ''' Value 0, serialized as "_accountLimit"; no other value can be represented.
        ''' </summary>
        _accountLimit
    End Enum
    
End Namespace
