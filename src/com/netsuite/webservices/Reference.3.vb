' Plain data classes whose public properties each read and write one private backing field, with
' no checks or logic beyond storage. XmlSerializer walks these properties to write an instance as
' XML elements and attributes under the namespace set on each class, and fills the same fields
' when it reads XML back. Each Boolean, Long, Double and Date property written as an element has
' an XmlIgnore'd ...Specified flag. The serializer checks that flag before writing the value and
' sets it after reading one, so a caller must set both the value and its flag. The ...List classes
' wrap an array written as repeated bare elements, next to a replaceAll attribute that is left out
' of the output while it holds its default. ItemReceipt reaches its item, expense, landed-cost and
' custom-field data through these wrappers and arrays.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' Flat bag of values for one apply entry, with no constructor and no behaviour. Serializable
    ''' lets runtime serializers copy its private fields, flags included. DebuggerStepThrough makes
    ''' the debugger skip its accessors. XmlType places its XML type in the purchases transactions
    ''' namespace. Its members come in value/flag pairs, plus four strings that are written whenever
    ''' they are not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class VendorPaymentApply
        
        ''' <summary>
        ''' Holds the apply value. False is also the default, so without applyFieldSpecified nothing
        ''' could tell "not set" from "set to False".
        ''' </summary>
        Private applyField As Boolean
        
        ''' <summary>
        ''' Starts False on a new instance, so a fresh object writes no apply element at all. When
        ''' XML is read and the element is present, the serializer sets this to True.
        ''' </summary>
        Private applyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long (xs:long), so values beyond the 32-bit range survive a round trip. Example: doc =
        ''' 42 with docSpecified left False writes no doc element, and the 42 is silently dropped
        ''' from the XML.
        ''' </summary>
        Private docField As Long
        
        Private docFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' Strings carry no Specified flag. Nothing means the element is left out, while an empty
        ''' string still writes an empty job element.
        ''' </summary>
        Private jobField As String
        
        ''' <summary>
        ''' DateTime defaults to its minimum value. Only applyDateFieldSpecified decides whether
        ''' that default, or any set date, is written as xs:dateTime.
        ''' </summary>
        Private applyDateField As Date
        
        Private applyDateFieldSpecified As Boolean
        
        Private typeField As String
        
        Private refNumField As String
        
        ''' <summary>
        ''' total, due, discAmt, disc and amount are separate Doubles, each with its own flag, and
        ''' nothing here keeps them consistent with one another. The serializer writes Doubles in a
        ''' culture-invariant round-trip form.
        ''' </summary>
        Private totalField As Double
        
        Private totalFieldSpecified As Boolean
        
        Private dueField As Double
        
        Private dueFieldSpecified As Boolean
        
        Private currencyField As String
        
        Private discDateField As Date
        
        Private discDateFieldSpecified As Boolean
        
        Private discAmtField As Double
        
        Private discAmtFieldSpecified As Boolean
        
        Private discField As Double
        
        Private discFieldSpecified As Boolean
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Pass-through accessor with no range or consistency check. Setting it does not set
        ''' applySpecified, so the two calls must be made together for the value to reach the XML.
        ''' </summary>
        Public Property apply() As Boolean
            Get
                Return Me.applyField
            End Get
            Set
                Me.applyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by the
        ''' exact name pattern of member name plus "Specified", so renaming either property breaks
        ''' the pairing and the value is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applySpecified() As Boolean
            Get
                Return Me.applyFieldSpecified
            End Get
            Set
                Me.applyFieldSpecified = value
            End Set
        End Property
        
        Public Property doc() As Long
            Get
                Return Me.docField
            End Get
            Set
                Me.docField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property docSpecified() As Boolean
            Get
                Return Me.docFieldSpecified
            End Get
            Set
                Me.docFieldSpecified = value
            End Set
        End Property
        
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        Public Property job() As String
            Get
                Return Me.jobField
            End Get
            Set
                Me.jobField = value
            End Set
        End Property
        
        Public Property applyDate() As Date
            Get
                Return Me.applyDateField
            End Get
            Set
                Me.applyDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applyDateSpecified() As Boolean
            Get
                Return Me.applyDateFieldSpecified
            End Get
            Set
                Me.applyDateFieldSpecified = value
            End Set
        End Property
        
        Public Property type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property refNum() As String
            Get
                Return Me.refNumField
            End Get
            Set
                Me.refNumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting total = 0 with totalSpecified = True writes an explicit 0, whereas leaving the
        ''' flag False omits the element. The flag is what tells zero apart from "not sent".
        ''' </summary>
        Public Property total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalSpecified() As Boolean
            Get
                Return Me.totalFieldSpecified
            End Get
            Set
                Me.totalFieldSpecified = value
            End Set
        End Property
        
        Public Property due() As Double
            Get
                Return Me.dueField
            End Get
            Set
                Me.dueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dueSpecified() As Boolean
            Get
                Return Me.dueFieldSpecified
            End Get
            Set
                Me.dueFieldSpecified = value
            End Set
        End Property
        
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pairing as applyDate: the getter returns the stored DateTime even when
        ''' discDateSpecified is False, so callers reading a deserialized object should test the
        ''' flag first.
        ''' </summary>
        Public Property discDate() As Date
            Get
                Return Me.discDateField
            End Get
            Set
                Me.discDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property discDateSpecified() As Boolean
            Get
                Return Me.discDateFieldSpecified
            End Get
            Set
                Me.discDateFieldSpecified = value
            End Set
        End Property
        
        Public Property discAmt() As Double
            Get
                Return Me.discAmtField
            End Get
            Set
                Me.discAmtField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property discAmtSpecified() As Boolean
            Get
                Return Me.discAmtFieldSpecified
            End Get
            Set
                Me.discAmtFieldSpecified = value
            End Set
        End Property
        
        Public Property disc() As Double
            Get
                Return Me.discField
            End Get
            Set
                Me.discField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property discSpecified() As Boolean
            Get
                Return Me.discFieldSpecified
            End Get
            Set
                Me.discFieldSpecified = value
            End Set
        End Property
        
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper that holds an array of VendorPaymentCredit entries plus a replaceAll attribute. It
    ''' lives in the purchases transactions namespace, like the entry type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class VendorPaymentCreditList
        
        ''' <summary>
        ''' Array reference kept as given, with no copy on set or get. Changes a caller makes to the
        ''' array after assigning it show up in later serialization.
        ''' </summary>
        Private creditField() As VendorPaymentCredit
        
        ''' <summary>
        ''' The initializer True matches the DefaultValue on replaceAll. An untouched list therefore
        ''' writes no replaceAll attribute, and reading XML without the attribute leaves it True.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' XmlElement("credit") writes each entry as a sibling credit element directly inside the
        ''' list element, with no extra wrapper. Nothing or an empty array writes no credit
        ''' elements, and reading XML that has none leaves the property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("credit")>  _
        Public Property credit() As VendorPaymentCredit()
            Get
                Return Me.creditField
            End Get
            Set
                Me.creditField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an XML attribute, not an element. Because of DefaultValue(true) the
        ''' serializer writes it only when it differs from True. Example: replaceAll = False writes
        ''' replaceAll="false", and replaceAll = True writes nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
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
    ''' Same shape as VendorPaymentApply for apply, doc, line, type, refNum, total, due, currency
    ''' and amount. It adds creditDate and appliedTo and has no discount members. The list above
    ''' holds its instances.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class VendorPaymentCredit
        
        Private applyField As Boolean
        
        Private applyFieldSpecified As Boolean
        
        Private docField As Long
        
        Private docFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        Private creditDateField As Date
        
        Private creditDateFieldSpecified As Boolean
        
        Private typeField As String
        
        Private refNumField As String
        
        ''' <summary>
        ''' Plain text with no flag, written only when not Nothing. No check ties it to any other
        ''' member of the entry.
        ''' </summary>
        Private appliedToField As String
        
        Private totalField As Double
        
        Private totalFieldSpecified As Boolean
        
        Private dueField As Double
        
        Private dueFieldSpecified As Boolean
        
        Private currencyField As String
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Public Property apply() As Boolean
            Get
                Return Me.applyField
            End Get
            Set
                Me.applyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applySpecified() As Boolean
            Get
                Return Me.applyFieldSpecified
            End Get
            Set
                Me.applyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long value paired with docSpecified. A caller that sets doc but not the flag sends no
        ''' doc element.
        ''' </summary>
        Public Property doc() As Long
            Get
                Return Me.docField
            End Get
            Set
                Me.docField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property docSpecified() As Boolean
            Get
                Return Me.docFieldSpecified
            End Get
            Set
                Me.docFieldSpecified = value
            End Set
        End Property
        
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like applyDate in VendorPaymentApply: the value reaches the XML only while
        ''' creditDateSpecified is True. On read, a missing element leaves both at their defaults.
        ''' </summary>
        Public Property creditDate() As Date
            Get
                Return Me.creditDateField
            End Get
            Set
                Me.creditDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property creditDateSpecified() As Boolean
            Get
                Return Me.creditDateFieldSpecified
            End Get
            Set
                Me.creditDateFieldSpecified = value
            End Set
        End Property
        
        Public Property type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property refNum() As String
            Get
                Return Me.refNumField
            End Get
            Set
                Me.refNumField = value
            End Set
        End Property
        
        Public Property appliedTo() As String
            Get
                Return Me.appliedToField
            End Get
            Set
                Me.appliedToField = value
            End Set
        End Property
        
        Public Property total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalSpecified() As Boolean
            Get
                Return Me.totalFieldSpecified
            End Get
            Set
                Me.totalFieldSpecified = value
            End Set
        End Property
        
        Public Property due() As Double
            Get
                Return Me.dueField
            End Get
            Set
                Me.dueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dueSpecified() As Boolean
            Get
                Return Me.dueFieldSpecified
            End Get
            Set
                Me.dueFieldSpecified = value
            End Set
        End Property
        
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record-derived class with header values, four list wrappers, custom fields and two
    ''' identifier attributes. XmlSerializer writes the members inherited from Record before the
    ''' ones declared here. References to other records are held as RecordRef objects, and dates,
    ''' numbers and the two landed-cost settings carry Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemReceipt
        Inherits Record
        
        ''' <summary>
        ''' createdDate and lastModifiedDate are plain settable fields here. The serializer writes
        ''' them like any other flagged value once their Specified flag is True.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' RecordRef members such as customForm, entity, subsidiary, createdFrom, partner,
        ''' postingPeriod, inboundShipment, itemFulfillment and currency have no flag. A Nothing
        ''' reference is simply not written.
        ''' </summary>
        Private customFormField As RecordRef
        
        ''' <summary>
        ''' Double paired with its flag. A set rate of 0 with the flag True is written as 0 and is
        ''' not treated as absent.
        ''' </summary>
        Private exchangeRateField As Double
        
        Private exchangeRateFieldSpecified As Boolean
        
        Private entityField As RecordRef
        
        ''' <summary>
        ''' currencyName is a plain string, separate from the currency RecordRef below. The two are
        ''' stored and written independently.
        ''' </summary>
        Private currencyNameField As String
        
        Private subsidiaryField As RecordRef
        
        Private createdFromField As RecordRef
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private partnerField As RecordRef
        
        Private postingPeriodField As RecordRef
        
        Private tranIdField As String
        
        Private inboundShipmentField As RecordRef
        
        Private memoField As String
        
        Private itemFulfillmentField As RecordRef
        
        Private currencyField As RecordRef
        
        ''' <summary>
        ''' Value of type LandedCostMethod, with its own Specified flag. It is written only while
        ''' landedCostMethodFieldSpecified is True.
        ''' </summary>
        Private landedCostMethodField As LandedCostMethod
        
        Private landedCostMethodFieldSpecified As Boolean
        
        ''' <summary>
        ''' Boolean with a flag. False with the flag True writes an explicit false, and the flag
        ''' left False writes nothing.
        ''' </summary>
        Private landedCostPerLineField As Boolean
        
        Private landedCostPerLineFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested wrapper. Its array and its own replaceAll attribute are written inside the
        ''' itemList element, and a Nothing wrapper writes no itemList element at all.
        ''' </summary>
        Private itemListField As ItemReceiptItemList
        
        Private expenseListField As ItemReceiptExpenseList
        
        ''' <summary>
        ''' Wrapper of LandedCostSummary entries. Its type comes from the common platform namespace
        ''' even though this record is in the purchases namespace.
        ''' </summary>
        Private landedCostsListField As PurchLandedCostList
        
        Private accountingBookDetailListField As AccountingBookDetailList
        
        ''' <summary>
        ''' Array of CustomFieldRef shared by reference with callers. The property below sets how
        ''' its wrapper and item elements are named.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' internalId and externalId are strings written as XML attributes on the record element,
        ''' and they are left out when Nothing.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property createdDateSpecified() As Boolean
            Get
                Return Me.createdDateFieldSpecified
            End Get
            Set
                Me.createdDateFieldSpecified = value
            End Set
        End Property
        
        Public Property lastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        
        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set
                Me.customFormField = value
            End Set
        End Property
        
        Public Property exchangeRate() As Double
            Get
                Return Me.exchangeRateField
            End Get
            Set
                Me.exchangeRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property exchangeRateSpecified() As Boolean
            Get
                Return Me.exchangeRateFieldSpecified
            End Get
            Set
                Me.exchangeRateFieldSpecified = value
            End Set
        End Property
        
        Public Property entity() As RecordRef
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        Public Property currencyName() As String
            Get
                Return Me.currencyNameField
            End Get
            Set
                Me.currencyNameField = value
            End Set
        End Property
        
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        Public Property createdFrom() As RecordRef
            Get
                Return Me.createdFromField
            End Get
            Set
                Me.createdFromField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other flagged dates, tranDate is written only after tranDateSpecified is set
        ''' True. A DateTime's Kind decides whether an offset or a trailing Z is written.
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
        
        Public Property partner() As RecordRef
            Get
                Return Me.partnerField
            End Get
            Set
                Me.partnerField = value
            End Set
        End Property
        
        Public Property postingPeriod() As RecordRef
            Get
                Return Me.postingPeriodField
            End Get
            Set
                Me.postingPeriodField = value
            End Set
        End Property
        
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        Public Property inboundShipment() As RecordRef
            Get
                Return Me.inboundShipmentField
            End Get
            Set
                Me.inboundShipmentField = value
            End Set
        End Property
        
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        Public Property itemFulfillment() As RecordRef
            Get
                Return Me.itemFulfillmentField
            End Get
            Set
                Me.itemFulfillmentField = value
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
        
        Public Property landedCostMethod() As LandedCostMethod
            Get
                Return Me.landedCostMethodField
            End Get
            Set
                Me.landedCostMethodField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property landedCostMethodSpecified() As Boolean
            Get
                Return Me.landedCostMethodFieldSpecified
            End Get
            Set
                Me.landedCostMethodFieldSpecified = value
            End Set
        End Property
        
        Public Property landedCostPerLine() As Boolean
            Get
                Return Me.landedCostPerLineField
            End Get
            Set
                Me.landedCostPerLineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property landedCostPerLineSpecified() As Boolean
            Get
                Return Me.landedCostPerLineFieldSpecified
            End Get
            Set
                Me.landedCostPerLineFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored wrapper itself, so callers can fill item arrays in place after the
        ''' wrapper is attached.
        ''' </summary>
        Public Property itemList() As ItemReceiptItemList
            Get
                Return Me.itemListField
            End Get
            Set
                Me.itemListField = value
            End Set
        End Property
        
        Public Property expenseList() As ItemReceiptExpenseList
            Get
                Return Me.expenseListField
            End Get
            Set
                Me.expenseListField = value
            End Set
        End Property
        
        Public Property landedCostsList() As PurchLandedCostList
            Get
                Return Me.landedCostsListField
            End Get
            Set
                Me.landedCostsListField = value
            End Set
        End Property
        
        Public Property accountingBookDetailList() As AccountingBookDetailList
            Get
                Return Me.accountingBookDetailListField
            End Get
            Set
                Me.accountingBookDetailListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no XmlArray attribute the wrapper element takes the property name customFieldList,
        ''' and each entry is written as a customField element in the core platform namespace. A
        ''' Nothing array writes no wrapper, while an empty array writes an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute moves this value into the record's start tag. A Nothing value writes no
        ''' attribute.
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
    ''' Wrapper for ItemReceiptItem entries, in the same form as VendorPaymentCreditList: a flat
    ''' item array plus a replaceAll attribute that defaults to True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemReceiptItemList
        
        Private itemField() As ItemReceiptItem
        
        ''' <summary>
        ''' The initializer matches DefaultValue(true) below. Changing one without the other would
        ''' write replaceAll on untouched lists, or read a missing attribute as a different value.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' Each entry is written as a sibling item element. Entries keep their array order, since
        ''' the serializer walks the array from first to last.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("item")>  _
        Public Property item() As ItemReceiptItem()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when set to False, because the DefaultValue is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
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
    ''' One item entry of an ItemReceipt, reached through ItemReceiptItemList. It holds flagged
    ''' numbers and dates, RecordRef links, strings, a nested InventoryDetail and LandedCost, and
    ''' two CustomFieldRef arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemReceiptItem
        
        ''' <summary>
        ''' Boolean paired with itemReceiveSpecified. False alone is indistinguishable from unset
        ''' unless the flag is True.
        ''' </summary>
        Private itemReceiveField As Boolean
        
        Private itemReceiveFieldSpecified As Boolean
        
        Private jobNameField As String
        
        Private itemField As RecordRef
        
        ''' <summary>
        ''' orderLine and line are two independent Long values, each with its own flag. Nothing here
        ''' derives one from the other.
        ''' </summary>
        Private orderLineField As Long
        
        Private orderLineFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        Private itemNameField As String
        
        Private descriptionField As String
        
        Private locationField As RecordRef
        
        ''' <summary>
        ''' onHand, quantityRemaining and quantity are separate Doubles with separate flags. Nothing
        ''' here computes or checks one against another, for example that quantity stays within
        ''' quantityRemaining.
        ''' </summary>
        Private onHandField As Double
        
        Private onHandFieldSpecified As Boolean
        
        Private quantityRemainingField As Double
        
        Private quantityRemainingFieldSpecified As Boolean
        
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        Private unitsDisplayField As String
        
        ''' <summary>
        ''' Double with a flag. Any value, including negatives, is stored and written as given.
        ''' </summary>
        Private unitCostOverrideField As Double
        
        Private unitCostOverrideFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested object reference with no flag. It is written as a child element when not Nothing.
        ''' </summary>
        Private inventoryDetailField As InventoryDetail
        
        ''' <summary>
        ''' serialNumbers and binNumbers are single strings, not arrays. Any list inside them
        ''' travels as one text value that this code never parses.
        ''' </summary>
        Private serialNumbersField As String
        
        Private binNumbersField As String
        
        Private expirationDateField As Date
        
        Private expirationDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held as String even though the neighbouring amounts are Doubles, so whatever text is set
        ''' is written verbatim with no numeric formatting.
        ''' </summary>
        Private rateField As String
        
        Private currencyField As String
        
        Private restockField As Boolean
        
        Private restockFieldSpecified As Boolean
        
        ''' <summary>
        ''' Value of type TransactionBillVarianceStatus. It is written only while
        ''' billVarianceStatusFieldSpecified is True.
        ''' </summary>
        Private billVarianceStatusField As TransactionBillVarianceStatus
        
        Private billVarianceStatusFieldSpecified As Boolean
        
        Private isDropShipmentField As Boolean
        
        Private isDropShipmentFieldSpecified As Boolean
        
        ''' <summary>
        ''' options and customFieldList below both hold CustomFieldRef entries written as
        ''' customField elements. Their wrapper element names, options and customFieldList, keep the
        ''' two apart in the XML.
        ''' </summary>
        Private optionsField() As CustomFieldRef
        
        ''' <summary>
        ''' Holds a full LandedCost record nested in this entry, separate from the ItemReceipt-level
        ''' landedCostsList summaries.
        ''' </summary>
        Private landedCostField As LandedCost
        
        Private customFieldListField() As CustomFieldRef
        
        Public Property itemReceive() As Boolean
            Get
                Return Me.itemReceiveField
            End Get
            Set
                Me.itemReceiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property itemReceiveSpecified() As Boolean
            Get
                Return Me.itemReceiveFieldSpecified
            End Get
            Set
                Me.itemReceiveFieldSpecified = value
            End Set
        End Property
        
        Public Property jobName() As String
            Get
                Return Me.jobNameField
            End Get
            Set
                Me.jobNameField = value
            End Set
        End Property
        
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        Public Property orderLine() As Long
            Get
                Return Me.orderLineField
            End Get
            Set
                Me.orderLineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property orderLineSpecified() As Boolean
            Get
                Return Me.orderLineFieldSpecified
            End Get
            Set
                Me.orderLineFieldSpecified = value
            End Set
        End Property
        
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        Public Property itemName() As String
            Get
                Return Me.itemNameField
            End Get
            Set
                Me.itemNameField = value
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
        
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        Public Property onHand() As Double
            Get
                Return Me.onHandField
            End Get
            Set
                Me.onHandField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property onHandSpecified() As Boolean
            Get
                Return Me.onHandFieldSpecified
            End Get
            Set
                Me.onHandFieldSpecified = value
            End Set
        End Property
        
        Public Property quantityRemaining() As Double
            Get
                Return Me.quantityRemainingField
            End Get
            Set
                Me.quantityRemainingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityRemainingSpecified() As Boolean
            Get
                Return Me.quantityRemainingFieldSpecified
            End Get
            Set
                Me.quantityRemainingFieldSpecified = value
            End Set
        End Property
        
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantitySpecified() As Boolean
            Get
                Return Me.quantityFieldSpecified
            End Get
            Set
                Me.quantityFieldSpecified = value
            End Set
        End Property
        
        Public Property unitsDisplay() As String
            Get
                Return Me.unitsDisplayField
            End Get
            Set
                Me.unitsDisplayField = value
            End Set
        End Property
        
        Public Property unitCostOverride() As Double
            Get
                Return Me.unitCostOverrideField
            End Get
            Set
                Me.unitCostOverrideField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unitCostOverrideSpecified() As Boolean
            Get
                Return Me.unitCostOverrideFieldSpecified
            End Get
            Set
                Me.unitCostOverrideFieldSpecified = value
            End Set
        End Property
        
        Public Property inventoryDetail() As InventoryDetail
            Get
                Return Me.inventoryDetailField
            End Get
            Set
                Me.inventoryDetailField = value
            End Set
        End Property
        
        Public Property serialNumbers() As String
            Get
                Return Me.serialNumbersField
            End Get
            Set
                Me.serialNumbersField = value
            End Set
        End Property
        
        Public Property binNumbers() As String
            Get
                Return Me.binNumbersField
            End Get
            Set
                Me.binNumbersField = value
            End Set
        End Property
        
        Public Property expirationDate() As Date
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expirationDateSpecified() As Boolean
            Get
                Return Me.expirationDateFieldSpecified
            End Get
            Set
                Me.expirationDateFieldSpecified = value
            End Set
        End Property
        
        Public Property rate() As String
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a flag, like itemReceive. restockSpecified must be True for either value to
        ''' be written.
        ''' </summary>
        Public Property restock() As Boolean
            Get
                Return Me.restockField
            End Get
            Set
                Me.restockField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property restockSpecified() As Boolean
            Get
                Return Me.restockFieldSpecified
            End Get
            Set
                Me.restockFieldSpecified = value
            End Set
        End Property
        
        Public Property billVarianceStatus() As TransactionBillVarianceStatus
            Get
                Return Me.billVarianceStatusField
            End Get
            Set
                Me.billVarianceStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property billVarianceStatusSpecified() As Boolean
            Get
                Return Me.billVarianceStatusFieldSpecified
            End Get
            Set
                Me.billVarianceStatusFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' isDropShipment follows the same value/flag pattern. A deserialized False with the flag
        ''' still False means the element was absent.
        ''' </summary>
        Public Property isDropShipment() As Boolean
            Get
                Return Me.isDropShipmentField
            End Get
            Set
                Me.isDropShipmentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isDropShipmentSpecified() As Boolean
            Get
                Return Me.isDropShipmentFieldSpecified
            End Get
            Set
                Me.isDropShipmentFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same item naming and namespace as customFieldList, under an options wrapper element. A
        ''' Nothing array writes no options element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property options() As CustomFieldRef()
            Get
                Return Me.optionsField
            End Get
            Set
                Me.optionsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the nested LandedCost instance. A Nothing value writes no landedCost element.
        ''' </summary>
        Public Property landedCost() As LandedCost
            Get
                Return Me.landedCostField
            End Get
            Set
                Me.landedCostField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record-derived class in the common platform namespace whose only own member is a
    ''' LandedCostDataList. Members inherited from Record are written before it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class LandedCost
        Inherits Record
        
        Private landedCostDataListField As LandedCostDataList
        
        Public Property landedCostDataList() As LandedCostDataList
            Get
                Return Me.landedCostDataListField
            End Get
            Set
                Me.landedCostDataListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper for LandedCostData entries. Unlike every other list here, its replaceAll defaults to
    ''' False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class LandedCostDataList
        
        Private landedCostDataField() As LandedCostData
        
        ''' <summary>
        ''' The initializer False matches DefaultValue(false) below. A new list and one read from
        ''' XML without the attribute both hold False.
        ''' </summary>
        Private replaceAllField As Boolean = false
        
        ''' <summary>
        ''' Each entry is written as a bare landedCostData element directly inside the list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("landedCostData")>  _
        Public Property landedCostData() As LandedCostData()
            Get
                Return Me.landedCostDataField
            End Get
            Set
                Me.landedCostDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Inverse of the other lists: replaceAll = True writes replaceAll="true", and False writes
        ''' nothing. Reading XML with no replaceAll attribute therefore yields False here but True
        ''' in the other wrappers.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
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
    ''' One category-and-amount pair. The category is a RecordRef written only when not Nothing, and
    ''' the amount is written only while its flag is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class LandedCostData
        
        Private costCategoryField As RecordRef
        
        ''' <summary>
        ''' Double paired with amountFieldSpecified. Example: amount = 12.5 with amountSpecified =
        ''' True writes 12.5, and the same value with the flag False writes no amount element.
        ''' </summary>
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Public Property costCategory() As RecordRef
            Get
                Return Me.costCategoryField
            End Get
            Set
                Me.costCategoryField = value
            End Set
        End Property
        
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper for ItemReceiptExpense entries with the usual flat array and a replaceAll attribute
    ''' that defaults to True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemReceiptExpenseList
        
        ''' <summary>
        ''' Array reference stored as given. Each entry is written as a sibling expense element
        ''' through the property below.
        ''' </summary>
        Private expenseField() As ItemReceiptExpense
        
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("expense")>  _
        Public Property expense() As ItemReceiptExpense()
            Get
                Return Me.expenseField
            End Get
            Set
                Me.expenseField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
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
    ''' One expense entry of an ItemReceipt, shaped like ItemReceiptItem but smaller: a flagged
    ''' Boolean, two flagged Longs, two strings, a flagged Double and custom fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemReceiptExpense
        
        ''' <summary>
        ''' markReceived uses the value/flag pairing, so setting it to True without
        ''' markReceivedSpecified sends nothing.
        ''' </summary>
        Private markReceivedField As Boolean
        
        Private markReceivedFieldSpecified As Boolean
        
        Private orderLineField As Long
        
        Private orderLineFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' account is plain text, unlike the RecordRef links used elsewhere. It is written verbatim
        ''' when not Nothing.
        ''' </summary>
        Private accountField As String
        
        Private memoField As String
        
        ''' <summary>
        ''' Double with a flag. Nothing here checks it against the order line or any total.
        ''' </summary>
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Private customFieldListField() As CustomFieldRef
        
        Public Property markReceived() As Boolean
            Get
                Return Me.markReceivedField
            End Get
            Set
                Me.markReceivedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property markReceivedSpecified() As Boolean
            Get
                Return Me.markReceivedFieldSpecified
            End Get
            Set
                Me.markReceivedFieldSpecified = value
            End Set
        End Property
        
        Public Property orderLine() As Long
            Get
                Return Me.orderLineField
            End Get
            Set
                Me.orderLineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property orderLineSpecified() As Boolean
            Get
                Return Me.orderLineFieldSpecified
            End Get
            Set
                Me.orderLineFieldSpecified = value
            End Set
        End Property
        
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        Public Property account() As String
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper named customFieldList, with customField items in the core platform namespace, as
        ''' on ItemReceipt and ItemReceiptItem.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper of LandedCostSummary entries in the common platform namespace, with a replaceAll
    ''' attribute that defaults to True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PurchLandedCostList
        
        ''' <summary>
        ''' Entries are written as landedCost elements. These share a local name with
        ''' ItemReceiptItem.landedCost but have a different type and sit under a different parent.
        ''' </summary>
        Private landedCostField() As LandedCostSummary
        
        ''' <summary>
        ''' Initializer and DefaultValue agree on True, so untouched lists write no replaceAll
        ''' attribute.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("landedCost")>  _
        Public Property landedCost() As LandedCostSummary()
            Get
                Return Me.landedCostField
            End Get
            Set
                Me.landedCostField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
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
    ''' One summary entry: a category RecordRef, a flagged amount, a flagged source of type
    ''' LandedCostSource, and a transaction RecordRef.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class LandedCostSummary
        
        Private categoryField As RecordRef
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written only while sourceFieldSpecified is True. Reading XML without a source element
        ''' leaves the field at its type's default value.
        ''' </summary>
        Private sourceField As LandedCostSource
        
        Private sourceFieldSpecified As Boolean
        
        ''' <summary>
        ''' RecordRef with no flag, written only when not Nothing. Nothing here requires it to agree
        ''' with source.
        ''' </summary>
        Private transactionField As RecordRef
        
        Public Property category() As RecordRef
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property
        
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pass-through accessor. Setting it leaves sourceSpecified untouched, so both must be set
        ''' before serializing.
        ''' </summary>
        Public Property source() As LandedCostSource
            Get
                Return Me.sourceField
            End Get
            Set
                Me.sourceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sourceSpecified() As Boolean
            Get
                Return Me.sourceFieldSpecified
            End Get
            Set
                Me.sourceFieldSpecified = value
            End Set
        End Property
        
        Public Property transaction() As RecordRef
            Get
                Return Me.transactionField
            End Get
            Set
                Me.transactionField = value
            End Set
        End Property
    End Class
    
End Namespace
