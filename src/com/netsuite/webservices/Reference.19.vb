' Holds data-transfer types that XmlSerializer maps to and from the XML of a SOAP web service:
' cash refund line items, sales team entries and partner lists, plus three record types that
' inherit Record. Each property only reads or writes its private backing field, so all behavior
' comes from the serialization attributes and not from code. Apart from replaceAll, each Boolean,
' number and Date member has an XmlIgnore companion flag ending in Specified, and that flag
' decides whether the value is written. This lets callers tell zero or False apart from not set.
' Each list wrapper pairs an array with a replaceAll attribute that starts True and is written
' only when it is False.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' Wraps the repeated item entries of a cash refund. Serializable lets runtime formatters
    ''' persist both fields, and DebuggerStepThrough makes the debugger step over these accessors.
    ''' XmlType places the type and its member elements in the customers transactions namespace, so
    ''' changing that namespace string changes every element this class writes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashRefundItemList
        
        ''' <summary>
        ''' Stays Nothing until a caller or the serializer assigns an array. The setter makes no
        ''' copy, so the list shares the caller's array, and later changes to its slots show up when
        ''' the list is serialized.
        ''' </summary>
        Private itemField() As CashRefundItem
        
        ''' <summary>
        ''' Initialized to True, so a new list and a deserialized list whose XML lacks the
        ''' replaceAll attribute both read True. If this initializer stopped matching the
        ''' DefaultValue on the property, a value of True written and read back would not survive
        ''' the round trip.
        ''' </summary>
        Private replaceAllField As Boolean = True
        
        ''' <summary>
        ''' XmlElement writes each entry as a sibling item element directly inside the list element,
        ''' with no extra wrapper. Both Nothing and an empty array therefore produce no item
        ''' elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("item")>  _
        Public Property item() As CashRefundItem()
            Get
                ' Returns the stored array itself, so assigning to an index of the result changes
                ' this list's contents in place.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer compares the value with DefaultValue(True) and skips the attribute when
        ''' they match. Example: replaceAll = True writes no attribute, while replaceAll = False
        ''' writes replaceAll="false". Reading XML without the attribute leaves the True from the
        ''' field initializer.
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
    ''' Represents one cash refund line and has no logic of its own. Reference-typed members
    ''' (RecordRef, strings, arrays, InventoryDetail) are left out of the XML when Nothing, and each
    ''' gated member is written only when its Specified flag is True. The serializer normally emits
    ''' elements in the order the properties are declared here, so reordering properties can change
    ''' the element sequence the receiving schema sees.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashRefundItem
        
        ''' <summary>
        ''' Left Nothing by default, so no job element is written until a RecordRef is assigned.
        ''' </summary>
        Private jobField As RecordRef
        
        Private itemField As RecordRef
        
        ''' <summary>
        ''' Defaults to 0. Because lineFieldSpecified also defaults to False, a new line writes no
        ''' line element at all instead of a 0.
        ''' </summary>
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        Private orderLineField As Long
        
        Private orderLineFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Double, so a fractional quantity such as 1.5 is kept as set. Nothing here rounds it or
        ''' checks its sign.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        Private unitsField As RecordRef
        
        ''' <summary>
        ''' Holds a nested InventoryDetail object that is serialized as a child element tree. When
        ''' it is Nothing, the whole subtree is omitted.
        ''' </summary>
        Private inventoryDetailField As InventoryDetail
        
        ''' <summary>
        ''' Plain text carried as given. This class does not split or validate it, so any list
        ''' format inside the string is up to the caller.
        ''' </summary>
        Private binNumbersField As String
        
        Private serialNumbersField As String
        
        Private descriptionField As String
        
        Private priceField As RecordRef
        
        ''' <summary>
        ''' Held as a String and not as a number, so the serializer writes whatever text is set
        ''' without numeric formatting and reads it back without parsing.
        ''' </summary>
        Private rateField As String
        
        ''' <summary>
        ''' Stored apart from quantity and rate. Nothing here multiplies them, so a caller who sets
        ''' all three keeps them consistent itself.
        ''' </summary>
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Private taxCodeField As RecordRef
        
        ''' <summary>
        ''' Like rate, both tax rate fields are text and pass through unparsed.
        ''' </summary>
        Private taxRate1Field As String
        
        Private taxRate2Field As String
        
        Private tax1AmtField As Double
        
        Private tax1AmtFieldSpecified As Boolean
        
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        ''' <summary>
        ''' Together with isTaxableFieldSpecified, this gives three states: not sent, False, and
        ''' True.
        ''' </summary>
        Private isTaxableField As Boolean
        
        Private isTaxableFieldSpecified As Boolean
        
        ''' <summary>
        ''' Custom field references for the options element. Like the other arrays in this class,
        ''' the setter shares the caller's array instead of copying it.
        ''' </summary>
        Private optionsField() As CustomFieldRef
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        Private revRecScheduleField As RecordRef
        
        ''' <summary>
        ''' An unset Date holds Date.MinValue. Because revRecStartDateFieldSpecified starts False,
        ''' that value stays out of the XML.
        ''' </summary>
        Private revRecStartDateField As Date
        
        Private revRecStartDateFieldSpecified As Boolean
        
        Private revRecEndDateField As Date
        
        Private revRecEndDateFieldSpecified As Boolean
        
        Private catchUpPeriodField As RecordRef
        
        ''' <summary>
        ''' A False here is sent only when deferRevRecSpecified is raised as well.
        ''' </summary>
        Private deferRevRecField As Boolean
        
        Private deferRevRecFieldSpecified As Boolean
        
        Private giftCertFromField As String
        
        ''' <summary>
        ''' Typed as ItemCostEstimateType with its own Specified flag, so the default value of that
        ''' type is never written unless the flag is set.
        ''' </summary>
        Private costEstimateTypeField As ItemCostEstimateType
        
        Private costEstimateTypeFieldSpecified As Boolean
        
        Private costEstimateField As Double
        
        Private costEstimateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain text that this class never resolves or checks against other members.
        ''' </summary>
        Private taxDetailsReferenceField As String
        
        Private giftCertRecipientNameField As String
        
        Private giftCertRecipientEmailField As String
        
        Private giftCertMessageField As String
        
        Private taxAmountField As Double
        
        Private taxAmountFieldSpecified As Boolean
        
        Private giftCertNumberField As String
        
        ''' <summary>
        ''' The VsoeSopGroup, VsoeDeferral and VsoePermitDiscount fields follow the same Specified
        ''' gating as costEstimateType.
        ''' </summary>
        Private vsoeSopGroupField As VsoeSopGroup
        
        Private vsoeSopGroupFieldSpecified As Boolean
        
        Private vsoeIsEstimateField As Boolean
        
        Private vsoeIsEstimateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like the other Vsoe Double fields, it is zero until set and is sent only with its flag.
        ''' </summary>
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
        
        Private chargeTypeField As RecordRef
        
        ''' <summary>
        ''' Each non-Nothing entry becomes a recordRef element in the core platform namespace.
        ''' </summary>
        Private chargesListField() As RecordRef
        
        ''' <summary>
        ''' Custom field values for the line, written inside a customFieldList wrapper element.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' The XML element takes the property name, job, in the class's namespace. Renaming this
        ''' property changes the element name, and the XML then stops matching the service schema.
        ''' </summary>
        Public Property job() As RecordRef
            Get
                Return Me.jobField
            End Get
            Set
                Me.jobField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shares the name item with the array property of CashRefundItemList. Here it is a single
        ''' RecordRef element inside one line.
        ''' </summary>
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long maps to xs:long. Example: line = 3 with lineSpecified = True writes
        ''' &lt;line&gt;3&lt;/line&gt;. With lineSpecified False, nothing is written even though 3
        ''' is stored.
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer reads the flag when
        ''' writing line and sets it True when a line element is read, so after deserialization it
        ''' reports whether the element was present.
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
        
        ''' <summary>
        ''' Gated the same way as line: setting orderLine alone does not send it; orderLineSpecified
        ''' must also be True.
        ''' </summary>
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
        
        ''' <summary>
        ''' Example: to send a quantity of zero, set quantity = 0 and quantitySpecified = True. If
        ''' the flag stays False, no quantity element is sent, so zero and absent can be told apart
        ''' in the XML.
        ''' </summary>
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
        
        ''' <summary>
        ''' Gated by Nothing like the other RecordRef members. No Specified flag is needed because
        ''' Nothing already means absent.
        ''' </summary>
        Public Property units() As RecordRef
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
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
        
        ''' <summary>
        ''' The setter accepts any string. A zero-length string is still written as an empty
        ''' element, whereas Nothing omits the element.
        ''' </summary>
        Public Property binNumbers() As String
            Get
                Return Me.binNumbersField
            End Get
            Set
                Me.binNumbersField = value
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
        ''' Stored as given, with no trimming or length limit applied here.
        ''' </summary>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A RecordRef, not a number. The numeric rate and amount are separate members and are not
        ''' filled from it.
        ''' </summary>
        Public Property price() As RecordRef
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the same string that was set, so a numeric value must be formatted by the caller
        ''' before assignment.
        ''' </summary>
        Public Property rate() As String
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: amount = 25.5 with amountSpecified = True writes
        ''' &lt;amount&gt;25.5&lt;/amount&gt;. With the flag False, the element is absent even
        ''' though 25.5 is stored.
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
        ''' Must be set True after assigning amount, or the assignment has no effect on the XML.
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
        ''' When Nothing, no taxCode element is sent. The rate and amount fields do not depend on it
        ''' in this class.
        ''' </summary>
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
            End Set
        End Property
        
        Public Property taxRate1() As String
            Get
                Return Me.taxRate1Field
            End Get
            Set
                Me.taxRate1Field = value
            End Set
        End Property
        
        Public Property taxRate2() As String
            Get
                Return Me.taxRate2Field
            End Get
            Set
                Me.taxRate2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' tax1Amt and taxAmount are separate fields with separate flags. Setting one leaves the
        ''' other unchanged and unsent.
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
        ''' Stored, not computed: nothing here adds amount and tax1Amt. If the values are meant to
        ''' agree, for example amount 100 and tax1Amt 8 giving grossAmt 108, the caller sets all
        ''' three.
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
        ''' Example: isTaxable = False with isTaxableSpecified = True writes
        ''' &lt;isTaxable&gt;false&lt;/isTaxable&gt;. With the flag False nothing is written, so the
        ''' default False is never sent unintentionally.
        ''' </summary>
        Public Property isTaxable() As Boolean
            Get
                Return Me.isTaxableField
            End Get
            Set
                Me.isTaxableField = value
            End Set
        End Property
        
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
        ''' XmlArrayItem writes an options wrapper element with one customField child, in the core
        ''' platform namespace, for each entry. A Nothing array omits the wrapper, while an empty
        ''' array writes an empty wrapper. IsNullable False means entries are never written as nil
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property options() As CustomFieldRef()
            Get
                Return Me.optionsField
            End Get
            Set
                Me.optionsField = value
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
        ''' The brackets escape the Visual Basic keyword Class. The member is still named class, and
        ''' that is the element name written.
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
        ''' Only a reference. No schedule dates are derived from it, so revRecStartDate and
        ''' revRecEndDate must be set separately.
        ''' </summary>
        Public Property revRecSchedule() As RecordRef
            Get
                Return Me.revRecScheduleField
            End Get
            Set
                Me.revRecScheduleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as xs:dateTime because no DataType is given. The Kind of the Date decides
        ''' whether a time zone offset appears in the text.
        ''' </summary>
        Public Property revRecStartDate() As Date
            Get
                Return Me.revRecStartDateField
            End Get
            Set
                Me.revRecStartDateField = value
            End Set
        End Property
        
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
        ''' Nothing checks that this date falls on or after revRecStartDate. Each date and its flag
        ''' are set and sent independently.
        ''' </summary>
        Public Property revRecEndDate() As Date
            Get
                Return Me.revRecEndDateField
            End Get
            Set
                Me.revRecEndDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecEndDateSpecified() As Boolean
            Get
                Return Me.revRecEndDateFieldSpecified
            End Get
            Set
                Me.revRecEndDateFieldSpecified = value
            End Set
        End Property
        
        Public Property catchUpPeriod() As RecordRef
            Get
                Return Me.catchUpPeriodField
            End Get
            Set
                Me.catchUpPeriodField = value
            End Set
        End Property
        
        Public Property deferRevRec() As Boolean
            Get
                Return Me.deferRevRecField
            End Get
            Set
                Me.deferRevRecField = value
            End Set
        End Property
        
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
        ''' Text only, and not linked to the other gift certificate fields by any check.
        ''' </summary>
        Public Property giftCertFrom() As String
            Get
                Return Me.giftCertFromField
            End Get
            Set
                Me.giftCertFromField = value
            End Set
        End Property
        
        Public Property costEstimateType() As ItemCostEstimateType
            Get
                Return Me.costEstimateTypeField
            End Get
            Set
                Me.costEstimateTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property costEstimateTypeSpecified() As Boolean
            Get
                Return Me.costEstimateTypeFieldSpecified
            End Get
            Set
                Me.costEstimateTypeFieldSpecified = value
            End Set
        End Property
        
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
        
        Public Property taxDetailsReference() As String
            Get
                Return Me.taxDetailsReferenceField
            End Get
            Set
                Me.taxDetailsReferenceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The gift certificate recipient fields are free text. No format, such as an address
        ''' pattern for the email, is enforced here.
        ''' </summary>
        Public Property giftCertRecipientName() As String
            Get
                Return Me.giftCertRecipientNameField
            End Get
            Set
                Me.giftCertRecipientNameField = value
            End Set
        End Property
        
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
        ''' A second tax amount besides tax1Amt. It is a Double with its own flag and is zero until
        ''' set.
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
        ''' Gated the same way as costEstimateType: the value is written only while
        ''' vsoeSopGroupSpecified is True.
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
        ''' A Boolean with a Specified flag, so sending False takes both assignments.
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
        ''' vsoePrice, vsoeAmount and vsoeAllocation are each set and gated separately. The class
        ''' does not derive one from the others.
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
        ''' Written only while vsoeDeferralSpecified is True. The same holds for vsoePermitDiscount
        ''' below.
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
        ''' A single charge type reference, separate from the chargesList array and not checked
        ''' against it.
        ''' </summary>
        Public Property chargeType() As RecordRef
            Get
                Return Me.chargeTypeField
            End Get
            Set
                Me.chargeTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are written as recordRef elements inside a chargesList wrapper in the core
        ''' platform namespace. Nothing omits the wrapper entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property chargesList() As RecordRef()
            Get
                Return Me.chargesListField
            End Get
            Set
                Me.chargesListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last, so under declaration order its wrapper normally follows every other
        ''' element of the line.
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
    End Class
    
    ''' <summary>
    ''' Has the same shape and attributes as CashRefundItemList but holds salesTeam entries instead
    ''' of item entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashRefundSalesTeamList
        
        ''' <summary>
        ''' Shares the assigned array reference, as the item list does.
        ''' </summary>
        Private salesTeamField() As CashRefundSalesTeam
        
        ''' <summary>
        ''' Set True by its initializer to match the DefaultValue on replaceAll, so the value keeps
        ''' its meaning when read back from XML.
        ''' </summary>
        Private replaceAllField As Boolean = True
        
        <System.Xml.Serialization.XmlElementAttribute("salesTeam")>  _
        Public Property salesTeam() As CashRefundSalesTeam()
            Get
                Return Me.salesTeamField
            End Get
            Set
                Me.salesTeamField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when False, for example as replaceAll="false". When True, the attribute is
        ''' left out.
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
    ''' One sales team entry: two references that are omitted when Nothing, and two value members
    ''' gated by Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashRefundSalesTeam
        
        Private employeeField As RecordRef
        
        Private salesRoleField As RecordRef
        
        ''' <summary>
        ''' False by default, and never sent unless isPrimaryFieldSpecified is True.
        ''' </summary>
        Private isPrimaryField As Boolean
        
        Private isPrimaryFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Double with no range check, so a value such as 150 or -5 is stored and sent unchanged.
        ''' </summary>
        Private contributionField As Double
        
        Private contributionFieldSpecified As Boolean
        
        Public Property employee() As RecordRef
            Get
                Return Me.employeeField
            End Get
            Set
                Me.employeeField = value
            End Set
        End Property
        
        Public Property salesRole() As RecordRef
            Get
                Return Me.salesRoleField
            End Get
            Set
                Me.salesRoleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No check runs across entries, so several CashRefundSalesTeam objects in one list can all
        ''' have isPrimary True.
        ''' </summary>
        Public Property isPrimary() As Boolean
            Get
                Return Me.isPrimaryField
            End Get
            Set
                Me.isPrimaryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isPrimarySpecified() As Boolean
            Get
                Return Me.isPrimaryFieldSpecified
            End Get
            Set
                Me.isPrimaryFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: contribution = 50 with contributionSpecified = True writes
        ''' &lt;contribution&gt;50&lt;/contribution&gt;. Leaving the flag False sends nothing.
        ''' </summary>
        Public Property contribution() As Double
            Get
                Return Me.contributionField
            End Get
            Set
                Me.contributionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property contributionSpecified() As Boolean
            Get
                Return Me.contributionFieldSpecified
            End Get
            Set
                Me.contributionFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' List wrapper for Partners entries, with the same replaceAll handling as the other two lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashRefundPartnersList
        
        ''' <summary>
        ''' Holds Partners objects by reference; the setter keeps the caller's array.
        ''' </summary>
        Private partnersField() As Partners
        
        Private replaceAllField As Boolean = True
        
        ''' <summary>
        ''' Each entry becomes a partners element directly inside the list element. Nothing or an
        ''' empty array writes no partners elements.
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
        ''' Uses DefaultValue(True) like the other lists, so only a False value appears in the XML.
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
    ''' A record type in the relationships lists namespace rather than the customers transactions
    ''' namespace used above. Because it inherits Record, it can be passed wherever a Record is
    ''' expected. It adds its own members plus internalId and externalId attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class VendorSubsidiaryRelationship
        Inherits Record
        
        ''' <summary>
        ''' Written only when not Nothing, like every RecordRef member of this record.
        ''' </summary>
        Private baseCurrencyField As RecordRef
        
        ''' <summary>
        ''' Zero by default. creditLimitFieldSpecified must be True to send it, and that flag is
        ''' also the only way to send an explicit 0.
        ''' </summary>
        Private creditLimitField As Double
        
        Private creditLimitFieldSpecified As Boolean
        
        Private entityField As RecordRef
        
        Private isPrimarySubField As Boolean
        
        Private isPrimarySubFieldSpecified As Boolean
        
        Private primaryCurrencyField As RecordRef
        
        Private subsidiaryField As RecordRef
        
        Private taxItemField As RecordRef
        
        Private customFieldListField() As CustomFieldRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Public Property baseCurrency() As RecordRef
            Get
                Return Me.baseCurrencyField
            End Get
            Set
                Me.baseCurrencyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: setting creditLimit = 5000 alone writes nothing. Adding creditLimitSpecified =
        ''' True writes &lt;creditLimit&gt;5000&lt;/creditLimit&gt;.
        ''' </summary>
        Public Property creditLimit() As Double
            Get
                Return Me.creditLimitField
            End Get
            Set
                Me.creditLimitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property creditLimitSpecified() As Boolean
            Get
                Return Me.creditLimitFieldSpecified
            End Get
            Set
                Me.creditLimitFieldSpecified = value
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
        
        ''' <summary>
        ''' Together with its flag, this gives three states: absent, False, and True.
        ''' </summary>
        Public Property isPrimarySub() As Boolean
            Get
                Return Me.isPrimarySubField
            End Get
            Set
                Me.isPrimarySubField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isPrimarySubSpecified() As Boolean
            Get
                Return Me.isPrimarySubFieldSpecified
            End Get
            Set
                Me.isPrimarySubFieldSpecified = value
            End Set
        End Property
        
        Public Property primaryCurrency() As RecordRef
            Get
                Return Me.primaryCurrencyField
            End Get
            Set
                Me.primaryCurrencyField = value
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
        
        Public Property taxItem() As RecordRef
            Get
                Return Me.taxItemField
            End Get
            Set
                Me.taxItemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Custom field values, written in a customFieldList element with customField children in
        ''' the core platform namespace.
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
        ''' Written as an attribute on the record element, not as a child element. Nothing omits the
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
        
        ''' <summary>
        ''' Also an attribute. The two identifiers are independent, so either, both or neither may
        ''' be set.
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
    ''' A record in the relationships lists namespace holding references, text, flags and several
    ''' dates. Each Date and Boolean is gated by its Specified flag, and each reference or string is
    ''' omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class BillingAccount
        Inherits Record
        
        Private customFormField As RecordRef
        
        Private idNumberField As String
        
        ''' <summary>
        ''' False by default and not sent unless customerDefaultFieldSpecified is True.
        ''' </summary>
        Private customerDefaultField As Boolean
        
        Private customerDefaultFieldSpecified As Boolean
        
        Private customerField As RecordRef
        
        Private subsidiaryField As RecordRef
        
        Private nameField As String
        
        Private inactiveField As Boolean
        
        Private inactiveFieldSpecified As Boolean
        
        Private memoField As String
        
        ''' <summary>
        ''' Holds Date.MinValue until set. The Specified flag keeps that default out of the XML.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held as text, unlike the customer and subsidiary members, which are RecordRef
        ''' references.
        ''' </summary>
        Private createdByField As String
        
        Private currencyField As RecordRef
        
        Private classField As RecordRef
        
        Private departmentField As RecordRef
        
        Private locationField As RecordRef
        
        Private billingScheduleField As RecordRef
        
        ''' <summary>
        ''' Typed as BillingAccountFrequency and gated by frequencyFieldSpecified.
        ''' </summary>
        Private frequencyField As BillingAccountFrequency
        
        Private frequencyFieldSpecified As Boolean
        
        ''' <summary>
        ''' startDate and the three bill date fields below each carry their own flag. No ordering
        ''' between them is checked here.
        ''' </summary>
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        Private lastBillDateField As Date
        
        Private lastBillDateFieldSpecified As Boolean
        
        Private lastBillCycleDateField As Date
        
        Private lastBillCycleDateFieldSpecified As Boolean
        
        Private nextBillCycleDateField As Date
        
        Private nextBillCycleDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Form references are omitted when Nothing, like every RecordRef member.
        ''' </summary>
        Private invoiceFormField As RecordRef
        
        Private cashSaleFormField As RecordRef
        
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
        
        ''' <summary>
        ''' A text identifier kept apart from the internalId and externalId attributes. Setting one
        ''' does not fill the others.
        ''' </summary>
        Public Property idNumber() As String
            Get
                Return Me.idNumberField
            End Get
            Set
                Me.idNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: customerDefault = True with customerDefaultSpecified = True writes
        ''' &lt;customerDefault&gt;true&lt;/customerDefault&gt;.
        ''' </summary>
        Public Property customerDefault() As Boolean
            Get
                Return Me.customerDefaultField
            End Get
            Set
                Me.customerDefaultField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerDefaultSpecified() As Boolean
            Get
                Return Me.customerDefaultFieldSpecified
            End Get
            Set
                Me.customerDefaultFieldSpecified = value
            End Set
        End Property
        
        Public Property customer() As RecordRef
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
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
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This class only stores and sends the value; it does not act on it.
        ''' </summary>
        Public Property inactive() As Boolean
            Get
                Return Me.inactiveField
            End Get
            Set
                Me.inactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property inactiveSpecified() As Boolean
            Get
                Return Me.inactiveFieldSpecified
            End Get
            Set
                Me.inactiveFieldSpecified = value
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
        
        ''' <summary>
        ''' Like every Date here, serialized as xs:dateTime. Set createdDateSpecified to send it.
        ''' </summary>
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
        
        Public Property createdBy() As String
            Get
                Return Me.createdByField
            End Get
            Set
                Me.createdByField = value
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
        
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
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
        
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        Public Property billingSchedule() As RecordRef
            Get
                Return Me.billingScheduleField
            End Get
            Set
                Me.billingScheduleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns whatever value was last set. When frequencySpecified is False, the value is kept
        ''' but not serialized.
        ''' </summary>
        Public Property frequency() As BillingAccountFrequency
            Get
                Return Me.frequencyField
            End Get
            Set
                Me.frequencyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property frequencySpecified() As Boolean
            Get
                Return Me.frequencyFieldSpecified
            End Get
            Set
                Me.frequencyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: setting startDate while leaving startDateSpecified False writes no startDate
        ''' element.
        ''' </summary>
        Public Property startDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property startDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set
                Me.startDateFieldSpecified = value
            End Set
        End Property
        
        Public Property lastBillDate() As Date
            Get
                Return Me.lastBillDateField
            End Get
            Set
                Me.lastBillDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastBillDateSpecified() As Boolean
            Get
                Return Me.lastBillDateFieldSpecified
            End Get
            Set
                Me.lastBillDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No link to nextBillCycleDate, so a last cycle date later than the next cycle date is
        ''' accepted and sent.
        ''' </summary>
        Public Property lastBillCycleDate() As Date
            Get
                Return Me.lastBillCycleDateField
            End Get
            Set
                Me.lastBillCycleDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastBillCycleDateSpecified() As Boolean
            Get
                Return Me.lastBillCycleDateFieldSpecified
            End Get
            Set
                Me.lastBillCycleDateFieldSpecified = value
            End Set
        End Property
        
        Public Property nextBillCycleDate() As Date
            Get
                Return Me.nextBillCycleDateField
            End Get
            Set
                Me.nextBillCycleDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nextBillCycleDateSpecified() As Boolean
            Get
                Return Me.nextBillCycleDateFieldSpecified
            End Get
            Set
                Me.nextBillCycleDateFieldSpecified = value
            End Set
        End Property
        
        Public Property invoiceForm() As RecordRef
            Get
                Return Me.invoiceFormField
            End Get
            Set
                Me.invoiceFormField = value
            End Set
        End Property
        
        Public Property cashSaleForm() As RecordRef
            Get
                Return Me.cashSaleFormField
            End Get
            Set
                Me.cashSaleFormField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shares the assigned array, so editing entries after assignment changes what is
        ''' serialized.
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
        ''' An attribute on the BillingAccount element. Nothing omits it.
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
    ''' The smallest record here: two strings, one gated Boolean and the two identifier attributes,
    ''' in the relationships lists namespace and inheriting Record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobStatus
        Inherits Record
        
        ''' <summary>
        ''' name and description are omitted when Nothing.
        ''' </summary>
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Together with isInactiveFieldSpecified this gives three states, and a new object sends
        ''' neither True nor False.
        ''' </summary>
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        Private internalIdField As String
        
        Private externalIdField As String
        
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
        
        ''' <summary>
        ''' Example: setting isInactive = True alone writes nothing until isInactiveSpecified is
        ''' also True.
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
        
        ''' <summary>
        ''' Written as the internalId attribute of the record element.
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
        ''' Written as the externalId attribute, independent of internalId.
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
    
End Namespace
