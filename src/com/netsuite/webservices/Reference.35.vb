' Holds XML-serializable search criteria for the Term, SalesRole, PriceLevel, PaymentMethod,
' PartnerCategory, NoteType, ExpenseCategory and CustomerCategory records. The classes nest in
' layers. A ...SearchAdvanced object carries a ...Search as its criteria and a ...SearchRow as its
' columns, and it can name a saved search through two XML attributes. A ...Search holds a
' ...SearchBasic for the record's own fields and an EmployeeSearchBasic as userJoin, and a
' ...SearchBasic holds one typed search field per property that can be filtered. Every property
' simply reads or writes its backing field with no checks, so System.Xml.Serialization writes
' whatever members are non-null and leaves out each member that is Nothing.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class TermSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' TermSearch is the criteria object for Term records: basic carries filters on the Term's
        ''' own fields and userJoin carries filters through EmployeeSearchBasic. Both start as
        ''' Nothing and the class requires neither. For example, setting only basic, with only its
        ''' name filter filled in, serializes as one basic element holding one name element and no
        ''' userJoin element.
        ''' </summary>
        Private basicField As TermSearchBasic
        
        ''' <summary>
        ''' The join type is EmployeeSearchBasic here and in every other ...Search class in this
        ''' file, so code that builds an employee filter can use the same type for any of these
        ''' records.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As TermSearchBasic
            Get
                ' Returns whatever was last assigned, or Nothing if basic was never set, so
                ' callers that read it back must allow for Nothing.
                Return Me.basicField
            End Get
            Set
                ' No validation happens here. Assigning Nothing removes the basic criteria from
                ' the next serialized request rather than sending an empty element.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Reads back the joined employee criteria exactly as stored. The class never fills
                ' it in by itself.
                Return Me.userJoinField
            End Get
            Set
                ' The serializer uses the property name userJoin as the element name, so renaming
                ' this property renames the element on the wire.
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
    Partial Public Class TermSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' TermSearchBasic gathers the Term filters. Each property is an independent filter object,
        ''' and the serializer writes one child element for each non-null property, in the order the
        ''' properties are declared, so reordering them changes the element order. The class never
        ''' relates one filter to another, so pairs such as dateDriven with
        ''' discountPercentDateDriven, or installment with recurrenceCount, can be set in any
        ''' combination.
        ''' </summary>
        Private dateDrivenField As SearchBooleanField
        
        ''' <summary>
        ''' dayDiscountExpires is one of several SearchLongField day filters here. This class checks
        ''' no range or unit for any of them, so out-of-range values go out as given.
        ''' </summary>
        Private dayDiscountExpiresField As SearchLongField
        
        ''' <summary>
        ''' dayOfMonthNetDue is kept separate from daysUntilNetDue, and setting one does not clear
        ''' or adjust the other.
        ''' </summary>
        Private dayOfMonthNetDueField As SearchLongField
        
        ''' <summary>
        ''' Like the other SearchLongField members, daysUntilExpiry is left as Nothing until
        ''' assigned, and while it is Nothing no daysUntilExpiry element is written.
        ''' </summary>
        Private daysUntilExpiryField As SearchLongField
        
        ''' <summary>
        ''' daysUntilNetDue carries no link to dueNextMonthIfWithinDays even though both filter on
        ''' net-due timing; each is sent only when set.
        ''' </summary>
        Private daysUntilNetDueField As SearchLongField
        
        ''' <summary>
        ''' discountPercent and discountPercentDateDriven are the only SearchDoubleField members of
        ''' TermSearchBasic, while the day-based filters use SearchLongField. Changing a member's
        ''' declared type changes the XML type the serializer writes for it.
        ''' </summary>
        Private discountPercentField As SearchDoubleField
        
        ''' <summary>
        ''' A separate filter from discountPercent. Setting both sends both elements, and this class
        ''' does not decide which one applies.
        ''' </summary>
        Private discountPercentDateDrivenField As SearchDoubleField
        
        ''' <summary>
        ''' Another SearchLongField filter. Nothing ties it to dateDriven, so the class accepts it
        ''' whether or not a dateDriven filter is also present.
        ''' </summary>
        Private dueNextMonthIfWithinDaysField As SearchLongField
        
        ''' <summary>
        ''' externalId, a SearchMultiSelectField, and externalIdString, a SearchStringField, are two
        ''' independent ways to filter on the external identifier. The class does not keep them
        ''' consistent when both are set.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' String-typed counterpart of externalId. It is serialized under its own element name,
        ''' externalIdString, next to externalId.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' installment is a SearchBooleanField like dateDriven, isInactive, preferred and
        ''' splitEvenly. A Nothing value omits the filter entirely rather than sending false.
        ''' </summary>
        Private installmentField As SearchBooleanField
        
        ''' <summary>
        ''' internalId and internalIdNumber mirror the externalId pair: one SearchMultiSelectField
        ''' and one SearchLongField, each sent only when non-null and never reconciled with the
        ''' other.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' internalIdNumber carries the identifier as a SearchLongField, unlike the multi-select
        ''' internalId above it.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' isInactive appears in every ...SearchBasic class in this file with the same
        ''' SearchBooleanField type, so code that filters on it can be written the same way for each
        ''' record.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' name is a SearchStringField. The property named name maps to an element named name,
        ''' because no XmlElement attribute overrides the element name.
        ''' </summary>
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' preferred is a boolean filter that is independent of every other member of this class.
        ''' </summary>
        Private preferredField As SearchBooleanField
        
        ''' <summary>
        ''' recurrenceCount, repeatEvery and recurrenceFrequency are three separate filters. The
        ''' class does not require them to be set together.
        ''' </summary>
        Private recurrenceCountField As SearchLongField
        
        ''' <summary>
        ''' recurrenceFrequency is the only SearchEnumMultiSelectField in this file. Which
        ''' enumeration values it can carry depends on that type.
        ''' </summary>
        Private recurrenceFrequencyField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' repeatEvery is a SearchLongField filter with no range check in this class.
        ''' </summary>
        Private repeatEveryField As SearchLongField
        
        ''' <summary>
        ''' splitEvenly is the last declared member, so when it is set its element comes last among
        ''' the TermSearchBasic children.
        ''' </summary>
        Private splitEvenlyField As SearchBooleanField
        
        '''<remarks/>
        Public Property dateDriven() As SearchBooleanField
            Get
                ' A plain read of the backing field. Reading never creates a default filter, so a
                ' fresh TermSearchBasic returns Nothing here.
                Return Me.dateDrivenField
            End Get
            Set
                ' Stores the assigned filter without inspecting it. Assigning Nothing drops
                ' dateDriven from later serialization.
                Me.dateDrivenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dayDiscountExpires() As SearchLongField
            Get
                ' Returns the stored day filter, or Nothing when no value was assigned.
                Return Me.dayDiscountExpiresField
            End Get
            Set
                ' The setter accepts any SearchLongField, including one with no value filled in.
                ' Whatever it holds is what gets serialized.
                Me.dayDiscountExpiresField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dayOfMonthNetDue() As SearchLongField
            Get
                ' Reads back dayOfMonthNetDue unchanged.
                Return Me.dayOfMonthNetDueField
            End Get
            Set
                ' Assigning here leaves daysUntilNetDue and dueNextMonthIfWithinDays untouched.
                Me.dayOfMonthNetDueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property daysUntilExpiry() As SearchLongField
            Get
                ' Nothing until a caller sets it, which keeps the element out of the request.
                Return Me.daysUntilExpiryField
            End Get
            Set
                ' Replaces any earlier daysUntilExpiry filter. Only the last assigned value is
                ' kept.
                Me.daysUntilExpiryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property daysUntilNetDue() As SearchLongField
            Get
                ' Returns the current net-due day filter as stored.
                Return Me.daysUntilNetDueField
            End Get
            Set
                ' Stores the value as given. The class does no arithmetic or conversion on it.
                Me.daysUntilNetDueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discountPercent() As SearchDoubleField
            Get
                ' Returns the SearchDoubleField, or Nothing when the discount filter is unused.
                Return Me.discountPercentField
            End Get
            Set
                ' Overwrites the previous discount filter. Setting it has no effect on
                ' discountPercentDateDriven.
                Me.discountPercentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discountPercentDateDriven() As SearchDoubleField
            Get
                ' Reads back the date-driven discount filter.
                Return Me.discountPercentDateDrivenField
            End Get
            Set
                ' Assigning Nothing here removes only this element; discountPercent is unaffected.
                Me.discountPercentDateDrivenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dueNextMonthIfWithinDays() As SearchLongField
            Get
                ' Returns the stored filter with no defaulting.
                Return Me.dueNextMonthIfWithinDaysField
            End Get
            Set
                ' Stores the SearchLongField reference that is passed in.
                Me.dueNextMonthIfWithinDaysField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                ' Returns the multi-select external ID filter.
                Return Me.externalIdField
            End Get
            Set
                ' Setting externalId leaves externalIdString as it was. Callers wanting one form
                ' must clear the other themselves.
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                ' Returns the string external ID filter or Nothing.
                Return Me.externalIdStringField
            End Get
            Set
                ' Independent of externalId; both may end up in the same request.
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property installment() As SearchBooleanField
            Get
                ' Reads back installment as stored.
                Return Me.installmentField
            End Get
            Set
                ' A Nothing assignment means no installment condition is sent at all, which
                ' differs from sending a false condition.
                Me.installmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                ' Returns the multi-select internal ID filter.
                Return Me.internalIdField
            End Get
            Set
                ' Overwrites internalId without touching internalIdNumber.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                ' Returns the numeric internal ID filter.
                Return Me.internalIdNumberField
            End Get
            Set
                ' Stored without a range or sign check.
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As SearchBooleanField
            Get
                ' Returns the inactive-flag filter.
                Return Me.isInactiveField
            End Get
            Set
                ' Replaces any previous isInactive filter.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As SearchStringField
            Get
                ' Returns the name filter.
                Return Me.nameField
            End Get
            Set
                ' Stored as given. Any operator or text inside the SearchStringField is serialized
                ' unchanged.
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property preferred() As SearchBooleanField
            Get
                ' Returns the preferred filter.
                Return Me.preferredField
            End Get
            Set
                ' Setting preferred has no effect on any other filter.
                Me.preferredField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property recurrenceCount() As SearchLongField
            Get
                ' Returns the recurrence count filter.
                Return Me.recurrenceCountField
            End Get
            Set
                ' Stores the count filter, which is not compared with repeatEvery.
                Me.recurrenceCountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property recurrenceFrequency() As SearchEnumMultiSelectField
            Get
                ' Returns the enum multi-select filter.
                Return Me.recurrenceFrequencyField
            End Get
            Set
                ' Accepts any SearchEnumMultiSelectField; the values it holds are not checked
                ' here.
                Me.recurrenceFrequencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property repeatEvery() As SearchLongField
            Get
                ' Returns repeatEvery as stored.
                Return Me.repeatEveryField
            End Get
            Set
                ' Stored independently of recurrenceFrequency and recurrenceCount.
                Me.repeatEveryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property splitEvenly() As SearchBooleanField
            Get
                ' Returns the splitEvenly filter.
                Return Me.splitEvenlyField
            End Get
            Set
                ' Assigning Nothing drops the last element from the TermSearchBasic output.
                Me.splitEvenlyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class SalesRoleSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' SalesRoleSearchAdvanced pairs SalesRoleSearch criteria with a SalesRoleSearchRow that
        ''' selects result columns. The two are held separately and either may be Nothing, and the
        ''' two string attributes let the request refer to a saved search.
        ''' </summary>
        Private criteriaField As SalesRoleSearch
        
        ''' <summary>
        ''' columns is typed SalesRoleSearchRow, a different type from the criteria, so filters and
        ''' returned columns are built as separate objects.
        ''' </summary>
        Private columnsField As SalesRoleSearchRow
        
        ''' <summary>
        ''' savedSearchId and savedSearchScriptId carry XmlAttribute, so they are written as
        ''' attributes of this object's element rather than as child elements. A Nothing string
        ''' leaves its attribute out.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' A second way to name the saved search. The class does not stop both identifiers from
        ''' being set at once; when both are non-null, both attributes are written.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As SalesRoleSearch
            Get
                ' Returns the criteria object, or Nothing if none was assigned.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the SalesRoleSearch as given; nothing here checks that its basic or
                ' userJoin is filled in.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As SalesRoleSearchRow
            Get
                ' Returns the column selection.
                Return Me.columnsField
            End Get
            Set
                ' Setting columns does not affect criteria or the saved search attributes.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Returns the attribute value exactly as set.
                Return Me.savedSearchIdField
            End Get
            Set
                ' The string is stored as is, with no trimming or format check.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns the script identifier attribute.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Stored as given. Assigning Nothing removes the attribute from the output.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class SalesRoleSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Same two-part shape as TermSearch, with SalesRoleSearchBasic for the record's own fields
        ''' and EmployeeSearchBasic for the employee join.
        ''' </summary>
        Private basicField As SalesRoleSearchBasic
        
        ''' <summary>
        ''' The join is optional. Leaving it Nothing sends no userJoin element.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As SalesRoleSearchBasic
            Get
                ' Returns the SalesRole basic filters.
                Return Me.basicField
            End Get
            Set
                ' Stored without a check. A SalesRoleSearchBasic with no filters set still
                ' serializes as an element with no children.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Returns the employee join criteria.
                Return Me.userJoinField
            End Get
            Set
                ' Replaces the employee join criteria.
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
    Partial Public Class SalesRoleSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' SalesRoleSearchBasic has seven filters. description, name and externalIdString are
        ''' SearchStringField, externalId and internalId are SearchMultiSelectField,
        ''' internalIdNumber is SearchLongField and isInactive is SearchBooleanField; each is sent
        ''' only when non-null.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' Multi-select form of the external identifier, independent of externalIdString.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' String form of the external identifier.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Multi-select form of the internal identifier, independent of internalIdNumber.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Numeric form of the internal identifier.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Boolean filter on the inactive flag.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' Text filter on name, declared last, so its element comes last.
        ''' </summary>
        Private nameField As SearchStringField
        
        '''<remarks/>
        Public Property description() As SearchStringField
            Get
                ' Returns the description filter.
                Return Me.descriptionField
            End Get
            Set
                ' Stores the description filter without inspection.
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                ' Returns the externalId filter.
                Return Me.externalIdField
            End Get
            Set
                ' Setting externalId leaves externalIdString unchanged.
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                ' Returns the externalIdString filter.
                Return Me.externalIdStringField
            End Get
            Set
                ' Stores the string filter as given.
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                ' Returns the internalId filter.
                Return Me.internalIdField
            End Get
            Set
                ' Replaces internalId without touching internalIdNumber.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                ' Returns the internalIdNumber filter.
                Return Me.internalIdNumberField
            End Get
            Set
                ' Stores the numeric filter without a range check.
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As SearchBooleanField
            Get
                ' Returns the isInactive filter.
                Return Me.isInactiveField
            End Get
            Set
                ' Assigning Nothing leaves the inactive flag out of the search.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As SearchStringField
            Get
                ' Returns the name filter.
                Return Me.nameField
            End Get
            Set
                ' Stores the name filter.
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PriceLevelSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' PriceLevelSearchAdvanced follows the same layout as the other ...SearchAdvanced classes:
        ''' PriceLevelSearch criteria, PriceLevelSearchRow columns and two optional saved-search
        ''' attributes.
        ''' </summary>
        Private criteriaField As PriceLevelSearch
        
        ''' <summary>
        ''' Column selection for PriceLevel results, kept apart from the criteria.
        ''' </summary>
        Private columnsField As PriceLevelSearchRow
        
        ''' <summary>
        ''' Serialized as an attribute; Nothing omits it.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Serialized as an attribute alongside savedSearchId, with no check that only one is
        ''' present.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As PriceLevelSearch
            Get
                ' Returns the criteria, or Nothing.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the criteria reference as given.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As PriceLevelSearchRow
            Get
                ' Returns the column selection.
                Return Me.columnsField
            End Get
            Set
                ' Replaces the column selection.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Returns the saved search identifier.
                Return Me.savedSearchIdField
            End Get
            Set
                ' Stored without any format check.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns the saved search script identifier.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Stored as given.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PriceLevelSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for PriceLevel records, split into the record's own filters and an employee
        ''' join.
        ''' </summary>
        Private basicField As PriceLevelSearchBasic
        
        ''' <summary>
        ''' Employee join, typed the same as in every other ...Search class here.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As PriceLevelSearchBasic
            Get
                ' Returns the PriceLevel basic filters.
                Return Me.basicField
            End Get
            Set
                ' Stores the basic filters.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Returns the employee join.
                Return Me.userJoinField
            End Get
            Set
                ' Replaces the employee join.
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
    Partial Public Class PriceLevelSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' PriceLevelSearchBasic adds discountPct (SearchDoubleField) and isOnline
        ''' (SearchBooleanField) to the identifier, name and inactive filters shared with the other
        ''' Basic classes. discountPct is declared first, so its element comes first.
        ''' </summary>
        Private discountPctField As SearchDoubleField
        
        ''' <summary>
        ''' Multi-select external identifier filter.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' String external identifier filter, separate from externalId.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Multi-select internal identifier filter.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Numeric internal identifier filter.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Inactive-flag filter.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' isOnline is a boolean filter found only in PriceLevelSearchBasic among the classes in
        ''' this file.
        ''' </summary>
        Private isOnlineField As SearchBooleanField
        
        ''' <summary>
        ''' Name filter.
        ''' </summary>
        Private nameField As SearchStringField
        
        '''<remarks/>
        Public Property discountPct() As SearchDoubleField
            Get
                ' Returns the discountPct filter.
                Return Me.discountPctField
            End Get
            Set
                ' Stores the SearchDoubleField; no bounds are applied here.
                Me.discountPctField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                ' Returns externalId.
                Return Me.externalIdField
            End Get
            Set
                ' Stores externalId.
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                ' Returns externalIdString.
                Return Me.externalIdStringField
            End Get
            Set
                ' Stores externalIdString.
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                ' Returns internalId.
                Return Me.internalIdField
            End Get
            Set
                ' Stores internalId.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                ' Returns internalIdNumber.
                Return Me.internalIdNumberField
            End Get
            Set
                ' Stores internalIdNumber.
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As SearchBooleanField
            Get
                ' Returns isInactive.
                Return Me.isInactiveField
            End Get
            Set
                ' Stores isInactive.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isOnline() As SearchBooleanField
            Get
                ' Returns isOnline.
                Return Me.isOnlineField
            End Get
            Set
                ' Stores isOnline; it is independent of isInactive.
                Me.isOnlineField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As SearchStringField
            Get
                ' Returns name.
                Return Me.nameField
            End Get
            Set
                ' Stores name.
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PaymentMethodSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' PaymentMethodSearchAdvanced wraps PaymentMethodSearch criteria and
        ''' PaymentMethodSearchRow columns, with optional saved-search attributes.
        ''' </summary>
        Private criteriaField As PaymentMethodSearch
        
        ''' <summary>
        ''' Result columns for PaymentMethod searches.
        ''' </summary>
        Private columnsField As PaymentMethodSearchRow
        
        ''' <summary>
        ''' Attribute naming a saved search by its identifier.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Attribute naming a saved search by its script identifier.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As PaymentMethodSearch
            Get
                ' Returns the criteria.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the criteria.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As PaymentMethodSearchRow
            Get
                ' Returns the columns.
                Return Me.columnsField
            End Get
            Set
                ' Stores the columns.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Returns savedSearchId.
                Return Me.savedSearchIdField
            End Get
            Set
                ' Stores savedSearchId.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns savedSearchScriptId.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Stores savedSearchScriptId.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PaymentMethodSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' PaymentMethod criteria: the record's own filters in basic, plus the employee join.
        ''' </summary>
        Private basicField As PaymentMethodSearchBasic
        
        ''' <summary>
        ''' Optional employee join criteria.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As PaymentMethodSearchBasic
            Get
                ' Returns the basic filters.
                Return Me.basicField
            End Get
            Set
                ' Stores the basic filters.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Returns the employee join.
                Return Me.userJoinField
            End Get
            Set
                ' Stores the employee join.
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PartnerCategorySearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' PartnerCategorySearchAdvanced combines PartnerCategorySearch criteria with
        ''' PartnerCategorySearchRow columns, plus the two saved-search attributes.
        ''' </summary>
        Private criteriaField As PartnerCategorySearch
        
        ''' <summary>
        ''' Column selection for PartnerCategory results.
        ''' </summary>
        Private columnsField As PartnerCategorySearchRow
        
        ''' <summary>
        ''' Saved search identifier, written as an attribute.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Saved search script identifier, written as an attribute.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As PartnerCategorySearch
            Get
                ' Returns the criteria.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the criteria.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As PartnerCategorySearchRow
            Get
                ' Returns the columns.
                Return Me.columnsField
            End Get
            Set
                ' Stores the columns.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Returns savedSearchId.
                Return Me.savedSearchIdField
            End Get
            Set
                ' Stores savedSearchId.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns savedSearchScriptId.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Stores savedSearchScriptId.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PartnerCategorySearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for PartnerCategory records.
        ''' </summary>
        Private basicField As PartnerCategorySearchBasic
        
        ''' <summary>
        ''' Optional employee join.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As PartnerCategorySearchBasic
            Get
                ' Returns the basic filters.
                Return Me.basicField
            End Get
            Set
                ' Stores the basic filters.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Returns the employee join.
                Return Me.userJoinField
            End Get
            Set
                ' Stores the employee join.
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
    Partial Public Class PartnerCategorySearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' PartnerCategorySearchBasic holds the shared identifier, name and inactive filters plus
        ''' parent, a SearchMultiSelectField declared last.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' String external identifier filter.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Multi-select internal identifier filter.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Numeric internal identifier filter.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Inactive-flag filter.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' Name filter.
        ''' </summary>
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' parent is a SearchMultiSelectField that this class does not check against any other
        ''' filter.
        ''' </summary>
        Private parentField As SearchMultiSelectField
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                ' Returns externalId.
                Return Me.externalIdField
            End Get
            Set
                ' Stores externalId.
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                ' Returns externalIdString.
                Return Me.externalIdStringField
            End Get
            Set
                ' Stores externalIdString.
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                ' Returns internalId.
                Return Me.internalIdField
            End Get
            Set
                ' Stores internalId.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                ' Returns internalIdNumber.
                Return Me.internalIdNumberField
            End Get
            Set
                ' Stores internalIdNumber.
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As SearchBooleanField
            Get
                ' Returns isInactive.
                Return Me.isInactiveField
            End Get
            Set
                ' Stores isInactive.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As SearchStringField
            Get
                ' Returns name.
                Return Me.nameField
            End Get
            Set
                ' Stores name.
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parent() As SearchMultiSelectField
            Get
                ' Returns the parent filter.
                Return Me.parentField
            End Get
            Set
                ' Stores the parent filter; Nothing omits it.
                Me.parentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class NoteTypeSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' NoteTypeSearchAdvanced wraps NoteTypeSearch criteria with NoteTypeSearchRow columns and
        ''' optional saved-search attributes.
        ''' </summary>
        Private criteriaField As NoteTypeSearch
        
        ''' <summary>
        ''' Column selection for NoteType results.
        ''' </summary>
        Private columnsField As NoteTypeSearchRow
        
        ''' <summary>
        ''' Saved search identifier attribute.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Saved search script identifier attribute.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As NoteTypeSearch
            Get
                ' Returns the criteria.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the criteria.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As NoteTypeSearchRow
            Get
                ' Returns the columns.
                Return Me.columnsField
            End Get
            Set
                ' Stores the columns.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Returns savedSearchId.
                Return Me.savedSearchIdField
            End Get
            Set
                ' Stores savedSearchId.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns savedSearchScriptId.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Stores savedSearchScriptId.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class NoteTypeSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for NoteType records.
        ''' </summary>
        Private basicField As NoteTypeSearchBasic
        
        ''' <summary>
        ''' Optional employee join.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As NoteTypeSearchBasic
            Get
                ' Returns the basic filters.
                Return Me.basicField
            End Get
            Set
                ' Stores the basic filters.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Returns the employee join.
                Return Me.userJoinField
            End Get
            Set
                ' Stores the employee join.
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
    Partial Public Class NoteTypeSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' NoteTypeSearchBasic has the same seven filters, with the same types and order, as
        ''' SalesRoleSearchBasic.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' Multi-select external identifier filter.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' String external identifier filter.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Multi-select internal identifier filter.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Numeric internal identifier filter.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Inactive-flag filter.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' Name filter.
        ''' </summary>
        Private nameField As SearchStringField
        
        '''<remarks/>
        Public Property description() As SearchStringField
            Get
                ' Returns description.
                Return Me.descriptionField
            End Get
            Set
                ' Stores description.
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                ' Returns externalId.
                Return Me.externalIdField
            End Get
            Set
                ' Stores externalId.
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                ' Returns externalIdString.
                Return Me.externalIdStringField
            End Get
            Set
                ' Stores externalIdString.
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                ' Returns internalId.
                Return Me.internalIdField
            End Get
            Set
                ' Stores internalId.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                ' Returns internalIdNumber.
                Return Me.internalIdNumberField
            End Get
            Set
                ' Stores internalIdNumber.
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As SearchBooleanField
            Get
                ' Returns isInactive.
                Return Me.isInactiveField
            End Get
            Set
                ' Stores isInactive.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As SearchStringField
            Get
                ' Returns name.
                Return Me.nameField
            End Get
            Set
                ' Stores name.
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ExpenseCategorySearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' ExpenseCategorySearchAdvanced pairs ExpenseCategorySearch criteria with
        ''' ExpenseCategorySearchRow columns and optional saved-search attributes.
        ''' </summary>
        Private criteriaField As ExpenseCategorySearch
        
        ''' <summary>
        ''' Column selection for ExpenseCategory results.
        ''' </summary>
        Private columnsField As ExpenseCategorySearchRow
        
        ''' <summary>
        ''' Saved search identifier attribute.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Saved search script identifier attribute.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As ExpenseCategorySearch
            Get
                ' Returns the criteria.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the criteria.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As ExpenseCategorySearchRow
            Get
                ' Returns the columns.
                Return Me.columnsField
            End Get
            Set
                ' Stores the columns.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Returns savedSearchId.
                Return Me.savedSearchIdField
            End Get
            Set
                ' Stores savedSearchId.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns savedSearchScriptId.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Stores savedSearchScriptId.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ExpenseCategorySearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Among the ...Search classes shown here, only ExpenseCategorySearch adds an array of
        ''' CustomSearchJoin next to basic and userJoin.
        ''' </summary>
        Private basicField As ExpenseCategorySearchBasic
        
        ''' <summary>
        ''' Optional employee join.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' The array is stored by reference, so changing its elements after assignment changes what
        ''' is serialized.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As ExpenseCategorySearchBasic
            Get
                ' Returns the basic filters.
                Return Me.basicField
            End Get
            Set
                ' Stores the basic filters.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Returns the employee join.
                Return Me.userJoinField
            End Get
            Set
                ' Stores the employee join.
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' XmlElement with no wrapper makes each array item its own customSearchJoin
                ' element directly under the search. For example, a two-item array gives two
                ' sibling elements, while Nothing or an empty array gives none.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Stores the caller's array itself rather than a copy.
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
    Partial Public Class ExpenseCategorySearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' ExpenseCategorySearchBasic adds account, rateRequired and subsidiary filters and a
        ''' custom field list to the shared filters.
        ''' </summary>
        Private accountField As SearchMultiSelectField
        
        ''' <summary>
        ''' Description text filter.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' Multi-select external identifier filter.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' String external identifier filter.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Multi-select internal identifier filter.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Numeric internal identifier filter.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Inactive-flag filter.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' Name filter.
        ''' </summary>
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' rateRequired is a boolean filter, independent of account.
        ''' </summary>
        Private rateRequiredField As SearchBooleanField
        
        ''' <summary>
        ''' subsidiary is a multi-select filter, not checked against account.
        ''' </summary>
        Private subsidiaryField As SearchMultiSelectField
        
        ''' <summary>
        ''' Array of SearchCustomField, serialized through the XmlArrayItem rule on customFieldList.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property account() As SearchMultiSelectField
            Get
                ' Returns account.
                Return Me.accountField
            End Get
            Set
                ' Stores account.
                Me.accountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As SearchStringField
            Get
                ' Returns description.
                Return Me.descriptionField
            End Get
            Set
                ' Stores description.
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                ' Returns externalId.
                Return Me.externalIdField
            End Get
            Set
                ' Stores externalId.
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                ' Returns externalIdString.
                Return Me.externalIdStringField
            End Get
            Set
                ' Stores externalIdString.
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                ' Returns internalId.
                Return Me.internalIdField
            End Get
            Set
                ' Stores internalId.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                ' Returns internalIdNumber.
                Return Me.internalIdNumberField
            End Get
            Set
                ' Stores internalIdNumber.
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As SearchBooleanField
            Get
                ' Returns isInactive.
                Return Me.isInactiveField
            End Get
            Set
                ' Stores isInactive.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As SearchStringField
            Get
                ' Returns name.
                Return Me.nameField
            End Get
            Set
                ' Stores name.
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property rateRequired() As SearchBooleanField
            Get
                ' Returns rateRequired.
                Return Me.rateRequiredField
            End Get
            Set
                ' Stores rateRequired.
                Me.rateRequiredField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As SearchMultiSelectField
            Get
                ' Returns subsidiary.
                Return Me.subsidiaryField
            End Get
            Set
                ' Stores subsidiary.
                Me.subsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Each item becomes a customField element in the core namespace inside one
                ' customFieldList wrapper. Because IsNullable is false, Nothing entries are
                ' skipped, so a three-item array with one Nothing gives two customField children.
                Return Me.customFieldListField
            End Get
            Set
                ' Stores the array reference as given.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CustomerCategorySearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' CustomerCategorySearchAdvanced wraps CustomerCategorySearch criteria with
        ''' CustomerCategorySearchRow columns and optional saved-search attributes.
        ''' </summary>
        Private criteriaField As CustomerCategorySearch
        
        ''' <summary>
        ''' Column selection for CustomerCategory results.
        ''' </summary>
        Private columnsField As CustomerCategorySearchRow
        
        ''' <summary>
        ''' Saved search identifier attribute.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Saved search script identifier attribute.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As CustomerCategorySearch
            Get
                ' Returns the criteria.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the criteria.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As CustomerCategorySearchRow
            Get
                ' Returns the columns.
                Return Me.columnsField
            End Get
            Set
                ' Stores the columns.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Returns savedSearchId.
                Return Me.savedSearchIdField
            End Get
            Set
                ' Stores savedSearchId.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns savedSearchScriptId.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Stores savedSearchScriptId.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CustomerCategorySearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for CustomerCategory records, with basic filters typed
        ''' CustomerCategorySearchBasic.
        ''' </summary>
        Private basicField As CustomerCategorySearchBasic
        
        ''' <summary>
        ''' Optional employee join, the last member written.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As CustomerCategorySearchBasic
            Get
                ' Returns the basic filters.
                Return Me.basicField
            End Get
            Set
                ' Stores the basic filters.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Returns the employee join.
                Return Me.userJoinField
            End Get
            Set
                ' Stores the employee join.
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
