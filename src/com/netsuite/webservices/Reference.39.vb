' Defines the XML shapes for several search requests, each a plain property bag that XmlSerializer
' turns into elements in the namespace named by its XmlType attribute. The classes nest in three
' layers. An *Advanced class holds a criteria object, a columns row and two saved-search
' attributes. A *Search class holds one basic filter set plus join filter sets typed as other
' records' basic classes. A *SearchBasic class holds individual typed search fields. No member
' validates, defaults or links values, so the caller builds the tree top-down by assigning each
' level, and anything left as Nothing is simply absent from the serialized request.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' Serializable lets the fields be copied by binary serialization, DebuggerStepThrough makes
    ''' the debugger skip these one-line accessors, and the XmlType attribute places the type in the
    ''' common namespace rather than the relationships namespace used by the *Search and *Advanced
    ''' classes below. Every filter is a separate reference held in its own field, and the class has
    ''' no constructor, so a new instance starts with all seven filters unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class JobStatusSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Each backing field starts as Nothing, and only the matching property reads or writes it;
        ''' the class has no other logic touching these fields.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' externalId and externalIdString are typed differently (a multi-select field and a string
        ''' field), so they serialize as two distinct elements, and setting both sends both.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' The same pairing applies here: internalId is a multi-select filter and internalIdNumber
        ''' a long filter. They are independent, and neither clears the other when set.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private isInactiveField As SearchBooleanField
        
        Private nameField As SearchStringField
        
        '''<remarks/>
        Public Property description() As SearchStringField
            Get
                ' Returns the stored field without creating one, so reading an unset filter yields
                ' Nothing. A caller must assign a new SearchStringField before filling in its
                ' inner values.
                Return Me.descriptionField
            End Get
            Set
                ' Stores the given value with no check. Assigning Nothing removes this filter from
                ' the serialized output, because XmlSerializer omits null elements by default.
                Me.descriptionField = value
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
                ' As with every getter here, there is no lazy creation, so code such as
                ' isInactive.searchValue on a fresh instance fails with a null reference.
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerStatusSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' The criteria tree for this request, typed as the CustomerStatusSearch class defined
        ''' below. It carries the basic filters and the userJoin filters.
        ''' </summary>
        Private criteriaField As CustomerStatusSearch
        
        ''' <summary>
        ''' The result-column selection is kept separate from the criteria. The two are serialized
        ''' as sibling elements and can be set independently.
        ''' </summary>
        Private columnsField As CustomerStatusSearchRow
        
        ''' <summary>
        ''' The two saved-search identifiers are plain strings serialized as XML attributes on the
        ''' request element, not as child elements.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As CustomerStatusSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As CustomerStatusSearchRow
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
                ' The XmlAttribute mapping on this property means a Nothing value produces no
                ' attribute at all, while an empty string produces the attribute with an empty
                ' value.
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
                ' Both saved-search attributes may be set together; nothing here makes them
                ' exclusive or checks them against the criteria.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerStatusSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Filters on the record's own fields, using the CustomerStatusSearchBasic class that
        ''' follows.
        ''' </summary>
        Private basicField As CustomerStatusSearchBasic
        
        ''' <summary>
        ''' A join filter expressed with an employee basic filter set. It serializes as its own
        ''' element next to basic, and leaving it Nothing omits the join.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As CustomerStatusSearchBasic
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomerStatusSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' This filter set holds the same seven fields as JobStatusSearchBasic, plus
        ''' includeInLeadReports and probability. It is also placed in the common namespace.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' A boolean search field, so like isInactive it is an object wrapper rather than a
        ''' Boolean. Nothing means "no filter", which a plain Boolean could not express.
        ''' </summary>
        Private includeInLeadReportsField As SearchBooleanField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private isInactiveField As SearchBooleanField
        
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' The only floating-point filter in this class, typed as SearchDoubleField, whereas
        ''' internalIdNumber uses SearchLongField.
        ''' </summary>
        Private probabilityField As SearchDoubleField
        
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
        Public Property includeInLeadReports() As SearchBooleanField
            Get
                Return Me.includeInLeadReportsField
            End Get
            Set
                Me.includeInLeadReportsField = value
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
        Public Property probability() As SearchDoubleField
            Get
                Return Me.probabilityField
            End Get
            Set
                ' Replacing this reference discards any earlier SearchDoubleField held here.
                ' Callers that reuse one filter object across requests share it by reference.
                Me.probabilityField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Same layout as the other *Advanced classes: criteria of the JobSearch type plus columns
        ''' of JobSearchRow, with the two saved-search attributes below.
        ''' </summary>
        Private criteriaField As JobSearch
        
        Private columnsField As JobSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As JobSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As JobSearchRow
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
                ' Returns the stored string unchanged. Since strings are immutable, the value read
                ' back is exactly what was last assigned, or Nothing if it was never set.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class EntityGroupSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for entity groups, typed as the EntityGroupSearch class defined next.
        ''' </summary>
        Private criteriaField As EntityGroupSearch
        
        ''' <summary>
        ''' The row type controls which columns come back. It is independent of criteria, so either
        ''' may be left as Nothing.
        ''' </summary>
        Private columnsField As EntityGroupSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As EntityGroupSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As EntityGroupSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class EntityGroupSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' The group's own filters. The joins below apply filter sets written for other record
        ''' types.
        ''' </summary>
        Private basicField As EntityGroupSearchBasic
        
        ''' <summary>
        ''' A join typed as EntitySearchBasic, one of three joins in this class next to userJoin and
        ''' the custom join array.
        ''' </summary>
        Private groupMemberJoinField As EntitySearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' An array rather than a single object, so any number of custom joins can be sent in one
        ''' criteria element.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As EntityGroupSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property groupMemberJoin() As EntitySearchBasic
            Get
                Return Me.groupMemberJoinField
            End Get
            Set
                Me.groupMemberJoinField = value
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
                ' Returns the same array instance that was stored, so changing its elements after
                ' assignment changes what will be serialized. Because of the XmlElement mapping,
                ' each entry becomes a sibling customSearchJoin element with no wrapper. For
                ' example, a two-item array yields two adjacent customSearchJoin elements, while
                ' Nothing or an empty array yields none.
                Return Me.customSearchJoinField
            End Get
            Set
                ' The array is stored as given, without copying or checking for Nothing entries
                ' inside it.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class VendorSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Vendor request in the same criteria, columns and saved-search shape as the classes
        ''' above.
        ''' </summary>
        Private criteriaField As VendorSearch
        
        Private columnsField As VendorSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As VendorSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As VendorSearchRow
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
                ' Serialized as an attribute of the request element; see the note on the customer
                ' status request, which maps it the same way.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class EntityTaxRegistrationSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' This class is used as PartnerSearch.taxRegistrationJoin below, and it lives in the
        ''' common namespace like the other *SearchBasic classes here.
        ''' </summary>
        Private addressField As SearchMultiSelectField
        
        ''' <summary>
        ''' A long filter named id. Unlike the other basic classes, this one has no internalId or
        ''' externalId filters.
        ''' </summary>
        Private idField As SearchLongField
        
        ''' <summary>
        ''' An enum multi-select filter, the only such type in this document; the other multi-select
        ''' filters use SearchMultiSelectField.
        ''' </summary>
        Private nexusCountryField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' Together with address, id and nexusCountry, this is one of this class's four optional
        ''' filters; any subset may be set.
        ''' </summary>
        Private taxRegistrationNumberField As SearchStringField
        
        '''<remarks/>
        Public Property address() As SearchMultiSelectField
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property id() As SearchLongField
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property nexusCountry() As SearchEnumMultiSelectField
            Get
                Return Me.nexusCountryField
            End Get
            Set
                Me.nexusCountryField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PartnerSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Partner request: criteria of the PartnerSearch type, columns of PartnerSearchRow, and
        ''' the two saved-search attributes.
        ''' </summary>
        Private criteriaField As PartnerSearch
        
        Private columnsField As PartnerSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As PartnerSearch
            Get
                ' Returns Nothing until assigned. The request then carries only columns and any
                ' saved-search attributes.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As PartnerSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PartnerSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' The partner's own filters. The fields after it are join filter sets, each typed as
        ''' another record's basic class and each serialized as its own element.
        ''' </summary>
        Private basicField As PartnerSearchBasic
        
        Private campaignResponseJoinField As CampaignSearchBasic
        
        ''' <summary>
        ''' contactJoin and contactPrimaryJoin share the ContactSearchBasic type but are separate
        ''' fields. XmlSerializer emits them under their own element names, so which property is set
        ''' decides which join is sent.
        ''' </summary>
        Private contactJoinField As ContactSearchBasic
        
        Private contactPrimaryJoinField As ContactSearchBasic
        
        Private customerJoinField As CustomerSearchBasic
        
        Private fileJoinField As FileSearchBasic
        
        ''' <summary>
        ''' Three message joins share MessageSearchBasic in the same way: messagesJoin,
        ''' messagesFromJoin and messagesToJoin are distinct elements, and one filter object may be
        ''' assigned to more than one of them.
        ''' </summary>
        Private messagesJoinField As MessageSearchBasic
        
        Private messagesFromJoinField As MessageSearchBasic
        
        Private messagesToJoinField As MessageSearchBasic
        
        Private opportunityJoinField As OpportunitySearchBasic
        
        ''' <summary>
        ''' This uses the EntityTaxRegistrationSearchBasic class defined above, so its address, id,
        ''' nexusCountry and taxRegistrationNumber filters apply through this join.
        ''' </summary>
        Private taxRegistrationJoinField As EntityTaxRegistrationSearchBasic
        
        Private transactionJoinField As TransactionSearchBasic
        
        ''' <summary>
        ''' The same EmployeeSearchBasic join type appears as userJoin in the customer status and
        ''' entity group criteria.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        Private userNotesJoinField As NoteSearchBasic
        
        ''' <summary>
        ''' Repeated custom joins use the same flat-array mapping as in EntityGroupSearch, so
        ''' entries are written in array order as sibling customSearchJoin elements.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As PartnerSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property campaignResponseJoin() As CampaignSearchBasic
            Get
                Return Me.campaignResponseJoinField
            End Get
            Set
                Me.campaignResponseJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contactJoin() As ContactSearchBasic
            Get
                Return Me.contactJoinField
            End Get
            Set
                Me.contactJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contactPrimaryJoin() As ContactSearchBasic
            Get
                Return Me.contactPrimaryJoinField
            End Get
            Set
                Me.contactPrimaryJoinField = value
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
        Public Property fileJoin() As FileSearchBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property messagesJoin() As MessageSearchBasic
            Get
                Return Me.messagesJoinField
            End Get
            Set
                Me.messagesJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property messagesFromJoin() As MessageSearchBasic
            Get
                Return Me.messagesFromJoinField
            End Get
            Set
                Me.messagesFromJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property messagesToJoin() As MessageSearchBasic
            Get
                Return Me.messagesToJoinField
            End Get
            Set
                Me.messagesToJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property opportunityJoin() As OpportunitySearchBasic
            Get
                Return Me.opportunityJoinField
            End Get
            Set
                Me.opportunityJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRegistrationJoin() As EntityTaxRegistrationSearchBasic
            Get
                Return Me.taxRegistrationJoinField
            End Get
            Set
                Me.taxRegistrationJoinField = value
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
        Public Property userNotesJoin() As NoteSearchBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the stored array itself, not a copy. Callers adding joins must build a
                ' new, larger array and assign it, because the array length is fixed once
                ' assigned.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Assigning Nothing drops every custom join from the request. The other joins and
                ' basic are unaffected, because each is held in its own field.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
End Namespace
