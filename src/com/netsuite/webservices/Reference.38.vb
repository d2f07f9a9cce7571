' Defines search-request data classes that are converted to and from XML by XmlSerializer. Each
' *Search class holds a *SearchBasic object with criteria on the record's own fields, plus
' optional join criteria on related records. Each *SearchAdvanced class pairs such a Search, as
' criteria, with a result-row type, as columns, and carries two saved-search identifiers as XML
' attributes. The classes contain no logic: every property reads or writes one private backing
' field, so callers build the object graph and the serializer writes one element per property that
' is set. Option Strict Off permits implicit narrowing and late binding, though no accessor here
' needs either.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:demandplanning_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemDemandPlanSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria on the demand plan record's own fields. XmlSerializer writes it as a child
        ''' element named basic and omits that element while the field is Nothing.
        ''' ItemDemandPlanSearchBasic is mapped to the common platform namespace, while this class
        ''' uses the demand-planning transactions namespace.
        ''' </summary>
        Private basicField As ItemDemandPlanSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related item record. lastAlternateSourceItemJoin below has the same
        ''' ItemSearchBasic type, so only the element name separates the two joins in the XML.
        ''' Renaming either property changes the element name it is written under.
        ''' </summary>
        Private itemJoinField As ItemSearchBasic
        
        ''' <summary>
        ''' Second item join, independent of itemJoin. Setting one does not fill or clear the other,
        ''' and both are written if both are set.
        ''' </summary>
        Private lastAlternateSourceItemJoinField As ItemSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related location record, written as a locationJoin element only
        ''' when assigned.
        ''' </summary>
        Private locationJoinField As LocationSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related user, typed as an employee search; it is written under the
        ''' element name userJoin.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' Zero or more custom joins. The property carries XmlElementAttribute rather than
        ''' XmlArray, so each array entry becomes its own customSearchJoin element directly under
        ''' this record, with no wrapping list element. Nothing or an empty array writes no such
        ''' elements.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As ItemDemandPlanSearchBasic
            Get
                ' Returns the stored reference as is, with no default object created, so callers
                ' get Nothing until basic has been assigned and must check before reading its
                ' members.
                Return Me.basicField
            End Get
            Set
                ' Accepts any value, including Nothing, and does no validation; the last
                ' assignment wins.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemJoin() As ItemSearchBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastAlternateSourceItemJoin() As ItemSearchBasic
            Get
                Return Me.lastAlternateSourceItemJoinField
            End Get
            Set
                Me.lastAlternateSourceItemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property locationJoin() As LocationSearchBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the array held in the field, not a copy, so changing its elements
                ' through the returned reference changes what this object will serialize.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Stores the caller's array itself; later edits the caller makes to that array's
                ' elements show up here too.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ItemDemandPlanSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Criterion on the alternate source item. This class is mapped to the common platform
        ''' namespace, and its multi-select criterion type is shared with item, location,
        ''' subsidiary, units and the ID lookups below.
        ''' </summary>
        Private alternateSourceItemField As SearchMultiSelectField
        
        ''' <summary>
        ''' One of two duration criteria typed as SearchLongField; projectionDuration is the other.
        ''' The two are set and serialized independently.
        ''' </summary>
        Private analysisDurationField As SearchLongField
        
        ''' <summary>
        ''' One of three date criteria in this class, alongside lastModifiedDate and
        ''' projectionStartDate, all typed SearchDateField.
        ''' </summary>
        Private demandDateField As SearchDateField
        
        ''' <summary>
        ''' The external ID can be searched through two properties of different types: this
        ''' multi-select one and externalIdString below. Neither setter touches the other, so a
        ''' request can carry both.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' String-typed criterion on the external ID, kept separately from the multi-select
        ''' externalId above.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Multi-select criterion on the internal ID; internalIdNumber below is a separate
        ''' criterion of long type on the same ID.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Long-typed criterion on the internal ID, serialized independently of internalId when
        ''' both are set.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        Private itemField As SearchMultiSelectField
        
        Private lastModifiedDateField As SearchDateField
        
        Private locationField As SearchMultiSelectField
        
        Private memoField As SearchStringField
        
        Private projectionDurationField As SearchLongField
        
        Private projectionIntervalField As SearchMultiSelectField
        
        ''' <summary>
        ''' The only enum multi-select criterion in this class; every other multi-select property
        ''' here uses SearchMultiSelectField.
        ''' </summary>
        Private projectionMethodField As SearchEnumMultiSelectField
        
        Private projectionStartDateField As SearchDateField
        
        ''' <summary>
        ''' The only double-typed criterion in this class.
        ''' </summary>
        Private quantityField As SearchDoubleField
        
        Private subsidiaryField As SearchMultiSelectField
        
        Private unitsField As SearchMultiSelectField
        
        ''' <summary>
        ''' Custom field criteria. XmlArrayItemAttribute makes this a wrapped list: one
        ''' customFieldList element containing a customField child per entry, and those children are
        ''' written in the core platform namespace rather than this class's namespace. Because
        ''' IsNullable is false, a Nothing entry produces no element instead of a nil placeholder.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property alternateSourceItem() As SearchMultiSelectField
            Get
                ' Plain read of the backing field; no lazy creation, so Nothing means no criterion
                ' on this field.
                Return Me.alternateSourceItemField
            End Get
            Set
                Me.alternateSourceItemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property analysisDuration() As SearchLongField
            Get
                Return Me.analysisDurationField
            End Get
            Set
                Me.analysisDurationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property demandDate() As SearchDateField
            Get
                Return Me.demandDateField
            End Get
            Set
                Me.demandDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property item() As SearchMultiSelectField
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastModifiedDate() As SearchDateField
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As SearchMultiSelectField
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As SearchStringField
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property projectionDuration() As SearchLongField
            Get
                Return Me.projectionDurationField
            End Get
            Set
                Me.projectionDurationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property projectionInterval() As SearchMultiSelectField
            Get
                Return Me.projectionIntervalField
            End Get
            Set
                Me.projectionIntervalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property projectionMethod() As SearchEnumMultiSelectField
            Get
                Return Me.projectionMethodField
            End Get
            Set
                Me.projectionMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property projectionStartDate() As SearchDateField
            Get
                ' Returns whatever date criterion was last assigned, or Nothing if none was.
                Return Me.projectionStartDateField
            End Get
            Set
                Me.projectionStartDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As SearchDoubleField
            Get
                ' Returns the quantity criterion unchanged; reading it has no side effects on the
                ' other criteria.
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property units() As SearchMultiSelectField
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Returns the stored array itself, so element edits made by the caller change the
                ' serialized custom field list.
                Return Me.customFieldListField
            End Get
            Set
                ' Stores the given array reference without copying or filtering out Nothing
                ' entries; those entries are skipped only at serialization time because of
                ' IsNullable false.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ChargeSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Filter part of an advanced charge search, a ChargeSearch defined below, written as a
        ''' criteria child element. Since no Order is set on the XmlElement mappings, XmlSerializer
        ''' uses member order as found by reflection, which in practice follows declaration order,
        ''' so reordering these properties can reorder the XML.
        ''' </summary>
        Private criteriaField As ChargeSearch
        
        ''' <summary>
        ''' Row type that selects result columns, written as a columns child element after criteria.
        ''' </summary>
        Private columnsField As ChargeSearchRow
        
        ''' <summary>
        ''' XmlAttributeAttribute writes this as an attribute on the record's own element instead of
        ''' as a child element. A Nothing value omits the attribute entirely.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' A second, separate attribute. The class does not require either identifier, or forbid
        ''' setting both, so any such rule is left to the caller and the receiving service.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As ChargeSearch
            Get
                ' Returns the criteria object as stored; an advanced search built without criteria
                ' serializes with no criteria element.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As ChargeSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                ' Stores the string unchanged; an empty string still produces the attribute, with
                ' an empty value, unlike Nothing.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ChargeSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Charge criteria on the record's own fields. Besides basic, this class offers twelve
        ''' typed joins and a custom join list, each optional and independent of the others.
        ''' </summary>
        Private basicField As ChargeSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related billing account.
        ''' </summary>
        Private billingAccountJoinField As BillingAccountSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related billing schedule.
        ''' </summary>
        Private billingScheduleJoinField As BillingScheduleSearchBasic
        
        ''' <summary>
        ''' Employee join under the name chargeEmployeeJoin. userJoin further down has the same
        ''' EmployeeSearchBasic type, so only the element name distinguishes them.
        ''' </summary>
        Private chargeEmployeeJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related customer.
        ''' </summary>
        Private customerJoinField As CustomerSearchBasic
        
        ''' <summary>
        ''' First of three joins typed TransactionSearchBasic, with salesOrderJoin and
        ''' transactionJoin. Each is written under its own property name, so swapping objects
        ''' between them changes which join they apply to.
        ''' </summary>
        Private invoiceJoinField As TransactionSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related item.
        ''' </summary>
        Private itemJoinField As ItemSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related job.
        ''' </summary>
        Private jobJoinField As JobSearchBasic
        
        ''' <summary>
        ''' Second TransactionSearchBasic join; kept separate from invoiceJoin and transactionJoin.
        ''' </summary>
        Private salesOrderJoinField As TransactionSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related time entry, typed TimeBillSearchBasic.
        ''' </summary>
        Private timeJoinField As TimeBillSearchBasic
        
        ''' <summary>
        ''' Third TransactionSearchBasic join, written under the element name transactionJoin.
        ''' </summary>
        Private transactionJoinField As TransactionSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related usage record.
        ''' </summary>
        Private usageJoinField As UsageSearchBasic
        
        ''' <summary>
        ''' Second employee-typed join, independent of chargeEmployeeJoin.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' Custom joins written as repeated customSearchJoin elements with no wrapper, as in the
        ''' other Search classes here.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As ChargeSearchBasic
            Get
                ' Returns the basic criteria or Nothing; the getter never creates one.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billingAccountJoin() As BillingAccountSearchBasic
            Get
                Return Me.billingAccountJoinField
            End Get
            Set
                Me.billingAccountJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billingScheduleJoin() As BillingScheduleSearchBasic
            Get
                Return Me.billingScheduleJoinField
            End Get
            Set
                Me.billingScheduleJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property chargeEmployeeJoin() As EmployeeSearchBasic
            Get
                Return Me.chargeEmployeeJoinField
            End Get
            Set
                Me.chargeEmployeeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerJoin() As CustomerSearchBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property invoiceJoin() As TransactionSearchBasic
            Get
                ' Returns only the invoice join; it is not linked to salesOrderJoin or
                ' transactionJoin even though all three share a type.
                Return Me.invoiceJoinField
            End Get
            Set
                Me.invoiceJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemJoin() As ItemSearchBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobJoin() As JobSearchBasic
            Get
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property salesOrderJoin() As TransactionSearchBasic
            Get
                ' Reads the sales order join field alone; assigning the same object to another
                ' transaction join stores a second reference to it rather than a copy.
                Return Me.salesOrderJoinField
            End Get
            Set
                Me.salesOrderJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeJoin() As TimeBillSearchBasic
            Get
                Return Me.timeJoinField
            End Get
            Set
                Me.timeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transactionJoin() As TransactionSearchBasic
            Get
                ' Returns the transactionJoin field, which no other property reads or writes.
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property usageJoin() As UsageSearchBasic
            Get
                Return Me.usageJoinField
            End Get
            Set
                Me.usageJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Returns the user join, separate from chargeEmployeeJoin.
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the live array, so callers can replace individual custom joins in place.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Replaces the whole array reference; passing Nothing removes every custom join
                ' from the output.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class VendorSubsidiaryRelationshipSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for an advanced vendor-subsidiary relationship search. The shape is the same as
        ''' the other Advanced classes: criteria and columns as child elements, plus two attributes.
        ''' </summary>
        Private criteriaField As VendorSubsidiaryRelationshipSearch
        
        ''' <summary>
        ''' Result-column selection, written as a columns element after criteria.
        ''' </summary>
        Private columnsField As VendorSubsidiaryRelationshipSearchRow
        
        ''' <summary>
        ''' Saved search identifier, written as an XML attribute and omitted when Nothing.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Script identifier of a saved search, another optional attribute independent of
        ''' savedSearchId.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As VendorSubsidiaryRelationshipSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' Stores the criteria reference as given, with no check that it matches the
                ' columns set below.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As VendorSubsidiaryRelationshipSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class VendorSubsidiaryRelationshipSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Vendor-subsidiary relationship criteria on the relationship record's own fields; the
        ''' Basic type is mapped to the common platform namespace.
        ''' </summary>
        Private basicField As VendorSubsidiaryRelationshipSearchBasic
        
        ''' <summary>
        ''' Join criteria on the subsidiary side of the relationship.
        ''' </summary>
        Private subsidiaryJoinField As SubsidiarySearchBasic
        
        ''' <summary>
        ''' Join criteria on the vendor side of the relationship.
        ''' </summary>
        Private vendorJoinField As VendorSearchBasic
        
        ''' <summary>
        ''' Custom joins, each written as its own customSearchJoin element.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As VendorSubsidiaryRelationshipSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiaryJoin() As SubsidiarySearchBasic
            Get
                Return Me.subsidiaryJoinField
            End Get
            Set
                Me.subsidiaryJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vendorJoin() As VendorSearchBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                Me.vendorJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the same array instance that was assigned, not a copy.
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class VendorSubsidiaryRelationshipSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Balance criterion. Several amounts come in pairs here, such as balance and balanceBase,
        ''' inTransitBalance and inTransitBalanceBase, and unbilledOrders and unbilledOrdersBase,
        ''' each pair being two unrelated SearchDoubleField criteria.
        ''' </summary>
        Private balanceField As SearchDoubleField
        
        ''' <summary>
        ''' Partner of balance; setting one leaves the other Nothing unless it is assigned
        ''' separately.
        ''' </summary>
        Private balanceBaseField As SearchDoubleField
        
        ''' <summary>
        ''' Multi-select currency criterion; primaryCurrency below is a distinct criterion of the
        ''' same type.
        ''' </summary>
        Private baseCurrencyField As SearchMultiSelectField
        
        ''' <summary>
        ''' Double-typed criterion on the credit limit.
        ''' </summary>
        Private creditLimitField As SearchDoubleField
        
        ''' <summary>
        ''' Multi-select criterion on the related entity.
        ''' </summary>
        Private entityField As SearchMultiSelectField
        
        ''' <summary>
        ''' Multi-select external ID criterion; externalIdString is its string-typed counterpart and
        ''' is serialized separately.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Long-typed internal ID criterion, independent of the multi-select internalId above.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' In-transit balance criterion; its base partner follows.
        ''' </summary>
        Private inTransitBalanceField As SearchDoubleField
        
        Private inTransitBalanceBaseField As SearchDoubleField
        
        ''' <summary>
        ''' The only boolean criterion in this class.
        ''' </summary>
        Private isPrimarySubField As SearchBooleanField
        
        ''' <summary>
        ''' Multi-select criterion on the primary currency, separate from baseCurrency.
        ''' </summary>
        Private primaryCurrencyField As SearchMultiSelectField
        
        Private subsidiaryField As SearchMultiSelectField
        
        ''' <summary>
        ''' Multi-select criterion on the tax item.
        ''' </summary>
        Private taxItemField As SearchMultiSelectField
        
        ''' <summary>
        ''' Unbilled orders criterion; unbilledOrdersBase is a separate field with its own element.
        ''' </summary>
        Private unbilledOrdersField As SearchDoubleField
        
        Private unbilledOrdersBaseField As SearchDoubleField
        
        ''' <summary>
        ''' Custom field criteria as a wrapped customFieldList element whose customField children
        ''' use the core platform namespace; Nothing entries are skipped.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property balance() As SearchDoubleField
            Get
                ' Returns the balance criterion without any fallback to balanceBase.
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property balanceBase() As SearchDoubleField
            Get
                Return Me.balanceBaseField
            End Get
            Set
                Me.balanceBaseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property baseCurrency() As SearchMultiSelectField
            Get
                Return Me.baseCurrencyField
            End Get
            Set
                Me.baseCurrencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property creditLimit() As SearchDoubleField
            Get
                Return Me.creditLimitField
            End Get
            Set
                Me.creditLimitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property entity() As SearchMultiSelectField
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inTransitBalance() As SearchDoubleField
            Get
                Return Me.inTransitBalanceField
            End Get
            Set
                Me.inTransitBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inTransitBalanceBase() As SearchDoubleField
            Get
                Return Me.inTransitBalanceBaseField
            End Get
            Set
                Me.inTransitBalanceBaseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isPrimarySub() As SearchBooleanField
            Get
                ' Returns the boolean criterion object, not a Boolean, so Nothing means the field
                ' is not filtered at all.
                Return Me.isPrimarySubField
            End Get
            Set
                Me.isPrimarySubField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property primaryCurrency() As SearchMultiSelectField
            Get
                Return Me.primaryCurrencyField
            End Get
            Set
                Me.primaryCurrencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxItem() As SearchMultiSelectField
            Get
                Return Me.taxItemField
            End Get
            Set
                Me.taxItemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unbilledOrders() As SearchDoubleField
            Get
                Return Me.unbilledOrdersField
            End Get
            Set
                Me.unbilledOrdersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unbilledOrdersBase() As SearchDoubleField
            Get
                Return Me.unbilledOrdersBaseField
            End Get
            Set
                Me.unbilledOrdersBaseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Returns the live custom field array; changing it after assignment changes the
                ' next serialization.
                Return Me.customFieldListField
            End Get
            Set
                ' Stores the array reference unchanged; null entries are kept here and skipped
                ' only when written.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerSubsidiaryRelationshipSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for an advanced customer-subsidiary relationship search, written as the
        ''' criteria child element.
        ''' </summary>
        Private criteriaField As CustomerSubsidiaryRelationshipSearch
        
        ''' <summary>
        ''' Column selection for the results, written as the columns element.
        ''' </summary>
        Private columnsField As CustomerSubsidiaryRelationshipSearchRow
        
        ''' <summary>
        ''' Optional saved search identifier, mapped to an XML attribute.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Optional script identifier, mapped to a separate XML attribute.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As CustomerSubsidiaryRelationshipSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As CustomerSubsidiaryRelationshipSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerSubsidiaryRelationshipSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Customer-subsidiary relationship criteria on the relationship record's own fields.
        ''' </summary>
        Private basicField As CustomerSubsidiaryRelationshipSearchBasic
        
        ''' <summary>
        ''' Join criteria on the customer side of the relationship.
        ''' </summary>
        Private customerJoinField As CustomerSearchBasic
        
        ''' <summary>
        ''' Join criteria on the subsidiary side of the relationship.
        ''' </summary>
        Private subsidiaryJoinField As SubsidiarySearchBasic
        
        ''' <summary>
        ''' Custom joins written as unwrapped repeated elements.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As CustomerSubsidiaryRelationshipSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerJoin() As CustomerSearchBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiaryJoin() As SubsidiarySearchBasic
            Get
                Return Me.subsidiaryJoinField
            End Get
            Set
                Me.subsidiaryJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                ' Replaces the array; an empty array and Nothing both result in no
                ' customSearchJoin elements.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class BillingAccountSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for an advanced billing account search.
        ''' </summary>
        Private criteriaField As BillingAccountSearch
        
        ''' <summary>
        ''' Column selection for billing account results.
        ''' </summary>
        Private columnsField As BillingAccountSearchRow
        
        ''' <summary>
        ''' Saved search identifier written as an attribute when not Nothing.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Saved search script identifier written as a separate attribute.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As BillingAccountSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As BillingAccountSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class BillingAccountSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Billing account criteria on the record's own fields.
        ''' </summary>
        Private basicField As BillingAccountSearchBasic
        
        ''' <summary>
        ''' The only typed join on this search, against the related job.
        ''' </summary>
        Private jobJoinField As JobSearchBasic
        
        ''' <summary>
        ''' Custom joins, repeated as customSearchJoin elements.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As BillingAccountSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobJoin() As JobSearchBasic
            Get
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class OriginatingLeadSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria on the record's own fields. This class has no typed joins, only basic and the
        ''' custom join list below.
        ''' </summary>
        Private basicField As OriginatingLeadSearchBasic
        
        ''' <summary>
        ''' Custom joins; with no typed joins available, this list is the only way this class
        ''' expresses a join.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As OriginatingLeadSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the stored array, or Nothing if none was assigned.
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobTypeSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for an advanced job type search.
        ''' </summary>
        Private criteriaField As JobTypeSearch
        
        ''' <summary>
        ''' Column selection for job type results.
        ''' </summary>
        Private columnsField As JobTypeSearchRow
        
        ''' <summary>
        ''' Saved search identifier written as an XML attribute.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Saved search script identifier written as a separate XML attribute.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As JobTypeSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As JobTypeSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobTypeSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Job type criteria on the record's own fields. Unlike most Search classes here, this one
        ''' has no customSearchJoin property, so custom joins cannot be expressed through it.
        ''' </summary>
        Private basicField As JobTypeSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related user, typed as an employee search.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As JobTypeSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class JobTypeSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Multi-select external ID criterion; this Basic class has no customFieldList, so only the
        ''' seven properties below can filter.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' String-typed external ID criterion, independent of externalId.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Long-typed internal ID criterion, separate from the multi-select internalId.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Boolean criterion on the inactive flag, as a search field object rather than a plain
        ''' Boolean.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' String criterion on the name.
        ''' </summary>
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' Multi-select criterion on the parent record, of the same type as the ID criteria above.
        ''' </summary>
        Private parentField As SearchMultiSelectField
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parent() As SearchMultiSelectField
            Get
                ' Returns the parent criterion as stored, with no default.
                Return Me.parentField
            End Get
            Set
                Me.parentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobStatusSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for an advanced job status search.
        ''' </summary>
        Private criteriaField As JobStatusSearch
        
        ''' <summary>
        ''' Column selection for job status results.
        ''' </summary>
        Private columnsField As JobStatusSearchRow
        
        ''' <summary>
        ''' Saved search identifier, an optional XML attribute.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Saved search script identifier, another optional XML attribute.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As JobStatusSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As JobStatusSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobStatusSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Job status criteria on the record's own fields. Like JobTypeSearch, it offers only a
        ''' user join and no custom join list.
        ''' </summary>
        Private basicField As JobStatusSearchBasic
        
        ''' <summary>
        ''' Join criteria on the related user, written as a userJoin element only when set.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As JobStatusSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' Stores the basic criteria reference with no validation; Nothing leaves the
                ' search without own-field criteria.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                ' Stores the user join; assigning Nothing removes the join from the serialized
                ' request.
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
