' Declares XML-serializable request classes for record searches: one operator-and-values
' criterion, per-record sets of field criteria, and wrappers that nest those sets. Data nests one
' way: each *SearchAdvanced wrapper holds a *Search in criteria, a row type in columns and two
' saved-search attributes; each *Search holds a *SearchBasic plus optional joins; each
' *SearchBasic holds one criterion object per field. Every accessor only reads or writes its
' backing field, with no validation, copying or cross-checks. What reaches the wire is decided by
' XmlSerializer from the attributes, from which members are Nothing and from the operatorSpecified
' flag.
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
    ''' Marked Serializable for runtime serialization. XmlType places this type in the core
    ''' namespace, while the record classes below use the common or lists namespaces, so its member
    ''' elements default to the core namespace when written. An instance carries one comparison: an
    ''' operator written as an XML attribute and up to two text values written as child elements.
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchTextNumberField
        
        ''' <summary>
        ''' First comparison value, written as a child element named searchValue. A Nothing string
        ''' is left out of the XML entirely, while an empty string is written as an empty
        ''' searchValue element, so the two are not interchangeable on the wire.
        ''' </summary>
        Private searchValueField As String
        
        ''' <summary>
        ''' Second comparison value, stored independently of the first. Nothing in this class ties
        ''' its presence to the chosen operator, so a caller can set it, leave it Nothing, or set it
        ''' without searchValue, and each case is serialized as given.
        ''' </summary>
        Private searchValue2Field As String
        
        ''' <summary>
        ''' Enum-typed, so it always holds a value and can never be Nothing; before any assignment
        ''' it holds the enum's default member. XmlSerializer therefore cannot tell from this field
        ''' alone whether an operator was chosen, and relies on operatorFieldSpecified for that.
        ''' </summary>
        Private operatorField As SearchTextNumberFieldOperator
        
        ''' <summary>
        ''' Starts as False, so a freshly created instance writes no operator attribute until this
        ''' flag is set to True.
        ''' </summary>
        Private operatorFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property searchValue() As String
            Get
                Return Me.searchValueField
            End Get
            Set
                ' Stores the string exactly as given, with no trimming or checks, so leading or
                ' trailing spaces reach the XML unchanged.
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property searchValue2() As String
            Get
                Return Me.searchValue2Field
            End Get
            Set
                ' Same pass-through as searchValue: the string is stored as given.
                Me.searchValue2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchTextNumberFieldOperator
            Get
                ' The XmlAttribute on this property makes the value appear as an operator
                ' attribute on the element, not as a child. The bracketed VB name exists only
                ' because Operator is a keyword; the attribute is still named operator. The enum
                ' member's name, or its XmlEnum name if the enum declares one, becomes the
                ' attribute text.
                Return Me.operatorField
            End Get
            Set
                ' Assigning here does not touch operatorSpecified. For example, setting operator
                ' and serializing without also setting operatorSpecified = True produces an
                ' element with its values but no operator attribute.
                Me.operatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                ' XmlSerializer recognises this by the name pattern member-plus-Specified and
                ' checks it before writing operator. XmlIgnore keeps the flag itself out of the
                ' XML, so it never appears as an element or attribute.
                Return Me.operatorFieldSpecified
            End Get
            Set
                ' On deserialization XmlSerializer sets this to True when the incoming element has
                ' an operator attribute. After reading, False means the attribute was absent, not
                ' that it held the enum's default member.
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class VendorSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Vendor criteria are separate criterion objects whose types follow the data.
        ''' SearchStringField is used for text, SearchDoubleField for amounts and rates,
        ''' SearchBooleanField for flags, SearchDateField for dates and SearchLongField for
        ''' internalIdNumber. SearchMultiSelectField or SearchEnumMultiSelectField is used for
        ''' choices. Every field starts as Nothing, and any left Nothing is omitted when serialized,
        ''' so the written element carries only the criteria a caller filled in.
        ''' </summary>
        Private accountNumberField As SearchStringField
        
        ''' <summary>
        ''' No property in this class sets an ElementName, so each property name, with its exact
        ''' casing, becomes the element name. Renaming a property here changes the XML that is
        ''' produced and read.
        ''' </summary>
        Private addressField As SearchStringField
        
        Private addresseeField As SearchStringField
        
        Private addressLabelField As SearchStringField
        
        Private addressPhoneField As SearchStringField
        
        Private attentionField As SearchStringField
        
        ''' <summary>
        ''' balance uses a double-valued criterion rather than text, as do creditLimit,
        ''' currentExchangeRate, laborCost and the purchase-order and receipt figures further down.
        ''' </summary>
        Private balanceField As SearchDoubleField
        
        Private billAddressField As SearchStringField
        
        ''' <summary>
        ''' A multi-select criterion. category, currency, defaultTaxReg, expenseAccount, group,
        ''' incoterm, payablesAccount, subsidiary, timeApprover and workCalendar all share this
        ''' type.
        ''' </summary>
        Private categoryField As SearchMultiSelectField
        
        Private cityField As SearchStringField
        
        Private commentsField As SearchStringField
        
        Private contactField As SearchStringField
        
        ''' <summary>
        ''' Uses SearchEnumMultiSelectField rather than SearchMultiSelectField. emailPreference,
        ''' globalSubscriptionStatus, language, level, otherRelationships and permission share this
        ''' type.
        ''' </summary>
        Private countryField As SearchEnumMultiSelectField
        
        Private countyField As SearchStringField
        
        Private creditLimitField As SearchDoubleField
        
        Private currencyField As SearchMultiSelectField
        
        Private currentExchangeRateField As SearchDoubleField
        
        ''' <summary>
        ''' One of two date criteria in this class, the other being lastModifiedDate; both are
        ''' SearchDateField.
        ''' </summary>
        Private dateCreatedField As SearchDateField
        
        Private defaultTaxRegField As SearchMultiSelectField
        
        Private defaultTaxRegTextField As SearchStringField
        
        ''' <summary>
        ''' Boolean criteria are objects, not Boolean values, so no Specified flag is needed.
        ''' Leaving one as Nothing omits it, which differs from sending a criterion whose value is
        ''' False.
        ''' </summary>
        Private eligibleForCommissionField As SearchBooleanField
        
        Private emailField As SearchStringField
        
        Private emailPreferenceField As SearchEnumMultiSelectField
        
        Private emailTransactionsField As SearchBooleanField
        
        Private entityIdField As SearchStringField
        
        Private expenseAccountField As SearchMultiSelectField
        
        ''' <summary>
        ''' externalId takes a multi-select criterion, while externalIdString two fields below takes
        ''' a text criterion. Both may be set at once, and the class does not reconcile them.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private faxField As SearchStringField
        
        Private faxTransactionsField As SearchBooleanField
        
        Private firstNameField As SearchStringField
        
        Private fxBalanceField As SearchDoubleField
        
        Private fxUnbilledOrdersField As SearchDoubleField
        
        Private giveAccessField As SearchBooleanField
        
        Private globalSubscriptionStatusField As SearchEnumMultiSelectField
        
        Private groupField As SearchMultiSelectField
        
        Private hasDuplicatesField As SearchBooleanField
        
        Private imageField As SearchStringField
        
        Private incotermField As SearchMultiSelectField
        
        ''' <summary>
        ''' internalId is a multi-select criterion and internalIdNumber below is a long-valued one.
        ''' They are stored independently, so setting one leaves the other untouched.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private is1099EligibleField As SearchBooleanField
        
        Private isDefaultBillingField As SearchBooleanField
        
        Private isDefaultShippingField As SearchBooleanField
        
        Private isInactiveField As SearchBooleanField
        
        Private isJobResourceVendField As SearchBooleanField
        
        Private isPersonField As SearchBooleanField
        
        Private laborCostField As SearchDoubleField
        
        Private languageField As SearchEnumMultiSelectField
        
        Private lastModifiedDateField As SearchDateField
        
        Private lastNameField As SearchStringField
        
        Private levelField As SearchEnumMultiSelectField
        
        Private middleNameField As SearchStringField
        
        Private otherRelationshipsField As SearchEnumMultiSelectField
        
        Private payablesAccountField As SearchMultiSelectField
        
        Private pecField As SearchStringField
        
        Private permissionField As SearchEnumMultiSelectField
        
        Private phoneField As SearchStringField
        
        Private phoneticNameField As SearchStringField
        
        Private predConfidenceField As SearchDoubleField
        
        Private predictedDaysField As SearchDoubleField
        
        Private printTransactionsField As SearchBooleanField
        
        Private purchaseOrderAmountField As SearchDoubleField
        
        Private purchaseOrderQuantityField As SearchDoubleField
        
        Private purchaseOrderQuantityDiffField As SearchDoubleField
        
        Private receiptAmountField As SearchDoubleField
        
        Private receiptQuantityField As SearchDoubleField
        
        Private receiptQuantityDiffField As SearchDoubleField
        
        Private salutationField As SearchStringField
        
        Private shipAddressField As SearchStringField
        
        Private stateField As SearchStringField
        
        Private subsidiaryField As SearchMultiSelectField
        
        Private taxIdNumField As SearchStringField
        
        Private timeApproverField As SearchMultiSelectField
        
        Private titleField As SearchStringField
        
        Private unbilledOrdersField As SearchDoubleField
        
        Private urlField As SearchStringField
        
        Private vatRegNumberField As SearchStringField
        
        Private workCalendarField As SearchMultiSelectField
        
        Private zipCodeField As SearchStringField
        
        ''' <summary>
        ''' Array of custom-field criteria. Nothing writes no customFieldList element at all, while
        ''' a zero-length array writes an empty customFieldList wrapper.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property accountNumber() As SearchStringField
            Get
                ' Returns the stored object itself, not a copy. Changes made through the returned
                ' reference alter this criterion without the setter being called.
                Return Me.accountNumberField
            End Get
            Set
                ' Stores the reference without copying. If one SearchStringField instance is
                ' assigned to two properties, they share state, and a later edit shows up under
                ' both elements when serialized.
                Me.accountNumberField = value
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
        Public Property addressee() As SearchStringField
            Get
                Return Me.addresseeField
            End Get
            Set
                Me.addresseeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property addressLabel() As SearchStringField
            Get
                Return Me.addressLabelField
            End Get
            Set
                Me.addressLabelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property addressPhone() As SearchStringField
            Get
                Return Me.addressPhoneField
            End Get
            Set
                Me.addressPhoneField = value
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
        Public Property balance() As SearchDoubleField
            Get
                ' Reading a criterion that was never assigned returns Nothing, so callers must
                ' check before reaching into it.
                Return Me.balanceField
            End Get
            Set
                ' Assigning Nothing removes the balance criterion from the serialized output;
                ' there is no separate flag to clear.
                Me.balanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billAddress() As SearchStringField
            Get
                Return Me.billAddressField
            End Get
            Set
                Me.billAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property category() As SearchMultiSelectField
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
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
        Public Property comments() As SearchStringField
            Get
                Return Me.commentsField
            End Get
            Set
                Me.commentsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contact() As SearchStringField
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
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
        Public Property county() As SearchStringField
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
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
        Public Property currency() As SearchMultiSelectField
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currentExchangeRate() As SearchDoubleField
            Get
                Return Me.currentExchangeRateField
            End Get
            Set
                Me.currentExchangeRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dateCreated() As SearchDateField
            Get
                Return Me.dateCreatedField
            End Get
            Set
                Me.dateCreatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property defaultTaxReg() As SearchMultiSelectField
            Get
                Return Me.defaultTaxRegField
            End Get
            Set
                Me.defaultTaxRegField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property defaultTaxRegText() As SearchStringField
            Get
                Return Me.defaultTaxRegTextField
            End Get
            Set
                Me.defaultTaxRegTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eligibleForCommission() As SearchBooleanField
            Get
                Return Me.eligibleForCommissionField
            End Get
            Set
                Me.eligibleForCommissionField = value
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
        Public Property emailPreference() As SearchEnumMultiSelectField
            Get
                Return Me.emailPreferenceField
            End Get
            Set
                Me.emailPreferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property emailTransactions() As SearchBooleanField
            Get
                Return Me.emailTransactionsField
            End Get
            Set
                Me.emailTransactionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property entityId() As SearchStringField
            Get
                Return Me.entityIdField
            End Get
            Set
                ' entityId is a text criterion, unlike the id fields below that take multi-select
                ' or long criteria.
                Me.entityIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expenseAccount() As SearchMultiSelectField
            Get
                Return Me.expenseAccountField
            End Get
            Set
                Me.expenseAccountField = value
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
        Public Property faxTransactions() As SearchBooleanField
            Get
                Return Me.faxTransactionsField
            End Get
            Set
                Me.faxTransactionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property firstName() As SearchStringField
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property fxBalance() As SearchDoubleField
            Get
                Return Me.fxBalanceField
            End Get
            Set
                Me.fxBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property fxUnbilledOrders() As SearchDoubleField
            Get
                Return Me.fxUnbilledOrdersField
            End Get
            Set
                Me.fxUnbilledOrdersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property giveAccess() As SearchBooleanField
            Get
                Return Me.giveAccessField
            End Get
            Set
                Me.giveAccessField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property globalSubscriptionStatus() As SearchEnumMultiSelectField
            Get
                Return Me.globalSubscriptionStatusField
            End Get
            Set
                Me.globalSubscriptionStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property group() As SearchMultiSelectField
            Get
                Return Me.groupField
            End Get
            Set
                Me.groupField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property hasDuplicates() As SearchBooleanField
            Get
                Return Me.hasDuplicatesField
            End Get
            Set
                Me.hasDuplicatesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property image() As SearchStringField
            Get
                Return Me.imageField
            End Get
            Set
                Me.imageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property incoterm() As SearchMultiSelectField
            Get
                Return Me.incotermField
            End Get
            Set
                Me.incotermField = value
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
                ' Accepts a SearchLongField, the only long-typed criterion in the vendor set.
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property is1099Eligible() As SearchBooleanField
            Get
                Return Me.is1099EligibleField
            End Get
            Set
                Me.is1099EligibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isDefaultBilling() As SearchBooleanField
            Get
                Return Me.isDefaultBillingField
            End Get
            Set
                Me.isDefaultBillingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isDefaultShipping() As SearchBooleanField
            Get
                Return Me.isDefaultShippingField
            End Get
            Set
                Me.isDefaultShippingField = value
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
        Public Property isJobResourceVend() As SearchBooleanField
            Get
                Return Me.isJobResourceVendField
            End Get
            Set
                Me.isJobResourceVendField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isPerson() As SearchBooleanField
            Get
                Return Me.isPersonField
            End Get
            Set
                Me.isPersonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property laborCost() As SearchDoubleField
            Get
                Return Me.laborCostField
            End Get
            Set
                Me.laborCostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property language() As SearchEnumMultiSelectField
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastModifiedDate() As SearchDateField
            Get
                ' Returns the stored date criterion or Nothing; no default criterion is created on
                ' first read.
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastName() As SearchStringField
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property level() As SearchEnumMultiSelectField
            Get
                Return Me.levelField
            End Get
            Set
                Me.levelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property middleName() As SearchStringField
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property otherRelationships() As SearchEnumMultiSelectField
            Get
                Return Me.otherRelationshipsField
            End Get
            Set
                Me.otherRelationshipsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property payablesAccount() As SearchMultiSelectField
            Get
                Return Me.payablesAccountField
            End Get
            Set
                Me.payablesAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pec() As SearchStringField
            Get
                Return Me.pecField
            End Get
            Set
                Me.pecField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property permission() As SearchEnumMultiSelectField
            Get
                Return Me.permissionField
            End Get
            Set
                Me.permissionField = value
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
        Public Property phoneticName() As SearchStringField
            Get
                Return Me.phoneticNameField
            End Get
            Set
                Me.phoneticNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property predConfidence() As SearchDoubleField
            Get
                Return Me.predConfidenceField
            End Get
            Set
                Me.predConfidenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property predictedDays() As SearchDoubleField
            Get
                Return Me.predictedDaysField
            End Get
            Set
                Me.predictedDaysField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property printTransactions() As SearchBooleanField
            Get
                Return Me.printTransactionsField
            End Get
            Set
                Me.printTransactionsField = value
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
        Public Property salutation() As SearchStringField
            Get
                Return Me.salutationField
            End Get
            Set
                Me.salutationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipAddress() As SearchStringField
            Get
                Return Me.shipAddressField
            End Get
            Set
                Me.shipAddressField = value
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
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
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
        Public Property timeApprover() As SearchMultiSelectField
            Get
                Return Me.timeApproverField
            End Get
            Set
                Me.timeApproverField = value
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
        Public Property unbilledOrders() As SearchDoubleField
            Get
                Return Me.unbilledOrdersField
            End Get
            Set
                Me.unbilledOrdersField = value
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
        Public Property vatRegNumber() As SearchStringField
            Get
                Return Me.vatRegNumberField
            End Get
            Set
                Me.vatRegNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property workCalendar() As SearchMultiSelectField
            Get
                Return Me.workCalendarField
            End Get
            Set
                Me.workCalendarField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property zipCode() As SearchStringField
            Get
                ' zipCode is the last single criterion in the class. Since XmlSerializer writes
                ' members in the order it reflects them, normally declaration order, it precedes
                ' customFieldList in the output.
                Return Me.zipCodeField
            End Get
            Set
                Me.zipCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' XmlArrayItem names each entry customField in the core namespace, while the
                ' customFieldList wrapper stays in this class's common namespace.
                ' IsNullable:=false means Nothing entries are not written as xsi:nil elements.
                ' When reading, the array is built from the customField items found inside the
                ' wrapper.
                Return Me.customFieldListField
            End Get
            Set
                ' Replaces the whole list. Because VB arrays have a fixed length, adding one
                ' criterion means building a new, longer array and assigning it here.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:financial_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class BudgetSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Budget advanced search wrapper. criteria holds a BudgetSearch, columns holds a
        ''' BudgetSearchRow, and the two string properties become attributes that can name a saved
        ''' search. The class does not stop a caller from setting both criteria and a saved-search
        ''' id; every non-Nothing member is written.
        ''' </summary>
        Private criteriaField As BudgetSearch
        
        ''' <summary>
        ''' Serialized as a child element after criteria when set. Nothing omits it, leaving only
        ''' criteria and any attributes.
        ''' </summary>
        Private columnsField As BudgetSearchRow
        
        ''' <summary>
        ''' The XmlAttribute on the property makes this an attribute of the wrapper element. Nothing
        ''' leaves the attribute out, while an empty string writes it with an empty value.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Stored independently of savedSearchId. If both are set, both attributes are written side
        ''' by side.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As BudgetSearch
            Get
                ' Returns the nested BudgetSearch, which inherits SearchRecord itself, so it is
                ' written as its own child element inside the wrapper and not merged into it.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the reference. Later edits to the same BudgetSearch object affect this
                ' wrapper too.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As BudgetSearchRow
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
                ' Returns the string as stored; nothing here checks that it names an existing
                ' saved search.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:financial_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class BudgetSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Budget criteria consist of the basic field set plus custom search joins. Unlike the
        ''' other *Search classes in this document, it has no record-specific join property.
        ''' </summary>
        Private basicField As BudgetSearchBasic
        
        ''' <summary>
        ''' XmlElement("customSearchJoin") flattens the array: each entry becomes its own
        ''' customSearchJoin element directly under the parent, with no wrapper. A Nothing or
        ''' zero-length array writes nothing. For example, three joins yield three sibling
        ''' customSearchJoin elements, and reading them back rebuilds a three-entry array.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As BudgetSearchBasic
            Get
                ' Returns the budget field criteria, or Nothing if none were assigned.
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
                Return Me.customSearchJoinField
            End Get
            Set
                ' Replaces the entire join array; the previous array object is not modified.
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
    Public Class BudgetSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Every budget criterion is a SearchMultiSelectField except amount (double), global
        ''' (boolean) and internalIdNumber (long), plus the custom field list at the end.
        ''' </summary>
        Private accountField As SearchMultiSelectField
        
        Private accountingBookField As SearchMultiSelectField
        
        ''' <summary>
        ''' The only double-valued budget criterion.
        ''' </summary>
        Private amountField As SearchDoubleField
        
        Private categoryField As SearchMultiSelectField
        
        Private classField As SearchMultiSelectField
        
        Private currencyField As SearchMultiSelectField
        
        Private customerField As SearchMultiSelectField
        
        Private departmentField As SearchMultiSelectField
        
        ''' <summary>
        ''' The backing field uses an unbracketed name because only the property name clashes with a
        ''' VB keyword.
        ''' </summary>
        Private globalField As SearchBooleanField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private itemField As SearchMultiSelectField
        
        Private locationField As SearchMultiSelectField
        
        Private subsidiaryField As SearchMultiSelectField
        
        ''' <summary>
        ''' year and year2 are two separate multi-select criteria of the same type. The class stores
        ''' them independently and imposes no relation or ordering between them.
        ''' </summary>
        Private yearField As SearchMultiSelectField
        
        Private year2Field As SearchMultiSelectField
        
        Private customFieldListField() As SearchCustomField
        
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
        Public Property accountingBook() As SearchMultiSelectField
            Get
                Return Me.accountingBookField
            End Get
            Set
                Me.accountingBookField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amount() As SearchDoubleField
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property category() As SearchMultiSelectField
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [class]() As SearchMultiSelectField
            Get
                ' [class] is bracketed because Class is a VB keyword. The serialized element is
                ' still named class, because XmlSerializer uses the property name without
                ' brackets.
                Return Me.classField
            End Get
            Set
                Me.classField = value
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
        Public Property customer() As SearchMultiSelectField
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As SearchMultiSelectField
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [global]() As SearchBooleanField
            Get
                ' Bracketed for the same keyword reason as [class]; the element is written as
                ' global.
                Return Me.globalField
            End Get
            Set
                Me.globalField = value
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
        Public Property location() As SearchMultiSelectField
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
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
        Public Property year() As SearchMultiSelectField
            Get
                Return Me.yearField
            End Get
            Set
                ' Like every setter in these classes, this accepts Nothing and simply clears the
                ' criterion.
                Me.yearField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property year2() As SearchMultiSelectField
            Get
                Return Me.year2Field
            End Get
            Set
                Me.year2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Same layout as the vendor customFieldList: customField items in the core
                ' namespace inside a wrapper in the common namespace.
                Return Me.customFieldListField
            End Get
            Set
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
    Public Class MerchandiseHierarchyNodeSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Wrapper for merchandise hierarchy node searches, with the same criteria, columns and
        ''' saved-search attribute shape as the budget wrapper. This wrapper and its criteria class
        ''' sit in the lists namespace, while the basic field set uses the common namespace.
        ''' </summary>
        Private criteriaField As MerchandiseHierarchyNodeSearch
        
        Private columnsField As MerchandiseHierarchyNodeSearchRow
        
        ''' <summary>
        ''' Attribute, omitted when Nothing. Its value is passed through unchecked.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As MerchandiseHierarchyNodeSearch
            Get
                ' Returns the nested node search, whose basic and parentNodeJoin members carry the
                ' actual field criteria.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As MerchandiseHierarchyNodeSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class MerchandiseHierarchyNodeSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic holds the criteria applied to the node records themselves.
        ''' </summary>
        Private basicField As MerchandiseHierarchyNodeSearchBasic
        
        ''' <summary>
        ''' Reuses MerchandiseHierarchyNodeSearchBasic, the same type as basic, so the full node
        ''' criterion set can be applied to the joined parent node. This is separate from the
        ''' parentNode property inside the basic class, which is a single multi-select criterion.
        ''' </summary>
        Private parentNodeJoinField As MerchandiseHierarchyNodeSearchBasic
        
        '''<remarks/>
        Public Property basic() As MerchandiseHierarchyNodeSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentNodeJoin() As MerchandiseHierarchyNodeSearchBasic
            Get
                Return Me.parentNodeJoinField
            End Get
            Set
                ' Nothing omits the join element; the basic criteria are still written on their
                ' own.
                Me.parentNodeJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class MerchandiseHierarchyNodeSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Nine criteria and, unlike the vendor and budget basics, no customFieldList, so
        ''' custom-field filtering cannot be expressed through this class.
        ''' </summary>
        Private descriptionField As SearchStringField
        
        ''' <summary>
        ''' Same pairing as the vendor set: a multi-select externalId here and a text
        ''' externalIdString next.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' hierarchyLevel and hierarchyVersion are both multi-select criteria, set and serialized
        ''' independently.
        ''' </summary>
        Private hierarchyLevelField As SearchMultiSelectField
        
        Private hierarchyVersionField As SearchMultiSelectField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' A multi-select criterion on the node's parent. It is distinct from the parentNodeJoin on
        ''' MerchandiseHierarchyNodeSearch, which takes a whole criterion set.
        ''' </summary>
        Private parentNodeField As SearchMultiSelectField
        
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
        Public Property hierarchyLevel() As SearchMultiSelectField
            Get
                Return Me.hierarchyLevelField
            End Get
            Set
                Me.hierarchyLevelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property hierarchyVersion() As SearchMultiSelectField
            Get
                Return Me.hierarchyVersionField
            End Get
            Set
                Me.hierarchyVersionField = value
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
        Public Property name() As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentNode() As SearchMultiSelectField
            Get
                Return Me.parentNodeField
            End Get
            Set
                Me.parentNodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PaymentOptionSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Payment option wrapper with the same four members as the other advanced wrappers.
        ''' criteria takes a PaymentOptionSearch, and columns takes a PaymentOptionSearchRow.
        ''' </summary>
        Private criteriaField As PaymentOptionSearch
        
        Private columnsField As PaymentOptionSearchRow
        
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As PaymentOptionSearch
            Get
                ' Returns the nested payment option search, or Nothing when only a saved search is
                ' being named.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As PaymentOptionSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PaymentOptionSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic holds criteria for the payment option records themselves.
        ''' </summary>
        Private basicField As PaymentOptionSearchBasic
        
        ''' <summary>
        ''' A join that takes a TransactionSearchBasic, so transaction criteria can be written
        ''' alongside the payment option criteria. Nothing omits it.
        ''' </summary>
        Private transactionJoinField As TransactionSearchBasic
        
        '''<remarks/>
        Public Property basic() As PaymentOptionSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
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
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PaymentOptionSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Only three criteria: two id forms and an enum multi-select on the instrument type. No
        ''' custom field list is offered.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Uses SearchEnumMultiSelectField rather than SearchMultiSelectField, matching the
        ''' enum-style criteria in the vendor set.
        ''' </summary>
        Private paymentInstrumentTypeField As SearchEnumMultiSelectField
        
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
        Public Property paymentInstrumentType() As SearchEnumMultiSelectField
            Get
                Return Me.paymentInstrumentTypeField
            End Get
            Set
                ' Stores the reference as given, like every setter here; no value in the criterion
                ' is inspected.
                Me.paymentInstrumentTypeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PaymentInstrumentSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Payment instrument wrapper. criteria takes a PaymentInstrumentSearch, and columns takes
        ''' a PaymentInstrumentSearchRow.
        ''' </summary>
        Private criteriaField As PaymentInstrumentSearch
        
        Private columnsField As PaymentInstrumentSearchRow
        
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Written as an attribute when set. Both saved-search attributes can coexist with
        ''' criteria, since nothing here enforces a choice between them.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As PaymentInstrumentSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As PaymentInstrumentSearchRow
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PaymentInstrumentSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basic takes a PaymentInstrumentSearchBasic. Any subset of this and the two joins may be
        ''' set, and each one left Nothing is simply not written.
        ''' </summary>
        Private basicField As PaymentInstrumentSearchBasic
        
        ''' <summary>
        ''' A customer join using CustomerSearchBasic. It is the only customer join among the search
        ''' classes in this document.
        ''' </summary>
        Private customerJoinField As CustomerSearchBasic
        
        ''' <summary>
        ''' A transaction join of the same type as the one on PaymentOptionSearch.
        ''' </summary>
        Private transactionJoinField As TransactionSearchBasic
        
        '''<remarks/>
        Public Property basic() As PaymentInstrumentSearchBasic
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
        Public Property transactionJoin() As TransactionSearchBasic
            Get
                ' Returns the transaction join criteria, or Nothing if the join was never set.
                Return Me.transactionJoinField
            End Get
            Set
                ' Stores the reference. The same TransactionSearchBasic could be assigned here and
                ' to a PaymentOptionSearch, and the two would then share one object.
                Me.transactionJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
