' Defines the data-holder classes for a credit memo that XmlSerializer turns into XML elements of
' the customers transactions namespace and reads back from them: the line record, the partner
' list, the apply list and the apply row. None of them holds logic. Each property reads or writes
' one private field. For value-type members, a paired XmlIgnore'd Boolean named with the Specified
' suffix decides whether the element is written at all. Reference-type members are written only
' when they are not Nothing. The two list classes carry a replaceAll attribute that defaults to
' true and is left out of the XML while it stays true.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' Line record of a credit memo, serialized under the customers transactions namespace.
    ''' XmlSerializer writes the child elements in the order the properties are declared here, so
    ''' moving a property changes the element order in the XML. DebuggerStepThrough makes the
    ''' debugger step over every accessor below. Serializable lets runtime serialization copy the
    ''' private fields, Specified flags included.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CreditMemoItem
        
        ''' <summary>
        ''' Reference-typed fields such as this RecordRef have no Specified partner: XmlSerializer
        ''' writes the element when the field holds an object and leaves it out when it is Nothing,
        ''' which is also its value on a new instance.
        ''' </summary>
        Private jobField As RecordRef
        
        Private itemField As RecordRef
        
        ''' <summary>
        ''' A Long starts at 0, so the value alone cannot tell "not sent" from "sent as 0". The
        ''' Specified flag below carries that difference.
        ''' </summary>
        Private orderLineField As Long
        
        ''' <summary>
        ''' Stays False until a caller sets it, or until XmlSerializer reads an orderLine element
        ''' and sets it to True. While it is False, orderLine is not written, whatever number it
        ''' holds.
        ''' </summary>
        Private orderLineFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' Example: quantity = 3 with quantityFieldSpecified still False produces no quantity
        ''' element, and the 3 is lost on the wire. It is written only once the flag is True.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        Private descriptionField As String
        
        Private binNumbersField As String
        
        Private priceField As RecordRef
        
        ''' <summary>
        ''' Unlike amount, rate is held as a String, so the serializer passes any text through
        ''' unchecked. It has no flag: Nothing omits it, and an empty string still writes an empty
        ''' element.
        ''' </summary>
        Private rateField As String
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        ''' <summary>
        ''' For Booleans, the Specified flag is the only way to send an explicit False. With
        ''' isTaxableFieldSpecified True and this field False, the XML gets an isTaxable element
        ''' holding false. With the flag False, the element is absent.
        ''' </summary>
        Private isTaxableField As Boolean
        
        Private isTaxableFieldSpecified As Boolean
        
        ''' <summary>
        ''' Arrays are reference types, so a Nothing array writes no wrapper element. An empty array
        ''' is not Nothing, so the serializer writes the wrapper with no children.
        ''' </summary>
        Private optionsField() As CustomFieldRef
        
        Private shipAddressField As RecordRef
        
        ''' <summary>
        ''' An enum field starts at the enum's zero member. Without shipCarrierFieldSpecified set,
        ''' that default is never written, so a caller who means that member must still set the
        ''' flag.
        ''' </summary>
        Private shipCarrierField As ShippingCarrier
        
        Private shipCarrierFieldSpecified As Boolean
        
        Private shipMethodField As RecordRef
        
        Private taxCodeField As RecordRef
        
        ''' <summary>
        ''' Each Double here is paired with a flag. Setting the value alone has no effect on the
        ''' XML, and 0.0 is a legal value that needs the flag to be sent.
        ''' </summary>
        Private taxRate1Field As Double
        
        Private taxRate1FieldSpecified As Boolean
        
        Private taxRate2Field As Double
        
        Private taxRate2FieldSpecified As Boolean
        
        Private tax1AmtField As Double
        
        Private tax1AmtFieldSpecified As Boolean
        
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        ''' <summary>
        ''' Enum field with the same flag rule as shipCarrier. On read, an element text that matches
        ''' no enum member makes XmlSerializer throw rather than leave a default.
        ''' </summary>
        Private costEstimateTypeField As ItemCostEstimateType
        
        Private costEstimateTypeFieldSpecified As Boolean
        
        Private costEstimateField As Double
        
        Private costEstimateFieldSpecified As Boolean
        
        Private taxDetailsReferenceField As String
        
        Private revRecScheduleField As RecordRef
        
        ''' <summary>
        ''' A Date starts at Date.MinValue. Without a DataType on the property, it is written as an
        ''' xs:dateTime value only when revRecStartDateFieldSpecified is True.
        ''' </summary>
        Private revRecStartDateField As Date
        
        Private revRecStartDateFieldSpecified As Boolean
        
        Private revRecTermInMonthsField As Long
        
        Private revRecTermInMonthsFieldSpecified As Boolean
        
        Private revRecEndDateField As Date
        
        Private revRecEndDateFieldSpecified As Boolean
        
        Private unitsField As RecordRef
        
        ''' <summary>
        ''' Nested complex element. When set, its own members are serialized inside this line's XML
        ''' under the same rules: Specified flags for value types, omission for Nothing.
        ''' </summary>
        Private inventoryDetailField As InventoryDetail
        
        ''' <summary>
        ''' Free text with no flag. Nothing omits the element, and any other string, empty included,
        ''' is written as is.
        ''' </summary>
        Private serialNumbersField As String
        
        Private deferRevRecField As Boolean
        
        Private deferRevRecFieldSpecified As Boolean
        
        Private giftCertFromField As String
        
        Private giftCertRecipientNameField As String
        
        Private giftCertRecipientEmailField As String
        
        Private giftCertMessageField As String
        
        Private taxAmountField As Double
        
        Private taxAmountFieldSpecified As Boolean
        
        Private giftCertNumberField As String
        
        Private vsoeSopGroupField As VsoeSopGroup
        
        Private vsoeSopGroupFieldSpecified As Boolean
        
        Private vsoeIsEstimateField As Boolean
        
        Private vsoeIsEstimateFieldSpecified As Boolean
        
        Private vsoePriceField As Double
        
        Private vsoePriceFieldSpecified As Boolean
        
        Private vsoeAmountField As Double
        
        Private vsoeAmountFieldSpecified As Boolean
        
        Private vsoeAllocationField As Double
        
        Private vsoeAllocationFieldSpecified As Boolean
        
        Private vsoeDeferralField As VsoeDeferral
        
        Private vsoeDeferralFieldSpecified As Boolean
        
        Private vsoePermitDiscountField As VsoePermitDiscount
        
        Private vsoePermitDiscountFieldSpecified As Boolean
        
        Private vsoeDeliveredField As Boolean
        
        Private vsoeDeliveredFieldSpecified As Boolean
        
        Private catchUpPeriodField As RecordRef
        
        Private chargeTypeField As RecordRef
        
        Private subscriptionLineField As RecordRef
        
        ''' <summary>
        ''' Array of RecordRef items. Its property maps each item to a recordRef element inside a
        ''' chargesList wrapper.
        ''' </summary>
        Private chargesListField() As RecordRef
        
        ''' <summary>
        ''' Array of CustomFieldRef items, serialized like options but under a customFieldList
        ''' wrapper element.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' This line's job is a RecordRef, while CreditMemoApply.job below is a plain String. The
        ''' two are not interchangeable when copying data between them.
        ''' </summary>
        Public Property job() As RecordRef
            Get
                Return Me.jobField
            End Get
            Set
                Me.jobField = value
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
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still finds it by the name
        ''' orderLine plus Specified and uses it to gate orderLine. Renaming either property breaks
        ''' that pairing without any error.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property orderLineSpecified() As Boolean
            Get
                Return Me.orderLineFieldSpecified
            End Get
            Set
                Me.orderLineFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' On deserialization, a line element present in the XML sets both this value and
        ''' lineSpecified to True. A missing element leaves line at 0 and the flag False.
        ''' </summary>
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
        ''' A plain setter. Assigning quantity does not turn on quantitySpecified, so the caller has
        ''' to set both.
        ''' </summary>
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read after deserialization to tell an element that was absent from one sent as 0: both
        ''' give quantity = 0, but only the sent one sets this to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantitySpecified() As Boolean
            Get
                Return Me.quantityFieldSpecified
            End Get
            Set
                Me.quantityFieldSpecified = value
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
        
        Public Property binNumbers() As String
            Get
                Return Me.binNumbersField
            End Get
            Set
                Me.binNumbersField = value
            End Set
        End Property
        
        Public Property price() As RecordRef
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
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
        
        ''' <summary>
        ''' Worked case: amount = 25.5 with amountSpecified True writes an amount element holding
        ''' 25.5. Setting amountSpecified back to False drops the element while the 25.5 stays in
        ''' the field.
        ''' </summary>
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates amount in the output. This is the same pattern as every other Specified property
        ''' in this class.
        ''' </summary>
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
        ''' A new instance holds False here, with the flag also False, so nothing about taxability
        ''' is sent until the flag is set.
        ''' </summary>
        Public Property isTaxable() As Boolean
            Get
                Return Me.isTaxableField
            End Get
            Set
                Me.isTaxableField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set to True together with isTaxable = False to send an explicit false value. Leaving it
        ''' False omits the element entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isTaxableSpecified() As Boolean
            Get
                Return Me.isTaxableFieldSpecified
            End Get
            Set
                Me.isTaxableFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an options wrapper holding one customField element per item, in the core
        ''' platform namespace rather than this class's namespace. IsNullable:=false means items are
        ''' never written with an xsi:nil marker.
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
        
        Public Property shipAddress() As RecordRef
            Get
                Return Me.shipAddressField
            End Get
            Set
                Me.shipAddressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Enum property. The XML carries the member's name as text, not its numeric value.
        ''' </summary>
        Public Property shipCarrier() As ShippingCarrier
            Get
                Return Me.shipCarrierField
            End Get
            Set
                Me.shipCarrierField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for shipCarrier to appear in the XML, even when the chosen member is the
        ''' enum's default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property shipCarrierSpecified() As Boolean
            Get
                Return Me.shipCarrierFieldSpecified
            End Get
            Set
                Me.shipCarrierFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' RecordRef with no flag, like every RecordRef property here: the reference being Nothing
        ''' decides omission.
        ''' </summary>
        Public Property shipMethod() As RecordRef
            Get
                Return Me.shipMethodField
            End Get
            Set
                Me.shipMethodField = value
            End Set
        End Property
        
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The stored Double is serialized as is. No range is checked here, so any sign or size
        ''' passes to the XML.
        ''' </summary>
        Public Property taxRate1() As Double
            Get
                Return Me.taxRate1Field
            End Get
            Set
                Me.taxRate1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate1Specified() As Boolean
            Get
                Return Me.taxRate1FieldSpecified
            End Get
            Set
                Me.taxRate1FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of taxRate1: each has its own flag, so either can be sent without the other.
        ''' </summary>
        Public Property taxRate2() As Double
            Get
                Return Me.taxRate2Field
            End Get
            Set
                Me.taxRate2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate2Specified() As Boolean
            Get
                Return Me.taxRate2FieldSpecified
            End Get
            Set
                Me.taxRate2FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double with its own Specified gate. Nothing here ties it to taxRate1 or the amount
        ''' fields, so no value is worked out from the others.
        ''' </summary>
        Public Property tax1Amt() As Double
            Get
                Return Me.tax1AmtField
            End Get
            Set
                Me.tax1AmtField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax1AmtSpecified() As Boolean
            Get
                Return Me.tax1AmtFieldSpecified
            End Get
            Set
                Me.tax1AmtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given, not computed from amount and the tax fields. Any relation between them
        ''' is up to the caller.
        ''' </summary>
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set
                Me.grossAmtField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grossAmtSpecified() As Boolean
            Get
                Return Me.grossAmtFieldSpecified
            End Get
            Set
                Me.grossAmtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reference property. Nothing omits the element.
        ''' </summary>
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Class. The XML element name is still class,
        ''' taken from the property name.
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
        ''' Enum property whose element is gated by costEstimateTypeSpecified.
        ''' </summary>
        Public Property costEstimateType() As ItemCostEstimateType
            Get
                Return Me.costEstimateTypeField
            End Get
            Set
                Me.costEstimateTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False on a new instance. Set it to True to send costEstimateType, even when its value is
        ''' the enum's zero member.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property costEstimateTypeSpecified() As Boolean
            Get
                Return Me.costEstimateTypeFieldSpecified
            End Get
            Set
                Me.costEstimateTypeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double stored without any link to costEstimateType. The two are set and flagged
        ''' independently.
        ''' </summary>
        Public Property costEstimate() As Double
            Get
                Return Me.costEstimateField
            End Get
            Set
                Me.costEstimateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property costEstimateSpecified() As Boolean
            Get
                Return Me.costEstimateFieldSpecified
            End Get
            Set
                Me.costEstimateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' String with no flag. Nothing omits it.
        ''' </summary>
        Public Property taxDetailsReference() As String
            Get
                Return Me.taxDetailsReferenceField
            End Get
            Set
                Me.taxDetailsReferenceField = value
            End Set
        End Property
        
        Public Property revRecSchedule() As RecordRef
            Get
                Return Me.revRecScheduleField
            End Get
            Set
                Me.revRecScheduleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when revRecStartDateSpecified is True. The Date keeps its Kind from the
        ''' caller, and that affects whether an offset appears in the serialized text.
        ''' </summary>
        Public Property revRecStartDate() As Date
            Get
                Return Me.revRecStartDateField
            End Get
            Set
                Me.revRecStartDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gate for revRecStartDate. Reading the XML sets it to True only when the element is
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecStartDateSpecified() As Boolean
            Get
                Return Me.revRecStartDateFieldSpecified
            End Get
            Set
                Me.revRecStartDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long with its own flag. Nothing here checks it against the start and end dates.
        ''' </summary>
        Public Property revRecTermInMonths() As Long
            Get
                Return Me.revRecTermInMonthsField
            End Get
            Set
                Me.revRecTermInMonthsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecTermInMonthsSpecified() As Boolean
            Get
                Return Me.revRecTermInMonthsFieldSpecified
            End Get
            Set
                Me.revRecTermInMonthsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set separately from revRecStartDate and revRecTermInMonths. No ordering between the
        ''' dates is enforced here.
        ''' </summary>
        Public Property revRecEndDate() As Date
            Get
                Return Me.revRecEndDateField
            End Get
            Set
                Me.revRecEndDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gate for revRecEndDate, paired by name the same way as the other Specified properties.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecEndDateSpecified() As Boolean
            Get
                Return Me.revRecEndDateFieldSpecified
            End Get
            Set
                Me.revRecEndDateFieldSpecified = value
            End Set
        End Property
        
        Public Property units() As RecordRef
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a reference to the caller's object, so later changes to that object show up when
        ''' this line is serialized.
        ''' </summary>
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
        
        ''' <summary>
        ''' Boolean that needs deferRevRecSpecified to send either true or false.
        ''' </summary>
        Public Property deferRevRec() As Boolean
            Get
                Return Me.deferRevRecField
            End Get
            Set
                Me.deferRevRecField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When False, deferRevRec is absent from the XML, which differs from sending false.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property deferRevRecSpecified() As Boolean
            Get
                Return Me.deferRevRecFieldSpecified
            End Get
            Set
                Me.deferRevRecFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The giftCert string properties below have no flags. Each is written when it is not
        ''' Nothing and has no length or format check here.
        ''' </summary>
        Public Property giftCertFrom() As String
            Get
                Return Me.giftCertFromField
            End Get
            Set
                Me.giftCertFromField = value
            End Set
        End Property
        
        Public Property giftCertRecipientName() As String
            Get
                Return Me.giftCertRecipientNameField
            End Get
            Set
                Me.giftCertRecipientNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No e-mail format check is done here. The string is written exactly as stored.
        ''' </summary>
        Public Property giftCertRecipientEmail() As String
            Get
                Return Me.giftCertRecipientEmailField
            End Get
            Set
                Me.giftCertRecipientEmailField = value
            End Set
        End Property
        
        Public Property giftCertMessage() As String
            Get
                Return Me.giftCertMessageField
            End Get
            Set
                Me.giftCertMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Separate from tax1Amt and gated by its own taxAmountSpecified.
        ''' </summary>
        Public Property taxAmount() As Double
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxAmountSpecified() As Boolean
            Get
                Return Me.taxAmountFieldSpecified
            End Get
            Set
                Me.taxAmountFieldSpecified = value
            End Set
        End Property
        
        Public Property giftCertNumber() As String
            Get
                Return Me.giftCertNumberField
            End Get
            Set
                Me.giftCertNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Enum property gated by vsoeSopGroupSpecified. The same enum-and-flag pattern holds for
        ''' vsoeDeferral and vsoePermitDiscount below.
        ''' </summary>
        Public Property vsoeSopGroup() As VsoeSopGroup
            Get
                Return Me.vsoeSopGroupField
            End Get
            Set
                Me.vsoeSopGroupField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeSopGroupSpecified() As Boolean
            Get
                Return Me.vsoeSopGroupFieldSpecified
            End Get
            Set
                Me.vsoeSopGroupFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean paired with vsoeIsEstimateSpecified, so an explicit false can be sent.
        ''' </summary>
        Public Property vsoeIsEstimate() As Boolean
            Get
                Return Me.vsoeIsEstimateField
            End Get
            Set
                Me.vsoeIsEstimateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeIsEstimateSpecified() As Boolean
            Get
                Return Me.vsoeIsEstimateFieldSpecified
            End Get
            Set
                Me.vsoeIsEstimateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The vsoe Double properties each carry their own flag. Setting one does not affect the
        ''' others.
        ''' </summary>
        Public Property vsoePrice() As Double
            Get
                Return Me.vsoePriceField
            End Get
            Set
                Me.vsoePriceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoePriceSpecified() As Boolean
            Get
                Return Me.vsoePriceFieldSpecified
            End Get
            Set
                Me.vsoePriceFieldSpecified = value
            End Set
        End Property
        
        Public Property vsoeAmount() As Double
            Get
                Return Me.vsoeAmountField
            End Get
            Set
                Me.vsoeAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeAmountSpecified() As Boolean
            Get
                Return Me.vsoeAmountFieldSpecified
            End Get
            Set
                Me.vsoeAmountFieldSpecified = value
            End Set
        End Property
        
        Public Property vsoeAllocation() As Double
            Get
                Return Me.vsoeAllocationField
            End Get
            Set
                Me.vsoeAllocationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeAllocationSpecified() As Boolean
            Get
                Return Me.vsoeAllocationFieldSpecified
            End Get
            Set
                Me.vsoeAllocationFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Enum property whose element text is the member name, written only when
        ''' vsoeDeferralSpecified is True.
        ''' </summary>
        Public Property vsoeDeferral() As VsoeDeferral
            Get
                Return Me.vsoeDeferralField
            End Get
            Set
                Me.vsoeDeferralField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeDeferralSpecified() As Boolean
            Get
                Return Me.vsoeDeferralFieldSpecified
            End Get
            Set
                Me.vsoeDeferralFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Enum property under the same Specified rule as vsoeDeferral.
        ''' </summary>
        Public Property vsoePermitDiscount() As VsoePermitDiscount
            Get
                Return Me.vsoePermitDiscountField
            End Get
            Set
                Me.vsoePermitDiscountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoePermitDiscountSpecified() As Boolean
            Get
                Return Me.vsoePermitDiscountFieldSpecified
            End Get
            Set
                Me.vsoePermitDiscountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean that needs vsoeDeliveredSpecified to appear in the XML.
        ''' </summary>
        Public Property vsoeDelivered() As Boolean
            Get
                Return Me.vsoeDeliveredField
            End Get
            Set
                Me.vsoeDeliveredField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeDeliveredSpecified() As Boolean
            Get
                Return Me.vsoeDeliveredFieldSpecified
            End Get
            Set
                Me.vsoeDeliveredFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' RecordRef properties from here on have no flags: Nothing omits each one.
        ''' </summary>
        Public Property catchUpPeriod() As RecordRef
            Get
                Return Me.catchUpPeriodField
            End Get
            Set
                Me.catchUpPeriodField = value
            End Set
        End Property
        
        Public Property chargeType() As RecordRef
            Get
                Return Me.chargeTypeField
            End Get
            Set
                Me.chargeTypeField = value
            End Set
        End Property
        
        Public Property subscriptionLine() As RecordRef
            Get
                Return Me.subscriptionLineField
            End Get
            Set
                Me.subscriptionLineField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a chargesList wrapper holding one recordRef element per item, in the core
        ''' platform namespace. Nothing omits the wrapper, while an empty array writes it with no
        ''' items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property chargesList() As RecordRef()
            Get
                Return Me.chargesListField
            End Get
            Set
                Me.chargesListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper-and-items mapping as options, under the element name customFieldList.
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
    ''' Partner list of a credit memo: a repeated partners element plus a replaceAll attribute on
    ''' the list's own element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CreditMemoPartnersList
        
        ''' <summary>
        ''' Nothing here means no partners elements are written. An empty array also writes none,
        ''' because no wrapper element surrounds them.
        ''' </summary>
        Private partnersField() As Partners
        
        ''' <summary>
        ''' The initializer makes a new list start with replaceAll True. A read that finds no
        ''' replaceAll attribute leaves it at True, matching the DefaultValue below.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' XmlElement on an array writes each item as its own partners element directly inside the
        ''' list element, with no extra wrapper. Reading collects every such sibling back into the
        ''' array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("partners")>  _
        Public Property partners() As Partners()
            Get
                Return Me.partnersField
            End Get
            Set
                Me.partnersField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an XML attribute, not an element. Because of DefaultValue(true), the
        ''' serializer omits the attribute while the value is True and writes replaceAll="false"
        ''' only after a caller sets False. The field initializer and this default must stay equal,
        ''' or an omitted attribute would be read back as a different value.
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
    ''' Apply list of a credit memo, built the same way as CreditMemoPartnersList but holding
    ''' CreditMemoApply rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CreditMemoApplyList
        
        ''' <summary>
        ''' Each CreditMemoApply in this array becomes one apply element. Array order is the element
        ''' order.
        ''' </summary>
        Private applyField() As CreditMemoApply
        
        ''' <summary>
        ''' Starts True, so the attribute is left out of the XML until set to False, as in the
        ''' partner list.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' Repeated apply elements with no wrapper. This property's element name is unrelated to
        ''' the Boolean apply property inside each row.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("apply")>  _
        Public Property apply() As CreditMemoApply()
            Get
                Return Me.applyField
            End Get
            Set
                Me.applyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Attribute form with default true. Only False is ever written.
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
    ''' One apply row. Unlike CreditMemoItem, its job, type, refNum and currency are plain Strings,
    ''' and its numeric members use the same Specified gating.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CreditMemoApply
        
        ''' <summary>
        ''' Boolean with a flag, so a row can send apply as false explicitly or leave it out.
        ''' </summary>
        Private applyField As Boolean
        
        Private applyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long that starts at 0. docFieldSpecified separates a sent 0 from no value.
        ''' </summary>
        Private docField As Long
        
        Private docFieldSpecified As Boolean
        
        ''' <summary>
        ''' Date that starts at Date.MinValue and is written only when applyDateFieldSpecified is
        ''' True.
        ''' </summary>
        Private applyDateField As Date
        
        Private applyDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' String, not RecordRef as in CreditMemoItem. It is written as plain text when not
        ''' Nothing.
        ''' </summary>
        Private jobField As String
        
        Private typeField As String
        
        Private refNumField As String
        
        ''' <summary>
        ''' total, due and amount below are independent Doubles, each with its own flag. No
        ''' arithmetic links them in this class.
        ''' </summary>
        Private totalField As Double
        
        Private totalFieldSpecified As Boolean
        
        Private dueField As Double
        
        Private dueFieldSpecified As Boolean
        
        Private currencyField As String
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' Setting apply does not set applySpecified. Both must be assigned to send the value.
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
        ''' XmlIgnore'd gate for apply. On read, it becomes True only when an apply element was
        ''' present in the row.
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
        
        ''' <summary>
        ''' Long serialized as an integer when docSpecified is True.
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
        
        ''' <summary>
        ''' Gated by applyDateSpecified. The Date's Kind decides how the time zone is shown in the
        ''' text.
        ''' </summary>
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
        
        ''' <summary>
        ''' Nothing omits the element, and an empty string writes an empty one.
        ''' </summary>
        Public Property job() As String
            Get
                Return Me.jobField
            End Get
            Set
                Me.jobField = value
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
        ''' Example: total = 100 and due = 40 with only totalSpecified True sends total alone. due
        ''' stays out of the XML despite holding 40.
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
        
        ''' <summary>
        ''' Gated by dueSpecified and not derived from total or amount.
        ''' </summary>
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
        ''' Written only with amountSpecified True. The value is sent as stored, with no check
        ''' against due.
        ''' </summary>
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
        ''' Long with the same Specified pattern as doc.
        ''' </summary>
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gate for line. Like every Specified property here, it is paired with its value by name
        ''' alone, so both must be renamed together.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                Me.lineFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
