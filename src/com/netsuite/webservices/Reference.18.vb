' Holds return authorization lines, their sales team entries and their partner list as plain
' objects that XmlSerializer writes to and reads from SOAP XML in the transactions namespace named
' on each type. Every property only stores and returns a private backing field, so no logic runs
' on get or set and no value is checked. Each value-typed member has a companion Boolean flag: the
' serializer writes the element only when the flag is True and sets the flag when it reads the
' element, so callers must set both. The two list types wrap arrays of entries and carry a
' replaceAll attribute that starts True and is written only when False.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class ReturnAuthorizationItem
        
        ''' <summary>
        ''' The backing fields of ReturnAuthorizationItem come in two kinds. Reference-typed values
        ''' such as RecordRef, InventoryDetail, String and arrays count as absent when Nothing. A
        ''' Long, Double, Boolean, Date or enumeration can never be Nothing, so each value-typed
        ''' field is followed by a Boolean that records whether it is present.
        ''' </summary>
        Private jobField As RecordRef
        
        Private itemField As RecordRef
        
        ''' <summary>
        ''' orderLine stores its number as a Long, so its default of 0 looks the same as a real 0;
        ''' only orderLineFieldSpecified tells the two apart.
        ''' </summary>
        Private orderLineField As Long
        
        ''' <summary>
        ''' The deserializer sets this True when it reads an orderLine element, and the serializer
        ''' checks it before writing one. It starts False, so a new object sends no orderLine.
        ''' </summary>
        Private orderLineFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' quantity follows the same pairing. For example, setting quantity to 3 while
        ''' quantitySpecified stays False leaves the quantity element out of the request entirely,
        ''' and the 3 exists only in this object.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' quantityReceived and quantityBilled follow the quantity pattern. Each has its own flag,
        ''' so marking one present does not mark the other.
        ''' </summary>
        Private quantityReceivedField As Double
        
        Private quantityReceivedFieldSpecified As Boolean
        
        Private quantityBilledField As Double
        
        Private quantityBilledFieldSpecified As Boolean
        
        Private unitsField As RecordRef
        
        Private inventoryDetailField As InventoryDetail
        
        ''' <summary>
        ''' Strings have no companion flag; Nothing leaves the element out.
        ''' </summary>
        Private descriptionField As String
        
        Private serialNumbersField As String
        
        Private priceField As RecordRef
        
        ''' <summary>
        ''' rate is kept as a String rather than a number, so it has no Specified flag and no
        ''' numeric check here. Whatever text is stored is sent as it is, and Nothing omits it.
        ''' </summary>
        Private rateField As String
        
        ''' <summary>
        ''' amount is paired with amountFieldSpecified. A 0 amount is sent only when that flag is
        ''' True, which separates a deliberate zero from an unset one.
        ''' </summary>
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        ''' <summary>
        ''' optionsField is an array serialized inside an options wrapper element. Its children are
        ''' named customField and belong to the core platform namespace, not the transactions
        ''' namespace of this type.
        ''' </summary>
        Private optionsField() As CustomFieldRef
        
        ''' <summary>
        ''' revRecTermInMonths is a Long with its own flag, so a term of 0 months is sent only when
        ''' revRecTermInMonthsFieldSpecified is True.
        ''' </summary>
        Private revRecTermInMonthsField As Long
        
        Private revRecTermInMonthsFieldSpecified As Boolean
        
        Private deferRevRecField As Boolean
        
        Private deferRevRecFieldSpecified As Boolean
        
        ''' <summary>
        ''' For Boolean members the flag matters most, because False is both the default and a
        ''' meaningful answer. isClosed is sent, even as False, only when isClosedFieldSpecified is
        ''' True.
        ''' </summary>
        Private isClosedField As Boolean
        
        Private isClosedFieldSpecified As Boolean
        
        Private isDropShipmentField As Boolean
        
        Private isDropShipmentFieldSpecified As Boolean
        
        Private inventoryLocationField As RecordRef
        
        Private inventorySubsidiaryField As RecordRef
        
        Private catchUpPeriodField As RecordRef
        
        Private departmentField As RecordRef
        
        ''' <summary>
        ''' costEstimateType is an enumeration, so its default is whatever member has the underlying
        ''' value 0. costEstimateTypeFieldSpecified decides whether that member or any other is
        ''' written.
        ''' </summary>
        Private costEstimateTypeField As ItemCostEstimateType
        
        Private costEstimateTypeFieldSpecified As Boolean
        
        Private costEstimateField As Double
        
        Private costEstimateFieldSpecified As Boolean
        
        Private taxDetailsReferenceField As String
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        Private revRecScheduleField As RecordRef
        
        ''' <summary>
        ''' Dates are value types too, so revRecStartDate and revRecEndDate each need a Specified
        ''' flag. An unset Date holds Date.MinValue and is not sent while its flag is False.
        ''' </summary>
        Private revRecStartDateField As Date
        
        Private revRecStartDateFieldSpecified As Boolean
        
        Private revRecEndDateField As Date
        
        Private revRecEndDateFieldSpecified As Boolean
        
        Private taxCodeField As RecordRef
        
        ''' <summary>
        ''' taxRate1 and taxRate2 are separate Doubles with separate flags. Sending only the first
        ''' means setting taxRate1Specified and leaving taxRate2Specified False.
        ''' </summary>
        Private taxRate1Field As Double
        
        Private taxRate1FieldSpecified As Boolean
        
        Private taxRate2Field As Double
        
        Private taxRate2FieldSpecified As Boolean
        
        ''' <summary>
        ''' tax1Amt, grossAmt and taxAmount are stored independently. Nothing here computes one from
        ''' the others or checks that they agree.
        ''' </summary>
        Private tax1AmtField As Double
        
        Private tax1AmtFieldSpecified As Boolean
        
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        Private isTaxableField As Boolean
        
        Private isTaxableFieldSpecified As Boolean
        
        Private giftCertFromField As String
        
        Private giftCertRecipientNameField As String
        
        Private giftCertRecipientEmailField As String
        
        Private giftCertMessageField As String
        
        Private giftCertNumberField As String
        
        ''' <summary>
        ''' vsoeSopGroup, vsoeDeferral and vsoePermitDiscount are enumerations handled like
        ''' costEstimateType, each with its own flag.
        ''' </summary>
        Private vsoeSopGroupField As VsoeSopGroup
        
        Private vsoeSopGroupFieldSpecified As Boolean
        
        Private vsoeIsEstimateField As Boolean
        
        Private vsoeIsEstimateFieldSpecified As Boolean
        
        ''' <summary>
        ''' vsoePrice, vsoeAmount and vsoeAllocation are Doubles with no range check here; negative
        ''' values are stored and sent as given once their flags are set.
        ''' </summary>
        Private vsoePriceField As Double
        
        Private vsoePriceFieldSpecified As Boolean
        
        Private vsoeAmountField As Double
        
        Private vsoeAmountFieldSpecified As Boolean
        
        Private altSalesAmtField As Double
        
        Private altSalesAmtFieldSpecified As Boolean
        
        Private taxAmountField As Double
        
        Private taxAmountFieldSpecified As Boolean
        
        Private vsoeAllocationField As Double
        
        Private vsoeAllocationFieldSpecified As Boolean
        
        Private vsoeDeferralField As VsoeDeferral
        
        Private vsoeDeferralFieldSpecified As Boolean
        
        Private vsoePermitDiscountField As VsoePermitDiscount
        
        Private vsoePermitDiscountFieldSpecified As Boolean
        
        Private vsoeDeliveredField As Boolean
        
        Private vsoeDeliveredFieldSpecified As Boolean
        
        ''' <summary>
        ''' customFieldListField is the last field, and the properties below follow the field order.
        ''' In practice XmlSerializer writes elements in the order the properties are declared, so
        ''' moving a property can change the element sequence the service receives.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        '''<remarks/>
        Public Property job() As RecordRef
            Get
                ' Returns the stored reference, not a copy. Callers share the RecordRef instance
                ' this item holds, so changing it later changes what this item serializes.
                Return Me.jobField
            End Get
            Set
                Me.jobField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property orderLine() As Long
            Get
                Return Me.orderLineField
            End Get
            Set
                Me.orderLineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property orderLineSpecified() As Boolean
            Get
                ' The serializer calls this getter before writing orderLine. Because of XmlIgnore
                ' the flag never appears in the XML itself; its name, ending in Specified, is what
                ' ties it to orderLine.
                Return Me.orderLineFieldSpecified
            End Get
            Set
                ' When reading a response, the deserializer calls this setter with True after
                ' filling orderLine. A False here after deserialization therefore means the
                ' element was absent.
                Me.orderLineFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property line() As Long
            Get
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
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
                ' Setting quantity does not set quantitySpecified. Both setters must be called for
                ' the value to be sent.
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantitySpecified() As Boolean
            Get
                Return Me.quantityFieldSpecified
            End Get
            Set
                ' Setting this back to False drops quantity from the next serialization while the
                ' stored Double stays unchanged.
                Me.quantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityReceived() As Double
            Get
                Return Me.quantityReceivedField
            End Get
            Set
                Me.quantityReceivedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityReceivedSpecified() As Boolean
            Get
                Return Me.quantityReceivedFieldSpecified
            End Get
            Set
                Me.quantityReceivedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityBilled() As Double
            Get
                Return Me.quantityBilledField
            End Get
            Set
                Me.quantityBilledField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityBilledSpecified() As Boolean
            Get
                Return Me.quantityBilledFieldSpecified
            End Get
            Set
                Me.quantityBilledFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property units() As RecordRef
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryDetail() As InventoryDetail
            Get
                Return Me.inventoryDetailField
            End Get
            Set
                Me.inventoryDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property serialNumbers() As String
            Get
                Return Me.serialNumbersField
            End Get
            Set
                Me.serialNumbersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property price() As RecordRef
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property rate() As String
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amount() As Double
            Get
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
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property options() As CustomFieldRef()
            Get
                ' Returns the array itself, not a copy, so edits to its entries show up in the
                ' next serialization. Nothing omits the whole options element.
                Return Me.optionsField
            End Get
            Set
                ' IsNullable:=False on the item attribute means no xsi:nil entry is written for a
                ' Nothing slot in this array.
                Me.optionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecTermInMonths() As Long
            Get
                Return Me.revRecTermInMonthsField
            End Get
            Set
                Me.revRecTermInMonthsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecTermInMonthsSpecified() As Boolean
            Get
                Return Me.revRecTermInMonthsFieldSpecified
            End Get
            Set
                ' After a response is read, a False flag means revRecTermInMonths still holds 0
                ' from construction, not a value from the service.
                Me.revRecTermInMonthsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property deferRevRec() As Boolean
            Get
                Return Me.deferRevRecField
            End Get
            Set
                Me.deferRevRecField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property deferRevRecSpecified() As Boolean
            Get
                Return Me.deferRevRecFieldSpecified
            End Get
            Set
                Me.deferRevRecFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isClosed() As Boolean
            Get
                Return Me.isClosedField
            End Get
            Set
                Me.isClosedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isClosedSpecified() As Boolean
            Get
                Return Me.isClosedFieldSpecified
            End Get
            Set
                Me.isClosedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isDropShipment() As Boolean
            Get
                Return Me.isDropShipmentField
            End Get
            Set
                Me.isDropShipmentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isDropShipmentSpecified() As Boolean
            Get
                Return Me.isDropShipmentFieldSpecified
            End Get
            Set
                Me.isDropShipmentFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryLocation() As RecordRef
            Get
                Return Me.inventoryLocationField
            End Get
            Set
                Me.inventoryLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventorySubsidiary() As RecordRef
            Get
                Return Me.inventorySubsidiaryField
            End Get
            Set
                Me.inventorySubsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property catchUpPeriod() As RecordRef
            Get
                Return Me.catchUpPeriodField
            End Get
            Set
                Me.catchUpPeriodField = value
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
        Public Property costEstimateType() As ItemCostEstimateType
            Get
                Return Me.costEstimateTypeField
            End Get
            Set
                Me.costEstimateTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property costEstimateTypeSpecified() As Boolean
            Get
                Return Me.costEstimateTypeFieldSpecified
            End Get
            Set
                Me.costEstimateTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property costEstimate() As Double
            Get
                Return Me.costEstimateField
            End Get
            Set
                Me.costEstimateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property costEstimateSpecified() As Boolean
            Get
                Return Me.costEstimateFieldSpecified
            End Get
            Set
                Me.costEstimateFieldSpecified = value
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
        Public Property [class]() As RecordRef
            Get
                ' class is a reserved word in Visual Basic, so the property name is bracketed. The
                ' brackets are not part of the name, and the XML element is still named class.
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
        Public Property revRecSchedule() As RecordRef
            Get
                Return Me.revRecScheduleField
            End Get
            Set
                Me.revRecScheduleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecStartDate() As Date
            Get
                ' An unset revRecStartDate reads as Date.MinValue, which looks like a real date.
                ' Check revRecStartDateSpecified before trusting the value after a response is
                ' read.
                Return Me.revRecStartDateField
            End Get
            Set
                Me.revRecStartDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecStartDateSpecified() As Boolean
            Get
                Return Me.revRecStartDateFieldSpecified
            End Get
            Set
                Me.revRecStartDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecEndDate() As Date
            Get
                Return Me.revRecEndDateField
            End Get
            Set
                Me.revRecEndDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecEndDateSpecified() As Boolean
            Get
                Return Me.revRecEndDateFieldSpecified
            End Get
            Set
                Me.revRecEndDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRate1() As Double
            Get
                Return Me.taxRate1Field
            End Get
            Set
                Me.taxRate1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate1Specified() As Boolean
            Get
                Return Me.taxRate1FieldSpecified
            End Get
            Set
                Me.taxRate1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRate2() As Double
            Get
                Return Me.taxRate2Field
            End Get
            Set
                Me.taxRate2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate2Specified() As Boolean
            Get
                Return Me.taxRate2FieldSpecified
            End Get
            Set
                Me.taxRate2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tax1Amt() As Double
            Get
                Return Me.tax1AmtField
            End Get
            Set
                Me.tax1AmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax1AmtSpecified() As Boolean
            Get
                Return Me.tax1AmtFieldSpecified
            End Get
            Set
                Me.tax1AmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set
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
        Public Property isTaxable() As Boolean
            Get
                ' isTaxable is sent only when isTaxableSpecified is True. With the flag False, the
                ' element is absent rather than False.
                Return Me.isTaxableField
            End Get
            Set
                Me.isTaxableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isTaxableSpecified() As Boolean
            Get
                Return Me.isTaxableFieldSpecified
            End Get
            Set
                Me.isTaxableFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property giftCertFrom() As String
            Get
                ' The gift certificate strings have no flags. Each is written only when it is not
                ' Nothing, and no format is checked here, including for the email value.
                Return Me.giftCertFromField
            End Get
            Set
                Me.giftCertFromField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property giftCertRecipientName() As String
            Get
                Return Me.giftCertRecipientNameField
            End Get
            Set
                Me.giftCertRecipientNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property giftCertRecipientEmail() As String
            Get
                Return Me.giftCertRecipientEmailField
            End Get
            Set
                Me.giftCertRecipientEmailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property giftCertMessage() As String
            Get
                Return Me.giftCertMessageField
            End Get
            Set
                Me.giftCertMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property giftCertNumber() As String
            Get
                Return Me.giftCertNumberField
            End Get
            Set
                Me.giftCertNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vsoeSopGroup() As VsoeSopGroup
            Get
                Return Me.vsoeSopGroupField
            End Get
            Set
                Me.vsoeSopGroupField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeSopGroupSpecified() As Boolean
            Get
                Return Me.vsoeSopGroupFieldSpecified
            End Get
            Set
                Me.vsoeSopGroupFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vsoeIsEstimate() As Boolean
            Get
                Return Me.vsoeIsEstimateField
            End Get
            Set
                Me.vsoeIsEstimateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeIsEstimateSpecified() As Boolean
            Get
                Return Me.vsoeIsEstimateFieldSpecified
            End Get
            Set
                Me.vsoeIsEstimateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vsoePrice() As Double
            Get
                Return Me.vsoePriceField
            End Get
            Set
                Me.vsoePriceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoePriceSpecified() As Boolean
            Get
                Return Me.vsoePriceFieldSpecified
            End Get
            Set
                Me.vsoePriceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vsoeAmount() As Double
            Get
                Return Me.vsoeAmountField
            End Get
            Set
                Me.vsoeAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeAmountSpecified() As Boolean
            Get
                Return Me.vsoeAmountFieldSpecified
            End Get
            Set
                Me.vsoeAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property altSalesAmt() As Double
            Get
                Return Me.altSalesAmtField
            End Get
            Set
                Me.altSalesAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property altSalesAmtSpecified() As Boolean
            Get
                Return Me.altSalesAmtFieldSpecified
            End Get
            Set
                Me.altSalesAmtFieldSpecified = value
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
        Public Property vsoeAllocation() As Double
            Get
                Return Me.vsoeAllocationField
            End Get
            Set
                Me.vsoeAllocationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeAllocationSpecified() As Boolean
            Get
                Return Me.vsoeAllocationFieldSpecified
            End Get
            Set
                Me.vsoeAllocationFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vsoeDeferral() As VsoeDeferral
            Get
                Return Me.vsoeDeferralField
            End Get
            Set
                Me.vsoeDeferralField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeDeferralSpecified() As Boolean
            Get
                Return Me.vsoeDeferralFieldSpecified
            End Get
            Set
                Me.vsoeDeferralFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vsoePermitDiscount() As VsoePermitDiscount
            Get
                Return Me.vsoePermitDiscountField
            End Get
            Set
                Me.vsoePermitDiscountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoePermitDiscountSpecified() As Boolean
            Get
                Return Me.vsoePermitDiscountFieldSpecified
            End Get
            Set
                Me.vsoePermitDiscountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vsoeDelivered() As Boolean
            Get
                Return Me.vsoeDeliveredField
            End Get
            Set
                ' As with the other Boolean members, storing True here sends nothing until
                ' vsoeDeliveredSpecified is also True.
                Me.vsoeDeliveredField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vsoeDeliveredSpecified() As Boolean
            Get
                Return Me.vsoeDeliveredFieldSpecified
            End Get
            Set
                Me.vsoeDeliveredFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' Wrapped the same way as options: a Nothing array sends no customFieldList
                ' element, and each entry is written as customField in the core namespace.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class ReturnAuthorizationSalesTeamList
        
        ''' <summary>
        ''' Entries are written as repeated salesTeam elements directly inside the list element,
        ''' with no extra wrapper, because the property carries XmlElement rather than XmlArrayItem.
        ''' </summary>
        Private salesTeamField() As ReturnAuthorizationSalesTeam
        
        ''' <summary>
        ''' replaceAllField backs the replaceAll XML attribute of the list; the constructor starts
        ''' it at True.
        ''' </summary>
        Private replaceAllField As Boolean
        
        ''' <summary>
        ''' Sets replaceAll to True so that the field agrees with the DefaultValue(True) attribute
        ''' on the property.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Without this line, a new list would hold False, differ from the DefaultValue of
            ' True, and be sent with replaceAll="false". With it, a response that lacks the
            ' attribute also leaves True in place.
            Me.replaceAllField = true
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("salesTeam")>  _
        Public Property salesTeam() As ReturnAuthorizationSalesTeam()
            Get
                ' Returns the array itself. Nothing or an empty array sends no salesTeam elements
                ' at all.
                Return Me.salesTeamField
            End Get
            Set
                Me.salesTeamField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Because of DefaultValue(True), the serializer omits the attribute while this
                ' returns True. It writes replaceAll="false" only when this returns False.
                Return Me.replaceAllField
            End Get
            Set
                ' Setting True again restores the default, so the attribute disappears from the
                ' next serialization.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class ReturnAuthorizationSalesTeam
        
        ''' <summary>
        ''' Each ReturnAuthorizationSalesTeam is one salesTeam element. employee and salesRole are
        ''' references that are left out when Nothing.
        ''' </summary>
        Private employeeField As RecordRef
        
        Private salesRoleField As RecordRef
        
        ''' <summary>
        ''' isPrimary is a Boolean with a Specified flag, so False is sent only when
        ''' isPrimaryFieldSpecified is True; otherwise the element is absent, not False.
        ''' </summary>
        Private isPrimaryField As Boolean
        
        Private isPrimaryFieldSpecified As Boolean
        
        ''' <summary>
        ''' For example, contribution = 50 with contributionSpecified left False writes no
        ''' contribution element. Nothing here limits the value to a range or checks the entries of
        ''' a list against each other.
        ''' </summary>
        Private contributionField As Double
        
        Private contributionFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property employee() As RecordRef
            Get
                Return Me.employeeField
            End Get
            Set
                Me.employeeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property salesRole() As RecordRef
            Get
                Return Me.salesRoleField
            End Get
            Set
                Me.salesRoleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isPrimary() As Boolean
            Get
                Return Me.isPrimaryField
            End Get
            Set
                ' Nothing here stops several entries in one list from setting isPrimary to True.
                Me.isPrimaryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isPrimarySpecified() As Boolean
            Get
                Return Me.isPrimaryFieldSpecified
            End Get
            Set
                Me.isPrimaryFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contribution() As Double
            Get
                Return Me.contributionField
            End Get
            Set
                Me.contributionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property contributionSpecified() As Boolean
            Get
                ' The serializer reads this flag before writing contribution, and the deserializer
                ' sets it True when it reads one.
                Return Me.contributionFieldSpecified
            End Get
            Set
                Me.contributionFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class ReturnAuthorizationPartnersList
        
        ''' <summary>
        ''' ReturnAuthorizationPartnersList has the same shape as the sales team list: Partners
        ''' entries are written as repeated partners elements with no wrapper, plus the replaceAll
        ''' attribute.
        ''' </summary>
        Private partnersField() As Partners
        
        Private replaceAllField As Boolean
        
        Public Sub New()
            MyBase.New
            ' As in the sales team list, True here matches DefaultValue(True) on replaceAll, so a
            ' new partners list sends no replaceAll attribute.
            Me.replaceAllField = true
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("partners")>  _
        Public Property partners() As Partners()
            Get
                ' Returns the stored array itself, so entries changed in place alter what is sent.
                ' Nothing sends no partners elements.
                Return Me.partnersField
            End Get
            Set
                Me.partnersField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' The serializer reads this value and compares it with DefaultValue(True); only
                ' False is written out as an attribute.
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
End Namespace
