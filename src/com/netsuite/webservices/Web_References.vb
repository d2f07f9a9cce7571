' Builds the object graph that XmlSerializer turns into search request XML, in three layers per
' record kind. An Advanced class carries a criteria object, a columns object and two string
' attributes. A Search class carries one Basic object plus join objects, and a Basic class carries
' individual typed criterion fields. Callers fill Basic objects, nest them in a Search, optionally
' wrap that in an Advanced, and the serializer then walks the graph writing each non-null
' property. Every property is a plain get/set over a private field with no validation, so no
' property is required and no call order matters.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' CampaignSearchAdvanced is the outer wrapper for the marketing namespace. criteria holds
        ''' the filter object and columns holds the result-row object, and each is written as a
        ''' child element named after its property. When this field is Nothing, XmlSerializer leaves
        ''' the criteria element out entirely rather than writing an empty one.
        ''' </summary>
        Private criteriaField As CampaignSearch
        
        ''' <summary>
        ''' The columns object is independent of criteria. The class does not require either one, so
        ''' as far as this code goes a request may carry one, both or neither.
        ''' </summary>
        Private columnsField As CampaignSearchRow
        
        ''' <summary>
        ''' Because of the XmlAttribute marker, a non-null value is written as an attribute on this
        ''' object's own element instead of as a child element. A value of Nothing writes no
        ''' attribute at all.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' This is a second, independent attribute. It and savedSearchId can both be set at once,
        ''' and nothing in this class chooses between them or checks what either refers to.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As CampaignSearch
            Get
                ' Returns the stored reference itself, not a copy. A caller that changes the
                ' returned object therefore changes what will be serialized from this wrapper.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the caller's reference without copying or checking it. Assigning Nothing
                ' clears the criteria, so the element is omitted the next time the object is
                ' serialized.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As CampaignSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                ' Stores the reference as given. If the same row object is assigned to several
                ' Advanced instances, a later change to it shows up in every one of them.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Partial Public Class CustomListSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' CustomListSearchAdvanced mirrors the Campaign wrapper member for member. The difference
        ''' is that its XmlType places it in the customization namespace, and its criteria must be a
        ''' CustomListSearch, which the field type enforces at compile time.
        ''' </summary>
        Private criteriaField As CustomListSearch
        
        ''' <summary>
        ''' Holds the columns object for custom-list results. As with criteria, the declared type
        ''' prevents assigning a row object that belongs to another record kind.
        ''' </summary>
        Private columnsField As CustomListSearchRow
        
        ''' <summary>
        ''' Like every savedSearch property in this file, it is written as an attribute of the
        ''' wrapper element and omitted when Nothing.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As CustomListSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' A plain assignment. Replacing the CustomListSearch here does not copy its basic
                ' or userJoin objects, which stay shared with the old instance if anything still
                ' holds it.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As CustomListSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Partial Public Class CustomListSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' CustomListSearch has only two parts: the basic criteria and one employee join. Unlike
        ''' the other Search classes in this file, it has no customSearchJoin array, so it offers no
        ''' place for extra joins.
        ''' </summary>
        Private basicField As CustomListSearchBasic
        
        ''' <summary>
        ''' Typed as EmployeeSearchBasic, the same type used for several joins elsewhere in this
        ''' file. In the XML, only the element name userJoin tells these apart.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As CustomListSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' Accepts any CustomListSearchBasic, including one with no fields set. Such an
                ' object is written as an empty basic element rather than being omitted, because
                ' only a Nothing reference is skipped.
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
    Partial Public Class CustomListSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' CustomListSearchBasic is declared in the common namespace, not in the customization
        ''' namespace of its Search wrapper. Its child elements are therefore qualified with the
        ''' common namespace, while the enclosing basic element follows the wrapper's namespace.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' internalId and internalIdNumber are separate criteria with different wrapper types, one
        ''' multi-select and one long. Both can be set together, and this class does not reconcile
        ''' them.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' isInactive and isOrdered share the SearchBooleanField type but have separate backing
        ''' fields. Setting one never affects the other, and because the compiler cannot catch a
        ''' swap between them, the property name is the only guard.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        Private isOrderedField As SearchBooleanField
        
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' owner is a multi-select criterion, the same type used for internalId. Nothing here links
        ''' the two.
        ''' </summary>
        Private ownerField As SearchMultiSelectField
        
        ''' <summary>
        ''' scriptId is a string criterion, separate from the string criteria name and description.
        ''' </summary>
        Private scriptIdField As SearchStringField
        
        '''<remarks/>
        Public Property description() As SearchStringField
            Get
                Return Me.descriptionField
            End Get
            Set
                ' Stores the criterion object by reference. A property that is never assigned
                ' stays Nothing and is omitted by the serializer, so only the criteria actually
                ' set appear in the request.
                Me.descriptionField = value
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
        Public Property isOrdered() As SearchBooleanField
            Get
                Return Me.isOrderedField
            End Get
            Set
                Me.isOrderedField = value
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
        Public Property owner() As SearchMultiSelectField
            Get
                Return Me.ownerField
            End Get
            Set
                ' The same pass-through setter pattern is used by every property in the class.
                ' Clearing a criterion means assigning Nothing, not an empty wrapper object.
                Me.ownerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property scriptId() As SearchStringField
            Get
                Return Me.scriptIdField
            End Get
            Set
                Me.scriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Partial Public Class CustomRecordSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' CustomRecordSearchAdvanced is the customization-namespace wrapper whose criteria type,
        ''' CustomRecordSearch, carries the most joins in this file: five fixed join properties plus
        ''' the customSearchJoin array.
        ''' </summary>
        Private criteriaField As CustomRecordSearch
        
        Private columnsField As CustomRecordSearchRow
        
        ''' <summary>
        ''' This attribute works the same way as on the other Advanced classes. It is written on the
        ''' wrapper element only when it is non-null.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As CustomRecordSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' Stores the CustomRecordSearch as given. Its basic and join objects keep their
                ' own identity, so editing them later still changes this request.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As CustomRecordSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Partial Public Class CustomRecordSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic holds criteria on the custom record's own fields. Each join below is a separate
        ''' Basic object written under its own element, so one request can carry several independent
        ''' criteria groups.
        ''' </summary>
        Private basicField As CustomRecordSearchBasic
        
        ''' <summary>
        ''' fileJoin takes a FileSearchBasic and is serialized as a fileJoin element. A value of
        ''' Nothing leaves the join out.
        ''' </summary>
        Private fileJoinField As FileSearchBasic
        
        ''' <summary>
        ''' messagesJoin takes MessageSearchBasic. This is a different type from the MessageSearch
        ''' used by MessageSearchAdvanced at the end of this file, so the two cannot be swapped.
        ''' </summary>
        Private messagesJoinField As MessageSearchBasic
        
        ''' <summary>
        ''' ownerJoin and userJoin share the type EmployeeSearchBasic. The compiler cannot catch a
        ''' swapped assignment between them, and only the element name records which join was meant.
        ''' </summary>
        Private ownerJoinField As EmployeeSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' userNotesJoin takes a NoteSearchBasic. Like the other joins, it is optional and
        ''' independent of basic.
        ''' </summary>
        Private userNotesJoinField As NoteSearchBasic
        
        ''' <summary>
        ''' An array of extra joins. The XmlElement attribute on its property writes each entry as a
        ''' sibling customSearchJoin element with no wrapper. For example, an array of two entries
        ''' yields two consecutive customSearchJoin elements, while Nothing or an empty array yields
        ''' none.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As CustomRecordSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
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
        Public Property ownerJoin() As EmployeeSearchBasic
            Get
                Return Me.ownerJoinField
            End Get
            Set
                Me.ownerJoinField = value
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
                ' Returns the array itself. A caller that replaces an entry in place changes what
                ' gets serialized, because no copy is taken.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Stores the array reference. Growing the caller's array with ReDim Preserve
                ' creates a new array, so the new array must be assigned here again or the added
                ' entries are lost.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class CustomRecordSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' recType is typed RecordRef, unlike every other member of this class, which all use
        ''' Search*Field wrappers or SearchCustomField. It is still written as an ordinary child
        ''' element named recType.
        ''' </summary>
        Private recTypeField As RecordRef
        
        Private availableOfflineField As SearchBooleanField
        
        ''' <summary>
        ''' created and lastModified are both SearchDateField but have separate backing fields. A
        ''' condition set on one does not apply to the other.
        ''' </summary>
        Private createdField As SearchDateField
        
        ''' <summary>
        ''' externalId and externalIdString offer two criterion types, multi-select and string, for
        ''' separate elements. Both may be set at once, and nothing here prevents that.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' id and internalIdNumber are both SearchLongField. Because their types are identical,
        ''' mixing them up compiles without error and only the element name differs.
        ''' </summary>
        Private idField As SearchLongField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private isInactiveField As SearchBooleanField
        
        Private lastModifiedField As SearchDateField
        
        ''' <summary>
        ''' lastModifiedBy is a multi-select criterion, the same type as owner and parent. The three
        ''' remain separate elements.
        ''' </summary>
        Private lastModifiedByField As SearchMultiSelectField
        
        Private nameField As SearchStringField
        
        Private ownerField As SearchMultiSelectField
        
        ''' <summary>
        ''' parent uses the same multi-select type as owner. Assigning one object to both makes them
        ''' share a single instance.
        ''' </summary>
        Private parentField As SearchMultiSelectField
        
        ''' <summary>
        ''' The customFieldList array is serialized through XmlArrayItem: one customFieldList
        ''' wrapper whose entries are customField elements in the core namespace. Three entries
        ''' yield one wrapper holding three customField children. An empty array still writes an
        ''' empty wrapper, and Nothing writes no wrapper at all.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property recType() As RecordRef
            Get
                Return Me.recTypeField
            End Get
            Set
                Me.recTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property availableOffline() As SearchBooleanField
            Get
                Return Me.availableOfflineField
            End Get
            Set
                Me.availableOfflineField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property created() As SearchDateField
            Get
                Return Me.createdField
            End Get
            Set
                Me.createdField = value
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
        Public Property id() As SearchLongField
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property lastModified() As SearchDateField
            Get
                Return Me.lastModifiedField
            End Get
            Set
                Me.lastModifiedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastModifiedBy() As SearchMultiSelectField
            Get
                Return Me.lastModifiedByField
            End Get
            Set
                Me.lastModifiedByField = value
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
        Public Property owner() As SearchMultiSelectField
            Get
                Return Me.ownerField
            End Get
            Set
                Me.ownerField = value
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
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Returns the live array, so edits made through this getter are reflected the next
                ' time the object is serialized.
                Return Me.customFieldListField
            End Get
            Set
                ' Because IsNullable is false, the serializer writes no nil-marked customField
                ' element for an entry that is Nothing. Fill every slot you intend to send.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class HcmJobSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' HcmJobSearchAdvanced is in the employees namespace, together with HcmJobSearch,
        ''' PayrollItemSearchAdvanced, PayrollItemSearch and EmployeeSearchAdvanced, so their
        ''' property elements share that namespace.
        ''' </summary>
        Private criteriaField As HcmJobSearch
        
        Private columnsField As HcmJobSearchRow
        
        ''' <summary>
        ''' Written as an attribute on the wrapper element. Leaving it as Nothing omits it without
        ''' affecting criteria or columns.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As HcmJobSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' Stores the HcmJobSearch reference unchanged. Nothing checks that its basic part
                ' is set.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As HcmJobSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class HcmJobSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic carries the job record's own criteria. It is typed HcmJobSearchBasic, which is
        ''' declared in the common namespace.
        ''' </summary>
        Private basicField As HcmJobSearchBasic
        
        ''' <summary>
        ''' employeeJoin is the only fixed join in HcmJobSearch. Any further join criteria can go
        ''' only through customSearchJoin.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' Has the same layout as in CustomRecordSearch: flat repeated customSearchJoin elements,
        ''' with none written for Nothing or an empty array.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As HcmJobSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property employeeJoin() As EmployeeSearchBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                ' Stores the array reference as given. Later changes to its entries, made through
                ' any reference to that array, affect this request.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class HcmJobSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' HcmJobSearchBasic has the same shape as the other Basic classes: one criterion object
        ''' per searchable field plus a customFieldList array. All of its child elements are
        ''' qualified with the common namespace.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' externalId and externalIdString are two independent criteria of different types. This
        ''' class does not enforce that only one is used.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' jobId and title are both SearchStringField. Since they share a type, assigning to the
        ''' wrong one compiles and only the element name differs.
        ''' </summary>
        Private jobIdField As SearchStringField
        
        Private titleField As SearchStringField
        
        ''' <summary>
        ''' Follows the customFieldList rules described for CustomRecordSearchBasic: one wrapper,
        ''' with core-namespace customField items.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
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
        Public Property jobId() As SearchStringField
            Get
                Return Me.jobIdField
            End Get
            Set
                Me.jobIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property title() As SearchStringField
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                Return Me.customFieldListField
            End Get
            Set
                ' Assignment only. Entries that are Nothing are not written as nil-marked elements
                ' because the item attribute sets IsNullable to false.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PayrollItemSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' PayrollItemSearchAdvanced follows the same four-member Advanced pattern in the employees
        ''' namespace. Its criteria is restricted to PayrollItemSearch by type.
        ''' </summary>
        Private criteriaField As PayrollItemSearch
        
        Private columnsField As PayrollItemSearchRow
        
        ''' <summary>
        ''' This saved search attribute is independent of criteria. Both may be present in the same
        ''' serialized element.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As PayrollItemSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' Stores the reference without validation. A PayrollItemSearch with nothing set
                ' serializes as an empty criteria element.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As PayrollItemSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PayrollItemSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' PayrollItemSearch has no fixed joins. Besides basic, join criteria can be supplied only
        ''' through customSearchJoin.
        ''' </summary>
        Private basicField As PayrollItemSearchBasic
        
        ''' <summary>
        ''' The array entries are written as flat customSearchJoin elements. An array of one entry
        ''' produces exactly one such element.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As PayrollItemSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' Replaces the basic criteria reference. The previous PayrollItemSearchBasic
                ' object is not modified.
                Me.basicField = value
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' EmployeeSearchAdvanced wraps an EmployeeSearch. The joins elsewhere in this file use
        ''' EmployeeSearchBasic, a different type, so a Basic object cannot be assigned here as
        ''' criteria.
        ''' </summary>
        Private criteriaField As EmployeeSearch
        
        ''' <summary>
        ''' Holds the columns object for employee results. It is restricted by type to
        ''' EmployeeSearchRow.
        ''' </summary>
        Private columnsField As EmployeeSearchRow
        
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' The second saved search attribute. Its value is written as given, with no trimming or
        ''' checks.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As EmployeeSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As EmployeeSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:communication_2021_1.general.webservices.netsuite.com")>  _
    Partial Public Class MessageSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' MessageSearchAdvanced is the only class here in the communication namespace, so its
        ''' criteria, columns and attributes are qualified with that namespace.
        ''' </summary>
        Private criteriaField As MessageSearch
        
        ''' <summary>
        ''' Holds the row object for message results. It is optional like every other member in this
        ''' file.
        ''' </summary>
        Private columnsField As MessageSearchRow
        
        ''' <summary>
        ''' Written as an attribute of the MessageSearchAdvanced element when it is non-null.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As MessageSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As MessageSearchRow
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
                ' A pass-through setter, as with every other property in this file. Any check on
                ' the value has to happen before assignment.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
End Namespace
