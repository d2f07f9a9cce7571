' Defines the XML request shapes for record searches against the web service. Each SearchBasic
' class holds optional per-field criteria. Each Search class pairs one Basic object with join
' criteria that reuse other record types' Basic classes. Each SearchAdvanced class wraps a Search
' as criteria, a result-row type as columns, and two saved-search strings written as XML
' attributes. XmlSerializer walks this tree from the Advanced wrapper down to the single criterion
' fields, and a member left as Nothing adds no element. Every property here only reads or writes
' its backing field, so nothing is created, checked or derived along the way. The Basic classes
' are bound to the common platform XML namespace and the Search and Advanced classes to the
' accounting lists namespace, and the serialized type names depend on that split.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TaxGroupSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Each member of TaxGroupSearchBasic is one optional criterion on a tax group field, and
        ''' only members holding an object reach the request, so a caller filtering by city alone
        ''' assigns just this field. The class-level DebuggerStepThrough attribute makes the
        ''' debugger step over these accessors instead of into them.
        ''' </summary>
        Private cityField As SearchStringField
        
        ''' <summary>
        ''' country is a SearchEnumMultiSelectField, not the SearchMultiSelectField used by state or
        ''' subsidiary, so criterion objects of the two kinds cannot be swapped between those
        ''' members.
        ''' </summary>
        Private countryField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' county, city and zip all use SearchStringField, but each is its own element; one
        ''' criterion object assigned to several of them is written once under each element name.
        ''' </summary>
        Private countyField As SearchStringField
        
        ''' <summary>
        ''' description is an independent string criterion; filtering on both description and itemId
        ''' means assigning both members.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' externalId takes the multi-select criterion type while externalIdString takes the string
        ''' type; they are separate elements, and both are written when both are set.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Boolean criteria such as includeChildren are objects, not Boolean values: a member left
        ''' as Nothing sends no condition at all, which is a different request from a criterion
        ''' object carrying False.
        ''' </summary>
        Private includeChildrenField As SearchBooleanField
        
        ''' <summary>
        ''' internalId and internalIdNumber repeat the split of the external id pair, here between a
        ''' multi-select criterion and a SearchLongField criterion.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' isDefault, isInactive and piggyBack follow the same Nothing-versus-False distinction as
        ''' includeChildren.
        ''' </summary>
        Private isDefaultField As SearchBooleanField
        
        Private isInactiveField As SearchBooleanField
        
        Private itemIdField As SearchStringField
        
        Private piggyBackField As SearchBooleanField
        
        ''' <summary>
        ''' rate, unitPrice1 and unitPrice2 are the numeric criteria of this class, all typed as
        ''' SearchDoubleField and each written as its own element.
        ''' </summary>
        Private rateField As SearchDoubleField
        
        ''' <summary>
        ''' state is multi-select here, while SubsidiarySearchBasic declares its state as
        ''' SearchStringField, so a single state criterion object cannot serve both classes.
        ''' </summary>
        Private stateField As SearchMultiSelectField
        
        Private subsidiaryField As SearchMultiSelectField
        
        ''' <summary>
        ''' taxItem1 and taxItem2 are independent elements; setting one leaves the other Nothing and
        ''' therefore absent from the request.
        ''' </summary>
        Private taxItem1Field As SearchMultiSelectField
        
        Private taxItem2Field As SearchMultiSelectField
        
        ''' <summary>
        ''' taxType is another multi-select criterion, of the same type as taxItem1 and taxItem2.
        ''' </summary>
        Private taxTypeField As SearchMultiSelectField
        
        Private unitPrice1Field As SearchDoubleField
        
        Private unitPrice2Field As SearchDoubleField
        
        Private zipField As SearchStringField
        
        '''<remarks/>
        Public Property city() As SearchStringField
            Get
                ' Returns the stored criterion, or Nothing if none was ever assigned; code that
                ' adds conditions to an existing criterion must test for Nothing before using it.
                Return Me.cityField
            End Get
            Set
                ' The setter keeps whatever it is given without any check; assigning Nothing
                ' removes city from the next serialization of this object.
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property country() As SearchEnumMultiSelectField
            Get
                ' As with every accessor in this file, no default object is created on first read,
                ' so this returns Nothing until a caller assigns a country criterion.
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property county() As SearchStringField
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As SearchStringField
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                ' Replacing or clearing externalId leaves externalIdString untouched, so a
                ' condition set on the other member of the pair stays in effect.
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                ' The string form of the external id is stored on its own; assigning here never
                ' updates the multi-select externalId member.
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property includeChildren() As SearchBooleanField
            Get
                Return Me.includeChildrenField
            End Get
            Set
                Me.includeChildrenField = value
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
        Public Property isDefault() As SearchBooleanField
            Get
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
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
        Public Property itemId() As SearchStringField
            Get
                Return Me.itemIdField
            End Get
            Set
                Me.itemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property piggyBack() As SearchBooleanField
            Get
                Return Me.piggyBackField
            End Get
            Set
                Me.piggyBackField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property rate() As SearchDoubleField
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As SearchMultiSelectField
            Get
                Return Me.stateField
            End Get
            Set
                ' Only a SearchMultiSelectField belongs here. With Option Strict Off, an
                ' Object-typed value assigned to this property still compiles and is converted at
                ' run time, where a value of the wrong type fails.
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                ' Assigning a new object replaces the previous one entirely; the property holds a
                ' single criterion, so conditions do not accumulate across repeated assignments.
                Me.subsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxItem1() As SearchMultiSelectField
            Get
                Return Me.taxItem1Field
            End Get
            Set
                Me.taxItem1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxItem2() As SearchMultiSelectField
            Get
                Return Me.taxItem2Field
            End Get
            Set
                Me.taxItem2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxType() As SearchMultiSelectField
            Get
                Return Me.taxTypeField
            End Get
            Set
                Me.taxTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unitPrice1() As SearchDoubleField
            Get
                Return Me.unitPrice1Field
            End Get
            Set
                Me.unitPrice1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unitPrice2() As SearchDoubleField
            Get
                Return Me.unitPrice2Field
            End Get
            Set
                Me.unitPrice2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property zip() As SearchStringField
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ConsolidatedExchangeRateSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' criteria carries the filter tree as a ConsolidatedExchangeRateSearch, whose basic and
        ''' join members hold the actual field conditions; this wrapper adds no conditions of its
        ''' own.
        ''' </summary>
        Private criteriaField As ConsolidatedExchangeRateSearch
        
        ''' <summary>
        ''' columns is a separate ConsolidatedExchangeRateSearchRow that selects result columns; it
        ''' is a sibling of criteria, and either may be left Nothing to omit its element.
        ''' </summary>
        Private columnsField As ConsolidatedExchangeRateSearchRow
        
        ''' <summary>
        ''' savedSearchId is serialized as an XML attribute, so a value set here appears on the
        ''' wrapper element itself instead of as a child element, and Nothing omits the attribute.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' savedSearchScriptId follows the same attribute rules; both strings are passed through
        ''' exactly as set, with no check of their format or of which one is filled.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As ConsolidatedExchangeRateSearch
            Get
                ' No getter in the tree creates the next level, so setting a field condition
                ' requires creating this object, then its basic member, then the individual
                ' criterion, in that order.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As ConsolidatedExchangeRateSearchRow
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
                ' Because Option Strict is off, a number assigned to this String property compiles
                ' and is converted to text when the assignment runs.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ConsolidatedExchangeRateSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic holds conditions on the exchange rate records themselves; each join member holds
        ''' conditions on a related record type, written with that type's own Basic class.
        ''' </summary>
        Private basicField As ConsolidatedExchangeRateSearchBasic
        
        ''' <summary>
        ''' fromSubsidiaryJoin and toSubsidiaryJoin share the SubsidiarySearchBasic type, so only
        ''' the property chosen decides which side is filtered; assigning one object to both writes
        ''' identical conditions under both element names.
        ''' </summary>
        Private fromSubsidiaryJoinField As SubsidiarySearchBasic
        
        ''' <summary>
        ''' periodJoin reuses AccountingPeriodSearchBasic, declared below, so the period criteria
        ''' listed there are the ones available through this join.
        ''' </summary>
        Private periodJoinField As AccountingPeriodSearchBasic
        
        Private toSubsidiaryJoinField As SubsidiarySearchBasic
        
        ''' <summary>
        ''' userJoin takes an EmployeeSearchBasic; basic and any subset of the four joins may be set
        ''' together, and each unset one is simply left out.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As ConsolidatedExchangeRateSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property fromSubsidiaryJoin() As SubsidiarySearchBasic
            Get
                Return Me.fromSubsidiaryJoinField
            End Get
            Set
                ' Because both subsidiary joins share one type, the compiler cannot catch a
                ' criteria object stored in fromSubsidiaryJoin when toSubsidiaryJoin was meant.
                Me.fromSubsidiaryJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property periodJoin() As AccountingPeriodSearchBasic
            Get
                Return Me.periodJoinField
            End Get
            Set
                Me.periodJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property toSubsidiaryJoin() As SubsidiarySearchBasic
            Get
                Return Me.toSubsidiaryJoinField
            End Get
            Set
                Me.toSubsidiaryJoinField = value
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ConsolidatedExchangeRateSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' accountingBook is a multi-select criterion; together with fromSubsidiary, period and
        ''' toSubsidiary it makes four multi-select fields in this class besides the two id
        ''' criteria.
        ''' </summary>
        Private accountingBookField As SearchMultiSelectField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' fromSubsidiary here is a criterion on a field of the rate record, unlike
        ''' fromSubsidiaryJoin in ConsolidatedExchangeRateSearch, which applies a whole
        ''' SubsidiarySearchBasic to the related subsidiary.
        ''' </summary>
        Private fromSubsidiaryField As SearchMultiSelectField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' isDerivedRate is the only Boolean criterion in this class, and the Nothing-versus-False
        ''' distinction applies to it as well.
        ''' </summary>
        Private isDerivedRateField As SearchBooleanField
        
        ''' <summary>
        ''' period selects by multi-select criterion, while periodStartDate filters by date; the two
        ''' are independent elements and may be combined.
        ''' </summary>
        Private periodField As SearchMultiSelectField
        
        ''' <summary>
        ''' periodStartDate is the only date criterion in this class, typed as SearchDateField.
        ''' </summary>
        Private periodStartDateField As SearchDateField
        
        ''' <summary>
        ''' toSubsidiary has the same type as fromSubsidiary, so swapping the two assignments
        ''' compiles without complaint but changes which field each condition applies to.
        ''' </summary>
        Private toSubsidiaryField As SearchMultiSelectField
        
        '''<remarks/>
        Public Property accountingBook() As SearchMultiSelectField
            Get
                Return Me.accountingBookField
            End Get
            Set
                Me.accountingBookField = value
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
        Public Property fromSubsidiary() As SearchMultiSelectField
            Get
                Return Me.fromSubsidiaryField
            End Get
            Set
                Me.fromSubsidiaryField = value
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
        Public Property isDerivedRate() As SearchBooleanField
            Get
                Return Me.isDerivedRateField
            End Get
            Set
                Me.isDerivedRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property period() As SearchMultiSelectField
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property periodStartDate() As SearchDateField
            Get
                Return Me.periodStartDateField
            End Get
            Set
                Me.periodStartDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property toSubsidiary() As SearchMultiSelectField
            Get
                Return Me.toSubsidiaryField
            End Get
            Set
                Me.toSubsidiaryField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SubsidiarySearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' SubsidiarySearchBasic is the criteria type behind both subsidiary joins above, so
        ''' changing its members changes what both joins can express. accountingBook and
        ''' accountingBookCurrency are separate multi-select criteria.
        ''' </summary>
        Private accountingBookField As SearchMultiSelectField
        
        Private accountingBookCurrencyField As SearchMultiSelectField
        
        ''' <summary>
        ''' address, city, state and zip are all string criteria here, in contrast to
        ''' TaxGroupSearchBasic, where state is multi-select.
        ''' </summary>
        Private addressField As SearchStringField
        
        Private cityField As SearchStringField
        
        ''' <summary>
        ''' country is the only enum multi-select criterion in this class.
        ''' </summary>
        Private countryField As SearchEnumMultiSelectField
        
        Private currencyField As SearchMultiSelectField
        
        ''' <summary>
        ''' effectiveFrom and validUntil are the two date criteria of this class; each is written as
        ''' its own element, so filtering on both needs both assigned.
        ''' </summary>
        Private effectiveFromField As SearchDateField
        
        Private emailField As SearchStringField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private faxField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' isElimination and isInactive are the two Boolean criteria in this class, each left out
        ''' of the request while Nothing.
        ''' </summary>
        Private isEliminationField As SearchBooleanField
        
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' legalName, name and nameNoHierarchy are three separate string criteria; setting name
        ''' sets neither of the other two.
        ''' </summary>
        Private legalNameField As SearchStringField
        
        Private nameField As SearchStringField
        
        Private nameNoHierarchyField As SearchStringField
        
        ''' <summary>
        ''' nexus and taxEngine are multi-select criteria alongside the accounting book, currency
        ''' and id members.
        ''' </summary>
        Private nexusField As SearchMultiSelectField
        
        Private phoneField As SearchStringField
        
        ''' <summary>
        ''' The six purchase order and receipt criteria for amount, quantity and quantity difference
        ''' all share SearchDoubleField, and each is an independent element.
        ''' </summary>
        Private purchaseOrderAmountField As SearchDoubleField
        
        Private purchaseOrderQuantityField As SearchDoubleField
        
        Private purchaseOrderQuantityDiffField As SearchDoubleField
        
        Private receiptAmountField As SearchDoubleField
        
        Private receiptQuantityField As SearchDoubleField
        
        Private receiptQuantityDiffField As SearchDoubleField
        
        Private stateField As SearchStringField
        
        Private taxEngineField As SearchMultiSelectField
        
        ''' <summary>
        ''' taxIdNum and taxRegistrationNumber are distinct string criteria, so a condition on one
        ''' does not carry over to the other.
        ''' </summary>
        Private taxIdNumField As SearchStringField
        
        Private taxRegistrationNumberField As SearchStringField
        
        ''' <summary>
        ''' tranPrefix and url are plain string criteria, like the contact fields email, fax and
        ''' phone.
        ''' </summary>
        Private tranPrefixField As SearchStringField
        
        Private urlField As SearchStringField
        
        Private validUntilField As SearchDateField
        
        Private zipField As SearchStringField
        
        ''' <summary>
        ''' customFieldList is the only array member of this class and the only one whose XML layout
        ''' is shaped by an XmlArrayItem attribute on its property.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property accountingBook() As SearchMultiSelectField
            Get
                Return Me.accountingBookField
            End Get
            Set
                Me.accountingBookField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountingBookCurrency() As SearchMultiSelectField
            Get
                Return Me.accountingBookCurrencyField
            End Get
            Set
                Me.accountingBookCurrencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property address() As SearchStringField
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property city() As SearchStringField
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property country() As SearchEnumMultiSelectField
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As SearchMultiSelectField
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property effectiveFrom() As SearchDateField
            Get
                Return Me.effectiveFromField
            End Get
            Set
                Me.effectiveFromField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property email() As SearchStringField
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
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
        Public Property fax() As SearchStringField
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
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
        Public Property isElimination() As SearchBooleanField
            Get
                Return Me.isEliminationField
            End Get
            Set
                Me.isEliminationField = value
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
        Public Property legalName() As SearchStringField
            Get
                Return Me.legalNameField
            End Get
            Set
                Me.legalNameField = value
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
        Public Property nameNoHierarchy() As SearchStringField
            Get
                Return Me.nameNoHierarchyField
            End Get
            Set
                Me.nameNoHierarchyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property nexus() As SearchMultiSelectField
            Get
                Return Me.nexusField
            End Get
            Set
                Me.nexusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property phone() As SearchStringField
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property purchaseOrderAmount() As SearchDoubleField
            Get
                Return Me.purchaseOrderAmountField
            End Get
            Set
                Me.purchaseOrderAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property purchaseOrderQuantity() As SearchDoubleField
            Get
                Return Me.purchaseOrderQuantityField
            End Get
            Set
                Me.purchaseOrderQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property purchaseOrderQuantityDiff() As SearchDoubleField
            Get
                Return Me.purchaseOrderQuantityDiffField
            End Get
            Set
                Me.purchaseOrderQuantityDiffField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property receiptAmount() As SearchDoubleField
            Get
                Return Me.receiptAmountField
            End Get
            Set
                Me.receiptAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property receiptQuantity() As SearchDoubleField
            Get
                Return Me.receiptQuantityField
            End Get
            Set
                Me.receiptQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property receiptQuantityDiff() As SearchDoubleField
            Get
                Return Me.receiptQuantityDiffField
            End Get
            Set
                Me.receiptQuantityDiffField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As SearchStringField
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxEngine() As SearchMultiSelectField
            Get
                Return Me.taxEngineField
            End Get
            Set
                Me.taxEngineField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxIdNum() As SearchStringField
            Get
                Return Me.taxIdNumField
            End Get
            Set
                Me.taxIdNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRegistrationNumber() As SearchStringField
            Get
                Return Me.taxRegistrationNumberField
            End Get
            Set
                Me.taxRegistrationNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranPrefix() As SearchStringField
            Get
                Return Me.tranPrefixField
            End Get
            Set
                Me.tranPrefixField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property url() As SearchStringField
            Get
                Return Me.urlField
            End Get
            Set
                Me.urlField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property validUntil() As SearchDateField
            Get
                Return Me.validUntilField
            End Get
            Set
                Me.validUntilField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property zip() As SearchStringField
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' The getter returns the array object itself, so replacing an entry through it
                ' changes what is sent. On output the entries sit inside one customFieldList
                ' element, each as a customField element in the core platform namespace; three
                ' entries give one customFieldList with three customField children.
                Return Me.customFieldListField
            End Get
            Set
                ' Assigning Nothing leaves the customFieldList element out, while a zero-length
                ' array still writes an empty customFieldList element. Because the item attribute
                ' sets IsNullable to False, Nothing entries inside the array are not written as
                ' nil customField elements.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AccountingPeriodSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' AccountingPeriodSearchBasic supplies the criteria reachable through periodJoin. Unlike
        ''' the other Basic classes in this file it declares no external id criteria, so here a
        ''' period is matched by internal id or by its field values.
        ''' </summary>
        Private allLockedField As SearchBooleanField
        
        ''' <summary>
        ''' allowNonGlChanges and the lock flags are independent Boolean criteria; setting one adds
        ''' no condition on the others.
        ''' </summary>
        Private allowNonGlChangesField As SearchBooleanField
        
        Private apLockedField As SearchBooleanField
        
        Private arLockedField As SearchBooleanField
        
        ''' <summary>
        ''' closed and closedOnDate are separate elements of different types, so either can be
        ''' filtered without the other.
        ''' </summary>
        Private closedField As SearchBooleanField
        
        Private closedOnDateField As SearchDateField
        
        ''' <summary>
        ''' endDate and startDate are separate date criteria; conditions on both require assigning
        ''' both members.
        ''' </summary>
        Private endDateField As SearchDateField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private isAdjustField As SearchBooleanField
        
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' isAdjust, isQuarter and isYear are three more independent Boolean criteria, each absent
        ''' from the request while Nothing.
        ''' </summary>
        Private isQuarterField As SearchBooleanField
        
        Private isYearField As SearchBooleanField
        
        ''' <summary>
        ''' parent is the one multi-select criterion in this class besides internalId.
        ''' </summary>
        Private parentField As SearchMultiSelectField
        
        Private payrollLockedField As SearchBooleanField
        
        ''' <summary>
        ''' periodName is the only string criterion in this class.
        ''' </summary>
        Private periodNameField As SearchStringField
        
        Private startDateField As SearchDateField
        
        '''<remarks/>
        Public Property allLocked() As SearchBooleanField
            Get
                Return Me.allLockedField
            End Get
            Set
                Me.allLockedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property allowNonGlChanges() As SearchBooleanField
            Get
                Return Me.allowNonGlChangesField
            End Get
            Set
                Me.allowNonGlChangesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property apLocked() As SearchBooleanField
            Get
                Return Me.apLockedField
            End Get
            Set
                Me.apLockedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property arLocked() As SearchBooleanField
            Get
                Return Me.arLockedField
            End Get
            Set
                Me.arLockedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property closed() As SearchBooleanField
            Get
                Return Me.closedField
            End Get
            Set
                Me.closedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property closedOnDate() As SearchDateField
            Get
                Return Me.closedOnDateField
            End Get
            Set
                Me.closedOnDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property endDate() As SearchDateField
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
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
        Public Property isAdjust() As SearchBooleanField
            Get
                Return Me.isAdjustField
            End Get
            Set
                Me.isAdjustField = value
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
        Public Property isQuarter() As SearchBooleanField
            Get
                Return Me.isQuarterField
            End Get
            Set
                Me.isQuarterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isYear() As SearchBooleanField
            Get
                Return Me.isYearField
            End Get
            Set
                Me.isYearField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parent() As SearchMultiSelectField
            Get
                Return Me.parentField
            End Get
            Set
                Me.parentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property payrollLocked() As SearchBooleanField
            Get
                Return Me.payrollLockedField
            End Get
            Set
                Me.payrollLockedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property periodName() As SearchStringField
            Get
                Return Me.periodNameField
            End Get
            Set
                Me.periodNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startDate() As SearchDateField
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CostCategorySearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' This wrapper has the same shape as ConsolidatedExchangeRateSearchAdvanced: criteria is a
        ''' CostCategorySearch and columns a CostCategorySearchRow, both optional child elements.
        ''' </summary>
        Private criteriaField As CostCategorySearch
        
        Private columnsField As CostCategorySearchRow
        
        ''' <summary>
        ''' The two saved search strings are XML attributes here too, omitted when Nothing and never
        ''' checked.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As CostCategorySearch
            Get
                ' Returns Nothing until assigned; as with the other wrappers, the caller builds
                ' this level and its basic member before any field condition can be set.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As CostCategorySearchRow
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CostCategorySearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic holds conditions on the cost category records; accountJoin and transactionJoin
        ''' carry conditions on related records through their own Basic classes.
        ''' </summary>
        Private basicField As CostCategorySearchBasic
        
        Private accountJoinField As AccountSearchBasic
        
        ''' <summary>
        ''' transactionJoin takes a TransactionSearchBasic; leaving it Nothing adds no transaction
        ''' conditions to the request.
        ''' </summary>
        Private transactionJoinField As TransactionSearchBasic
        
        '''<remarks/>
        Public Property basic() As CostCategorySearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountJoin() As AccountSearchBasic
            Get
                Return Me.accountJoinField
            End Get
            Set
                Me.accountJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transactionJoin() As TransactionSearchBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CostCategorySearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' account is a multi-select criterion on the record's own account field, distinct from
        ''' accountJoin in CostCategorySearch, which applies a full AccountSearchBasic to the
        ''' related account.
        ''' </summary>
        Private accountField As SearchMultiSelectField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' isInactive is the only Boolean criterion here, so it is the one member where Nothing and
        ''' False send different requests.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' itemCostType is the only enum multi-select criterion in this class, so it takes a
        ''' SearchEnumMultiSelectField rather than the type used by account.
        ''' </summary>
        Private itemCostTypeField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' name is the only string criterion besides externalIdString.
        ''' </summary>
        Private nameField As SearchStringField
        
        '''<remarks/>
        Public Property account() As SearchMultiSelectField
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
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
        Public Property isInactive() As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemCostType() As SearchEnumMultiSelectField
            Get
                Return Me.itemCostTypeField
            End Get
            Set
                Me.itemCostTypeField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class FairValuePriceSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' The third wrapper of the same four-member shape, pairing a FairValuePriceSearch as
        ''' criteria with a FairValuePriceSearchRow as columns.
        ''' </summary>
        Private criteriaField As FairValuePriceSearch
        
        Private columnsField As FairValuePriceSearchRow
        
        ''' <summary>
        ''' As in the other wrappers, savedSearchId and savedSearchScriptId are written as
        ''' attributes on this element and only when they are not Nothing.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As FairValuePriceSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As FairValuePriceSearchRow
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class FairValuePriceSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic uses FairValuePriceSearchBasic, and itemJoin applies ItemSearchBasic conditions to
        ''' related items.
        ''' </summary>
        Private basicField As FairValuePriceSearchBasic
        
        Private itemJoinField As ItemSearchBasic
        
        ''' <summary>
        ''' customSearchJoin is an array, so unlike the single-object joins it can carry any number
        ''' of join entries.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As FairValuePriceSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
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
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the array object itself, so changing an entry through it changes the
                ' next request; Nothing comes back until an array is assigned.
                Return Me.customSearchJoinField
            End Get
            Set
                ' XmlElement on an array writes each entry directly under this search as its own
                ' customSearchJoin element, with no wrapper; two entries give two sibling
                ' elements, and Nothing or a zero-length array writes nothing, unlike
                ' customFieldList.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
