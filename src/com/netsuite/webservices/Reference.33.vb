' Defines XML-serializable request classes for searching several record kinds: billing schedule,
' item revision, currency rate, customer message, other name category, nexus and rev rec template.
' Each kind has a ...SearchAdvanced class that holds criteria, result columns and two saved-search
' attributes, and a ...Search class that groups a basic filter set with join filter sets. Five of
' the kinds also get a ...SearchBasic class here, made of typed filter fields. Callers build the
' object graph from the top down, and XmlSerializer then walks it from the Advanced object to the
' leaf filters. Every property is a bare field accessor with no validation, so no call order is
' enforced, except that a parent object must be assigned before its children can be set through
' it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' The attributes on this class recur on every class below. Serializable lets runtime
    ''' serializers copy the private fields by name. DebuggerStepThrough makes the debugger step
    ''' over these accessors. DesignerCategory("code") keeps designers from opening the class as a
    ''' component. XmlType maps the class to a schema type name in the accounting lists namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class BillingScheduleSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the criteria graph for the search. No initializer or constructor creates it, so it
        ''' starts as Nothing. Assign a new BillingScheduleSearch before touching criteria.basic, or
        ''' the member access throws NullReferenceException.
        ''' </summary>
        Private criteriaField As BillingScheduleSearch
        
        ''' <summary>
        ''' Holds the result-column description. Because it is typed BillingScheduleSearchRow, the
        ''' compiler keeps the columns and the criteria for the same record kind, and the same
        ''' pairing holds in every Advanced class here.
        ''' </summary>
        Private columnsField As BillingScheduleSearchRow
        
        ''' <summary>
        ''' Holds the saved-search identifier. Because the property carries XmlAttribute, a
        ''' non-Nothing value is written as an attribute on the enclosing element instead of as a
        ''' child element. Nothing leaves the attribute out.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Companion string to savedSearchIdField, serialized the same way. The class never checks
        ''' whether one, both or neither of these is set alongside criteria.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria As BillingScheduleSearch
            Get
                ' Returns the stored reference itself, not a copy. Changes made through the
                ' returned BillingScheduleSearch appear in this object and in any XML produced
                ' from it afterwards.
                Return Me.criteriaField
            End Get
            Set
                ' Accepts Nothing. Clearing criteria makes XmlSerializer omit the criteria
                ' element, while columns and the saved-search attributes stay as they were.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns As BillingScheduleSearchRow
            Get
                ' Returns the same BillingScheduleSearchRow instance that was assigned. Two
                ' Advanced objects given one row object share it, so a change to that object
                ' affects both.
                Return Me.columnsField
            End Get
            Set
                ' Nothing ties columns to criteria. If columns is set while criteria is still
                ' Nothing, the object still serializes, producing a columns element with no
                ' criteria element.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId As String
            Get
                ' Reads the string back exactly as assigned, with no trimming or format check.
                Return Me.savedSearchIdField
            End Get
            Set
                ' XmlAttribute gives no explicit name here, so the XML attribute name is taken
                ' from the property name. Renaming this property changes what is sent.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId As String
            Get
                ' Pass-through read, like savedSearchId.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Assigning Nothing drops the attribute from the next serialization.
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
    Public Class BillingScheduleSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the single filter member this class declares. It has no join properties, so
        ''' billing schedule filtering here goes through basic alone.
        ''' </summary>
        Private basicField As BillingScheduleSearchBasic
        
        '''<remarks/>
        Public Property basic As BillingScheduleSearchBasic
            Get
                ' Returns Nothing until set. A BillingScheduleSearch whose basic is Nothing
                ' serializes with no basic child element.
                Return Me.basicField
            End Get
            Set
                ' Stores the reference without copying, so one BillingScheduleSearchBasic can be
                ' placed in several searches at once.
                Me.basicField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ItemRevisionSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Plays the same role as criteriaField in BillingScheduleSearchAdvanced. It is typed to
        ''' ItemRevisionSearch, so the criteria can also carry item and user join filters.
        ''' </summary>
        Private criteriaField As ItemRevisionSearch
        
        ''' <summary>
        ''' Holds the columns for item revision results. A row type for another record kind cannot
        ''' be assigned here.
        ''' </summary>
        Private columnsField As ItemRevisionSearchRow
        
        ''' <summary>
        ''' Holds an XML attribute string, serialized as described for the billing schedule class.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Set independently of savedSearchIdField. The property setters do not clear one when the
        ''' other is assigned.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria As ItemRevisionSearch
            Get
                ' The getter yields Nothing until a caller assigns an ItemRevisionSearch.
                Return Me.criteriaField
            End Get
            Set
                ' Replaces the whole criteria graph in one step. The previous ItemRevisionSearch
                ' is no longer referenced from here, but any other holder still sees it unchanged.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns As ItemRevisionSearchRow
            Get
                ' Returns the live row object, so edits made through it affect later
                ' serialization.
                Return Me.columnsField
            End Get
            Set
                ' Stores whatever is passed, Nothing included.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId As String
            Get
                ' Read-back of the attribute string.
                Return Me.savedSearchIdField
            End Get
            Set
                ' The property name becomes the attribute name on the wire, as in the other
                ' Advanced classes.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId As String
            Get
                ' Pass-through getter.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' No validation runs on assignment.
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
    Public Class ItemRevisionSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the filters on item revision fields themselves. When set, they are serialized as a
        ''' basic child of criteria.
        ''' </summary>
        Private basicField As ItemRevisionSearchBasic
        
        ''' <summary>
        ''' Holds the join filters reached through the revision's item. It reuses the shared
        ''' ItemSearchBasic type, so every filter field that type defines is available here.
        ''' </summary>
        Private itemJoinField As ItemSearchBasic
        
        ''' <summary>
        ''' Holds the join filters on the user side. It is typed EmployeeSearchBasic, like every
        ''' userJoin in this file.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic As ItemRevisionSearchBasic
            Get
                ' Returns the current basic filter set, or Nothing when no revision-level filter
                ' was given.
                Return Me.basicField
            End Get
            Set
                ' Example: set basic to an ItemRevisionSearchBasic with a name filter, set
                ' itemJoin, and leave userJoin as Nothing. The serialized criteria then holds
                ' basic and itemJoin elements and no userJoin element.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemJoin As ItemSearchBasic
            Get
                ' Returns the join filter object by reference.
                Return Me.itemJoinField
            End Get
            Set
                ' Each join is independent. Setting itemJoin neither requires nor alters basic.
                Me.itemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin As EmployeeSearchBasic
            Get
                ' Returns Nothing unless a user join was assigned.
                Return Me.userJoinField
            End Get
            Set
                ' Stores the EmployeeSearchBasic as given. Sharing one instance between searches
                ' shares its filters too.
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
    Public Class ItemRevisionSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Holds the date filter on the revision's effective date. How the comparison is expressed
        ''' is up to SearchDateField.
        ''' </summary>
        Private effectiveDateField As SearchDateField
        
        ''' <summary>
        ''' This filter and externalIdStringField use different field types, a multi-select and a
        ''' string field. Both may be set at once, and nothing here prevents it.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the text-style counterpart to externalIdField.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Holds the multi-select filter on internal ids. internalIdNumberField offers a numeric
        ''' filter through SearchLongField instead.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the numeric filter on internal ids, typed SearchLongField.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Holds the multi-select filter on the revision's item. It is separate from
        ''' ItemRevisionSearch.itemJoin, which filters on the item's own fields.
        ''' </summary>
        Private itemField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the string filter on the revision name.
        ''' </summary>
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' Holds the second date filter, paired with effectiveDateField. The two are independent,
        ''' so any range relation between them is left to the caller.
        ''' </summary>
        Private obsoleteDateField As SearchDateField
        
        '''<remarks/>
        Public Property effectiveDate As SearchDateField
            Get
                ' Plain read. Nothing means no effectiveDate element is written.
                Return Me.effectiveDateField
            End Get
            Set
                ' Element names come from property names here too, so renaming effectiveDate
                ' changes the XML.
                Me.effectiveDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                ' Stores the filter without checking it against externalIdString.
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                ' Accepts Nothing to remove this filter.
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                ' No check ties this filter to internalIdNumber.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                ' A SearchLongField assigned here is serialized as the internalIdNumber element.
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property item As SearchMultiSelectField
            Get
                Return Me.itemField
            End Get
            Set
                ' The multi-select object is kept by reference, so values added to it later still
                ' appear when the object is serialized.
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                ' Assigning Nothing removes the name filter.
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property obsoleteDate As SearchDateField
            Get
                Return Me.obsoleteDateField
            End Get
            Set
                ' Stored as given. No comparison against effectiveDate takes place.
                Me.obsoleteDateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CurrencyRateSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the criteria typed to CurrencyRateSearch, which offers a basic set and a user
        ''' join.
        ''' </summary>
        Private criteriaField As CurrencyRateSearch
        
        ''' <summary>
        ''' Holds the columns for currency rate results, kept to the matching record kind by the
        ''' compiler.
        ''' </summary>
        Private columnsField As CurrencyRateSearchRow
        
        ''' <summary>
        ''' Holds a string serialized as an XML attribute, not as an element.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Holds the second attribute string, independent of the first.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria As CurrencyRateSearch
            Get
                ' Returns Nothing until criteria is assigned.
                Return Me.criteriaField
            End Get
            Set
                ' Assigning a new CurrencyRateSearch discards the previous filters held here.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns As CurrencyRateSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                ' Columns can be set or cleared independently of criteria.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                ' Unvalidated assignment.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Same handling as savedSearchId.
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
    Public Class CurrencyRateSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the basic currency rate filters. Unlike the item revision search, this class has
        ''' no item join.
        ''' </summary>
        Private basicField As CurrencyRateSearchBasic
        
        ''' <summary>
        ''' Holds the user join filters, typed EmployeeSearchBasic.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic As CurrencyRateSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' Stored by reference.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                ' Nothing drops the userJoin element.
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
    Public Class CurrencyRateSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Holds the multi-select filter on the base currency. transactionCurrencyField is a
        ''' separate multi-select for the other side of the rate.
        ''' </summary>
        Private baseCurrencyField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the date filter on when the rate takes effect.
        ''' </summary>
        Private effectiveDateField As SearchDateField
        
        ''' <summary>
        ''' Holds the one filter in this file typed SearchDoubleField, used for the rate value
        ''' itself.
        ''' </summary>
        Private exchangeRateField As SearchDoubleField
        
        ''' <summary>
        ''' Holds the multi-select internal id filter. This class declares no externalId filters,
        ''' unlike the other Basic classes here.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the numeric internal id filter.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Holds the multi-select on the transaction currency. It may be set independently of, or
        ''' together with, baseCurrency.
        ''' </summary>
        Private transactionCurrencyField As SearchMultiSelectField
        
        '''<remarks/>
        Public Property baseCurrency As SearchMultiSelectField
            Get
                Return Me.baseCurrencyField
            End Get
            Set
                ' Example: set baseCurrency and transactionCurrency and leave the rest as Nothing.
                ' The serialized basic then holds two elements, baseCurrency and
                ' transactionCurrency.
                Me.baseCurrencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property effectiveDate As SearchDateField
            Get
                Return Me.effectiveDateField
            End Get
            Set
                ' Accepts Nothing to remove the date filter.
                Me.effectiveDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property exchangeRate As SearchDoubleField
            Get
                Return Me.exchangeRateField
            End Get
            Set
                ' Stored as given. Range and precision handling belongs to SearchDoubleField.
                Me.exchangeRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                ' Plain assignment.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                ' Plain assignment.
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transactionCurrency As SearchMultiSelectField
            Get
                Return Me.transactionCurrencyField
            End Get
            Set
                ' Plain assignment. No check compares this with baseCurrency.
                Me.transactionCurrencyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerMessageSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the criteria typed to CustomerMessageSearch.
        ''' </summary>
        Private criteriaField As CustomerMessageSearch
        
        ''' <summary>
        ''' Holds the columns for customer message results.
        ''' </summary>
        Private columnsField As CustomerMessageSearchRow
        
        ''' <summary>
        ''' Holds the attribute-serialized string, as in the other Advanced classes.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Holds the second attribute string.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria As CustomerMessageSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' Stored by reference without copying.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns As CustomerMessageSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                ' Accepts Nothing.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                ' Unvalidated.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Unvalidated.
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
    Public Class CustomerMessageSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the basic customer message filters.
        ''' </summary>
        Private basicField As CustomerMessageSearchBasic
        
        ''' <summary>
        ''' Holds the user join filters.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic As CustomerMessageSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' Stores the filter set.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                ' Stores the join.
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
    Public Class CustomerMessageSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Holds the string filter on the message description.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' Holds the multi-select external id filter.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the string-typed external id filter.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Holds the multi-select internal id filter.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the numeric internal id filter.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Holds a SearchBooleanField filter. Leaving it as Nothing adds no condition, which
        ''' differs from a filter that tests for false.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' Holds the string filter on the message name.
        ''' </summary>
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' Holds the second boolean filter, independent of isInactiveField.
        ''' </summary>
        Private preferredField As SearchBooleanField
        
        '''<remarks/>
        Public Property description As SearchStringField
            Get
                Return Me.descriptionField
            End Get
            Set
                ' Nothing removes the description filter.
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Replaces the boolean filter object as a whole.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property preferred As SearchBooleanField
            Get
                Return Me.preferredField
            End Get
            Set
                ' Plain assignment.
                Me.preferredField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class OtherNameCategorySearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the criteria typed to OtherNameCategorySearch.
        ''' </summary>
        Private criteriaField As OtherNameCategorySearch
        
        ''' <summary>
        ''' Holds the columns for other name category results.
        ''' </summary>
        Private columnsField As OtherNameCategorySearchRow
        
        ''' <summary>
        ''' Holds an attribute string.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Holds an attribute string.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria As OtherNameCategorySearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' Stored by reference.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns As OtherNameCategorySearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                ' Stored by reference.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                ' Unvalidated.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Unvalidated.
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
    Public Class OtherNameCategorySearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the basic filter set for other name categories.
        ''' </summary>
        Private basicField As OtherNameCategorySearchBasic
        
        ''' <summary>
        ''' Holds the user join filters.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic As OtherNameCategorySearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' Stores the filter set.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                ' Stores the join.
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
    Public Class OtherNameCategorySearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' This class holds six filters, the same as CustomerMessageSearchBasic minus description
        ''' and preferred.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the string-typed external id filter.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Holds the multi-select internal id filter.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the numeric internal id filter.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Holds the boolean filter. Nothing means no condition is sent.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' Holds the string filter on the category name.
        ''' </summary>
        Private nameField As SearchStringField
        
        '''<remarks/>
        Public Property externalId As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                ' Plain assignment.
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Plain assignment.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                ' Nothing drops the name element.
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
    Public Class NexusSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the criteria typed to NexusSearch.
        ''' </summary>
        Private criteriaField As NexusSearch
        
        ''' <summary>
        ''' Holds the columns for nexus results.
        ''' </summary>
        Private columnsField As NexusSearchRow
        
        ''' <summary>
        ''' Holds an attribute string.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Holds an attribute string.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria As NexusSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' Stored by reference.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns As NexusSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                ' Stored by reference.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                ' Unvalidated.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Unvalidated.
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
    Public Class NexusSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the basic nexus filters, the largest Basic class in this file.
        ''' </summary>
        Private basicField As NexusSearchBasic
        
        ''' <summary>
        ''' Holds the user join filters.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic As NexusSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' Stores the filter set.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                ' Stores the join.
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
    Public Class NexusSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Holds the one SearchEnumMultiSelectField in this file. Country is chosen from an
        ''' enumerated set rather than from record references.
        ''' </summary>
        Private countryField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' Holds the string filter on the description.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' Holds the multi-select external id filter.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the string external id filter.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' Holds the multi-select internal id filter.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the numeric internal id filter.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Holds the boolean filter.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' Holds the multi-select filter on the parent nexus reference.
        ''' </summary>
        Private parentNexusField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the multi-select filter on state. No check here ties it to country.
        ''' </summary>
        Private stateField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the multi-select filter on the tax agency.
        ''' </summary>
        Private taxAgencyField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds the boolean filter, independent of isInactiveField.
        ''' </summary>
        Private taxDateFromFulfillmentField As SearchBooleanField
        
        '''<remarks/>
        Public Property country As SearchEnumMultiSelectField
            Get
                Return Me.countryField
            End Get
            Set
                ' Example: set country and state, leave the other nine filters as Nothing. The
                ' serialized basic then holds just those two elements.
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description As SearchStringField
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentNexus As SearchMultiSelectField
            Get
                Return Me.parentNexusField
            End Get
            Set
                ' Plain assignment.
                Me.parentNexusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state As SearchMultiSelectField
            Get
                Return Me.stateField
            End Get
            Set
                ' Plain assignment.
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxAgency As SearchMultiSelectField
            Get
                Return Me.taxAgencyField
            End Get
            Set
                Me.taxAgencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxDateFromFulfillment As SearchBooleanField
            Get
                Return Me.taxDateFromFulfillmentField
            End Get
            Set
                ' Plain assignment.
                Me.taxDateFromFulfillmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class RevRecTemplateSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the criteria typed to RevRecTemplateSearch.
        ''' </summary>
        Private criteriaField As RevRecTemplateSearch
        
        ''' <summary>
        ''' Holds the columns for rev rec template results.
        ''' </summary>
        Private columnsField As RevRecTemplateSearchRow
        
        ''' <summary>
        ''' Holds an attribute string.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Holds an attribute string.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria As RevRecTemplateSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' Stored by reference.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns As RevRecTemplateSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                ' Stored by reference.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                ' Unvalidated.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Unvalidated.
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
    Public Class RevRecTemplateSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Holds the basic filter set for rev rec templates.
        ''' </summary>
        Private basicField As RevRecTemplateSearchBasic
        
        ''' <summary>
        ''' Holds the user join filters, typed EmployeeSearchBasic as elsewhere.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic As RevRecTemplateSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' Stores the filter set without copying.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                ' Nothing drops the userJoin element.
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
