' Defines data classes for account and expense-category records that XmlSerializer writes to and
' reads from web service messages in the accounting lists namespace. Account and ExpenseCategory
' derive from Record and hold scalar values, RecordRef links to other records, and arrays.
' AccountLocalizationsList and ExpenseCategoryRatesList wrap repeated AccountLocalizations and
' ExpenseCategoryRates rows. Each value-typed property has an XmlIgnore'd Specified flag that
' decides whether its element is written, so callers must set both the value and the flag. Every
' accessor only reads or writes its one private field, with no validation or cross-field checks.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' XmlType places Account in the accounting lists namespace, which qualifies its XML type name
    ''' and, by default, its member elements. Serializable lets runtime serialization copy the
    ''' private fields, and DebuggerStepThrough makes the debugger step over these one-line
    ''' accessors. Because Account inherits Record, an instance can go wherever a Record is
    ''' accepted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Account
        Inherits Record
        
        ''' <summary>
        ''' Holds a value of type AccountType, which cannot be Nothing, so absence cannot be shown
        ''' here. acctTypeFieldSpecified records that instead.
        ''' </summary>
        Private acctTypeField As AccountType
        
        ''' <summary>
        ''' Starts False, so a new Account writes no acctType element until a caller sets
        ''' acctTypeSpecified to True, even after assigning acctType.
        ''' </summary>
        Private acctTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Links to other records are RecordRef objects. A link left Nothing produces no element,
        ''' so only the links a caller fills in are sent.
        ''' </summary>
        Private unitsTypeField As RecordRef
        
        Private unitField As RecordRef
        
        ''' <summary>
        ''' String members carry no Specified flag because Nothing already means absent. An empty
        ''' string is not Nothing and is still written as an empty element.
        ''' </summary>
        Private acctNumberField As String
        
        Private acctNameField As String
        
        Private legalNameField As String
        
        ''' <summary>
        ''' includeChildren defaults to False, which looks the same as an explicit False. Only
        ''' includeChildrenFieldSpecified tells the serializer whether to send it.
        ''' </summary>
        Private includeChildrenField As Boolean
        
        Private includeChildrenFieldSpecified As Boolean
        
        Private currencyField As RecordRef
        
        ''' <summary>
        ''' Held as String, so the rate text goes to and from the XML as-is, with no numeric parsing
        ''' or culture-dependent formatting.
        ''' </summary>
        Private exchangeRateField As String
        
        ''' <summary>
        ''' ConsolidatedRate is value-typed here (it has a Specified partner), so generalRate and
        ''' cashFlowRate each need their own flag to be sent.
        ''' </summary>
        Private generalRateField As ConsolidatedRate
        
        Private generalRateFieldSpecified As Boolean
        
        Private parentField As RecordRef
        
        Private cashFlowRateField As ConsolidatedRate
        
        Private cashFlowRateFieldSpecified As Boolean
        
        Private billableExpensesAcctField As RecordRef
        
        Private deferralAcctField As RecordRef
        
        Private descriptionField As String
        
        ''' <summary>
        ''' A Long cannot be Nothing. curDocNumFieldSpecified separates an explicit 0 from an unset
        ''' value: with the flag True a value of 0 is written as 0, and with it False nothing is
        ''' written.
        ''' </summary>
        Private curDocNumField As Long
        
        Private curDocNumFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        ''' <summary>
        ''' Nothing means no restrictToAccountingBookList element at all. An array, even a short
        ''' one, is written as a wrapper holding one recordRef per non-Nothing entry.
        ''' </summary>
        Private restrictToAccountingBookListField() As RecordRef
        
        Private inventoryField As Boolean
        
        Private inventoryFieldSpecified As Boolean
        
        Private eliminateField As Boolean
        
        Private eliminateFieldSpecified As Boolean
        
        Private subsidiaryListField() As RecordRef
        
        Private category1099miscField As RecordRef
        
        ''' <summary>
        ''' Holds the localizations wrapper object, which also carries its own replaceAll setting
        ''' for how the rows are applied.
        ''' </summary>
        Private localizationsListField As AccountLocalizationsList
        
        ''' <summary>
        ''' Double backing value for openingBalance. Its 0.0 default is only sent if
        ''' openingBalanceFieldSpecified is True.
        ''' </summary>
        Private openingBalanceField As Double
        
        Private openingBalanceFieldSpecified As Boolean
        
        ''' <summary>
        ''' An unset Date holds Date.MinValue. tranDateFieldSpecified must be True for any date,
        ''' including that one, to reach the XML.
        ''' </summary>
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private revalueField As Boolean
        
        Private revalueFieldSpecified As Boolean
        
        ''' <summary>
        ''' Custom field values are kept as an array of CustomFieldRef and serialized under the core
        ''' platform namespace rather than the accounting one.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' internalId and externalId are stored as plain strings and written as XML attributes on
        ''' the record element, not as child elements.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        ''' <summary>
        ''' With no element-name override, the XML element name is the property name, so renaming
        ''' this property changes the wire format.
        ''' </summary>
        Public Property acctType() As AccountType
            Get
                Return Me.acctTypeField
            End Get
            Set
                Me.acctTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself. When serializing, XmlSerializer writes
        ''' acctType only if this is True. When deserializing, it sets this to True whenever an
        ''' acctType element is read, so after a read it shows whether the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property acctTypeSpecified() As Boolean
            Get
                Return Me.acctTypeFieldSpecified
            End Get
            Set
                Me.acctTypeFieldSpecified = value
            End Set
        End Property
        
        Public Property unitsType() As RecordRef
            Get
                Return Me.unitsTypeField
            End Get
            Set
                Me.unitsTypeField = value
            End Set
        End Property
        
        Public Property unit() As RecordRef
            Get
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property
        
        Public Property acctNumber() As String
            Get
                Return Me.acctNumberField
            End Get
            Set
                Me.acctNumberField = value
            End Set
        End Property
        
        Public Property acctName() As String
            Get
                Return Me.acctNameField
            End Get
            Set
                Me.acctNameField = value
            End Set
        End Property
        
        Public Property legalName() As String
            Get
                Return Me.legalNameField
            End Get
            Set
                Me.legalNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading includeChildren after deserialization is only meaningful when
        ''' includeChildrenSpecified is True; otherwise the False is just the type default.
        ''' </summary>
        Public Property includeChildren() As Boolean
            Get
                Return Me.includeChildrenField
            End Get
            Set
                Me.includeChildrenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Specified rule as acctTypeSpecified: set True to send includeChildren, read True
        ''' after a response that contained it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeChildrenSpecified() As Boolean
            Get
                Return Me.includeChildrenFieldSpecified
            End Get
            Set
                Me.includeChildrenFieldSpecified = value
            End Set
        End Property
        
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property exchangeRate() As String
            Get
                Return Me.exchangeRateField
            End Get
            Set
                Me.exchangeRateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning generalRate alone does not send it; generalRateSpecified must also be True.
        ''' </summary>
        Public Property generalRate() As ConsolidatedRate
            Get
                Return Me.generalRateField
            End Get
            Set
                Me.generalRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property generalRateSpecified() As Boolean
            Get
                Return Me.generalRateFieldSpecified
            End Get
            Set
                Me.generalRateFieldSpecified = value
            End Set
        End Property
        
        Public Property parent() As RecordRef
            Get
                Return Me.parentField
            End Get
            Set
                Me.parentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with cashFlowRateSpecified in the same way as generalRate.
        ''' </summary>
        Public Property cashFlowRate() As ConsolidatedRate
            Get
                Return Me.cashFlowRateField
            End Get
            Set
                Me.cashFlowRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cashFlowRateSpecified() As Boolean
            Get
                Return Me.cashFlowRateFieldSpecified
            End Get
            Set
                Me.cashFlowRateFieldSpecified = value
            End Set
        End Property
        
        Public Property billableExpensesAcct() As RecordRef
            Get
                Return Me.billableExpensesAcctField
            End Get
            Set
                Me.billableExpensesAcctField = value
            End Set
        End Property
        
        Public Property deferralAcct() As RecordRef
            Get
                Return Me.deferralAcctField
            End Get
            Set
                Me.deferralAcctField = value
            End Set
        End Property
        
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Element carries a 64-bit integer, so values beyond Integer range round-trip without
        ''' truncation.
        ''' </summary>
        Public Property curDocNum() As Long
            Get
                Return Me.curDocNumField
            End Get
            Set
                Me.curDocNumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: curDocNum = 0 with curDocNumSpecified = True writes a curDocNum element
        ''' containing 0; with False the element is left out and the receiver sees no value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property curDocNumSpecified() As Boolean
            Get
                Return Me.curDocNumFieldSpecified
            End Get
            Set
                Me.curDocNumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' isInactive = False with isInactiveSpecified = False sends nothing, so setting an account
        ''' active requires an explicit flag of True.
        ''' </summary>
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Class is a Visual Basic keyword, so the name is bracketed. The serialized element name
        ''' is still "class".
        ''' </summary>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a restrictToAccountingBookList wrapper whose children are recordRef
        ''' elements in the core platform namespace. IsNullable False means Nothing entries in the
        ''' array are skipped rather than written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property restrictToAccountingBookList() As RecordRef()
            Get
                Return Me.restrictToAccountingBookListField
            End Get
            Set
                Me.restrictToAccountingBookListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' inventory and eliminate are Boolean values each gated by its own Specified flag, like
        ''' the other value-typed members.
        ''' </summary>
        Public Property inventory() As Boolean
            Get
                Return Me.inventoryField
            End Get
            Set
                Me.inventoryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property inventorySpecified() As Boolean
            Get
                Return Me.inventoryFieldSpecified
            End Get
            Set
                Me.inventoryFieldSpecified = value
            End Set
        End Property
        
        Public Property eliminate() As Boolean
            Get
                Return Me.eliminateField
            End Get
            Set
                Me.eliminateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eliminateSpecified() As Boolean
            Get
                Return Me.eliminateFieldSpecified
            End Get
            Set
                Me.eliminateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper-and-recordRef layout as restrictToAccountingBookList. Replacing the whole
        ''' array is the only way to change its contents through this property.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property subsidiaryList() As RecordRef()
            Get
                Return Me.subsidiaryListField
            End Get
            Set
                Me.subsidiaryListField = value
            End Set
        End Property
        
        Public Property category1099misc() As RecordRef
            Get
                Return Me.category1099miscField
            End Get
            Set
                Me.category1099miscField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the flat arrays, this list is an object, so it can carry the replaceAll attribute
        ''' next to its rows.
        ''' </summary>
        Public Property localizationsList() As AccountLocalizationsList
            Get
                Return Me.localizationsListField
            End Get
            Set
                Me.localizationsListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: to send an opening balance of 0, set openingBalance = 0 and
        ''' openingBalanceSpecified = True; leaving the flag False sends no balance at all.
        ''' </summary>
        Public Property openingBalance() As Double
            Get
                Return Me.openingBalanceField
            End Get
            Set
                Me.openingBalanceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property openingBalanceSpecified() As Boolean
            Get
                Return Me.openingBalanceFieldSpecified
            End Get
            Set
                Me.openingBalanceFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' tranDate is only written when tranDateSpecified is True, so a default Date value is
        ''' never sent by accident.
        ''' </summary>
        Public Property tranDate() As Date
            Get
                Return Me.tranDateField
            End Get
            Set
                Me.tranDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tranDateSpecified() As Boolean
            Get
                Return Me.tranDateFieldSpecified
            End Get
            Set
                Me.tranDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' revalue follows the same Specified rule; its False default is indistinguishable from an
        ''' explicit False without revalueSpecified.
        ''' </summary>
        Public Property revalue() As Boolean
            Get
                Return Me.revalueField
            End Get
            Set
                Me.revalueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revalueSpecified() As Boolean
            Get
                Return Me.revalueFieldSpecified
            End Get
            Set
                Me.revalueFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are written as customField elements in the core platform namespace inside a
        ''' customFieldList wrapper. Nothing entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute makes internalId an attribute of the Account element. A Nothing value
        ''' leaves the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attribute like internalId, so both identifiers can be set together on one
        ''' record.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper for the localization rows of an Account, carrying a replaceAll attribute alongside
    ''' the rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AccountLocalizationsList
        
        Private accountLocalizationsField() As AccountLocalizations
        
        ''' <summary>
        ''' Initialized to True to match the DefaultValue on replaceAll, so a new instance and one
        ''' read from XML without the attribute agree.
        ''' </summary>
        Private replaceAllField As Boolean = True
        
        ''' <summary>
        ''' XmlElement on an array writes each row as a repeated accountLocalizations element
        ''' directly inside the list element, with no extra wrapper, unlike the XmlArrayItem lists
        ''' on Account.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("accountLocalizations")>  _
        Public Property accountLocalizations() As AccountLocalizations()
            Get
                Return Me.accountLocalizationsField
            End Get
            Set
                Me.accountLocalizationsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because the value equals DefaultValue(True), XmlSerializer omits the attribute when it
        ''' is True. Example: replaceAll = True writes no attribute; replaceAll = False writes
        ''' replaceAll="false". A missing attribute on read leaves the initializer's True in place.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One localized variant of an account's number, name and legal name, tied to an accounting
    ''' context record and an optional locale.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AccountLocalizations
        
        ''' <summary>
        ''' A Nothing context produces no accountingContext element for this row.
        ''' </summary>
        Private accountingContextField As RecordRef
        
        Private acctNumberField As String
        
        Private acctNameField As String
        
        Private legalNameField As String
        
        ''' <summary>
        ''' Language is value-typed here, so locale is only written when localeFieldSpecified is
        ''' True.
        ''' </summary>
        Private localeField As Language
        
        Private localeFieldSpecified As Boolean
        
        Public Property accountingContext() As RecordRef
            Get
                Return Me.accountingContextField
            End Get
            Set
                Me.accountingContextField = value
            End Set
        End Property
        
        Public Property acctNumber() As String
            Get
                Return Me.acctNumberField
            End Get
            Set
                Me.acctNumberField = value
            End Set
        End Property
        
        Public Property acctName() As String
            Get
                Return Me.acctNameField
            End Get
            Set
                Me.acctNameField = value
            End Set
        End Property
        
        Public Property legalName() As String
            Get
                Return Me.legalNameField
            End Get
            Set
                Me.legalNameField = value
            End Set
        End Property
        
        Public Property locale() As Language
            Get
                Return Me.localeField
            End Get
            Set
                Me.localeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set True to send locale. After deserialization it is True only if the row contained a
        ''' locale element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property localeSpecified() As Boolean
            Get
                Return Me.localeFieldSpecified
            End Get
            Set
                Me.localeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record class for an expense category, using the same XML conventions as Account: Specified
    ''' flags for value types, RecordRef links, core-namespace list items and identifier attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExpenseCategory
        Inherits Record
        
        ''' <summary>
        ''' A Nothing form reference omits the customForm element entirely.
        ''' </summary>
        Private customFormField As RecordRef
        
        Private nameField As String
        
        Private descriptionField As String
        
        Private expenseAcctField As RecordRef
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' rateRequired defaults to False and is only sent when rateRequiredFieldSpecified is True,
        ''' so False alone does not clear the setting.
        ''' </summary>
        Private rateRequiredField As Boolean
        
        Private rateRequiredFieldSpecified As Boolean
        
        ''' <summary>
        ''' Serialized as a subsidiaryList wrapper of recordRef items in the core namespace. Nothing
        ''' entries are skipped.
        ''' </summary>
        Private subsidiaryListField() As RecordRef
        
        ''' <summary>
        ''' Category-wide default rate as a Double, gated by defaultRateFieldSpecified. Example:
        ''' defaultRate = 25 with the flag False sends no rate.
        ''' </summary>
        Private defaultRateField As Double
        
        Private defaultRateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Per-subsidiary and per-currency rates live in this wrapper object, whose replaceAll
        ''' attribute travels with the rows.
        ''' </summary>
        Private ratesListField As ExpenseCategoryRatesList
        
        ''' <summary>
        ''' A Nothing translations list writes no translationsList element.
        ''' </summary>
        Private translationsListField As TranslationList
        
        Private customFieldListField() As CustomFieldRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set
                Me.customFormField = value
            End Set
        End Property
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property expenseAcct() As RecordRef
            Get
                Return Me.expenseAcctField
            End Get
            Set
                Me.expenseAcctField = value
            End Set
        End Property
        
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        Public Property rateRequired() As Boolean
            Get
                Return Me.rateRequiredField
            End Get
            Set
                Me.rateRequiredField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rateRequiredSpecified() As Boolean
            Get
                Return Me.rateRequiredFieldSpecified
            End Get
            Set
                Me.rateRequiredFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property subsidiaryList() As RecordRef()
            Get
                Return Me.subsidiaryListField
            End Get
            Set
                Me.subsidiaryListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set defaultRateSpecified to True as well, or the assigned rate is not written.
        ''' </summary>
        Public Property defaultRate() As Double
            Get
                Return Me.defaultRateField
            End Get
            Set
                Me.defaultRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property defaultRateSpecified() As Boolean
            Get
                Return Me.defaultRateFieldSpecified
            End Get
            Set
                Me.defaultRateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds the rate rows and their replaceAll setting together in one object.
        ''' </summary>
        Public Property ratesList() As ExpenseCategoryRatesList
            Get
                Return Me.ratesListField
            End Get
            Set
                Me.ratesListField = value
            End Set
        End Property
        
        Public Property translationsList() As TranslationList
            Get
                Return Me.translationsListField
            End Get
            Set
                Me.translationsListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same customField item layout as Account.customFieldList.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attribute on the ExpenseCategory element. Nothing leaves it out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper for the rate rows of an ExpenseCategory, laid out like AccountLocalizationsList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExpenseCategoryRatesList
        
        Private expenseCategoryRatesField() As ExpenseCategoryRates
        
        ''' <summary>
        ''' True by default so it matches the DefaultValue on replaceAll below.
        ''' </summary>
        Private replaceAllField As Boolean = True
        
        ''' <summary>
        ''' Each ExpenseCategoryRates row becomes one repeated expenseCategoryRates element directly
        ''' inside this list, with no inner wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("expenseCategoryRates")>  _
        Public Property expenseCategoryRates() As ExpenseCategoryRates()
            Get
                Return Me.expenseCategoryRatesField
            End Get
            Set
                Me.expenseCategoryRatesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted from the XML while True, because it equals DefaultValue(True). Only False is
        ''' ever written as an attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One rate row that pairs a subsidiary and a currency with a default rate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExpenseCategoryRates
        
        Private subsidiaryField As RecordRef
        
        Private currencyField As RecordRef
        
        ''' <summary>
        ''' Double rate for this subsidiary and currency pair, gated by defaultRateFieldSpecified
        ''' like every value-typed member.
        ''' </summary>
        Private defaultRateField As Double
        
        Private defaultRateFieldSpecified As Boolean
        
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property defaultRate() As Double
            Get
                Return Me.defaultRateField
            End Get
            Set
                Me.defaultRateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: a row with subsidiary and currency set but this flag False is sent without any
        ''' defaultRate element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property defaultRateSpecified() As Boolean
            Get
                Return Me.defaultRateFieldSpecified
            End Get
            Set
                Me.defaultRateFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
