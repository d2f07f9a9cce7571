' Holds search criteria for payroll items, time sheets, time bills, time entries and phone calls
' as plain classes that XmlSerializer turns into XML and reads back. Each Basic class is a flat
' set of filters on one record type. Each Search class pairs one Basic class with join filters on
' related record types. Each SearchAdvanced class wraps a Search class as its criteria, together
' with a result-row type and saved-search identifiers. A caller builds the object tree by setting
' properties, and the serializer walks it, writing an element or attribute for each property that
' is not Nothing. No accessor validates or copies its value, so the tree holds exactly the
' references the caller assigned.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' Filters for payroll items, serialized as a type in the common platform namespace. Its member
    ''' elements use that namespace too, except the custom field items, which the attribute on
    ''' customFieldList moves to the core namespace. It derives from SearchRecordBasic, so an
    ''' instance can be used wherever that base type is expected. It declares ten named criteria and
    ''' a custom field list, and each starts as Nothing until a caller sets it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PayrollItemSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Every backing field is a reference that defaults to Nothing. Because none is a value
        ''' type, the serializer needs no companion Specified flag: it leaves out any element whose
        ''' field is still Nothing.
        ''' </summary>
        Private expenseAccountField As SearchMultiSelectField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Typed as an enumerated multi-select criterion, while the account, subsidiary and vendor
        ''' fields use the plain multi-select type, so code that fills this field must build the
        ''' enumerated variant.
        ''' </summary>
        Private itemTypeNoHierarchyField As SearchEnumMultiSelectField
        
        Private liabilityAccountField As SearchMultiSelectField
        
        Private nameField As SearchStringField
        
        Private subsidiaryField As SearchMultiSelectField
        
        Private vendorField As SearchMultiSelectField
        
        ''' <summary>
        ''' Custom-field criteria are held as an array rather than as named properties, so any
        ''' number can be attached. The array is stored by reference and is never resized or copied
        ''' here.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        ''' <summary>
        ''' Every accessor in this file has this shape. The getter returns the stored reference and
        ''' the setter stores the given one without checks. Assigning Nothing removes the criterion
        ''' from the output, and changing an object returned by the getter changes this record's
        ''' criteria in place. The class-level DebuggerStepThrough attribute makes the debugger step
        ''' over these accessors.
        ''' </summary>
        Public Property expenseAccount() As SearchMultiSelectField
            Get
                Return Me.expenseAccountField
            End Get
            Set
                Me.expenseAccountField = value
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
        
        Public Property itemTypeNoHierarchy() As SearchEnumMultiSelectField
            Get
                Return Me.itemTypeNoHierarchyField
            End Get
            Set
                Me.itemTypeNoHierarchyField = value
            End Set
        End Property
        
        Public Property liabilityAccount() As SearchMultiSelectField
            Get
                Return Me.liabilityAccountField
            End Get
            Set
                Me.liabilityAccountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No attribute overrides the element name, so it is taken from the property and written as
        ''' name. Renaming the property therefore renames the XML element and changes the wire
        ''' format.
        ''' </summary>
        Public Property name() As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        Public Property vendor() As SearchMultiSelectField
            Get
                Return Me.vendorField
            End Get
            Set
                Me.vendorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as one customFieldList wrapper element whose children are customField elements
        ''' in the core namespace. Because IsNullable is false, Nothing entries are skipped instead
        ''' of being written as nil: an array of three entries with Nothing in the middle produces
        ''' two customField children. A Nothing array leaves out the wrapper entirely, while an
        ''' empty array still writes an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Top-level advanced time sheet search, typed in the employees transactions namespace. It
    ''' bundles filter criteria, a result-column description and two optional saved-search
    ''' identifiers. All four are independent references, and the class enforces no rule about which
    ''' combination is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeSheetSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria and columns each hold a whole object graph. Through TimeSheetSearch, the
        ''' criteria graph reaches TimeSheetSearchBasic and the three join filters.
        ''' </summary>
        Private criteriaField As TimeSheetSearch
        
        Private columnsField As TimeSheetSearchRow
        
        ''' <summary>
        ''' These two plain strings are serialized as attributes on the enclosing element, not as
        ''' child elements, because of the XmlAttribute markers on their properties.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        ''' <summary>
        ''' Assigning a TimeSheetSearch here embeds it as the criteria element, and its basic and
        ''' join members are nested beneath it in the output.
        ''' </summary>
        Public Property criteria() As TimeSheetSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The columns element is written only when this is not Nothing, and the members of the row
        ''' type decide what it contains.
        ''' </summary>
        Public Property columns() As TimeSheetSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute makes this a savedSearchId attribute on the enclosing element instead of a
        ''' child element. A Nothing value writes no attribute, and the value can only be text,
        ''' since an attribute cannot hold nested structure.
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
        ''' A sibling attribute to savedSearchId, handled the same way. Both can be set at once,
        ''' because nothing here forces a choice between them.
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
    
    ''' <summary>
    ''' Criteria for a time sheet search: the time sheet's own filters plus filters on three related
    ''' record types. It derives from SearchRecord, the same base as TimeSheetSearchAdvanced. Its
    ''' member elements are in the employees transactions namespace, and their contents follow the
    ''' namespace of each Basic type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeSheetSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' The basic element holds filters on the time sheet record itself. The join fields below
        ''' hold filters on related records.
        ''' </summary>
        Private basicField As TimeSheetSearchBasic
        
        ''' <summary>
        ''' Each join reuses the Basic class of the related record type, so one criteria class
        ''' serves both as a primary filter and as a join filter.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchBasic
        
        Private timeBillJoinField As TimeBillSearchBasic
        
        Private timeEntryJoinField As TimeEntrySearchBasic
        
        ''' <summary>
        ''' An array of custom joins. The property below shows how it is flattened into repeated
        ''' elements.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        ''' <summary>
        ''' Leaving basic as Nothing leaves it out of the output, so a search can filter only
        ''' through its joins.
        ''' </summary>
        Public Property basic() As TimeSheetSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as employeeJoin. It uses EmployeeSearchBasic, the same type that TimeEntrySearch
        ''' uses for both its employeeJoin and its userJoin.
        ''' </summary>
        Public Property employeeJoin() As EmployeeSearchBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a TimeBillSearchBasic, so that class's thirty-two named criteria and its custom
        ''' field list can all be used as join filters on a time sheet search.
        ''' </summary>
        Public Property timeBillJoin() As TimeBillSearchBasic
            Get
                Return Me.timeBillJoinField
            End Get
            Set
                Me.timeBillJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a TimeEntrySearchBasic, while TimeEntrySearch in turn has a timeSheetJoin of type
        ''' TimeSheetSearchBasic, so each of these two search classes can reference the other's
        ''' Basic class.
        ''' </summary>
        Public Property timeEntryJoin() As TimeEntrySearchBasic
            Get
                Return Me.timeEntryJoinField
            End Get
            Set
                Me.timeEntryJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array removes the wrapper: each entry becomes its own customSearchJoin
        ''' element directly under this search element. Two entries produce two sibling
        ''' customSearchJoin elements. When reading, the repeated elements are gathered back into
        ''' one array. A Nothing or empty array writes no element.
        ''' </summary>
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
    
    ''' <summary>
    ''' Filters on time sheet records in the common platform namespace: nine named criteria plus
    ''' custom fields. It serves both as TimeSheetSearch.basic and as TimeEntrySearch.timeSheetJoin.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TimeSheetSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' approvalStatus is a multi-select criterion here and in the time bill and time entry
        ''' filters. PhoneCallSearchBasic uses an enumerated type for its status, so status-like
        ''' values cannot be copied between those classes unchanged.
        ''' </summary>
        Private approvalStatusField As SearchMultiSelectField
        
        Private employeeField As SearchMultiSelectField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private idField As SearchLongField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' The property types, not the names, decide which criterion object the serializer expects:
        ''' a date criterion for timeSheetDate and a double criterion for totalHours.
        ''' </summary>
        Private timeSheetDateField As SearchDateField
        
        Private totalHoursField As SearchDoubleField
        
        Private customFieldListField() As SearchCustomField
        
        Public Property approvalStatus() As SearchMultiSelectField
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property
        
        Public Property employee() As SearchMultiSelectField
            Get
                Return Me.employeeField
            End Get
            Set
                Me.employeeField = value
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
        
        ''' <summary>
        ''' Written as timeSheetDate, which differs from the date element used by
        ''' TimeBillSearchBasic and TimeEntrySearchBasic, so date filters cannot be moved between
        ''' these classes by matching element names.
        ''' </summary>
        Public Property timeSheetDate() As SearchDateField
            Get
                Return Me.timeSheetDateField
            End Get
            Set
                Me.timeSheetDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' totalHours takes a double criterion, the same type the time bill and time entry filters
        ''' use for duration.
        ''' </summary>
        Public Property totalHours() As SearchDoubleField
            Get
                Return Me.totalHoursField
            End Get
            Set
                Me.totalHoursField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper-and-item layout as the other customFieldList properties here: one
        ''' customFieldList element with customField children in the core namespace, with Nothing
        ''' entries skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Filters on time bill records in the common platform namespace, reachable here through
    ''' TimeSheetSearch.timeBillJoin. With thirty-two named criteria it has more than any other
    ''' class in this file, and two of its property names are VB keywords that must be written in
    ''' brackets.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TimeBillSearchBasic
        Inherits SearchRecordBasic
        
        Private approvalStatusField As SearchMultiSelectField
        
        Private approvedField As SearchBooleanField
        
        Private billableField As SearchBooleanField
        
        ''' <summary>
        ''' classField backs the bracketed [class] property. The field name avoids the keyword, but
        ''' the element name comes from the property.
        ''' </summary>
        Private classField As SearchMultiSelectField
        
        Private customerField As SearchMultiSelectField
        
        ''' <summary>
        ''' dateField backs the bracketed [date] property, because Date is a VB keyword.
        ''' </summary>
        Private dateField As SearchDateField
        
        Private dateCreatedField As SearchDateField
        
        Private departmentField As SearchMultiSelectField
        
        Private durationField As SearchDoubleField
        
        Private employeeField As SearchMultiSelectField
        
        Private exemptField As SearchBooleanField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private itemField As SearchMultiSelectField
        
        Private lastModifiedField As SearchDateField
        
        Private locationField As SearchMultiSelectField
        
        Private memoField As SearchStringField
        
        Private paidByPayrollField As SearchBooleanField
        
        Private paidExternallyField As SearchBooleanField
        
        Private payItemField As SearchMultiSelectField
        
        Private productiveField As SearchBooleanField
        
        Private rejectionNoteField As SearchStringField
        
        ''' <summary>
        ''' status is a boolean criterion in this class, while PhoneCallSearchBasic declares its
        ''' status as an enumerated multi-select. The same element name therefore takes different
        ''' value types depending on the enclosing class.
        ''' </summary>
        Private statusField As SearchBooleanField
        
        Private subsidiaryField As SearchMultiSelectField
        
        ''' <summary>
        ''' The local and state jurisdiction criteria are separate multi-select fields, and setting
        ''' one leaves the other unchanged.
        ''' </summary>
        Private temporaryLocalJurisdictionField As SearchMultiSelectField
        
        Private temporaryStateJurisdictionField As SearchMultiSelectField
        
        Private timeModifiedField As SearchBooleanField
        
        Private timeSheetField As SearchMultiSelectField
        
        ''' <summary>
        ''' type is an enumerated multi-select, like itemTypeNoHierarchy in PayrollItemSearchBasic,
        ''' rather than the plain multi-select used for most reference filters here.
        ''' </summary>
        Private typeField As SearchEnumMultiSelectField
        
        Private utilizedField As SearchBooleanField
        
        Private customFieldListField() As SearchCustomField
        
        Public Property approvalStatus() As SearchMultiSelectField
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property
        
        Public Property approved() As SearchBooleanField
            Get
                Return Me.approvedField
            End Get
            Set
                Me.approvedField = value
            End Set
        End Property
        
        Public Property billable() As SearchBooleanField
            Get
                Return Me.billableField
            End Get
            Set
                Me.billableField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets let the keyword Class be used as a property name. XmlSerializer uses the
        ''' name without brackets, so the element is written as class.
        ''' </summary>
        Public Property [class]() As SearchMultiSelectField
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        Public Property customer() As SearchMultiSelectField
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another bracketed keyword. The serializer writes the element as date, the same element
        ''' name TimeEntrySearchBasic uses.
        ''' </summary>
        Public Property [date]() As SearchDateField
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property dateCreated() As SearchDateField
            Get
                Return Me.dateCreatedField
            End Get
            Set
                Me.dateCreatedField = value
            End Set
        End Property
        
        Public Property department() As SearchMultiSelectField
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        Public Property duration() As SearchDoubleField
            Get
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        Public Property employee() As SearchMultiSelectField
            Get
                Return Me.employeeField
            End Get
            Set
                Me.employeeField = value
            End Set
        End Property
        
        Public Property exempt() As SearchBooleanField
            Get
                Return Me.exemptField
            End Get
            Set
                Me.exemptField = value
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
        
        Public Property item() As SearchMultiSelectField
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        Public Property lastModified() As SearchDateField
            Get
                Return Me.lastModifiedField
            End Get
            Set
                Me.lastModifiedField = value
            End Set
        End Property
        
        Public Property location() As SearchMultiSelectField
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        Public Property memo() As SearchStringField
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        Public Property paidByPayroll() As SearchBooleanField
            Get
                Return Me.paidByPayrollField
            End Get
            Set
                Me.paidByPayrollField = value
            End Set
        End Property
        
        Public Property paidExternally() As SearchBooleanField
            Get
                Return Me.paidExternallyField
            End Get
            Set
                Me.paidExternallyField = value
            End Set
        End Property
        
        Public Property payItem() As SearchMultiSelectField
            Get
                Return Me.payItemField
            End Get
            Set
                Me.payItemField = value
            End Set
        End Property
        
        Public Property productive() As SearchBooleanField
            Get
                Return Me.productiveField
            End Get
            Set
                Me.productiveField = value
            End Set
        End Property
        
        Public Property rejectionNote() As SearchStringField
            Get
                Return Me.rejectionNoteField
            End Get
            Set
                Me.rejectionNoteField = value
            End Set
        End Property
        
        Public Property status() As SearchBooleanField
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        Public Property temporaryLocalJurisdiction() As SearchMultiSelectField
            Get
                Return Me.temporaryLocalJurisdictionField
            End Get
            Set
                Me.temporaryLocalJurisdictionField = value
            End Set
        End Property
        
        Public Property temporaryStateJurisdiction() As SearchMultiSelectField
            Get
                Return Me.temporaryStateJurisdictionField
            End Get
            Set
                Me.temporaryStateJurisdictionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' timeModified is a boolean criterion, unlike lastModified, which takes a date criterion,
        ''' so the two cannot stand in for each other.
        ''' </summary>
        Public Property timeModified() As SearchBooleanField
            Get
                Return Me.timeModifiedField
            End Get
            Set
                Me.timeModifiedField = value
            End Set
        End Property
        
        Public Property timeSheet() As SearchMultiSelectField
            Get
                Return Me.timeSheetField
            End Get
            Set
                Me.timeSheetField = value
            End Set
        End Property
        
        Public Property type() As SearchEnumMultiSelectField
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property utilized() As SearchBooleanField
            Get
                Return Me.utilizedField
            End Get
            Set
                Me.utilizedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Custom fields use the same customFieldList and customField layout as the other Basic
        ''' classes, so a single SearchCustomField array builder can feed any of them.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Filters on time entry records in the common platform namespace. It serves as
    ''' TimeEntrySearch.basic and as TimeSheetSearch.timeEntryJoin. Its twenty-nine named criteria
    ''' largely overlap TimeBillSearchBasic. It lacks approved, rejectionNote, status, the two
    ''' jurisdiction fields, timeModified and timeSheet, and it adds billingClass, billingStatus,
    ''' isCharged and nextApprover.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TimeEntrySearchBasic
        Inherits SearchRecordBasic
        
        Private approvalStatusField As SearchMultiSelectField
        
        Private billableField As SearchBooleanField
        
        ''' <summary>
        ''' billingClass is a multi-select criterion and billingStatus is a boolean one, even though
        ''' the two names share a prefix.
        ''' </summary>
        Private billingClassField As SearchMultiSelectField
        
        Private billingStatusField As SearchBooleanField
        
        Private classField As SearchMultiSelectField
        
        Private customerField As SearchMultiSelectField
        
        Private dateField As SearchDateField
        
        Private dateCreatedField As SearchDateField
        
        Private departmentField As SearchMultiSelectField
        
        Private durationField As SearchDoubleField
        
        Private employeeField As SearchMultiSelectField
        
        Private exemptField As SearchBooleanField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private isChargedField As SearchBooleanField
        
        Private itemField As SearchMultiSelectField
        
        Private lastModifiedField As SearchDateField
        
        Private locationField As SearchMultiSelectField
        
        Private memoField As SearchStringField
        
        ''' <summary>
        ''' Of the classes here, only this one declares nextApprover; it is a multi-select
        ''' criterion.
        ''' </summary>
        Private nextApproverField As SearchMultiSelectField
        
        Private paidByPayrollField As SearchBooleanField
        
        Private paidExternallyField As SearchBooleanField
        
        Private payItemField As SearchMultiSelectField
        
        Private productiveField As SearchBooleanField
        
        Private subsidiaryField As SearchMultiSelectField
        
        Private typeField As SearchEnumMultiSelectField
        
        Private utilizedField As SearchBooleanField
        
        Private customFieldListField() As SearchCustomField
        
        Public Property approvalStatus() As SearchMultiSelectField
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property
        
        Public Property billable() As SearchBooleanField
            Get
                Return Me.billableField
            End Get
            Set
                Me.billableField = value
            End Set
        End Property
        
        Public Property billingClass() As SearchMultiSelectField
            Get
                Return Me.billingClassField
            End Get
            Set
                Me.billingClassField = value
            End Set
        End Property
        
        Public Property billingStatus() As SearchBooleanField
            Get
                Return Me.billingStatusField
            End Get
            Set
                Me.billingStatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As in TimeBillSearchBasic, [class] is backed by classField and written as the class
        ''' element.
        ''' </summary>
        Public Property [class]() As SearchMultiSelectField
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        Public Property customer() As SearchMultiSelectField
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The bracketed [date] property is written as the date element and takes a date criterion,
        ''' just like its time bill counterpart.
        ''' </summary>
        Public Property [date]() As SearchDateField
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property dateCreated() As SearchDateField
            Get
                Return Me.dateCreatedField
            End Get
            Set
                Me.dateCreatedField = value
            End Set
        End Property
        
        Public Property department() As SearchMultiSelectField
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        Public Property duration() As SearchDoubleField
            Get
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        Public Property employee() As SearchMultiSelectField
            Get
                Return Me.employeeField
            End Get
            Set
                Me.employeeField = value
            End Set
        End Property
        
        Public Property exempt() As SearchBooleanField
            Get
                Return Me.exemptField
            End Get
            Set
                Me.exemptField = value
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
        
        Public Property isCharged() As SearchBooleanField
            Get
                Return Me.isChargedField
            End Get
            Set
                Me.isChargedField = value
            End Set
        End Property
        
        Public Property item() As SearchMultiSelectField
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        Public Property lastModified() As SearchDateField
            Get
                Return Me.lastModifiedField
            End Get
            Set
                Me.lastModifiedField = value
            End Set
        End Property
        
        Public Property location() As SearchMultiSelectField
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        Public Property memo() As SearchStringField
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        Public Property nextApprover() As SearchMultiSelectField
            Get
                Return Me.nextApproverField
            End Get
            Set
                Me.nextApproverField = value
            End Set
        End Property
        
        Public Property paidByPayroll() As SearchBooleanField
            Get
                Return Me.paidByPayrollField
            End Get
            Set
                Me.paidByPayrollField = value
            End Set
        End Property
        
        Public Property paidExternally() As SearchBooleanField
            Get
                Return Me.paidExternallyField
            End Get
            Set
                Me.paidExternallyField = value
            End Set
        End Property
        
        Public Property payItem() As SearchMultiSelectField
            Get
                Return Me.payItemField
            End Get
            Set
                Me.payItemField = value
            End Set
        End Property
        
        Public Property productive() As SearchBooleanField
            Get
                Return Me.productiveField
            End Get
            Set
                Me.productiveField = value
            End Set
        End Property
        
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        Public Property type() As SearchEnumMultiSelectField
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property utilized() As SearchBooleanField
            Get
                Return Me.utilizedField
            End Get
            Set
                Me.utilizedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Custom fields here follow the same rules: one wrapper element, customField children in
        ''' the core namespace, and Nothing entries skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Advanced time entry search, shaped like TimeSheetSearchAdvanced: criteria, result columns
    ''' and two saved-search attributes, typed in the employees transactions namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeEntrySearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds a TimeEntrySearch, whose basic member and seventeen join members carry the actual
        ''' filters.
        ''' </summary>
        Private criteriaField As TimeEntrySearch
        
        Private columnsField As TimeEntrySearchRow
        
        ''' <summary>
        ''' Both saved-search strings become attributes on this element, and a Nothing string leaves
        ''' its attribute out.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        ''' <summary>
        ''' Written as the criteria element. If it is left as Nothing, this object contributes no
        ''' filters to the output.
        ''' </summary>
        Public Property criteria() As TimeEntrySearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The columns element appears only when a TimeEntrySearchRow has been assigned.
        ''' </summary>
        Public Property columns() As TimeEntrySearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as the savedSearchId attribute, not as a child element.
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
        ''' Serialized as the savedSearchScriptId attribute. It is independent of savedSearchId, and
        ''' this class does not check whether both are set.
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
    
    ''' <summary>
    ''' Criteria for a time entry search: its own filters in basic, plus seventeen joins to related
    ''' record types and any custom joins. Each join property holds the Basic class of the related
    ''' type. Only joins that are not Nothing are serialized, so an unused join adds nothing to the
    ''' output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeEntrySearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Filters on the time entry record itself, using the TimeEntrySearchBasic class defined
        ''' above.
        ''' </summary>
        Private basicField As TimeEntrySearchBasic
        
        ''' <summary>
        ''' callJoin uses PhoneCallSearchBasic, the last class in this file, so phone call filters
        ''' can narrow a time entry search.
        ''' </summary>
        Private callJoinField As PhoneCallSearchBasic
        
        Private caseJoinField As SupportCaseSearchBasic
        
        Private classJoinField As ClassificationSearchBasic
        
        Private customerJoinField As CustomerSearchBasic
        
        Private departmentJoinField As DepartmentSearchBasic
        
        ''' <summary>
        ''' employeeJoin and userJoin both have type EmployeeSearchBasic but are separate fields
        ''' written under different element names. The same filter object assigned to both is
        ''' written twice, once under each name.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchBasic
        
        Private eventJoinField As CalendarEventSearchBasic
        
        Private itemJoinField As ItemSearchBasic
        
        Private jobJoinField As JobSearchBasic
        
        Private locationJoinField As LocationSearchBasic
        
        Private projectTaskJoinField As ProjectTaskSearchBasic
        
        Private projectTaskAssignmentJoinField As ProjectTaskAssignmentSearchBasic
        
        Private resourceAllocationJoinField As ResourceAllocationSearchBasic
        
        Private taskJoinField As TaskSearchBasic
        
        ''' <summary>
        ''' timeSheetJoin reuses TimeSheetSearchBasic, the same class TimeSheetSearch exposes as
        ''' basic, so one time sheet filter object can serve in either position.
        ''' </summary>
        Private timeSheetJoinField As TimeSheetSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        Private vendorJoinField As VendorSearchBasic
        
        Private customSearchJoinField() As CustomSearchJoin
        
        ''' <summary>
        ''' Leaving basic as Nothing lets a time entry search filter only through joins and custom
        ''' joins.
        ''' </summary>
        Public Property basic() As TimeEntrySearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as the callJoin element, which contains whichever PhoneCallSearchBasic criteria
        ''' are set.
        ''' </summary>
        Public Property callJoin() As PhoneCallSearchBasic
            Get
                Return Me.callJoinField
            End Get
            Set
                Me.callJoinField = value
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
        
        Public Property classJoin() As ClassificationSearchBasic
            Get
                Return Me.classJoinField
            End Get
            Set
                Me.classJoinField = value
            End Set
        End Property
        
        Public Property customerJoin() As CustomerSearchBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property
        
        Public Property departmentJoin() As DepartmentSearchBasic
            Get
                Return Me.departmentJoinField
            End Get
            Set
                Me.departmentJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as employeeJoin, an element name distinct from userJoin even though the types
        ''' match.
        ''' </summary>
        Public Property employeeJoin() As EmployeeSearchBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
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
        
        Public Property itemJoin() As ItemSearchBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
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
        
        Public Property locationJoin() As LocationSearchBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = value
            End Set
        End Property
        
        Public Property projectTaskJoin() As ProjectTaskSearchBasic
            Get
                Return Me.projectTaskJoinField
            End Get
            Set
                Me.projectTaskJoinField = value
            End Set
        End Property
        
        Public Property projectTaskAssignmentJoin() As ProjectTaskAssignmentSearchBasic
            Get
                Return Me.projectTaskAssignmentJoinField
            End Get
            Set
                Me.projectTaskAssignmentJoinField = value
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
        
        Public Property taskJoin() As TaskSearchBasic
            Get
                Return Me.taskJoinField
            End Get
            Set
                Me.taskJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning the same TimeSheetSearchBasic instance here and elsewhere shares it by
        ''' reference, so a later change to it affects every place it is used.
        ''' </summary>
        Public Property timeSheetJoin() As TimeSheetSearchBasic
            Get
                Return Me.timeSheetJoinField
            End Get
            Set
                Me.timeSheetJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as userJoin. It is stored separately from employeeJoin, so setting one leaves
        ''' the other as it was.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' vendorJoin is the last named join. Any further related filters go through
        ''' customSearchJoin.
        ''' </summary>
        Public Property vendorJoin() As VendorSearchBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                Me.vendorJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened like TimeSheetSearch.customSearchJoin: each array entry becomes a sibling
        ''' customSearchJoin element with no wrapper, and a Nothing or empty array writes none.
        ''' </summary>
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
    
    ''' <summary>
    ''' Filters on phone call records in the common platform namespace, used in this file through
    ''' TimeEntrySearch.callJoin. It holds eighteen named criteria spread over six criterion types,
    ''' plus custom fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PhoneCallSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' assigned, company, contact and createdBy are all multi-select criteria, so they are
        ''' built the same way.
        ''' </summary>
        Private assignedField As SearchMultiSelectField
        
        Private companyField As SearchMultiSelectField
        
        Private completedDateField As SearchDateField
        
        Private contactField As SearchMultiSelectField
        
        Private createdByField As SearchMultiSelectField
        
        Private createdDateField As SearchDateField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' isPrivate is a boolean criterion, and so is owner below, even though owner reads like a
        ''' reference to a record.
        ''' </summary>
        Private isPrivateField As SearchBooleanField
        
        Private lastModifiedDateField As SearchDateField
        
        Private ownerField As SearchBooleanField
        
        Private phoneField As SearchStringField
        
        ''' <summary>
        ''' priority and status are enumerated multi-select criteria in this class, unlike the
        ''' boolean status in TimeBillSearchBasic.
        ''' </summary>
        Private priorityField As SearchEnumMultiSelectField
        
        Private startDateField As SearchDateField
        
        Private statusField As SearchEnumMultiSelectField
        
        Private titleField As SearchStringField
        
        ''' <summary>
        ''' An array of custom-field criteria, stored by reference like the other customFieldList
        ''' fields.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        Public Property assigned() As SearchMultiSelectField
            Get
                Return Me.assignedField
            End Get
            Set
                Me.assignedField = value
            End Set
        End Property
        
        Public Property company() As SearchMultiSelectField
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property
        
        Public Property completedDate() As SearchDateField
            Get
                Return Me.completedDateField
            End Get
            Set
                Me.completedDateField = value
            End Set
        End Property
        
        Public Property contact() As SearchMultiSelectField
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        Public Property createdBy() As SearchMultiSelectField
            Get
                Return Me.createdByField
            End Get
            Set
                Me.createdByField = value
            End Set
        End Property
        
        Public Property createdDate() As SearchDateField
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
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
        
        Public Property isPrivate() As SearchBooleanField
            Get
                Return Me.isPrivateField
            End Get
            Set
                Me.isPrivateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as lastModifiedDate, whereas the time bill and time entry filters use
        ''' lastModified, so filters keyed by element name do not carry over between these classes.
        ''' </summary>
        Public Property lastModifiedDate() As SearchDateField
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' owner takes a boolean criterion, not a multi-select of records, so it can only be
        ''' filtered as true or false.
        ''' </summary>
        Public Property owner() As SearchBooleanField
            Get
                Return Me.ownerField
            End Get
            Set
                Me.ownerField = value
            End Set
        End Property
        
        Public Property phone() As SearchStringField
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        Public Property priority() As SearchEnumMultiSelectField
            Get
                Return Me.priorityField
            End Get
            Set
                Me.priorityField = value
            End Set
        End Property
        
        Public Property startDate() As SearchDateField
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The enumerated status criterion here shares its element name with the boolean status in
        ''' TimeBillSearchBasic. The enclosing class decides which type is valid.
        ''' </summary>
        Public Property status() As SearchEnumMultiSelectField
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property title() As SearchStringField
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a customFieldList wrapper with customField children in the core namespace.
        ''' Nothing entries are skipped, and a Nothing array leaves out the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
End Namespace
