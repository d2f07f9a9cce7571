' Declares serializable data holders that XmlSerializer turns into nested XML for several record
' kinds, for most kinds in a set of three: an Advanced class holding a criteria object, a columns
' object and two string attributes; a criteria class holding one basic filter set plus join filter
' sets typed for other kinds; and a Basic class holding one filter wrapper per field. Data nests
' inward: a Basic object goes in a criteria class's basic or join slot, that criteria object goes
' in an Advanced class's criteria slot, and serializing the Advanced object writes the whole tree.
' No member holds logic: each property stores and returns the exact reference it is given, every
' slot starts as Nothing, and Nothing slots are left out of the XML, so only filled slots shape
' the output. The classes are partial, so other declarations may add members, and Option Strict
' Off permits implicit narrowing conversions in this file while Option Explicit On still requires
' declared variables.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class RevRecScheduleSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Backing store for criteria; it starts as Nothing, and while it stays Nothing
        ''' XmlSerializer writes no criteria element at all. Because the class is marked
        ''' Serializable, formatters that persist private fields record this field under its own
        ''' name, so renaming it changes that stored form.
        ''' </summary>
        Private criteriaField As RevRecScheduleSearch
        
        ''' <summary>
        ''' Holds the RevRecScheduleSearchRow written as the columns element. Nothing links it to
        ''' criteriaField, so either, both or neither may be filled, and each is written or skipped
        ''' on its own.
        ''' </summary>
        Private columnsField As RevRecScheduleSearchRow
        
        ''' <summary>
        ''' A plain String rather than a wrapper object, because it is written as an XML attribute,
        ''' and an attribute can only carry simple text.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        ''' <summary>
        ''' Hands back the stored object itself rather than a copy, so filling in criteria.basic
        ''' after the assignment still changes what this instance serializes. With no element
        ''' attribute of its own, the XML element takes the property name criteria, in the namespace
        ''' given by this class's XmlType attribute.
        ''' </summary>
        Public Property criteria() As RevRecScheduleSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                ' No check and no notification: the value is stored exactly as given, and
                ' assigning Nothing clears the slot so its element disappears from the output.
                Me.criteriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pass-through as criteria: the returned row object is shared, so edits made to it
        ''' through any reference show up in what this instance writes.
        ''' </summary>
        Public Property columns() As RevRecScheduleSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XmlAttribute marker puts this value on the owning element instead of in a child
        ''' element; setting it to "42" yields savedSearchId="42" on that element, while Nothing
        ''' omits the attribute.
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
        ''' A second attribute beside savedSearchId. The setter checks nothing, so setting both, one
        ''' or neither is accepted here; any rule about combining them is enforced outside this
        ''' class.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class RevRecScheduleSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Filters on the schedule's own fields. The other five fields each carry filters typed for
        ''' a related record kind, and all six are optional, so a criteria object may hold any mix
        ''' of them.
        ''' </summary>
        Private basicField As RevRecScheduleSearchBasic
        
        ''' <summary>
        ''' Shares the type TransactionSearchBasic with transactionJoinField, so the compiler cannot
        ''' tell the two apart; only the element names appliedToTransactionJoin and transactionJoin
        ''' do, and assigning a filter set to the wrong property silently moves it under the other
        ''' element.
        ''' </summary>
        Private appliedToTransactionJoinField As TransactionSearchBasic
        
        Private customerJoinField As CustomerSearchBasic
        
        ''' <summary>
        ''' ItemSearchBasic is also the join type in InventoryNumberSearch, so one ItemSearchBasic
        ''' instance can be assigned to both; since properties store references, later edits to it
        ''' would then appear in both searches.
        ''' </summary>
        Private itemJoinField As ItemSearchBasic
        
        Private transactionJoinField As TransactionSearchBasic
        
        ''' <summary>
        ''' The same userJoin slot with type EmployeeSearchBasic appears on every criteria class
        ''' declared in this file.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' A non-Nothing basic with every field left Nothing is still written as a basic element
        ''' with no filled children of its own, which differs from leaving this property Nothing,
        ''' where the element is absent.
        ''' </summary>
        Public Property basic() As RevRecScheduleSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this and transactionJoin to the same object writes the same filters twice, once
        ''' under each element name, because XmlSerializer follows each property separately.
        ''' </summary>
        Public Property appliedToTransactionJoin() As TransactionSearchBasic
            Get
                Return Me.appliedToTransactionJoinField
            End Get
            Set
                Me.appliedToTransactionJoinField = value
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
        
        Public Property itemJoin() As ItemSearchBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written after appliedToTransactionJoin, customerJoin and itemJoin, since XmlSerializer
        ''' emits elements in the order the properties are declared; moving this property would
        ''' change that sequence.
        ''' </summary>
        Public Property transactionJoin() As TransactionSearchBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class RevRecScheduleSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Each filter in this class is its own wrapper object of a Search*Field type; the wrapper
        ''' type decides what operator and values can be expressed, while this class only places the
        ''' wrapper under the matching element name.
        ''' </summary>
        Private accountingBookField As SearchMultiSelectField
        
        ''' <summary>
        ''' An enum multi-select wrapper, a different type from the SearchMultiSelectField used for
        ''' the account, currency and period slots, so the two kinds of filter cannot be swapped
        ''' between those slots.
        ''' </summary>
        Private amorStatusField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' amortizedAmount, amount, deferredAmount and initialAmt all take SearchDoubleField, so
        ''' the compiler will not catch a filter assigned to the wrong one of these four; the
        ''' element name is the only difference.
        ''' </summary>
        Private amortizedAmountField As SearchDoubleField
        
        Private amorTypeField As SearchEnumMultiSelectField
        
        Private amountField As SearchDoubleField
        
        Private currencyField As SearchMultiSelectField
        
        Private deferredAmountField As SearchDoubleField
        
        Private destAcctField As SearchMultiSelectField
        
        ''' <summary>
        ''' externalId takes a multi-select filter and externalIdString a string filter; nothing
        ''' here ties them together, so both may be set and each is written as its own element.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private initialAmtField As SearchDoubleField
        
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' The long-typed counterpart of internalIdField's multi-select filter; as with the
        ''' external id pair, the two are independent slots.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' isRecognized and useForeignAmounts are the only SearchBooleanField slots in this class.
        ''' Leaving one Nothing sends no condition on that flag at all, which is distinct from
        ''' sending a wrapper.
        ''' </summary>
        Private isRecognizedField As SearchBooleanField
        
        Private jeDocField As SearchMultiSelectField
        
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' pctComplete and pctRecognition take doubles; this class applies no range such as 0 to
        ''' 100, so any bound is left to whoever reads the XML.
        ''' </summary>
        Private pctCompleteField As SearchDoubleField
        
        Private pctRecognitionField As SearchDoubleField
        
        ''' <summary>
        ''' periodOffset and startOffset both take SearchLongField, whole-number filters, unlike the
        ''' double-typed amount slots.
        ''' </summary>
        Private periodOffsetField As SearchLongField
        
        Private postPeriodField As SearchMultiSelectField
        
        ''' <summary>
        ''' schedDate is the only date filter in this class, so any date condition here goes through
        ''' this one wrapper.
        ''' </summary>
        Private schedDateField As SearchDateField
        
        Private scheduleNumberField As SearchLongField
        
        ''' <summary>
        ''' Paired with scheduleNumberField: the long slot and this string slot are written under
        ''' two element names with different wrapper types, and both may be set at once.
        ''' </summary>
        Private scheduleNumberTextField As SearchStringField
        
        Private sourceAcctField As SearchMultiSelectField
        
        Private srcTranPostPeriodField As SearchMultiSelectField
        
        Private srcTranTypeField As SearchMultiSelectField
        
        Private startOffsetField As SearchLongField
        
        Private templateNameField As SearchStringField
        
        Private useForeignAmountsField As SearchBooleanField
        
        ''' <summary>
        ''' Like every property in this class, returns the stored wrapper itself. Its element is
        ''' written in this class's own namespace from its XmlType attribute, not in the namespace
        ''' of the criteria class that contains this object.
        ''' </summary>
        Public Property accountingBook() As SearchMultiSelectField
            Get
                Return Me.accountingBookField
            End Get
            Set
                Me.accountingBookField = value
            End Set
        End Property
        
        Public Property amorStatus() As SearchEnumMultiSelectField
            Get
                Return Me.amorStatusField
            End Get
            Set
                Me.amorStatusField = value
            End Set
        End Property
        
        Public Property amortizedAmount() As SearchDoubleField
            Get
                Return Me.amortizedAmountField
            End Get
            Set
                Me.amortizedAmountField = value
            End Set
        End Property
        
        Public Property amorType() As SearchEnumMultiSelectField
            Get
                Return Me.amorTypeField
            End Get
            Set
                Me.amorTypeField = value
            End Set
        End Property
        
        Public Property amount() As SearchDoubleField
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        Public Property currency() As SearchMultiSelectField
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property deferredAmount() As SearchDoubleField
            Get
                Return Me.deferredAmountField
            End Get
            Set
                Me.deferredAmountField = value
            End Set
        End Property
        
        Public Property destAcct() As SearchMultiSelectField
            Get
                Return Me.destAcctField
            End Get
            Set
                Me.destAcctField = value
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
        
        Public Property initialAmt() As SearchDoubleField
            Get
                Return Me.initialAmtField
            End Get
            Set
                Me.initialAmtField = value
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
        
        Public Property isRecognized() As SearchBooleanField
            Get
                Return Me.isRecognizedField
            End Get
            Set
                Me.isRecognizedField = value
            End Set
        End Property
        
        Public Property jeDoc() As SearchMultiSelectField
            Get
                Return Me.jeDocField
            End Get
            Set
                Me.jeDocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element is named name, in lowercase, because XmlSerializer uses the identifier as
        ''' declared and XML names are case-sensitive; recasing this property would change the
        ''' element even though VB code calling it would still compile.
        ''' </summary>
        Public Property name() As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property pctComplete() As SearchDoubleField
            Get
                Return Me.pctCompleteField
            End Get
            Set
                Me.pctCompleteField = value
            End Set
        End Property
        
        Public Property pctRecognition() As SearchDoubleField
            Get
                Return Me.pctRecognitionField
            End Get
            Set
                Me.pctRecognitionField = value
            End Set
        End Property
        
        Public Property periodOffset() As SearchLongField
            Get
                Return Me.periodOffsetField
            End Get
            Set
                Me.periodOffsetField = value
            End Set
        End Property
        
        Public Property postPeriod() As SearchMultiSelectField
            Get
                Return Me.postPeriodField
            End Get
            Set
                Me.postPeriodField = value
            End Set
        End Property
        
        Public Property schedDate() As SearchDateField
            Get
                Return Me.schedDateField
            End Get
            Set
                Me.schedDateField = value
            End Set
        End Property
        
        Public Property scheduleNumber() As SearchLongField
            Get
                Return Me.scheduleNumberField
            End Get
            Set
                Me.scheduleNumberField = value
            End Set
        End Property
        
        Public Property scheduleNumberText() As SearchStringField
            Get
                Return Me.scheduleNumberTextField
            End Get
            Set
                Me.scheduleNumberTextField = value
            End Set
        End Property
        
        Public Property sourceAcct() As SearchMultiSelectField
            Get
                Return Me.sourceAcctField
            End Get
            Set
                Me.sourceAcctField = value
            End Set
        End Property
        
        Public Property srcTranPostPeriod() As SearchMultiSelectField
            Get
                Return Me.srcTranPostPeriodField
            End Get
            Set
                Me.srcTranPostPeriodField = value
            End Set
        End Property
        
        Public Property srcTranType() As SearchMultiSelectField
            Get
                Return Me.srcTranTypeField
            End Get
            Set
                Me.srcTranTypeField = value
            End Set
        End Property
        
        Public Property startOffset() As SearchLongField
            Get
                Return Me.startOffsetField
            End Get
            Set
                Me.startOffsetField = value
            End Set
        End Property
        
        Public Property templateName() As SearchStringField
            Get
                Return Me.templateNameField
            End Get
            Set
                Me.templateNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last, so it is the final child written under basic among this class's own
        ''' members; anything SearchRecordBasic contributes is written by XmlSerializer before the
        ''' derived members.
        ''' </summary>
        Public Property useForeignAmounts() As SearchBooleanField
            Get
                Return Me.useForeignAmountsField
            End Get
            Set
                Me.useForeignAmountsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class InventoryNumberSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Same shape as RevRecScheduleSearchAdvanced but typed to InventoryNumberSearch, so the
        ''' compiler rejects placing another record kind's criteria here.
        ''' </summary>
        Private criteriaField As InventoryNumberSearch
        
        ''' <summary>
        ''' The row type is tied to this record kind too; a columns object from another search
        ''' cannot be assigned.
        ''' </summary>
        Private columnsField As InventoryNumberSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        Public Property criteria() As InventoryNumberSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As InventoryNumberSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attribute exactly as in the other Advanced classes; the property bodies
        ''' add no logic of their own.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class InventoryNumberSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Own-field filters; itemJoin and userJoin add related-record filters, and
        ''' customSearchJoinField adds any number of further joins.
        ''' </summary>
        Private basicField As InventoryNumberSearchBasic
        
        Private itemJoinField As ItemSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' An array, unlike the single-object slots, so it can carry zero or more custom joins; it
        ''' starts as Nothing, not as an empty array.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        Public Property basic() As InventoryNumberSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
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
        
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement with the name customSearchJoin writes each array entry as its own
        ''' customSearchJoin element directly inside this one, with no wrapping list element. A
        ''' three-entry array yields three sibling elements; Nothing or an empty array yields none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the stored array itself, so changing an entry through the returned array
                ' changes this search too; to add an entry, build a larger array and assign it,
                ' since arrays cannot grow in place.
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
    Partial Public Class InventoryNumberSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' The only date filter in this class; the four quantity slots below are doubles and
        ''' isOnHand is the only boolean.
        ''' </summary>
        Private expirationDateField As SearchDateField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' inventoryNumber is a string filter, separate from the multi-select item and location
        ''' slots.
        ''' </summary>
        Private inventoryNumberField As SearchStringField
        
        Private isOnHandField As SearchBooleanField
        
        Private itemField As SearchMultiSelectField
        
        Private locationField As SearchMultiSelectField
        
        Private memoField As SearchStringField
        
        ''' <summary>
        ''' quantityAvailable, quantityInTransit, quantityOnHand and quantityOnOrder share
        ''' SearchDoubleField, so a filter assigned to the wrong one still compiles and simply lands
        ''' under the other element name.
        ''' </summary>
        Private quantityAvailableField As SearchDoubleField
        
        Private quantityInTransitField As SearchDoubleField
        
        Private quantityOnHandField As SearchDoubleField
        
        Private quantityOnOrderField As SearchDoubleField
        
        ''' <summary>
        ''' Custom field filters, held as an array of SearchCustomField; it starts as Nothing.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        Public Property expirationDate() As SearchDateField
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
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
        
        Public Property inventoryNumber() As SearchStringField
            Get
                Return Me.inventoryNumberField
            End Get
            Set
                Me.inventoryNumberField = value
            End Set
        End Property
        
        Public Property isOnHand() As SearchBooleanField
            Get
                Return Me.isOnHandField
            End Get
            Set
                Me.isOnHandField = value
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
        
        Public Property quantityAvailable() As SearchDoubleField
            Get
                Return Me.quantityAvailableField
            End Get
            Set
                Me.quantityAvailableField = value
            End Set
        End Property
        
        Public Property quantityInTransit() As SearchDoubleField
            Get
                Return Me.quantityInTransitField
            End Get
            Set
                Me.quantityInTransitField = value
            End Set
        End Property
        
        Public Property quantityOnHand() As SearchDoubleField
            Get
                Return Me.quantityOnHandField
            End Get
            Set
                Me.quantityOnHandField = value
            End Set
        End Property
        
        Public Property quantityOnOrder() As SearchDoubleField
            Get
                Return Me.quantityOnOrderField
            End Get
            Set
                Me.quantityOnOrderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem makes this a wrapped list: a customFieldList element holding one
        ''' customField element per entry, with those item elements placed in the core namespace
        ''' named here rather than this class's namespace. IsNullable false means a Nothing entry is
        ''' not written with an xsi:nil marker. A Nothing array omits the wrapper, while an empty
        ''' array writes an empty customFieldList element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Returns the array without copying, so the same rule as customSearchJoin applies:
                ' replace the array to change its length.
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PricingGroupSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Same wrapper pattern again, bound to PricingGroupSearch and PricingGroupSearchRow.
        ''' </summary>
        Private criteriaField As PricingGroupSearch
        
        Private columnsField As PricingGroupSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        Public Property criteria() As PricingGroupSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As PricingGroupSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Attribute on the wrapper element, like savedSearchId in the other Advanced classes;
        ''' Nothing leaves it out.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PricingGroupSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Only one join here, userJoin, alongside the basic filters; unlike InventoryNumberSearch
        ''' there is no custom join array.
        ''' </summary>
        Private basicField As PricingGroupSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        Public Property basic() As PricingGroupSearchBasic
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class PricingGroupSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' The six slots here, two external id forms, two internal id forms, an inactive flag and a
        ''' name, recur with the same names and wrapper types in WinLossReasonSearchBasic, yet the
        ''' classes are unrelated types, so an instance of one cannot be assigned where the other is
        ''' expected.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Spelled isInactive with a lowercase a; UnitsTypeSearchBasic spells its flag isInActive,
        ''' and since XML names are case-sensitive the two write different element names.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        Private nameField As SearchStringField
        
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
        
        Public Property isInactive() As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        Public Property name() As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class UnitsTypeSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Wrapper bound to UnitsTypeSearch and UnitsTypeSearchRow; it behaves like the other
        ''' Advanced classes.
        ''' </summary>
        Private criteriaField As UnitsTypeSearch
        
        Private columnsField As UnitsTypeSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        Public Property criteria() As UnitsTypeSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As UnitsTypeSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class UnitsTypeSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Basic filters plus a single userJoin, the same layout as PricingGroupSearch with a
        ''' different basic type.
        ''' </summary>
        Private basicField As UnitsTypeSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        Public Property basic() As UnitsTypeSearchBasic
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class UnitsTypeSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Most filters in this class are SearchStringField; baseUnit and isInActive are the only
        ''' booleans, and the id slots follow the same multi-select, string and long pattern as the
        ''' other Basic classes.
        ''' </summary>
        Private abbreviationField As SearchStringField
        
        Private baseUnitField As SearchBooleanField
        
        ''' <summary>
        ''' conversionRate takes a string filter, not the SearchDoubleField used for numeric values
        ''' elsewhere in this file, so a caller supplies its criterion through the string wrapper.
        ''' </summary>
        Private conversionRateField As SearchStringField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Spelled isInActive with a capital A; the element name is taken from this exact spelling,
        ''' so it is written as isInActive, not isInactive.
        ''' </summary>
        Private isInActiveField As SearchBooleanField
        
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' pluralAbbreviation and pluralName sit beside abbreviation and name as separate string
        ''' slots; each is written only when set.
        ''' </summary>
        Private pluralAbbreviationField As SearchStringField
        
        Private pluralNameField As SearchStringField
        
        Private unitNameField As SearchStringField
        
        Public Property abbreviation() As SearchStringField
            Get
                Return Me.abbreviationField
            End Get
            Set
                Me.abbreviationField = value
            End Set
        End Property
        
        Public Property baseUnit() As SearchBooleanField
            Get
                Return Me.baseUnitField
            End Get
            Set
                Me.baseUnitField = value
            End Set
        End Property
        
        Public Property conversionRate() As SearchStringField
            Get
                Return Me.conversionRateField
            End Get
            Set
                Me.conversionRateField = value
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
        
        ''' <summary>
        ''' VB accepts isInactive when calling this property because identifiers ignore case, but
        ''' the serialized element still follows the declared spelling.
        ''' </summary>
        Public Property isInActive() As SearchBooleanField
            Get
                Return Me.isInActiveField
            End Get
            Set
                Me.isInActiveField = value
            End Set
        End Property
        
        Public Property name() As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property pluralAbbreviation() As SearchStringField
            Get
                Return Me.pluralAbbreviationField
            End Get
            Set
                Me.pluralAbbreviationField = value
            End Set
        End Property
        
        Public Property pluralName() As SearchStringField
            Get
                Return Me.pluralNameField
            End Get
            Set
                Me.pluralNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last, so unitName is the final element this class writes under its basic
        ''' element.
        ''' </summary>
        Public Property unitName() As SearchStringField
            Get
                Return Me.unitNameField
            End Get
            Set
                Me.unitNameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class WinLossReasonSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Wrapper bound to WinLossReasonSearch and WinLossReasonSearchRow, with the same two
        ''' object slots and two attribute strings as the other Advanced classes.
        ''' </summary>
        Private criteriaField As WinLossReasonSearch
        
        Private columnsField As WinLossReasonSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        Public Property criteria() As WinLossReasonSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As WinLossReasonSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class WinLossReasonSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Basic filters plus userJoin only; no other joins or custom join array are declared here.
        ''' </summary>
        Private basicField As WinLossReasonSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        Public Property basic() As WinLossReasonSearchBasic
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class WinLossReasonSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Same six slots as PricingGroupSearchBasic in the same order, so the XML children come
        ''' out in the same sequence, but under a different containing type.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private isInactiveField As SearchBooleanField
        
        Private nameField As SearchStringField
        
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
        
        Public Property isInactive() As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        Public Property name() As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class VendorCategorySearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Wrapper bound to VendorCategorySearch and VendorCategorySearchRow; its properties pass
        ''' values through unchanged like those of the other Advanced classes.
        ''' </summary>
        Private criteriaField As VendorCategorySearch
        
        Private columnsField As VendorCategorySearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        Public Property criteria() As VendorCategorySearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As VendorCategorySearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class VendorCategorySearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Basic filters plus userJoin, the same two-slot layout as the pricing group and win-loss
        ''' criteria classes.
        ''' </summary>
        Private basicField As VendorCategorySearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        Public Property basic() As VendorCategorySearchBasic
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class VendorCategorySearchBasic
        Inherits SearchRecordBasic
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' isTaxAgency is the one slot this class has beyond the PricingGroupSearchBasic set; it is
        ''' declared between isInactive and name, so its element is written between theirs.
        ''' </summary>
        Private isTaxAgencyField As SearchBooleanField
        
        Private nameField As SearchStringField
        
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
        
        Public Property isInactive() As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        Public Property isTaxAgency() As SearchBooleanField
            Get
                Return Me.isTaxAgencyField
            End Get
            Set
                Me.isTaxAgencyField = value
            End Set
        End Property
        
        Public Property name() As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class TermSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Wrapper bound to TermSearch and TermSearchRow; it follows the same pattern as the other
        ''' Advanced classes, holding two object slots and two attribute strings.
        ''' </summary>
        Private criteriaField As TermSearch
        
        Private columnsField As TermSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        Public Property criteria() As TermSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        Public Property columns() As TermSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attribute of the wrapper element; leaving it Nothing omits it, and the
        ''' setter accepts any string without checking it.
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
        ''' The second attribute, independent of savedSearchId; as in every Advanced class here,
        ''' nothing in this class decides which one takes effect when both are set.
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
    
End Namespace
