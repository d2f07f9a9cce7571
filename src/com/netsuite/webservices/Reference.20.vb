' Defines plain data holders that XmlSerializer maps to and from the marketing lists schema
' namespace: a promotion code record with currency, item and partner sublists, a campaign response
' record with a response history sublist, and several small campaign lookup records. The top-level
' classes inherit Record and carry internalId and externalId as XML attributes rather than child
' elements. The sublist wrappers hold a repeated child array plus a replaceAll attribute that
' their constructors set to True. No member does more than store a value, so behaviour comes from
' the serialization attributes and from pairing every value-typed element property (Boolean, Long,
' Double, Date and the like) with an XmlIgnore'd Specified flag that the caller must set for the
' element to be written. Option Strict Off lets this file use implicit narrowing conversions and
' late binding, while Option Explicit On still requires every variable to be declared.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PromotionCode
        Inherits Record
        
        ''' <summary>
        ''' Reference-typed backing fields such as this RecordRef need no Specified companion,
        ''' because XmlSerializer writes nothing for a null object reference and leaves the field
        ''' null when the element is absent on read.
        ''' </summary>
        Private implementationField As RecordRef
        
        Private customFormField As RecordRef
        
        ''' <summary>
        ''' Being value-typed, this field cannot be null, so on a new instance it holds the type's
        ''' default value; whether it goes on the wire is decided only by useTypeFieldSpecified
        ''' below.
        ''' </summary>
        Private useTypeField As PromotionCodeUseType
        
        ''' <summary>
        ''' Read by XmlSerializer through the useTypeSpecified property: True writes the useType
        ''' element, False leaves it out entirely. On deserialization the serializer sets it to True
        ''' when the element was present, so a caller can tell "sent as default" apart from "not
        ''' sent".
        ''' </summary>
        Private useTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Boolean cannot express "not sent" on its own, since False is both the default and a
        ''' real value; displayLineDiscountsFieldSpecified carries that third state.
        ''' </summary>
        Private displayLineDiscountsField As Boolean
        
        ''' <summary>
        ''' Example: displayLineDiscounts = False with this flag False emits nothing, while the same
        ''' False with this flag True emits an explicit false element, which a receiving service can
        ''' treat as an instruction rather than an omission.
        ''' </summary>
        Private displayLineDiscountsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Strings are references, so a null code is simply omitted from the XML; there is no
        ''' Specified flag for it.
        ''' </summary>
        Private codeField As String
        
        ''' <summary>
        ''' Held as free text; nothing in this class checks it against code, and both may be set at
        ''' once.
        ''' </summary>
        Private codePatternField As String
        
        ''' <summary>
        ''' A 64-bit count; the setter accepts any Long, including zero or negative values, with no
        ''' range check here.
        ''' </summary>
        Private numberToGenerateField As Long
        
        ''' <summary>
        ''' Must be set to True alongside numberToGenerate, otherwise a count of, say, 100 stays in
        ''' memory but never reaches the XML.
        ''' </summary>
        Private numberToGenerateFieldSpecified As Boolean
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Because the property carries XmlArrayItem, this array is written wrapped: a locationList
        ''' element holding one recordRef child per entry, in the core platform namespace rather
        ''' than the marketing one. A null array writes no wrapper at all.
        ''' </summary>
        Private locationListField() As RecordRef
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' A single referenced record; null leaves the discount element out.
        ''' </summary>
        Private discountField As RecordRef
        
        ''' <summary>
        ''' Kept as a String rather than a number, so XmlSerializer passes the text through
        ''' unchanged and does no numeric parsing or formatting of it.
        ''' </summary>
        Private rateField As String
        
        ''' <summary>
        ''' A Boolean despite the name; its meaning is whatever the schema assigns to true and
        ''' false, and this class applies neither.
        ''' </summary>
        Private discountTypeField As Boolean
        
        ''' <summary>
        ''' Same three-state pattern as the other Specified flags: unset means the discountType
        ''' element is omitted regardless of the Boolean's value.
        ''' </summary>
        Private discountTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds an enumeration-like value of PromotionCodeApplyDiscountTo; as a value type it
        ''' always has some value, so emission depends on applyDiscountToFieldSpecified.
        ''' </summary>
        Private applyDiscountToField As PromotionCodeApplyDiscountTo
        
        ''' <summary>
        ''' Without this set to True, assigning applyDiscountTo has no effect on the serialized
        ''' request.
        ''' </summary>
        Private applyDiscountToFieldSpecified As Boolean
        
        ''' <summary>
        ''' Null when no free shipping method is referenced; no Specified flag is needed for a
        ''' reference.
        ''' </summary>
        Private freeShipMethodField As RecordRef
        
        ''' <summary>
        ''' Stored as Double, so amounts are binary floating point and may not hold decimal cents
        ''' exactly, for example 0.1 is approximated.
        ''' </summary>
        Private minimumOrderAmountField As Double
        
        ''' <summary>
        ''' Example: minimumOrderAmount = 25.0 with this flag False serializes no minimumOrderAmount
        ''' element; setting the flag True writes the 25 value.
        ''' </summary>
        Private minimumOrderAmountFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Date value type; an unset Date holds the default value, and only
        ''' startDateFieldSpecified stops that default from being sent as a real start date.
        ''' </summary>
        Private startDateField As Date
        
        ''' <summary>
        ''' Both date flags are independent, so a start date can be sent without an end date and
        ''' vice versa.
        ''' </summary>
        Private startDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing in this class checks that endDate falls after startDate; any ordering is left to
        ''' the receiving service.
        ''' </summary>
        Private endDateField As Date
        
        ''' <summary>
        ''' Set True only when endDate should be written; False omits the element even if endDate
        ''' holds a value.
        ''' </summary>
        Private endDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Another three-state Boolean: value plus isPublicFieldSpecified.
        ''' </summary>
        Private isPublicField As Boolean
        
        ''' <summary>
        ''' Controls whether isPublic is written; read by XmlSerializer, not by any code in this
        ''' file.
        ''' </summary>
        Private isPublicFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike locationList, this sublist is an object wrapper, so besides its currency entries
        ''' it can carry the replaceAll attribute that tells the receiver whether the list replaces
        ''' or merges.
        ''' </summary>
        Private currencyListField As PromotionCodeCurrencyList
        
        ''' <summary>
        ''' Paired with excludeItemsFieldSpecified; the Boolean alone cannot signal omission.
        ''' </summary>
        Private excludeItemsField As Boolean
        
        ''' <summary>
        ''' Must be True for excludeItems to appear in the XML.
        ''' </summary>
        Private excludeItemsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Null omits the name element.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Wrapper object for item references; null omits the whole itemsList element, which is
        ''' different from sending a wrapper with no items.
        ''' </summary>
        Private itemsListField As PromotionCodeItemsList
        
        ''' <summary>
        ''' Same wrapper pattern as itemsList, carrying partner entries and a replaceAll flag.
        ''' </summary>
        Private partnersListField As PromotionCodePartnersList
        
        ''' <summary>
        ''' Written as a customFieldList wrapper with one customField child per entry in the core
        ''' platform namespace, as declared on the property.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' Serialized as an XML attribute on the record element, not as a child element, because
        ''' the property carries XmlAttribute.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' Also an attribute; null omits it. Nothing here ties it to internalId, so either, both or
        ''' neither may be set.
        ''' </summary>
        Private externalIdField As String
        
        '''<remarks/>
        Public Property implementation() As RecordRef
            Get
                ' Returns the stored reference itself; no copy is made here, and no lookup or
                ' validation happens in either accessor.
                Return Me.implementationField
            End Get
            Set
                ' Plain assignment; null is accepted and means the element will be omitted.
                Me.implementationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customForm() As RecordRef
            Get
                ' Returns whatever was last assigned or deserialized, or Nothing if neither
                ' happened.
                Return Me.customFormField
            End Get
            Set
                Me.customFormField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property useType() As PromotionCodeUseType
            Get
                ' Returns the stored value even when useTypeSpecified is False, so reading it does
                ' not reveal whether it was actually sent or received.
                Return Me.useTypeField
            End Get
            Set
                ' Setting the value does not touch useTypeFieldSpecified; callers must set
                ' useTypeSpecified = True as a separate step or the value is silently dropped on
                ' serialization.
                Me.useTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property useTypeSpecified() As Boolean
            Get
                Return Me.useTypeFieldSpecified
            End Get
            Set
                ' Setting this to False after assigning a value suppresses the element without
                ' clearing the stored value.
                Me.useTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property displayLineDiscounts() As Boolean
            Get
                Return Me.displayLineDiscountsField
            End Get
            Set
                ' Independent of displayLineDiscountsSpecified, like every value setter in this
                ' file.
                Me.displayLineDiscountsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property displayLineDiscountsSpecified() As Boolean
            Get
                ' XmlIgnore on this property keeps the flag itself out of the XML; it only steers
                ' whether displayLineDiscounts is written.
                Return Me.displayLineDiscountsFieldSpecified
            End Get
            Set
                Me.displayLineDiscountsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property code() As String
            Get
                Return Me.codeField
            End Get
            Set
                ' No trimming or format check; the string is stored exactly as given.
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property codePattern() As String
            Get
                Return Me.codePatternField
            End Get
            Set
                ' Stored verbatim; any pattern syntax is interpreted elsewhere, not here.
                Me.codePatternField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property numberToGenerate() As Long
            Get
                Return Me.numberToGenerateField
            End Get
            Set
                ' Stores the count only; pair with numberToGenerateSpecified = True to send it.
                Me.numberToGenerateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numberToGenerateSpecified() As Boolean
            Get
                Return Me.numberToGenerateFieldSpecified
            End Get
            Set
                ' XmlSerializer sets this to True when numberToGenerate was present in incoming
                ' XML.
                Me.numberToGenerateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                ' Null or any text is accepted.
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property locationList() As RecordRef()
            Get
                ' Returns the array itself, so changing an element of the returned array changes
                ' this record's list too.
                Return Me.locationListField
            End Get
            Set
                ' Replaces the whole array reference; assigning Nothing removes the locationList
                ' wrapper from output.
                Me.locationListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Value setter; does not change isInactiveSpecified.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                ' True writes isInactive even when its value is False, which is how an explicit
                ' false is sent.
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discount() As RecordRef
            Get
                Return Me.discountField
            End Get
            Set
                ' Plain reference assignment.
                Me.discountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property rate() As String
            Get
                Return Me.rateField
            End Get
            Set
                ' No conversion is applied; the text is sent as stored.
                Me.rateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property discountType() As Boolean
            Get
                Return Me.discountTypeField
            End Get
            Set
                ' Sets the Boolean only; discountTypeSpecified decides emission.
                Me.discountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property discountTypeSpecified() As Boolean
            Get
                Return Me.discountTypeFieldSpecified
            End Get
            Set
                ' Read by XmlSerializer to include or skip discountType.
                Me.discountTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property applyDiscountTo() As PromotionCodeApplyDiscountTo
            Get
                Return Me.applyDiscountToField
            End Get
            Set
                ' Assigning here without applyDiscountToSpecified = True leaves the element out.
                Me.applyDiscountToField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applyDiscountToSpecified() As Boolean
            Get
                Return Me.applyDiscountToFieldSpecified
            End Get
            Set
                ' Set to True by the serializer when applyDiscountTo arrives in incoming XML.
                Me.applyDiscountToFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property freeShipMethod() As RecordRef
            Get
                Return Me.freeShipMethodField
            End Get
            Set
                ' Null omits freeShipMethod.
                Me.freeShipMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property minimumOrderAmount() As Double
            Get
                Return Me.minimumOrderAmountField
            End Get
            Set
                ' Accepts any Double, including negative values and NaN; no range check in this
                ' class.
                Me.minimumOrderAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property minimumOrderAmountSpecified() As Boolean
            Get
                Return Me.minimumOrderAmountFieldSpecified
            End Get
            Set
                ' Must accompany minimumOrderAmount for the amount to be serialized.
                Me.minimumOrderAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                ' Stores the Date as given; XmlSerializer writes a DateTime as an xs:dateTime
                ' value when startDateSpecified is True.
                Me.startDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property startDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set
                ' Gate for startDate output; False drops the element.
                Me.startDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property endDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set
                ' Stores the end Date; pair with endDateSpecified.
                Me.endDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property endDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set
                ' Gate for endDate output.
                Me.endDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isPublic() As Boolean
            Get
                Return Me.isPublicField
            End Get
            Set
                ' Value setter only.
                Me.isPublicField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isPublicSpecified() As Boolean
            Get
                Return Me.isPublicFieldSpecified
            End Get
            Set
                ' Gate for isPublic output.
                Me.isPublicFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currencyList() As PromotionCodeCurrencyList
            Get
                Return Me.currencyListField
            End Get
            Set
                ' Replacing the wrapper also replaces its replaceAll setting, since the flag lives
                ' on the wrapper object.
                Me.currencyListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property excludeItems() As Boolean
            Get
                Return Me.excludeItemsField
            End Get
            Set
                ' Value setter only; excludeItemsSpecified still decides whether it is sent.
                Me.excludeItemsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property excludeItemsSpecified() As Boolean
            Get
                Return Me.excludeItemsFieldSpecified
            End Get
            Set
                ' Gate for excludeItems output.
                Me.excludeItemsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                ' Plain assignment; null omits the element.
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemsList() As PromotionCodeItemsList
            Get
                Return Me.itemsListField
            End Get
            Set
                ' Null removes the itemsList element from output entirely.
                Me.itemsListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property partnersList() As PromotionCodePartnersList
            Get
                Return Me.partnersListField
            End Get
            Set
                ' Null removes the partnersList element from output entirely.
                Me.partnersListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                ' Replaces the array reference; entries are serialized in array order.
                Me.customFieldListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                ' Written as the internalId attribute; null omits the attribute.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                ' Written as the externalId attribute; null omits the attribute.
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PromotionCodeCurrencyList
        
        ''' <summary>
        ''' With XmlElement("currency") on the property, entries are written unwrapped: each one
        ''' becomes a currency element directly inside currencyList, with no extra array wrapper. A
        ''' null array writes no currency elements.
        ''' </summary>
        Private currencyField() As PromotionCodeCurrency
        
        ''' <summary>
        ''' Serialized as an attribute on the currencyList element; its value tells the receiver
        ''' whether the listed entries replace the existing list.
        ''' </summary>
        Private replaceAllField As Boolean
        
        ''' <summary>
        ''' XmlSerializer calls this parameterless constructor when reading, so a currencyList
        ''' element without a replaceAll attribute ends up with True.
        ''' </summary>
        Public Sub New()
            ' No base type is declared, so this calls the Object constructor.
            MyBase.New
            ' Must stay in step with DefaultValue(true) on the property: XmlSerializer omits the
            ' attribute when the value equals that default, so True is never written and only
            ' replaceAll="false" appears. If the constructor started at False, an omitted
            ' attribute would read back differently from what was meant.
            Me.replaceAllField = true
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("currency")>  _
        Public Property currency() As PromotionCodeCurrency()
            Get
                Return Me.currencyField
            End Get
            Set
                ' Array order is preserved in the output.
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                ' Setting False makes the serializer write replaceAll="false"; setting True writes
                ' no attribute, relying on the default.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PromotionCodeCurrency
        
        ''' <summary>
        ''' The currency this entry applies to; null omits it.
        ''' </summary>
        Private currencyField As RecordRef
        
        ''' <summary>
        ''' Per-currency threshold, separate from PromotionCode.minimumOrderAmount; nothing here
        ''' reconciles the two.
        ''' </summary>
        Private minimumOrderAmountField As Double
        
        ''' <summary>
        ''' Same three-state rule: the amount is sent only when this is True.
        ''' </summary>
        Private minimumOrderAmountFieldSpecified As Boolean
        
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
        Public Property minimumOrderAmount() As Double
            Get
                Return Me.minimumOrderAmountField
            End Get
            Set
                ' Value only; set minimumOrderAmountSpecified as well to send it.
                Me.minimumOrderAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property minimumOrderAmountSpecified() As Boolean
            Get
                Return Me.minimumOrderAmountFieldSpecified
            End Get
            Set
                ' Gate for this entry's minimumOrderAmount element.
                Me.minimumOrderAmountFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PromotionCodeItemsList
        
        ''' <summary>
        ''' Written as repeated items elements directly inside itemsList, because the property uses
        ''' XmlElement instead of XmlArrayItem.
        ''' </summary>
        Private itemsField() As PromotionCodeItems
        
        ''' <summary>
        ''' Attribute on the itemsList element, defaulting to True.
        ''' </summary>
        Private replaceAllField As Boolean
        
        ''' <summary>
        ''' Runs on construction and on deserialization, so replaceAll starts True in both cases.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Matches the DefaultValue(true) on replaceAll, so the default value is never written
            ' out and an absent attribute reads back as True.
            Me.replaceAllField = true
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("items")>  _
        Public Property items() As PromotionCodeItems()
            Get
                Return Me.itemsField
            End Get
            Set
                ' Replaces the array reference; Nothing writes no items elements.
                Me.itemsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                ' False is the only value that appears as an attribute in the output.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PromotionCodeItems
        
        ''' <summary>
        ''' Each entry wraps a single item reference; a null item omits the item element inside that
        ''' entry.
        ''' </summary>
        Private itemField As RecordRef
        
        '''<remarks/>
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                ' Plain reference assignment.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PromotionCodePartnersList
        
        ''' <summary>
        ''' Repeated partners elements directly under partnersList, one per array entry.
        ''' </summary>
        Private partnersField() As PromotionCodePartners
        
        ''' <summary>
        ''' Attribute on partnersList, defaulting to True.
        ''' </summary>
        Private replaceAllField As Boolean
        
        ''' <summary>
        ''' Gives replaceAll its True starting value for both new and deserialized instances.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Kept equal to the DefaultValue(true) on the property so an omitted attribute and a
            ' fresh object agree.
            Me.replaceAllField = true
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("partners")>  _
        Public Property partners() As PromotionCodePartners()
            Get
                Return Me.partnersField
            End Get
            Set
                ' Array reference is stored as given.
                Me.partnersField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                ' Setting False makes replaceAll="false" appear in the output.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PromotionCodePartners
        
        ''' <summary>
        ''' Reference to the partner for this entry; null omits it.
        ''' </summary>
        Private partnerField As RecordRef
        
        ''' <summary>
        ''' A per-partner code string, stored separately from PromotionCode.code; nothing here
        ''' relates the two.
        ''' </summary>
        Private codeField As String
        
        '''<remarks/>
        Public Property partner() As RecordRef
            Get
                Return Me.partnerField
            End Get
            Set
                ' Plain assignment.
                Me.partnerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property code() As String
            Get
                Return Me.codeField
            End Get
            Set
                ' Stored verbatim.
                Me.codeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignSubscription
        Inherits Record
        
        ''' <summary>
        ''' Null omits name.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Null omits description.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Three-state Boolean with subscribedByDefaultFieldSpecified.
        ''' </summary>
        Private subscribedByDefaultField As Boolean
        
        ''' <summary>
        ''' Must be True for subscribedByDefault to be sent.
        ''' </summary>
        Private subscribedByDefaultFieldSpecified As Boolean
        
        ''' <summary>
        ''' Independent of subscribedByDefault; nothing in this class stops both from being True at
        ''' once.
        ''' </summary>
        Private unsubscribedField As Boolean
        
        ''' <summary>
        ''' Gate for unsubscribed output.
        ''' </summary>
        Private unsubscribedFieldSpecified As Boolean
        
        ''' <summary>
        ''' Separate string from name; neither is derived from the other here.
        ''' </summary>
        Private externalNameField As String
        
        ''' <summary>
        ''' Separate string from description, stored and sent as given.
        ''' </summary>
        Private externalDescriptionField As String
        
        ''' <summary>
        ''' Same isInactive pattern as the other records in this file.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' Gate for isInactive output.
        ''' </summary>
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        Public Property subscribedByDefault() As Boolean
            Get
                Return Me.subscribedByDefaultField
            End Get
            Set
                ' Value only; pair with subscribedByDefaultSpecified.
                Me.subscribedByDefaultField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property subscribedByDefaultSpecified() As Boolean
            Get
                Return Me.subscribedByDefaultFieldSpecified
            End Get
            Set
                Me.subscribedByDefaultFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unsubscribed() As Boolean
            Get
                Return Me.unsubscribedField
            End Get
            Set
                ' Value only; pair with unsubscribedSpecified.
                Me.unsubscribedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unsubscribedSpecified() As Boolean
            Get
                Return Me.unsubscribedFieldSpecified
            End Get
            Set
                Me.unsubscribedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalName() As String
            Get
                Return Me.externalNameField
            End Get
            Set
                Me.externalNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalDescription() As String
            Get
                Return Me.externalDescriptionField
            End Get
            Set
                Me.externalDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Value only; pair with isInactiveSpecified.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                ' True sends isInactive even when False, which lets an explicit reactivation be
                ' expressed.
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignVertical
        Inherits Record
        
        ''' <summary>
        ''' Same shape as CampaignOffer, CampaignSearchEngine, CampaignFamily and CampaignAudience:
        ''' name, description, isInactive with its flag, and the two id attributes.
        ''' </summary>
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Three-state Boolean with isInactiveFieldSpecified.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' Gate for isInactive output.
        ''' </summary>
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Value only; isInactiveSpecified decides emission.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignResponse
        Inherits Record
        
        ''' <summary>
        ''' Reference to the entity that responded; null omits it.
        ''' </summary>
        Private entityField As RecordRef
        
        ''' <summary>
        ''' Reference fields here are each optional and independent; none is required by this class.
        ''' </summary>
        Private leadSourceField As RecordRef
        
        ''' <summary>
        ''' Null omits campaignEvent.
        ''' </summary>
        Private campaignEventField As RecordRef
        
        ''' <summary>
        ''' A Date value type, typed as Date here, unlike the String responseDate on
        ''' CampaignResponseResponses.
        ''' </summary>
        Private campaignResponseDateField As Date
        
        ''' <summary>
        ''' Gate for campaignResponseDate; without it a Date left at its default value would not be
        ''' sent.
        ''' </summary>
        Private campaignResponseDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held as free text rather than a reference.
        ''' </summary>
        Private channelField As String
        
        ''' <summary>
        ''' Value-typed field whose emission depends on responseFieldSpecified.
        ''' </summary>
        Private responseField As CampaignResponseResponse
        
        ''' <summary>
        ''' Must be True for response to appear in the XML.
        ''' </summary>
        Private responseFieldSpecified As Boolean
        
        ''' <summary>
        ''' Null omits note.
        ''' </summary>
        Private noteField As String
        
        ''' <summary>
        ''' Wrapper for the response history sublist; null omits the whole responsesList element.
        ''' </summary>
        Private responsesListField As CampaignResponseResponsesList
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private externalIdField As String
        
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
        Public Property leadSource() As RecordRef
            Get
                Return Me.leadSourceField
            End Get
            Set
                Me.leadSourceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property campaignEvent() As RecordRef
            Get
                Return Me.campaignEventField
            End Get
            Set
                Me.campaignEventField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property campaignResponseDate() As Date
            Get
                Return Me.campaignResponseDateField
            End Get
            Set
                ' Stores the Date only; set campaignResponseDateSpecified as well to send it.
                Me.campaignResponseDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property campaignResponseDateSpecified() As Boolean
            Get
                Return Me.campaignResponseDateFieldSpecified
            End Get
            Set
                Me.campaignResponseDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property channel() As String
            Get
                Return Me.channelField
            End Get
            Set
                Me.channelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property response() As CampaignResponseResponse
            Get
                Return Me.responseField
            End Get
            Set
                ' Value only; set responseSpecified to send it.
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property responseSpecified() As Boolean
            Get
                Return Me.responseFieldSpecified
            End Get
            Set
                Me.responseFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property responsesList() As CampaignResponseResponsesList
            Get
                Return Me.responsesListField
            End Get
            Set
                ' Replacing the wrapper also replaces its replaceAll flag.
                Me.responsesListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignResponseResponsesList
        
        ''' <summary>
        ''' Written as repeated responses elements directly under responsesList, one per array
        ''' entry.
        ''' </summary>
        Private responsesField() As CampaignResponseResponses
        
        ''' <summary>
        ''' Attribute on responsesList, defaulting to True.
        ''' </summary>
        Private replaceAllField As Boolean
        
        ''' <summary>
        ''' Gives replaceAll its True starting value on construction and deserialization alike.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Matches DefaultValue(true), so True is never written and an absent attribute reads
            ' back as True.
            Me.replaceAllField = true
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("responses")>  _
        Public Property responses() As CampaignResponseResponses()
            Get
                Return Me.responsesField
            End Get
            Set
                ' Array reference is stored as given.
                Me.responsesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                ' Setting False makes replaceAll="false" appear in the output.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignResponseResponses
        
        ''' <summary>
        ''' Every field in this entry is a String, so null omits it and no Specified flags exist
        ''' here.
        ''' </summary>
        Private responseField As String
        
        ''' <summary>
        ''' A String, not a Date: the serializer passes the text through unchanged, so any date
        ''' format is whatever the caller or the service supplies.
        ''' </summary>
        Private responseDateField As String
        
        ''' <summary>
        ''' Free text, stored and sent as given.
        ''' </summary>
        Private authorField As String
        
        ''' <summary>
        ''' Free text, stored and sent as given.
        ''' </summary>
        Private noteField As String
        
        '''<remarks/>
        Public Property response() As String
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property responseDate() As String
            Get
                Return Me.responseDateField
            End Get
            Set
                ' No parsing or format check happens on assignment.
                Me.responseDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property author() As String
            Get
                Return Me.authorField
            End Get
            Set
                Me.authorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignOffer
        Inherits Record
        
        ''' <summary>
        ''' Null omits name.
        ''' </summary>
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Three-state Boolean with isInactiveFieldSpecified.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' Gate for isInactive output.
        ''' </summary>
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Value only; isInactiveSpecified decides emission.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignChannel
        Inherits Record
        
        ''' <summary>
        ''' Null omits name.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Value-typed field of CampaignChannelEventType; always holds some value, so
        ''' eventTypeFieldSpecified decides whether it is sent.
        ''' </summary>
        Private eventTypeField As CampaignChannelEventType
        
        ''' <summary>
        ''' Must be True for eventType to be written.
        ''' </summary>
        Private eventTypeFieldSpecified As Boolean
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Three-state Boolean with isInactiveFieldSpecified.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' Gate for isInactive output.
        ''' </summary>
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eventType() As CampaignChannelEventType
            Get
                Return Me.eventTypeField
            End Get
            Set
                ' Value only; eventTypeSpecified must also be set to send it.
                Me.eventTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eventTypeSpecified() As Boolean
            Get
                Return Me.eventTypeFieldSpecified
            End Get
            Set
                ' Set to True by the serializer when eventType arrives in incoming XML.
                Me.eventTypeFieldSpecified = value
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
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignSearchEngine
        Inherits Record
        
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Three-state Boolean with isInactiveFieldSpecified.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' Gate for isInactive output.
        ''' </summary>
        Private isInactiveFieldSpecified As Boolean
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Value only; isInactiveSpecified decides emission.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignFamily
        Inherits Record
        
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Three-state Boolean with isInactiveFieldSpecified.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' Gate for isInactive output.
        ''' </summary>
        Private isInactiveFieldSpecified As Boolean
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Value only; isInactiveSpecified decides emission.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignAudience
        Inherits Record
        
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Three-state Boolean with isInactiveFieldSpecified.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' Gate for isInactive output.
        ''' </summary>
        Private isInactiveFieldSpecified As Boolean
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Value only; isInactiveSpecified decides emission.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class CampaignCategory
        Inherits Record
        
        ''' <summary>
        ''' Null omits name.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Reference to another record used as the parent; null omits it.
        ''' </summary>
        Private parentField As RecordRef
        
        ''' <summary>
        ''' Optional reference; independent of parent.
        ''' </summary>
        Private leadSourceField As RecordRef
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Three-state Boolean with isexternalFieldSpecified; the lower-case spelling is also the
        ''' XML element name, since no XmlElement attribute renames it.
        ''' </summary>
        Private isexternalField As Boolean
        
        ''' <summary>
        ''' Must be True for isexternal to be written.
        ''' </summary>
        Private isexternalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Three-state Boolean with isInactiveFieldSpecified.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' Gate for isInactive output.
        ''' </summary>
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' XML attribute on the record element.
        ''' </summary>
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parent() As RecordRef
            Get
                Return Me.parentField
            End Get
            Set
                ' Plain reference assignment; null leaves the parent out.
                Me.parentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property leadSource() As RecordRef
            Get
                Return Me.leadSourceField
            End Get
            Set
                Me.leadSourceField = value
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
        Public Property isexternal() As Boolean
            Get
                Return Me.isexternalField
            End Get
            Set
                ' Value only; isexternalSpecified decides emission.
                Me.isexternalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isexternalSpecified() As Boolean
            Get
                Return Me.isexternalFieldSpecified
            End Get
            Set
                ' Set to True by the serializer when isexternal is present in incoming XML.
                Me.isexternalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Value only; isInactiveSpecified decides emission.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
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
                Return Me.externalIdField
            End Get
            Set
                ' Plain assignment; null omits the externalId attribute.
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
End Namespace
