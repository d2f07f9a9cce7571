' Declares the request shapes for customer, contact, site category, coupon code and promotion code
' searches as plain mutable containers that the XML serializer turns into request elements. Each
' Advanced class pairs a criteria object with a columns object and two optional saved-search
' identifiers. Each Search class holds one basic filter set plus named join slots, which hold the
' basic filter sets of other record types. The two SearchBasic classes shown hold the individual
' field filters. Callers build the tree top down: fill a basic object, attach it to a Search, then
' place that Search in an Advanced object's criteria. No member validates or copies anything, so
' the serializer writes exactly the references that were set, and members left Nothing are left
' out.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CustomerSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the CustomerSearch filter tree declared below. The setter keeps the very reference
        ''' it is given, so later edits made through the caller's own variable still appear when
        ''' this object is serialized.
        ''' </summary>
        Private criteriaField As CustomerSearch
        
        ''' <summary>
        ''' Written as a child element named columns after criteria. When it is left Nothing, the
        ''' serializer omits the element rather than writing an empty one, because the property
        ''' declares no nullable marking.
        ''' </summary>
        Private columnsField As CustomerSearchRow
        
        ''' <summary>
        ''' Backs an XML attribute rather than an element, because savedSearchId below carries the
        ''' XmlAttribute marking.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Independent of savedSearchIdField. Nothing in this class checks whether both
        ''' identifiers, one or neither is set, so every combination reaches the serializer as
        ''' given.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        ''' <summary>
        ''' No constructor is declared, so the language supplies a public parameterless one, which
        ''' the XML serializer needs to create this object when reading. The serializer then fills
        ''' members through these public setters, so making a property read-only would stop that
        ''' member from being read back.
        ''' </summary>
        Public Property criteria() As CustomerSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XML element name is taken from the property name. Renaming columns or criteria
        ''' changes the markup produced, and input that uses the old name would no longer match this
        ''' member when read.
        ''' </summary>
        Public Property columns() As CustomerSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute turns this into an attribute on the enclosing element. A Nothing value
        ''' writes no attribute at all, while any other string is written as the attribute's text.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also an attribute. Attributes carry only simple text, so this and savedSearchId hold
        ''' plain strings, whereas criteria and columns can hold whole nested element trees.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CustomerSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic shares its type, CustomerSearchBasic, with parentCustomerJoinField,
        ''' subCustomerJoinField and topLevelParentJoinField. Only the element name written for each
        ''' slot tells a reader which filter set is which.
        ''' </summary>
        Private basicField As CustomerSearchBasic
        
        ''' <summary>
        ''' Each join field is a separate slot holding the basic filter set of another record type.
        ''' A newly created object has all of them Nothing, so it serializes with none of these
        ''' elements.
        ''' </summary>
        Private billingAccountJoinField As BillingAccountSearchBasic
        
        Private billingScheduleJoinField As BillingScheduleSearchBasic
        
        Private callJoinField As PhoneCallSearchBasic
        
        ''' <summary>
        ''' campaignResponseJoinField and leadSourceJoinField both take CampaignSearchBasic, so keep
        ''' them apart by property, not by type, when filling a search.
        ''' </summary>
        Private campaignResponseJoinField As CampaignSearchBasic
        
        Private caseJoinField As SupportCaseSearchBasic
        
        Private contactJoinField As ContactSearchBasic
        
        ''' <summary>
        ''' Same type as contactJoinField. Assigning one ContactSearchBasic instance to both writes
        ''' that filter set twice, once under each element name, and a later change to the instance
        ''' shows up in both.
        ''' </summary>
        Private contactPrimaryJoinField As ContactSearchBasic
        
        Private eventJoinField As CalendarEventSearchBasic
        
        Private fileJoinField As FileSearchBasic
        
        ''' <summary>
        ''' A second FileSearchBasic slot beside fileJoinField, told apart from it only by its
        ''' element name.
        ''' </summary>
        Private hostedPageJoinField As FileSearchBasic
        
        Private jobJoinField As JobSearchBasic
        
        Private leadSourceJoinField As CampaignSearchBasic
        
        Private messagesJoinField As MessageSearchBasic
        
        Private messagesFromJoinField As MessageSearchBasic
        
        ''' <summary>
        ''' messagesJoinField, messagesFromJoinField and messagesToJoinField are three
        ''' MessageSearchBasic slots; setting one leaves the other two untouched.
        ''' </summary>
        Private messagesToJoinField As MessageSearchBasic
        
        Private mseSubsidiaryJoinField As MseSubsidiarySearchBasic
        
        Private opportunityJoinField As OpportunitySearchBasic
        
        Private originatingLeadJoinField As OriginatingLeadSearchBasic
        
        Private parentCustomerJoinField As CustomerSearchBasic
        
        Private partnerJoinField As PartnerSearchBasic
        
        Private paymentInstrumentJoinField As PaymentInstrumentSearchBasic
        
        Private pricingJoinField As PricingSearchBasic
        
        ''' <summary>
        ''' purchasedItemJoinField, upsellItemJoinField and webSiteItemJoinField all take
        ''' ItemSearchBasic, so the compiler cannot catch an item filter placed in the wrong one.
        ''' </summary>
        Private purchasedItemJoinField As ItemSearchBasic
        
        Private resourceAllocationJoinField As ResourceAllocationSearchBasic
        
        ''' <summary>
        ''' salesRepJoinField and userJoinField both take EmployeeSearchBasic.
        ''' </summary>
        Private salesRepJoinField As EmployeeSearchBasic
        
        Private subCustomerJoinField As CustomerSearchBasic
        
        Private taskJoinField As TaskSearchBasic
        
        Private taxRegistrationJoinField As EntityTaxRegistrationSearchBasic
        
        Private timeJoinField As TimeBillSearchBasic
        
        Private topLevelParentJoinField As CustomerSearchBasic
        
        Private transactionJoinField As TransactionSearchBasic
        
        Private upsellItemJoinField As ItemSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        Private userNotesJoinField As NoteSearchBasic
        
        Private webSiteCategoryJoinField As SiteCategorySearchBasic
        
        Private webSiteItemJoinField As ItemSearchBasic
        
        ''' <summary>
        ''' Unlike the other fields this is an array, so a search may carry any number of custom
        ''' joins, including none. The array object itself is stored, not copied.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        ''' <summary>
        ''' Every accessor in this class is a plain read or write of its field with no checks.
        ''' Setting one join never clears or alters another, so a single search may carry many joins
        ''' at once.
        ''' </summary>
        Public Property basic() As CustomerSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DebuggerStepThrough on the class makes the debugger step over these accessors rather
        ''' than into them when stepping through calling code.
        ''' </summary>
        Public Property billingAccountJoin() As BillingAccountSearchBasic
            Get
                Return Me.billingAccountJoinField
            End Get
            Set
                Me.billingAccountJoinField = value
            End Set
        End Property
        
        Public Property billingScheduleJoin() As BillingScheduleSearchBasic
            Get
                Return Me.billingScheduleJoinField
            End Get
            Set
                Me.billingScheduleJoinField = value
            End Set
        End Property
        
        Public Property callJoin() As PhoneCallSearchBasic
            Get
                Return Me.callJoinField
            End Get
            Set
                Me.callJoinField = value
            End Set
        End Property
        
        Public Property campaignResponseJoin() As CampaignSearchBasic
            Get
                Return Me.campaignResponseJoinField
            End Get
            Set
                Me.campaignResponseJoinField = value
            End Set
        End Property
        
        Public Property caseJoin() As SupportCaseSearchBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property
        
        Public Property contactJoin() As ContactSearchBasic
            Get
                Return Me.contactJoinField
            End Get
            Set
                Me.contactJoinField = value
            End Set
        End Property
        
        Public Property contactPrimaryJoin() As ContactSearchBasic
            Get
                Return Me.contactPrimaryJoinField
            End Get
            Set
                Me.contactPrimaryJoinField = value
            End Set
        End Property
        
        Public Property eventJoin() As CalendarEventSearchBasic
            Get
                Return Me.eventJoinField
            End Get
            Set
                Me.eventJoinField = value
            End Set
        End Property
        
        Public Property fileJoin() As FileSearchBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property
        
        Public Property hostedPageJoin() As FileSearchBasic
            Get
                Return Me.hostedPageJoinField
            End Get
            Set
                Me.hostedPageJoinField = value
            End Set
        End Property
        
        Public Property jobJoin() As JobSearchBasic
            Get
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property
        
        Public Property leadSourceJoin() As CampaignSearchBasic
            Get
                Return Me.leadSourceJoinField
            End Get
            Set
                Me.leadSourceJoinField = value
            End Set
        End Property
        
        Public Property messagesJoin() As MessageSearchBasic
            Get
                Return Me.messagesJoinField
            End Get
            Set
                Me.messagesJoinField = value
            End Set
        End Property
        
        Public Property messagesFromJoin() As MessageSearchBasic
            Get
                Return Me.messagesFromJoinField
            End Get
            Set
                Me.messagesFromJoinField = value
            End Set
        End Property
        
        Public Property messagesToJoin() As MessageSearchBasic
            Get
                Return Me.messagesToJoinField
            End Get
            Set
                Me.messagesToJoinField = value
            End Set
        End Property
        
        Public Property mseSubsidiaryJoin() As MseSubsidiarySearchBasic
            Get
                Return Me.mseSubsidiaryJoinField
            End Get
            Set
                Me.mseSubsidiaryJoinField = value
            End Set
        End Property
        
        Public Property opportunityJoin() As OpportunitySearchBasic
            Get
                Return Me.opportunityJoinField
            End Get
            Set
                Me.opportunityJoinField = value
            End Set
        End Property
        
        Public Property originatingLeadJoin() As OriginatingLeadSearchBasic
            Get
                Return Me.originatingLeadJoinField
            End Get
            Set
                Me.originatingLeadJoinField = value
            End Set
        End Property
        
        Public Property parentCustomerJoin() As CustomerSearchBasic
            Get
                Return Me.parentCustomerJoinField
            End Get
            Set
                Me.parentCustomerJoinField = value
            End Set
        End Property
        
        Public Property partnerJoin() As PartnerSearchBasic
            Get
                Return Me.partnerJoinField
            End Get
            Set
                Me.partnerJoinField = value
            End Set
        End Property
        
        Public Property paymentInstrumentJoin() As PaymentInstrumentSearchBasic
            Get
                Return Me.paymentInstrumentJoinField
            End Get
            Set
                Me.paymentInstrumentJoinField = value
            End Set
        End Property
        
        Public Property pricingJoin() As PricingSearchBasic
            Get
                Return Me.pricingJoinField
            End Get
            Set
                Me.pricingJoinField = value
            End Set
        End Property
        
        Public Property purchasedItemJoin() As ItemSearchBasic
            Get
                Return Me.purchasedItemJoinField
            End Get
            Set
                Me.purchasedItemJoinField = value
            End Set
        End Property
        
        Public Property resourceAllocationJoin() As ResourceAllocationSearchBasic
            Get
                Return Me.resourceAllocationJoinField
            End Get
            Set
                Me.resourceAllocationJoinField = value
            End Set
        End Property
        
        Public Property salesRepJoin() As EmployeeSearchBasic
            Get
                Return Me.salesRepJoinField
            End Get
            Set
                Me.salesRepJoinField = value
            End Set
        End Property
        
        Public Property subCustomerJoin() As CustomerSearchBasic
            Get
                Return Me.subCustomerJoinField
            End Get
            Set
                Me.subCustomerJoinField = value
            End Set
        End Property
        
        Public Property taskJoin() As TaskSearchBasic
            Get
                Return Me.taskJoinField
            End Get
            Set
                Me.taskJoinField = value
            End Set
        End Property
        
        Public Property taxRegistrationJoin() As EntityTaxRegistrationSearchBasic
            Get
                Return Me.taxRegistrationJoinField
            End Get
            Set
                Me.taxRegistrationJoinField = value
            End Set
        End Property
        
        Public Property timeJoin() As TimeBillSearchBasic
            Get
                Return Me.timeJoinField
            End Get
            Set
                Me.timeJoinField = value
            End Set
        End Property
        
        Public Property topLevelParentJoin() As CustomerSearchBasic
            Get
                Return Me.topLevelParentJoinField
            End Get
            Set
                Me.topLevelParentJoinField = value
            End Set
        End Property
        
        Public Property transactionJoin() As TransactionSearchBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
        
        Public Property upsellItemJoin() As ItemSearchBasic
            Get
                Return Me.upsellItemJoinField
            End Get
            Set
                Me.upsellItemJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        Public Property userNotesJoin() As NoteSearchBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property
        
        Public Property webSiteCategoryJoin() As SiteCategorySearchBasic
            Get
                Return Me.webSiteCategoryJoinField
            End Get
            Set
                Me.webSiteCategoryJoinField = value
            End Set
        End Property
        
        Public Property webSiteItemJoin() As ItemSearchBasic
            Get
                Return Me.webSiteItemJoinField
            End Get
            Set
                Me.webSiteItemJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element explicitly on an array property makes the serializer write each entry
        ''' as its own sibling customSearchJoin element with no wrapping container. For example,
        ''' three entries become three consecutive customSearchJoin elements, while Nothing or a
        ''' zero-length array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the stored array itself, so assigning to an index of the result changes
                ' what this object will serialize. Replacing the whole array requires the setter.
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SiteCategorySearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Derives from SearchRecordBasic instead of SearchRecord and uses the common namespace.
        ''' Its child elements are qualified with that namespace even when this object sits inside a
        ''' search type from the website or relationships namespace.
        ''' </summary>
        Private dateViewedField As SearchDateField
        
        Private descriptionField As SearchStringField
        
        Private excludeFromSitemapField As SearchBooleanField
        
        ''' <summary>
        ''' The external id can be filtered two ways, as this multi-select or as the string field
        ''' below. Both may be set together, and nothing here reconciles them.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Likewise, the internal id has a multi-select form here and a long-number form in
        ''' internalIdNumberField.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' name is a multi-select field here, not a string field as description is.
        ''' </summary>
        Private nameField As SearchMultiSelectField
        
        ''' <summary>
        ''' The only enum-based filter in this class, held as a SearchEnumMultiSelectField.
        ''' </summary>
        Private sitemapPriorityField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' The serializer writes these members in the order they are declared, so moving a property
        ''' changes where its element appears among its siblings.
        ''' </summary>
        Public Property dateViewed() As SearchDateField
            Get
                Return Me.dateViewedField
            End Get
            Set
                Me.dateViewedField = value
            End Set
        End Property
        
        Public Property description() As SearchStringField
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property excludeFromSitemap() As SearchBooleanField
            Get
                Return Me.excludeFromSitemapField
            End Get
            Set
                Me.excludeFromSitemapField = value
            End Set
        End Property
        
        Public Property externalId() As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        Public Property externalIdString() As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        Public Property internalId() As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        Public Property internalIdNumber() As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        Public Property name() As SearchMultiSelectField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property sitemapPriority() As SearchEnumMultiSelectField
            Get
                Return Me.sitemapPriorityField
            End Get
            Set
                Me.sitemapPriorityField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ContactSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Same layout as CustomerSearchAdvanced, but criteria is typed ContactSearch. Assigning a
        ''' CustomerSearch variable here is a compile error. With Option Strict Off, though, a value
        ''' typed only as SearchRecord is accepted at compile time and cast at run time, which
        ''' throws InvalidCastException if it is not a ContactSearch.
        ''' </summary>
        Private criteriaField As ContactSearch
        
        ''' <summary>
        ''' Typed ContactSearchRow. Criteria and columns may both be set, or either may be left
        ''' Nothing, since neither setter looks at the other.
        ''' </summary>
        Private columnsField As ContactSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        ''' <summary>
        ''' The Serializable marking lets field-based runtime serializers store these private
        ''' backing fields directly. Renaming a field, not just a property, can therefore break data
        ''' written earlier by such a serializer.
        ''' </summary>
        Public Property criteria() As ContactSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As ContactSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unless a namespace is given, the attribute is written without one, unlike the child
        ''' elements, which take this class's namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ContactSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic takes ContactSearchBasic. The join slots below reuse many of the filter types from
        ''' CustomerSearch, including CustomerSearchBasic for customerJoinField,
        ''' customerPrimaryJoinField and parentCustomerJoinField.
        ''' </summary>
        Private basicField As ContactSearchBasic
        
        Private callJoinField As PhoneCallSearchBasic
        
        Private campaignResponseJoinField As CampaignSearchBasic
        
        Private caseJoinField As SupportCaseSearchBasic
        
        Private customerJoinField As CustomerSearchBasic
        
        Private customerPrimaryJoinField As CustomerSearchBasic
        
        Private eventJoinField As CalendarEventSearchBasic
        
        Private fileJoinField As FileSearchBasic
        
        ''' <summary>
        ''' jobJoinField, jobPrimaryJoinField and parentJobJoinField are three JobSearchBasic slots.
        ''' </summary>
        Private jobJoinField As JobSearchBasic
        
        Private jobPrimaryJoinField As JobSearchBasic
        
        Private messagesJoinField As MessageSearchBasic
        
        Private messagesFromJoinField As MessageSearchBasic
        
        Private messagesToJoinField As MessageSearchBasic
        
        Private opportunityJoinField As OpportunitySearchBasic
        
        Private parentCustomerJoinField As CustomerSearchBasic
        
        Private parentJobJoinField As JobSearchBasic
        
        ''' <summary>
        ''' Partner filters appear three times, here and in partnerJoinField and
        ''' partnerPrimaryJoinField, all as PartnerSearchBasic.
        ''' </summary>
        Private parentPartnerJoinField As PartnerSearchBasic
        
        ''' <summary>
        ''' Vendor filters likewise appear as parentVendorJoinField, vendorJoinField and
        ''' vendorPrimaryJoinField, all VendorSearchBasic.
        ''' </summary>
        Private parentVendorJoinField As VendorSearchBasic
        
        Private partnerJoinField As PartnerSearchBasic
        
        Private partnerPrimaryJoinField As PartnerSearchBasic
        
        ''' <summary>
        ''' purchasedItemJoinField and upsellItemJoinField share ItemSearchBasic, as they do in
        ''' CustomerSearch.
        ''' </summary>
        Private purchasedItemJoinField As ItemSearchBasic
        
        Private taskJoinField As TaskSearchBasic
        
        Private transactionJoinField As TransactionSearchBasic
        
        Private upsellItemJoinField As ItemSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        Private userNotesJoinField As NoteSearchBasic
        
        Private vendorJoinField As VendorSearchBasic
        
        Private vendorPrimaryJoinField As VendorSearchBasic
        
        ''' <summary>
        ''' Custom joins as a repeatable list; customSearchJoin below sets how the entries are
        ''' written.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        ''' <summary>
        ''' Partial on the class lets another declaration of ContactSearch add members without
        ''' editing this one, and the members of every declaration compile into the same type.
        ''' </summary>
        Public Property basic() As ContactSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property callJoin() As PhoneCallSearchBasic
            Get
                Return Me.callJoinField
            End Get
            Set
                Me.callJoinField = value
            End Set
        End Property
        
        Public Property campaignResponseJoin() As CampaignSearchBasic
            Get
                Return Me.campaignResponseJoinField
            End Get
            Set
                Me.campaignResponseJoinField = value
            End Set
        End Property
        
        Public Property caseJoin() As SupportCaseSearchBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' customerJoin and customerPrimaryJoin accept the same type, so the compiler will not
        ''' catch a filter set placed in the wrong one of the two.
        ''' </summary>
        Public Property customerJoin() As CustomerSearchBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property
        
        Public Property customerPrimaryJoin() As CustomerSearchBasic
            Get
                Return Me.customerPrimaryJoinField
            End Get
            Set
                Me.customerPrimaryJoinField = value
            End Set
        End Property
        
        Public Property eventJoin() As CalendarEventSearchBasic
            Get
                Return Me.eventJoinField
            End Get
            Set
                Me.eventJoinField = value
            End Set
        End Property
        
        Public Property fileJoin() As FileSearchBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property
        
        Public Property jobJoin() As JobSearchBasic
            Get
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property
        
        Public Property jobPrimaryJoin() As JobSearchBasic
            Get
                Return Me.jobPrimaryJoinField
            End Get
            Set
                Me.jobPrimaryJoinField = value
            End Set
        End Property
        
        Public Property messagesJoin() As MessageSearchBasic
            Get
                Return Me.messagesJoinField
            End Get
            Set
                Me.messagesJoinField = value
            End Set
        End Property
        
        Public Property messagesFromJoin() As MessageSearchBasic
            Get
                Return Me.messagesFromJoinField
            End Get
            Set
                Me.messagesFromJoinField = value
            End Set
        End Property
        
        Public Property messagesToJoin() As MessageSearchBasic
            Get
                Return Me.messagesToJoinField
            End Get
            Set
                Me.messagesToJoinField = value
            End Set
        End Property
        
        Public Property opportunityJoin() As OpportunitySearchBasic
            Get
                Return Me.opportunityJoinField
            End Get
            Set
                Me.opportunityJoinField = value
            End Set
        End Property
        
        Public Property parentCustomerJoin() As CustomerSearchBasic
            Get
                Return Me.parentCustomerJoinField
            End Get
            Set
                Me.parentCustomerJoinField = value
            End Set
        End Property
        
        Public Property parentJobJoin() As JobSearchBasic
            Get
                Return Me.parentJobJoinField
            End Get
            Set
                Me.parentJobJoinField = value
            End Set
        End Property
        
        Public Property parentPartnerJoin() As PartnerSearchBasic
            Get
                Return Me.parentPartnerJoinField
            End Get
            Set
                Me.parentPartnerJoinField = value
            End Set
        End Property
        
        Public Property parentVendorJoin() As VendorSearchBasic
            Get
                Return Me.parentVendorJoinField
            End Get
            Set
                Me.parentVendorJoinField = value
            End Set
        End Property
        
        Public Property partnerJoin() As PartnerSearchBasic
            Get
                Return Me.partnerJoinField
            End Get
            Set
                Me.partnerJoinField = value
            End Set
        End Property
        
        Public Property partnerPrimaryJoin() As PartnerSearchBasic
            Get
                Return Me.partnerPrimaryJoinField
            End Get
            Set
                Me.partnerPrimaryJoinField = value
            End Set
        End Property
        
        Public Property purchasedItemJoin() As ItemSearchBasic
            Get
                Return Me.purchasedItemJoinField
            End Get
            Set
                Me.purchasedItemJoinField = value
            End Set
        End Property
        
        Public Property taskJoin() As TaskSearchBasic
            Get
                Return Me.taskJoinField
            End Get
            Set
                Me.taskJoinField = value
            End Set
        End Property
        
        Public Property transactionJoin() As TransactionSearchBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
        
        Public Property upsellItemJoin() As ItemSearchBasic
            Get
                Return Me.upsellItemJoinField
            End Get
            Set
                Me.upsellItemJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        Public Property userNotesJoin() As NoteSearchBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property
        
        Public Property vendorJoin() As VendorSearchBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                Me.vendorJoinField = value
            End Set
        End Property
        
        Public Property vendorPrimaryJoin() As VendorSearchBasic
            Get
                Return Me.vendorPrimaryJoinField
            End Get
            Set
                Me.vendorPrimaryJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each array entry becomes its own customSearchJoin element directly under this object's
        ''' element. An array of two entries yields two sibling elements, and on reading, three such
        ''' elements produce an array of length three.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Hands out the stored array, not a copy, so changes to its elements are seen by
                ' this object.
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:website_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class SiteCategorySearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' The website-namespace counterpart of the other Advanced classes. Its criteria takes
        ''' SiteCategorySearch, whose basic member is the SiteCategorySearchBasic declared earlier
        ''' in this file.
        ''' </summary>
        Private criteriaField As SiteCategorySearch
        
        ''' <summary>
        ''' Typed SiteCategorySearchRow and serialized only when set, like columns in the other
        ''' Advanced classes.
        ''' </summary>
        Private columnsField As SiteCategorySearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        ''' <summary>
        ''' The DesignerCategory value of code on the class makes design tools open it in the code
        ''' view rather than a visual designer.
        ''' </summary>
        Public Property criteria() As SiteCategorySearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As SiteCategorySearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As in the other Advanced classes, this identifier is an attribute; a Nothing value means
        ''' the attribute is simply absent from the markup.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:website_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class SiteCategorySearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Has only three members and no customSearchJoin array, so custom joins cannot be attached
        ''' to a site category search through this class.
        ''' </summary>
        Private basicField As SiteCategorySearchBasic
        
        ''' <summary>
        ''' Reuses CustomerSearchBasic, the same type as CustomerSearch.basic, under the element
        ''' name shopperJoin.
        ''' </summary>
        Private shopperJoinField As CustomerSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' basic must be a SiteCategorySearchBasic, whose filters are serialized in the common
        ''' namespace even though this class uses the website namespace.
        ''' </summary>
        Public Property basic() As SiteCategorySearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property shopperJoin() As CustomerSearchBasic
            Get
                Return Me.shopperJoinField
            End Get
            Set
                Me.shopperJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CouponCodeSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Marketing-namespace wrapper whose criteria is CouponCodeSearch. Its two saved-search
        ''' identifiers are attributes, as in the other wrappers.
        ''' </summary>
        Private criteriaField As CouponCodeSearch
        
        Private columnsField As CouponCodeSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        ''' <summary>
        ''' Setting criteria replaces the previous reference outright; the old CouponCodeSearch is
        ''' not merged into the new one.
        ''' </summary>
        Public Property criteria() As CouponCodeSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As CouponCodeSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CouponCodeSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Like SiteCategorySearch, this class carries no customSearchJoin array, so only basic and
        ''' userJoin can be filled.
        ''' </summary>
        Private basicField As CouponCodeSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        Public Property basic() As CouponCodeSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmployeeSearchBasic again, the same type used for userJoin in the customer, contact and
        ''' site category searches.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class CouponCodeSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Eleven filter slots of five field types: string, date, multi-select, long and boolean.
        ''' Each is optional and omitted when Nothing.
        ''' </summary>
        Private codeField As SearchStringField
        
        Private dateSentField As SearchDateField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' id and internalIdNumber are both SearchLongField slots with separate element names;
        ''' setting one does not fill the other.
        ''' </summary>
        Private idField As SearchLongField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' promotion and recipient are multi-select filters, the same field type as externalId and
        ''' internalId.
        ''' </summary>
        Private promotionField As SearchMultiSelectField
        
        Private recipientField As SearchMultiSelectField
        
        ''' <summary>
        ''' useCount is a long-number filter while used is boolean. They are separate slots, and
        ''' nothing here keeps them consistent with each other.
        ''' </summary>
        Private useCountField As SearchLongField
        
        Private usedField As SearchBooleanField
        
        ''' <summary>
        ''' code is a string filter, unlike promotion and recipient, which are multi-select.
        ''' </summary>
        Public Property code() As SearchStringField
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property dateSent() As SearchDateField
            Get
                Return Me.dateSentField
            End Get
            Set
                Me.dateSentField = value
            End Set
        End Property
        
        Public Property externalId() As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        Public Property externalIdString() As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        Public Property id() As SearchLongField
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property internalId() As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        Public Property internalIdNumber() As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        Public Property promotion() As SearchMultiSelectField
            Get
                Return Me.promotionField
            End Get
            Set
                Me.promotionField = value
            End Set
        End Property
        
        Public Property recipient() As SearchMultiSelectField
            Get
                Return Me.recipientField
            End Get
            Set
                Me.recipientField = value
            End Set
        End Property
        
        Public Property useCount() As SearchLongField
            Get
                Return Me.useCountField
            End Get
            Set
                Me.useCountField = value
            End Set
        End Property
        
        Public Property used() As SearchBooleanField
            Get
                Return Me.usedField
            End Get
            Set
                Me.usedField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PromotionCodeSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Same wrapper layout as CouponCodeSearchAdvanced, in the same marketing namespace, with
        ''' criteria typed PromotionCodeSearch.
        ''' </summary>
        Private criteriaField As PromotionCodeSearch
        
        Private columnsField As PromotionCodeSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        Public Property criteria() As PromotionCodeSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As PromotionCodeSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An attribute on this wrapper's element, set independently of savedSearchScriptId.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PromotionCodeSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Unlike CouponCodeSearch, this marketing search does carry a customSearchJoin array
        ''' alongside basic and userJoin.
        ''' </summary>
        Private basicField As PromotionCodeSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' Nothing until assigned, in which case no customSearchJoin elements are written for this
        ''' search.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        Public Property basic() As PromotionCodeSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same flat, unwrapped element layout as customSearchJoin in CustomerSearch and
        ''' ContactSearch.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the stored array, so edits to its entries reach the serialized output
                ' without calling the setter.
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
