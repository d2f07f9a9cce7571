' Defines plain data holders for a custom purchase transaction, its expense lines and its
' item-line wrapper, shaped so System.Xml.Serialization.XmlSerializer can turn them into and out
' of SOAP XML in the customization_2021_1 setup namespace. CustomPurchase holds header values and
' references to child list objects, and CustomPurchaseExpenseList and CustomPurchaseItemList each
' wrap an array of lines together with a replaceAll attribute. Every property only reads or writes
' one private field, so all behaviour comes from the serializer attributes and from the paired
' XxxSpecified flags. Each value-type element member has a Specified flag and is written only when
' that flag is True, while replaceAll instead relies on a declared default value.
Option Strict On
Option Explicit On

Imports System

Namespace com.netsuite.webservices
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class CustomPurchase
        Inherits Record
        
        ''' <summary>
        ''' Starts as DateTime.MinValue, which XmlSerializer would write out as if it were a real
        ''' date. Whether this element appears at all is decided only by the flag on the next field.
        ''' </summary>
        Private createdDateField As System.DateTime
        
        ''' <summary>
        ''' Backing store for createdDateSpecified. XmlSerializer checks this before writing
        ''' createdDate and sets it to True when it reads a createdDate element, so it stays False
        ''' for a newly built object and for XML that lacks that element.
        ''' </summary>
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As System.DateTime
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stays Nothing until assigned. XmlSerializer leaves out a null RecordRef element, which
        ''' is why reference-typed members like this one have no Specified companion.
        ''' </summary>
        Private tranTypeField As RecordRef
        
        Private nexusField As RecordRef
        
        Private subsidiaryTaxRegNumField As RecordRef
        
        ''' <summary>
        ''' A Boolean starts as False, so without the flag on the next line an explicit False could
        ''' not be told apart from a value that was never set. The same pairing appears for every
        ''' Boolean, Double, DateTime, Long and enum element in this file.
        ''' </summary>
        Private taxRegOverrideField As Boolean
        
        Private taxRegOverrideFieldSpecified As Boolean
        
        Private taxDetailsOverrideField As Boolean
        
        Private taxDetailsOverrideFieldSpecified As Boolean
        
        Private customFormField As RecordRef
        
        Private billAddressListField As RecordRef
        
        Private accountField As RecordRef
        
        Private entityField As RecordRef
        
        Private subsidiaryField As RecordRef
        
        Private postingPeriodField As RecordRef
        
        Private tranDateField As System.DateTime
        
        Private tranDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Strings carry no flag: Nothing leaves the element out of the XML, and any assigned value
        ''' is written as is.
        ''' </summary>
        Private currencyNameField As String
        
        ''' <summary>
        ''' Nested complex value, written as a child element built from the Address type's own
        ''' serialized members. It is omitted entirely while Nothing.
        ''' </summary>
        Private billingAddressField As Address
        
        ''' <summary>
        ''' Starts at 0.0, which is also a plausible numeric value. That is why
        ''' exchangeRateFieldSpecified exists: a rate of 0 is sent only when the flag is also True.
        ''' </summary>
        Private exchangeRateField As Double
        
        Private exchangeRateFieldSpecified As Boolean
        
        Private entityTaxRegNumField As RecordRef
        
        Private termsField As RecordRef
        
        Private dueDateField As System.DateTime
        
        Private dueDateFieldSpecified As Boolean
        
        Private discountDateField As System.DateTime
        
        Private discountDateFieldSpecified As Boolean
        
        Private tranIdField As String
        
        Private createdFromField As RecordRef
        
        Private userTotalField As Double
        
        Private userTotalFieldSpecified As Boolean
        
        Private discountAmountField As Double
        
        Private discountAmountFieldSpecified As Boolean
        
        Private taxTotalField As Double
        
        Private taxTotalFieldSpecified As Boolean
        
        Private paymentHoldField As Boolean
        
        Private paymentHoldFieldSpecified As Boolean
        
        Private memoField As String
        
        Private tranStatusField As RecordRef
        
        Private availableVendorCreditField As Double
        
        Private availableVendorCreditFieldSpecified As Boolean
        
        ''' <summary>
        ''' An enum field starts at the enum's zero value, which the serializer would otherwise
        ''' write as that value's name. landedCostMethodFieldSpecified therefore decides whether any
        ''' landedCostMethod element is produced.
        ''' </summary>
        Private landedCostMethodField As LandedCostMethod
        
        Private landedCostMethodFieldSpecified As Boolean
        
        Private landedCostPerLineField As Boolean
        
        Private landedCostPerLineFieldSpecified As Boolean
        
        Private currencyField As RecordRef
        
        Private incotermField As RecordRef
        
        Private classField As RecordRef
        
        Private departmentField As RecordRef
        
        Private locationField As RecordRef
        
        Private statusField As String
        
        Private transactionNumberField As String
        
        Private overrideInstallmentsField As Boolean
        
        Private overrideInstallmentsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Child list wrappers are separate objects that start as Nothing and are left out of the
        ''' XML while null, so a record without lines serializes with no list elements.
        ''' </summary>
        Private installmentListField As InstallmentList
        
        Private expenseListField As CustomPurchaseExpenseList
        
        Private accountingBookDetailListField As AccountingBookDetailList
        
        Private itemListField As CustomPurchaseItemList
        
        Private landedCostsListField As PurchLandedCostList
        
        ''' <summary>
        ''' A bare array rather than a wrapper class. The attribute on purchaseOrderList makes each
        ''' entry a recordRef child in the core platform namespace inside a purchaseOrderList
        ''' element.
        ''' </summary>
        Private purchaseOrderListField() As RecordRef
        
        Private taxDetailsListField As TaxDetailsList
        
        ''' <summary>
        ''' Custom field values; they reach the XML through customFieldList as customField children
        ''' in the core platform namespace.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' These two identifiers are written as XML attributes on the record element rather than as
        ''' child elements, because of the XmlAttribute markers on their properties.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property createdDate() As System.DateTime
            Get
                Return Me.createdDateField
            End Get
            Set
                ' Assigning here does not touch createdDateSpecified. A caller who sets
                ' createdDate must also set createdDateSpecified to True, or the date is silently
                ' dropped on serialization.
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property createdDateSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself. XmlSerializer links it to
                ' createdDate only through the name plus the Specified suffix, so renaming either
                ' property breaks the pairing.
                Return Me.createdDateFieldSpecified
            End Get
            Set
                ' Setting True with createdDate still at its default sends DateTime.MinValue.
                ' Setting False suppresses the element even when a real date is stored.
                Me.createdDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastModifiedDate() As System.DateTime
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastModifiedDateSpecified() As Boolean
            Get
                ' Follows the same rule as createdDateSpecified: it is True after a
                ' lastModifiedDate element has been deserialized, and otherwise only if a caller
                ' sets it.
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranType() As RecordRef
            Get
                ' Returns the stored reference itself, so changes made through the returned
                ' RecordRef show up in this record.
                Return Me.tranTypeField
            End Get
            Set
                Me.tranTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property nexus() As RecordRef
            Get
                Return Me.nexusField
            End Get
            Set
                Me.nexusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiaryTaxRegNum() As RecordRef
            Get
                Return Me.subsidiaryTaxRegNumField
            End Get
            Set
                Me.subsidiaryTaxRegNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRegOverride() As Boolean
            Get
                Return Me.taxRegOverrideField
            End Get
            Set
                ' Stores only the value. Sending an explicit False also needs
                ' taxRegOverrideSpecified set to True.
                Me.taxRegOverrideField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRegOverrideSpecified() As Boolean
            Get
                Return Me.taxRegOverrideFieldSpecified
            End Get
            Set
                Me.taxRegOverrideFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxDetailsOverride() As Boolean
            Get
                Return Me.taxDetailsOverrideField
            End Get
            Set
                ' As with taxRegOverride, the flag on the next property, not this value, decides
                ' whether the element is written.
                Me.taxDetailsOverrideField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxDetailsOverrideSpecified() As Boolean
            Get
                Return Me.taxDetailsOverrideFieldSpecified
            End Get
            Set
                Me.taxDetailsOverrideFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set
                Me.customFormField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billAddressList() As RecordRef
            Get
                Return Me.billAddressListField
            End Get
            Set
                Me.billAddressListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property account() As RecordRef
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property entity() As RecordRef
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property postingPeriod() As RecordRef
            Get
                Return Me.postingPeriodField
            End Get
            Set
                Me.postingPeriodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranDate() As System.DateTime
            Get
                ' When tranDateSpecified is False this value is ignored on output. When a tranDate
                ' element is read, the value lands here and the flag becomes True.
                Return Me.tranDateField
            End Get
            Set
                Me.tranDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tranDateSpecified() As Boolean
            Get
                Return Me.tranDateFieldSpecified
            End Get
            Set
                ' Setting only this flag to True, without assigning tranDate, writes
                ' DateTime.MinValue as the transaction date.
                Me.tranDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currencyName() As String
            Get
                Return Me.currencyNameField
            End Get
            Set
                Me.currencyNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billingAddress() As Address
            Get
                Return Me.billingAddressField
            End Get
            Set
                Me.billingAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property exchangeRate() As Double
            Get
                ' Example: exchangeRate = 1.25 with exchangeRateSpecified False produces no
                ' element; with the flag True, an exchangeRate element holding 1.25 is written.
                Return Me.exchangeRateField
            End Get
            Set
                Me.exchangeRateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property exchangeRateSpecified() As Boolean
            Get
                Return Me.exchangeRateFieldSpecified
            End Get
            Set
                Me.exchangeRateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property entityTaxRegNum() As RecordRef
            Get
                Return Me.entityTaxRegNumField
            End Get
            Set
                Me.entityTaxRegNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property terms() As RecordRef
            Get
                Return Me.termsField
            End Get
            Set
                Me.termsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dueDate() As System.DateTime
            Get
                ' Stores the value only; dueDateSpecified controls output the same way
                ' tranDateSpecified does.
                Return Me.dueDateField
            End Get
            Set
                Me.dueDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dueDateSpecified() As Boolean
            Get
                Return Me.dueDateFieldSpecified
            End Get
            Set
                Me.dueDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discountDate() As System.DateTime
            Get
                ' Holds a date that is independent of dueDate, and nothing here checks how the two
                ' relate. discountDateSpecified gates its output.
                Return Me.discountDateField
            End Get
            Set
                Me.discountDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property discountDateSpecified() As Boolean
            Get
                Return Me.discountDateFieldSpecified
            End Get
            Set
                Me.discountDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property createdFrom() As RecordRef
            Get
                Return Me.createdFromField
            End Get
            Set
                Me.createdFromField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userTotal() As Double
            Get
                ' Example: a total of 0 is sent only when userTotalSpecified is True. With the
                ' flag False, both 0 and any other stored total are left out.
                Return Me.userTotalField
            End Get
            Set
                Me.userTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property userTotalSpecified() As Boolean
            Get
                Return Me.userTotalFieldSpecified
            End Get
            Set
                Me.userTotalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discountAmount() As Double
            Get
                Return Me.discountAmountField
            End Get
            Set
                ' No code here relates discountAmount, taxTotal or userTotal to each other. Each
                ' value is stored and sent on its own.
                Me.discountAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property discountAmountSpecified() As Boolean
            Get
                Return Me.discountAmountFieldSpecified
            End Get
            Set
                Me.discountAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxTotal() As Double
            Get
                Return Me.taxTotalField
            End Get
            Set
                Me.taxTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxTotalSpecified() As Boolean
            Get
                Return Me.taxTotalFieldSpecified
            End Get
            Set
                Me.taxTotalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property paymentHold() As Boolean
            Get
                ' Sending an explicit False for paymentHold is only possible by also setting
                ' paymentHoldSpecified to True.
                Return Me.paymentHoldField
            End Get
            Set
                Me.paymentHoldField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property paymentHoldSpecified() As Boolean
            Get
                Return Me.paymentHoldFieldSpecified
            End Get
            Set
                Me.paymentHoldFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranStatus() As RecordRef
            Get
                Return Me.tranStatusField
            End Get
            Set
                Me.tranStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property availableVendorCredit() As Double
            Get
                ' Value-type member gated by availableVendorCreditSpecified like the other
                ' Doubles. It is stored exactly as given or as read.
                Return Me.availableVendorCreditField
            End Get
            Set
                Me.availableVendorCreditField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property availableVendorCreditSpecified() As Boolean
            Get
                Return Me.availableVendorCreditFieldSpecified
            End Get
            Set
                Me.availableVendorCreditFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property landedCostMethod() As LandedCostMethod
            Get
                ' The enum value is written by its member name only when landedCostMethodSpecified
                ' is True.
                Return Me.landedCostMethodField
            End Get
            Set
                Me.landedCostMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property landedCostMethodSpecified() As Boolean
            Get
                Return Me.landedCostMethodFieldSpecified
            End Get
            Set
                Me.landedCostMethodFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property landedCostPerLine() As Boolean
            Get
                ' Paired with landedCostPerLineSpecified. False is only sent with the flag set.
                Return Me.landedCostPerLineField
            End Get
            Set
                Me.landedCostPerLineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property landedCostPerLineSpecified() As Boolean
            Get
                Return Me.landedCostPerLineFieldSpecified
            End Get
            Set
                Me.landedCostPerLineFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property incoterm() As RecordRef
            Get
                Return Me.incotermField
            End Get
            Set
                Me.incotermField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [class]() As RecordRef
            Get
                ' Square brackets escape the Visual Basic keyword Class. The serializer still uses
                ' the plain name class for the element.
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                ' A plain string kept alongside the tranStatus RecordRef. This code does not keep
                ' the two consistent with each other.
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transactionNumber() As String
            Get
                Return Me.transactionNumberField
            End Get
            Set
                Me.transactionNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property overrideInstallments() As Boolean
            Get
                ' As with the other Booleans, overrideInstallmentsSpecified must be True for this
                ' value to be sent.
                Return Me.overrideInstallmentsField
            End Get
            Set
                Me.overrideInstallmentsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property overrideInstallmentsSpecified() As Boolean
            Get
                Return Me.overrideInstallmentsFieldSpecified
            End Get
            Set
                Me.overrideInstallmentsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property installmentList() As InstallmentList
            Get
                ' Returns the wrapper object itself, or Nothing when no installments were set or
                ' read.
                Return Me.installmentListField
            End Get
            Set
                Me.installmentListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expenseList() As CustomPurchaseExpenseList
            Get
                ' The expense lines travel inside this wrapper, together with its replaceAll
                ' attribute.
                Return Me.expenseListField
            End Get
            Set
                Me.expenseListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountingBookDetailList() As AccountingBookDetailList
            Get
                Return Me.accountingBookDetailListField
            End Get
            Set
                Me.accountingBookDetailListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemList() As CustomPurchaseItemList
            Get
                ' Same wrapper pattern as expenseList, but it holds CustomPurchaseItem lines.
                Return Me.itemListField
            End Get
            Set
                Me.itemListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property landedCostsList() As PurchLandedCostList
            Get
                Return Me.landedCostsListField
            End Get
            Set
                Me.landedCostsListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property purchaseOrderList() As RecordRef()
            Get
                ' Returns the array reference held by the record, not a copy, so changing an
                ' element of the returned array changes this record.
                Return Me.purchaseOrderListField
            End Get
            Set
                Me.purchaseOrderListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxDetailsList() As TaxDetailsList
            Get
                ' Wrapper object, null by default, and omitted from the XML while null.
                Return Me.taxDetailsListField
            End Get
            Set
                Me.taxDetailsListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' Because the item attribute sets IsNullable to false, null entries in this array
                ' produce no customField element. A null array leaves customFieldList out
                ' altogether.
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                ' Serialized as an attribute of the record element. Nothing leaves the attribute
                ' off.
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property externalId() As String
            Get
                ' Works like internalId: written as an attribute only when not Nothing.
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class CustomPurchaseExpenseList
        
        ''' <summary>
        ''' XmlElement("expense") on the array property makes each entry an expense element directly
        ''' inside the list element, with no extra wrapper level.
        ''' </summary>
        Private expenseField() As CustomPurchaseExpense
        
        ''' <summary>
        ''' Initialized to true to match the DefaultValue on replaceAll, so a new list and a list
        ''' read from XML without the attribute both start as true.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("expense")>  _
        Public Property expense() As CustomPurchaseExpense()
            Get
                Return Me.expenseField
            End Get
            Set
                Me.expenseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Because of DefaultValue(true), XmlSerializer writes the replaceAll attribute
                ' only when it is False. Example: True produces no attribute, while False produces
                ' replaceAll set to false.
                Return Me.replaceAllField
            End Get
            Set
                ' Setting False is the only way to make replaceAll appear in the output XML.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class CustomPurchaseExpense
        
        ''' <summary>
        ''' A Long (64-bit) line value. Its default of 0 is only sent when lineFieldSpecified is
        ''' True.
        ''' </summary>
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' Both category and account are RecordRefs on each expense line, and each is omitted while
        ''' Nothing.
        ''' </summary>
        Private categoryField As RecordRef
        
        Private accountField As RecordRef
        
        ''' <summary>
        ''' amount, taxAmount and grossAmt are three independent Doubles, each with its own flag. No
        ''' code here derives one from the others.
        ''' </summary>
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Private taxAmountField As Double
        
        Private taxAmountFieldSpecified As Boolean
        
        Private memoField As String
        
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        ''' <summary>
        ''' A plain string that is not checked against anything in this file.
        ''' </summary>
        Private taxDetailsReferenceField As String
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        Private customerField As RecordRef
        
        ''' <summary>
        ''' A per-line Boolean gated by isBillableFieldSpecified like the header Booleans.
        ''' </summary>
        Private isBillableField As Boolean
        
        Private isBillableFieldSpecified As Boolean
        
        Private projectTaskField As RecordRef
        
        Private amortizationSchedField As RecordRef
        
        ''' <summary>
        ''' The start and end dates each have their own flag, and nothing checks that the start
        ''' comes before the end.
        ''' </summary>
        Private amortizStartDateField As System.DateTime
        
        Private amortizStartDateFieldSpecified As Boolean
        
        Private amortizationEndDateField As System.DateTime
        
        Private amortizationEndDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string rather than a number, so it needs no Specified flag: Nothing omits it.
        ''' </summary>
        Private amortizationResidualField As String
        
        ''' <summary>
        ''' Per-line custom field values, serialized the same way as the header's customFieldList.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        '''<remarks/>
        Public Property line() As Long
            Get
                ' Without lineSpecified set to True, this value is not written even when nonzero.
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                ' Set to True by the serializer when a line element is read, and False on a new
                ' object.
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property category() As RecordRef
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property account() As RecordRef
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amount() As Double
            Get
                ' Example: amount = 100 with amountSpecified False sends no amount element, so the
                ' line goes out without an amount.
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxAmount() As Double
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxAmountSpecified() As Boolean
            Get
                Return Me.taxAmountFieldSpecified
            End Get
            Set
                Me.taxAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set
                ' Stores the gross figure without touching amount or taxAmount.
                Me.grossAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grossAmtSpecified() As Boolean
            Get
                Return Me.grossAmtFieldSpecified
            End Get
            Set
                Me.grossAmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxDetailsReference() As String
            Get
                Return Me.taxDetailsReferenceField
            End Get
            Set
                Me.taxDetailsReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customer() As RecordRef
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isBillable() As Boolean
            Get
                ' An explicit False is only sent when isBillableSpecified is True.
                Return Me.isBillableField
            End Get
            Set
                Me.isBillableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isBillableSpecified() As Boolean
            Get
                Return Me.isBillableFieldSpecified
            End Get
            Set
                Me.isBillableFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property projectTask() As RecordRef
            Get
                Return Me.projectTaskField
            End Get
            Set
                Me.projectTaskField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizationSched() As RecordRef
            Get
                Return Me.amortizationSchedField
            End Get
            Set
                Me.amortizationSchedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizStartDate() As System.DateTime
            Get
                Return Me.amortizStartDateField
            End Get
            Set
                ' Assigning a date here does not set amortizStartDateSpecified.
                Me.amortizStartDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amortizStartDateSpecified() As Boolean
            Get
                Return Me.amortizStartDateFieldSpecified
            End Get
            Set
                Me.amortizStartDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizationEndDate() As System.DateTime
            Get
                Return Me.amortizationEndDateField
            End Get
            Set
                ' Needs amortizationEndDateSpecified set to True to appear in the XML.
                Me.amortizationEndDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amortizationEndDateSpecified() As Boolean
            Get
                Return Me.amortizationEndDateFieldSpecified
            End Get
            Set
                Me.amortizationEndDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizationResidual() As String
            Get
                Return Me.amortizationResidualField
            End Get
            Set
                Me.amortizationResidualField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' Null entries are skipped and a null array is omitted, as with the header's
                ' customFieldList.
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class CustomPurchaseItemList
        
        ''' <summary>
        ''' Serialized as repeated item elements directly inside the list element, with no extra
        ''' wrapper level.
        ''' </summary>
        Private itemField() As CustomPurchaseItem
        
        ''' <summary>
        ''' Starts as true to match the DefaultValue below, so the attribute appears in the XML only
        ''' when set to False.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("item")>  _
        Public Property item() As CustomPurchaseItem()
            Get
                ' Returns the array reference itself rather than a copy.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' XmlSerializer omits this attribute while it equals true, and restores true from
                ' the initializer when the attribute is absent on read.
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
End Namespace
