' Defines XML-serializable search request classes built in three layers. An Advanced class pairs a
' criteria object with a columns object and optional saved-search identifiers. The criteria
' object, a Search class, holds one Basic filter set for the record itself plus filter sets for
' joined records. Each Basic class holds typed search-field criteria. Every property is a plain
' get/set over a private backing field with no validation, so a caller builds a request by
' assigning only the criteria it needs and leaving the rest Nothing; XmlSerializer then writes
' each non-null member. Advanced and Search classes carry the lists accounting XML namespace while
' Basic classes carry the common platform namespace, so the nesting alternates namespaces in the
' output.
Namespace com.netsuite.webservices

    ''' <summary>
    ''' CustomerCategorySearchBasic is a filter set deriving from SearchRecordBasic, so it can be
    ''' passed wherever that base type is accepted. The XmlTypeAttribute places it in the common
    ''' platform namespace, not the accounting namespace used by the Search and Advanced classes. It
    ''' has no description criterion, unlike ContactRoleSearchBasic, and no custom-field list,
    ''' unlike the gift certificate, address and bin Basic classes. Its six criteria are independent
    ''' of each other, and any left Nothing simply contribute no filter to the serialized request.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>
    Public Class CustomerCategorySearchBasic
        Inherits SearchRecordBasic

        ''' <summary>
        ''' The external identifier can be filtered in two ways that are stored separately: this
        ''' multi-select field and externalIdString below. Nothing here keeps them in step, so
        ''' setting both sends both criteria side by side, and clearing one leaves the other
        ''' untouched.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField

        Private externalIdStringField As SearchStringField

        Private internalIdField As SearchMultiSelectField

        ''' <summary>
        ''' Typed SearchLongField, whereas internalId above is a SearchMultiSelectField. The two are
        ''' separate criteria on the identifier, and each is serialized only when non-null.
        ''' </summary>
        Private internalIdNumberField As SearchLongField

        ''' <summary>
        ''' Leaving this Nothing omits the boolean criterion from the request entirely, which is not
        ''' the same as assigning a SearchBooleanField object, whatever value that object holds.
        ''' </summary>
        Private isInactiveField As SearchBooleanField

        Private nameField As SearchStringField

        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                ' The setter stores the reference exactly as given, with no copy and no check.
                ' Later edits to the assigned SearchMultiSelectField object therefore still show
                ' up when the request is serialized, and the same object may be shared by two
                ' requests.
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
                ' Assigning Nothing clears the name criterion; because XmlSerializer skips null
                ' members by default, the name element then disappears from the output instead of
                ' being written empty.
                Me.nameField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ContactRoleSearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' Wraps a ContactRoleSearch as the criteria of an advanced search. criteriaField decides
        ''' which records match, and columnsField holds a ContactRoleSearchRow, a different type
        ''' from the criteria. Both are optional and independent, so a request may carry criteria
        ''' only, columns only, both, or neither, combined with the saved-search identifiers below.
        ''' </summary>
        Private criteriaField As ContactRoleSearch

        Private columnsField As ContactRoleSearchRow

        ''' <summary>
        ''' A plain string with no format check. When it is Nothing the attribute is left off the
        ''' output; any other value is written as given.
        ''' </summary>
        Private savedSearchIdField As String

        ''' <summary>
        ''' A second, independent way to refer to a saved search. Both this and savedSearchId may be
        ''' set at once, and nothing in this class chooses between them or clears one when the other
        ''' is assigned.
        ''' </summary>
        Private savedSearchScriptIdField As String

        '''<remarks/>
        Public Property criteria() As ContactRoleSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property columns() As ContactRoleSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property savedSearchId() As String
            Get
                ' XmlAttributeAttribute on this property makes XmlSerializer write the value as an
                ' attribute of the enclosing element rather than as a child element, so it sits on
                ' the opening tag while criteria and columns appear as children.
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property savedSearchScriptId() As String
            Get
                ' Same attribute treatment as savedSearchId, which means the value cannot carry
                ' structure, only a single string.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ContactRoleSearch
        Inherits SearchRecord

        ''' <summary>
        ''' The record's own filters go in basicField, and filters on the joined user record go in
        ''' userJoinField. Only the fields that are non-null reach the serialized request, so an
        ''' empty ContactRoleSearch adds no criteria of its own.
        ''' </summary>
        Private basicField As ContactRoleSearchBasic

        ''' <summary>
        ''' The join is typed EmployeeSearchBasic, so filters on the joined user record use that
        ''' class's members. The same type backs userJoin on each of the six Search classes in this
        ''' file.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic

        '''<remarks/>
        Public Property basic() As ContactRoleSearchBasic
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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>
    Public Class ContactRoleSearchBasic
        Inherits SearchRecordBasic

        ''' <summary>
        ''' description is the only criterion here that CustomerCategorySearchBasic lacks; the other
        ''' six fields match that class name for name and type, so code copying criteria between the
        ''' two must skip this one.
        ''' </summary>
        Private descriptionField As SearchStringField

        Private externalIdField As SearchMultiSelectField

        Private externalIdStringField As SearchStringField

        Private internalIdField As SearchMultiSelectField

        Private internalIdNumberField As SearchLongField

        Private isInactiveField As SearchBooleanField

        Private nameField As SearchStringField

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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ContactCategorySearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' Same shape as ContactRoleSearchAdvanced but bound to the contact category types:
        ''' criteria is a ContactCategorySearch and columns a ContactCategorySearchRow. The distinct
        ''' property types stop a role search object from being assigned here.
        ''' </summary>
        Private criteriaField As ContactCategorySearch

        Private columnsField As ContactCategorySearchRow

        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        '''<remarks/>
        Public Property criteria() As ContactCategorySearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' Replacing criteria swaps the whole ContactCategorySearch, including its basic
                ' filters and its user join; there is no merge with a previously assigned object.
                Me.criteriaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property columns() As ContactCategorySearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ContactCategorySearch
        Inherits SearchRecord

        ''' <summary>
        ''' basicField filters the category records themselves and userJoinField filters the joined
        ''' user records. Either may be left Nothing; setting only the join still produces a valid
        ''' object here, since nothing in this class requires basic to be present.
        ''' </summary>
        Private basicField As ContactCategorySearchBasic

        Private userJoinField As EmployeeSearchBasic

        '''<remarks/>
        Public Property basic() As ContactCategorySearchBasic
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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>
    Public Class ContactCategorySearchBasic
        Inherits SearchRecordBasic

        ''' <summary>
        ''' Matches CustomerCategorySearchBasic field for field and type for type, plus the private
        ''' flag further down, which makes seven criteria in all.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField

        Private externalIdStringField As SearchStringField

        Private internalIdField As SearchMultiSelectField

        Private internalIdNumberField As SearchLongField

        Private isInactiveField As SearchBooleanField

        Private nameField As SearchStringField

        ''' <summary>
        ''' The backing field keeps an ordinary name, while the public property has to be written
        ''' [private] because Private is a reserved word in Visual Basic.
        ''' </summary>
        Private privateField As SearchBooleanField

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
        Public Property [private]() As SearchBooleanField
            Get
                ' The brackets are only escape syntax; the member name XmlSerializer reflects is
                ' private, so this criterion is written as a private element and callers access it
                ' as obj.private.
                Return Me.privateField
            End Get
            Set
                Me.privateField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class AccountingPeriodSearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' Advanced wrapper for accounting period searches with the same four members as the other
        ''' Advanced classes; criteria is typed AccountingPeriodSearch and columns
        ''' AccountingPeriodSearchRow.
        ''' </summary>
        Private criteriaField As AccountingPeriodSearch

        Private columnsField As AccountingPeriodSearchRow

        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        '''<remarks/>
        Public Property criteria() As AccountingPeriodSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property columns() As AccountingPeriodSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class AccountingPeriodSearch
        Inherits SearchRecord

        Private basicField As AccountingPeriodSearchBasic

        Private userJoinField As EmployeeSearchBasic

        ''' <summary>
        ''' AccountingPeriodSearch is the only Search class here with a notes join, typed
        ''' NoteSearchBasic. It is stored and serialized independently of basicField and
        ''' userJoinField.
        ''' </summary>
        Private userNotesJoinField As NoteSearchBasic

        '''<remarks/>
        Public Property basic() As AccountingPeriodSearchBasic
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

        '''<remarks/>
        Public Property userNotesJoin() As NoteSearchBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class GiftCertificateSearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' Advanced wrapper for gift certificate searches. Its criteria type,
        ''' GiftCertificateSearch, is one of the Search classes that accept custom search joins.
        ''' </summary>
        Private criteriaField As GiftCertificateSearch

        Private columnsField As GiftCertificateSearchRow

        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        '''<remarks/>
        Public Property criteria() As GiftCertificateSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property columns() As GiftCertificateSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class GiftCertificateSearch
        Inherits SearchRecord

        Private basicField As GiftCertificateSearchBasic

        Private userJoinField As EmployeeSearchBasic

        ''' <summary>
        ''' Array of custom joins. Because the property carries XmlElementAttribute rather than
        ''' array attributes, each entry is written as its own customSearchJoin element directly
        ''' inside the search, with no wrapping list element. A Nothing or zero-length array writes
        ''' no such elements.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin

        '''<remarks/>
        Public Property basic() As GiftCertificateSearchBasic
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

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the stored array itself, not a copy, so a caller that changes an entry
                ' through this getter changes what the request will serialize.
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>
    Public Class GiftCertificateSearchBasic
        Inherits SearchRecordBasic

        ''' <summary>
        ''' Gift certificate filters mix field types: the three amounts use SearchDoubleField, the
        ''' three dates (created, expiration, purchase) use SearchDateField, accounts and item use
        ''' SearchMultiSelectField, and text such as code, email, message, name and sender uses
        ''' SearchStringField.
        ''' </summary>
        Private amountAvailableBilledField As SearchDoubleField

        Private amountRemainingField As SearchDoubleField

        Private createdDateField As SearchDateField

        Private emailField As SearchStringField

        Private expirationDateField As SearchDateField

        Private giftCertCodeField As SearchStringField

        Private incomeAccountField As SearchMultiSelectField

        ''' <summary>
        ''' Unlike the other Basic classes in this file, this one has no externalId or
        ''' externalIdString criteria; only internalId and internalIdNumber address records by
        ''' identifier.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField

        Private internalIdNumberField As SearchLongField

        ''' <summary>
        ''' Named isActive here, while the category and role Basic classes use isInactive and
        ''' BinSearchBasic uses inactive. Code that sets these criteria generically by member name
        ''' has to allow for all three spellings.
        ''' </summary>
        Private isActiveField As SearchBooleanField

        Private itemField As SearchMultiSelectField

        Private liabilityAccountField As SearchMultiSelectField

        Private messageField As SearchStringField

        Private nameField As SearchStringField

        Private originalAmountField As SearchDoubleField

        Private purchaseDateField As SearchDateField

        Private senderField As SearchStringField

        ''' <summary>
        ''' Custom-field criteria are kept in a separate array from the fixed fields above, so
        ''' adding one needs no new property.
        ''' </summary>
        Private customFieldListField() As SearchCustomField

        '''<remarks/>
        Public Property amountAvailableBilled() As SearchDoubleField
            Get
                Return Me.amountAvailableBilledField
            End Get
            Set
                Me.amountAvailableBilledField = value
            End Set
        End Property

        '''<remarks/>
        Public Property amountRemaining() As SearchDoubleField
            Get
                Return Me.amountRemainingField
            End Get
            Set
                Me.amountRemainingField = value
            End Set
        End Property

        '''<remarks/>
        Public Property createdDate() As SearchDateField
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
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
        Public Property expirationDate() As SearchDateField
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property giftCertCode() As SearchStringField
            Get
                Return Me.giftCertCodeField
            End Get
            Set
                Me.giftCertCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property incomeAccount() As SearchMultiSelectField
            Get
                Return Me.incomeAccountField
            End Get
            Set
                Me.incomeAccountField = value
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
        Public Property isActive() As SearchBooleanField
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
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
        Public Property liabilityAccount() As SearchMultiSelectField
            Get
                Return Me.liabilityAccountField
            End Get
            Set
                Me.liabilityAccountField = value
            End Set
        End Property

        '''<remarks/>
        Public Property message() As SearchStringField
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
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
        Public Property originalAmount() As SearchDoubleField
            Get
                Return Me.originalAmountField
            End Get
            Set
                Me.originalAmountField = value
            End Set
        End Property

        '''<remarks/>
        Public Property purchaseDate() As SearchDateField
            Get
                Return Me.purchaseDateField
            End Get
            Set
                Me.purchaseDateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property sender() As SearchStringField
            Get
                Return Me.senderField
            End Get
            Set
                Me.senderField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>
        Public Property customFieldList() As SearchCustomField()
            Get
                ' XmlArrayItemAttribute makes this serialize as a customFieldList wrapper element
                ' whose children are customField elements in the core platform namespace.
                ' IsNullable:=False means Nothing entries inside the array are not written as nil
                ' elements. A Nothing array omits the wrapper entirely.
                Return Me.customFieldListField
            End Get
            Set
                ' The array is stored by reference, so replacing an element of the caller's array
                ' after assignment changes what gets serialized.
                Me.customFieldListField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class SubsidiarySearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' Advanced wrapper for subsidiary searches; criteria is a SubsidiarySearch, which carries
        ''' more joins than any other Search class here.
        ''' </summary>
        Private criteriaField As SubsidiarySearch

        Private columnsField As SubsidiarySearchRow

        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        '''<remarks/>
        Public Property criteria() As SubsidiarySearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property columns() As SubsidiarySearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class SubsidiarySearch
        Inherits SearchRecord

        Private basicField As SubsidiarySearchBasic

        ''' <summary>
        ''' Three address joins, this one and the return and shipping ones below, share
        ''' AddressSearchBasic and differ only in the element name they serialize under. The
        ''' property chosen, not the object type, decides which address the filters go to, and one
        ''' AddressSearchBasic instance may be assigned to several of them.
        ''' </summary>
        Private addressJoinField As AddressSearchBasic

        ''' <summary>
        ''' Typed AccountSearchBasic, the only account join among the Search classes in this file.
        ''' </summary>
        Private defaultAdvanceToApplyAccountJoinField As AccountSearchBasic

        Private returnAddressJoinField As AddressSearchBasic

        Private shippingAddressJoinField As AddressSearchBasic

        Private userJoinField As EmployeeSearchBasic

        ''' <summary>
        ''' Custom joins on subsidiaries, serialized the same flat way as in GiftCertificateSearch:
        ''' one customSearchJoin element per array entry, no wrapper.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin

        '''<remarks/>
        Public Property basic() As SubsidiarySearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property

        '''<remarks/>
        Public Property addressJoin() As AddressSearchBasic
            Get
                Return Me.addressJoinField
            End Get
            Set
                Me.addressJoinField = value
            End Set
        End Property

        '''<remarks/>
        Public Property defaultAdvanceToApplyAccountJoin() As AccountSearchBasic
            Get
                Return Me.defaultAdvanceToApplyAccountJoinField
            End Get
            Set
                Me.defaultAdvanceToApplyAccountJoinField = value
            End Set
        End Property

        '''<remarks/>
        Public Property returnAddressJoin() As AddressSearchBasic
            Get
                Return Me.returnAddressJoinField
            End Get
            Set
                Me.returnAddressJoinField = value
            End Set
        End Property

        '''<remarks/>
        Public Property shippingAddressJoin() As AddressSearchBasic
            Get
                Return Me.shippingAddressJoinField
            End Get
            Set
                Me.shippingAddressJoinField = value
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
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>
    Public Class AddressSearchBasic
        Inherits SearchRecordBasic

        ''' <summary>
        ''' Apart from the identifier criteria and the override flag, every fixed address filter is
        ''' a SearchStringField; country is the single exception, using SearchEnumMultiSelectField.
        ''' </summary>
        Private addressField As SearchStringField

        Private address1Field As SearchStringField

        Private address2Field As SearchStringField

        Private address3Field As SearchStringField

        Private addresseeField As SearchStringField

        Private attentionField As SearchStringField

        Private cityField As SearchStringField

        ''' <summary>
        ''' country is an enum multi-select while countryCode below is a string field. They are
        ''' independent criteria and nothing here derives one from the other, so both may be set and
        ''' may disagree.
        ''' </summary>
        Private countryField As SearchEnumMultiSelectField

        Private countryCodeField As SearchStringField

        Private externalIdField As SearchMultiSelectField

        Private externalIdStringField As SearchStringField

        Private internalIdField As SearchMultiSelectField

        Private internalIdNumberField As SearchLongField

        ''' <summary>
        ''' Backing field for the property declared as [override]. The brackets are escape syntax,
        ''' and the member name XmlSerializer uses is override.
        ''' </summary>
        Private overrideField As SearchBooleanField

        Private phoneField As SearchStringField

        Private stateField As SearchStringField

        Private zipField As SearchStringField

        ''' <summary>
        ''' Same customField list mapping as in GiftCertificateSearchBasic, with the same wrapper
        ''' element and core namespace for the items.
        ''' </summary>
        Private customFieldListField() As SearchCustomField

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
        Public Property address1() As SearchStringField
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property address2() As SearchStringField
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property address3() As SearchStringField
            Get
                Return Me.address3Field
            End Get
            Set
                Me.address3Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property addressee() As SearchStringField
            Get
                Return Me.addresseeField
            End Get
            Set
                Me.addresseeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property attention() As SearchStringField
            Get
                Return Me.attentionField
            End Get
            Set
                Me.attentionField = value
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
        Public Property countryCode() As SearchStringField
            Get
                Return Me.countryCodeField
            End Get
            Set
                Me.countryCodeField = value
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
        Public Property [override]() As SearchBooleanField
            Get
                Return Me.overrideField
            End Get
            Set
                Me.overrideField = value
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
        Public Property state() As SearchStringField
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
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
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>
        Public Property customFieldList() As SearchCustomField()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class BinSearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' Advanced wrapper for bin searches; criteria is a BinSearch and columns a BinSearchRow,
        ''' with the same optional saved-search attributes as the other Advanced classes.
        ''' </summary>
        Private criteriaField As BinSearch

        Private columnsField As BinSearchRow

        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        '''<remarks/>
        Public Property criteria() As BinSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property columns() As BinSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class BinSearch
        Inherits SearchRecord

        Private basicField As BinSearchBasic

        Private userJoinField As EmployeeSearchBasic

        ''' <summary>
        ''' Custom joins for bin searches, written as repeated customSearchJoin elements with no
        ''' wrapper, exactly as in the gift certificate and subsidiary searches.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin

        '''<remarks/>
        Public Property basic() As BinSearchBasic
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

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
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
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>
    Public Class BinSearchBasic
        Inherits SearchRecordBasic

        ''' <summary>
        ''' binNumber and memo are text criteria and location is a multi-select, so a filter on
        ''' location takes selections while the other two take string comparisons defined by
        ''' SearchStringField.
        ''' </summary>
        Private binNumberField As SearchStringField

        Private externalIdField As SearchMultiSelectField

        Private externalIdStringField As SearchStringField

        ''' <summary>
        ''' Spelled inactive, without the is prefix that the category and role Basic classes use for
        ''' their isInactive criterion.
        ''' </summary>
        Private inactiveField As SearchBooleanField

        Private internalIdField As SearchMultiSelectField

        Private internalIdNumberField As SearchLongField

        Private locationField As SearchMultiSelectField

        Private memoField As SearchStringField

        ''' <summary>
        ''' Custom-field criteria for bins, held apart from the fixed fields above.
        ''' </summary>
        Private customFieldListField() As SearchCustomField

        '''<remarks/>
        Public Property binNumber() As SearchStringField
            Get
                Return Me.binNumberField
            End Get
            Set
                Me.binNumberField = value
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
        Public Property inactive() As SearchBooleanField
            Get
                Return Me.inactiveField
            End Get
            Set
                Me.inactiveField = value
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
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Returns the stored array itself rather than a copy; Nothing here means no
                ' customFieldList element is written for this search.
                Return Me.customFieldListField
            End Get
            Set
                ' Assigning a new array replaces the whole custom-field list. There is no merging
                ' with earlier entries, so callers adding one criterion must build the full array
                ' first.
                Me.customFieldListField = value
            End Set
        End Property
    End Class

End Namespace
