' Defines plain data classes for several accounting list records and their sub-lists, which
' XmlSerializer writes to and reads from SOAP elements in the accounting list namespace. Each
' class stores private fields behind pass-through properties with no logic, so what appears on the
' wire depends only on field values and the serialization attributes. Each value-type member has
' an XmlIgnore'd Specified flag: the value is sent only when the flag is True, and the flag is set
' when the value is received. Reference-type members are sent only when not Nothing. The three
' list classes wrap an array of line objects plus a replaceAll attribute that defaults to True.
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
    ''' Serializable lets runtime formatters copy every private field, Specified flags included.
    ''' DebuggerStepThrough makes the debugger step over these accessor bodies. XmlType places the
    ''' type in the accounting list namespace, so an element carrying this type in any other
    ''' namespace will not bind to this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class Nexus
        Inherits Record
        
        ''' <summary>
        ''' Country is an enum, so its zero default cannot be told apart from "not set".
        ''' XmlSerializer writes it only while countrySpecified is True. If country is assigned and
        ''' the flag stays False, no country element is sent.
        ''' </summary>
        Private countryField As Country
        
        ''' <summary>
        ''' Holds the flag that XmlSerializer checks before writing country and sets to True after
        ''' reading a country element. Because countrySpecified is XmlIgnore'd, the flag itself
        ''' never appears in the XML.
        ''' </summary>
        Private countryFieldSpecified As Boolean
        
        ''' <summary>
        ''' A reference type needs no Specified flag. Nothing means the element is omitted, and any
        ''' non-Nothing RecordRef is written as a nested element.
        ''' </summary>
        Private stateField As RecordRef
        
        ''' <summary>
        ''' The two tax agency references are independent fields. Setting one never fills or clears
        ''' the other, so each must be assigned separately.
        ''' </summary>
        Private taxAgencyField As RecordRef
        
        Private taxAgencyPstField As RecordRef
        
        Private taxCodeField As RecordRef
        
        ''' <summary>
        ''' For strings, Nothing and the empty string differ on the wire. Nothing omits the element,
        ''' while "" writes an empty description element that the receiver sees as present.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' The parent is held as a RecordRef rather than a Nexus object. Serializing it therefore
        ''' writes only the reference, never a nested nexus graph.
        ''' </summary>
        Private parentNexusField As RecordRef
        
        ''' <summary>
        ''' Example: with isInactive False and isInactiveSpecified False, nothing is sent. With the
        ''' flag set True, the element is written with the value false. Only the flag distinguishes
        ''' "unset" from "false".
        ''' </summary>
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' This Boolean is sent only while taxDateFromFulfillmentSpecified is True, like the other
        ''' value-type members.
        ''' </summary>
        Private taxDateFromFulfillmentField As Boolean
        
        Private taxDateFromFulfillmentFieldSpecified As Boolean
        
        ''' <summary>
        ''' This is serialized as an XML attribute on the record element, not as a child element.
        ''' When it is Nothing the attribute is left out, and an incoming element without the
        ''' attribute leaves this field Nothing.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' This is written as an attribute alongside internalId. The two are stored independently,
        ''' and either, both or neither may be present.
        ''' </summary>
        Private externalIdField As String
        
        '''<remarks/>
        Public Property country() As Country
            Get
                ' The getter returns the stored field directly. There is no defaulting and no
                ' copy.
                Return Me.countryField
            End Get
            Set
                ' The setter accepts any value without validation and does not touch
                ' countrySpecified. A caller who wants country sent must also set countrySpecified
                ' to True.
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property countrySpecified() As Boolean
            Get
                ' XmlSerializer finds this property by its name pattern. Renaming it, or the
                ' country property, breaks the pairing, and country would then be written
                ' unconditionally.
                Return Me.countryFieldSpecified
            End Get
            Set
                ' Setting the flag True while country still holds its default sends that default
                ' value. Assign country first, or together with the flag.
                Me.countryFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As RecordRef
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxAgency() As RecordRef
            Get
                Return Me.taxAgencyField
            End Get
            Set
                Me.taxAgencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxAgencyPst() As RecordRef
            Get
                Return Me.taxAgencyPstField
            End Get
            Set
                Me.taxAgencyPstField = value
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
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentNexus() As RecordRef
            Get
                Return Me.parentNexusField
            End Get
            Set
                Me.parentNexusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As Boolean
            Get
                ' This returns False both when the record is active and when the value was never
                ' received. Check isInactiveSpecified to tell the two apart.
                Return Me.isInactiveField
            End Get
            Set
                ' Like every setter here, this leaves the matching Specified flag unchanged.
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                ' After deserialization this is True only if the incoming element contained
                ' isInactive.
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxDateFromFulfillment() As Boolean
            Get
                Return Me.taxDateFromFulfillmentField
            End Get
            Set
                ' Setting this to True alone sends nothing unless taxDateFromFulfillmentSpecified
                ' is also True.
                Me.taxDateFromFulfillmentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxDateFromFulfillmentSpecified() As Boolean
            Get
                Return Me.taxDateFromFulfillmentFieldSpecified
            End Get
            Set
                Me.taxDateFromFulfillmentFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                ' Because of XmlAttribute, XmlSerializer reads and writes this as an attribute of
                ' the record element rather than as a child.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CostCategory
        Inherits Record
        
        ''' <summary>
        ''' CostCategory carries a name, an account reference, an enum cost type and an inactive
        ''' flag, plus the two identifier attributes. It applies the same Specified-flag rule to its
        ''' enum and Boolean members.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' This is a reference to another record. It is sent only when not Nothing.
        ''' </summary>
        Private accountField As RecordRef
        
        ''' <summary>
        ''' itemCostType is an enum whose zero default looks the same as "unset". It goes out only
        ''' when itemCostTypeSpecified is True.
        ''' </summary>
        Private itemCostTypeField As CostCategoryItemCostType
        
        Private itemCostTypeFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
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
        Public Property account() As RecordRef
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemCostType() As CostCategoryItemCostType
            Get
                Return Me.itemCostTypeField
            End Get
            Set
                ' The setter stores the value without checking it. itemCostTypeSpecified must be
                ' set separately for the value to be serialized.
                Me.itemCostTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property itemCostTypeSpecified() As Boolean
            Get
                ' XmlSerializer reads this flag before writing itemCostType and sets it after
                ' reading one.
                Return Me.itemCostTypeFieldSpecified
            End Get
            Set
                Me.itemCostTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                ' Setting isInactive here does not mark it for sending. isInactiveSpecified
                ' controls that.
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
                ' This is written as an attribute. A Nothing value omits the attribute.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class RevRecTemplateRecurrenceList
        
        ''' <summary>
        ''' The array is mapped with XmlElement, so each entry is written as a repeated
        ''' revRecTemplateRecurrence element directly inside the list element, with no extra
        ''' wrapper. A Nothing array and an empty array both produce no child elements.
        ''' </summary>
        Private revRecTemplateRecurrenceField() As RevRecTemplateRecurrence
        
        ''' <summary>
        ''' The True initializer must match DefaultValue(true). XmlSerializer omits the attribute
        ''' whenever the value equals the default. A reader that finds no attribute keeps the
        ''' initialized True, so the value survives a round trip. Without the initializer, a missing
        ''' attribute would read back as False.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("revRecTemplateRecurrence")>  _
        Public Property revRecTemplateRecurrence() As RevRecTemplateRecurrence()
            Get
                ' The getter returns the same array instance that is stored. Changing its elements
                ' changes what will be serialized.
                Return Me.revRecTemplateRecurrenceField
            End Get
            Set
                ' Arrays are reference types, so this keeps the caller's array rather than a copy.
                ' Later changes the caller makes to that array are also sent.
                Me.revRecTemplateRecurrenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Because of DefaultValue, True is never written. Only False produces a replaceAll
                ' attribute in the output.
                Return Me.replaceAllField
            End Get
            Set
                ' Example: setting False writes replaceAll="false" on the list element. Setting
                ' True, or never touching the property, writes no attribute at all.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class RevRecTemplateRecurrence
        
        ''' <summary>
        ''' The income account is a record reference. It is omitted when Nothing.
        ''' </summary>
        Private incomeaccountField As RecordRef
        
        ''' <summary>
        ''' periodOffset is a 64-bit Long. Its zero default is sent only when periodOffsetSpecified
        ''' is True, so an intended offset of 0 needs the flag set explicitly.
        ''' </summary>
        Private periodOffsetField As Long
        
        Private periodOffsetFieldSpecified As Boolean
        
        ''' <summary>
        ''' The amount is a String, not a number. The text is passed through exactly as given, with
        ''' no parsing, rounding or culture-based formatting in this class.
        ''' </summary>
        Private recamountField As String
        
        '''<remarks/>
        Public Property incomeaccount() As RecordRef
            Get
                Return Me.incomeaccountField
            End Get
            Set
                Me.incomeaccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property periodOffset() As Long
            Get
                Return Me.periodOffsetField
            End Get
            Set
                ' Any Long is accepted here, negative values included, and the Specified flag is
                ' not changed.
                Me.periodOffsetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodOffsetSpecified() As Boolean
            Get
                ' The serializer consults this flag before writing periodOffset and sets it when
                ' reading one.
                Return Me.periodOffsetFieldSpecified
            End Get
            Set
                Me.periodOffsetFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property recamount() As String
            Get
                ' The getter returns the raw text. Callers that need a number must parse it
                ' themselves.
                Return Me.recamountField
            End Get
            Set
                Me.recamountField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class RevRecSchedule
        Inherits Record
        
        ''' <summary>
        ''' RevRecSchedule combines a name, three enum settings, three Long counts, a Double amount,
        ''' an inactive flag and a nested recurrence list. Each value-type member has its own
        ''' Specified flag, and every flag is set independently.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' amortizationType is an enum. It is sent only while amortizationTypeSpecified is True,
        ''' and it is not tied to recurrenceType or recogIntervalSrc in this class.
        ''' </summary>
        Private amortizationTypeField As RevRecScheduleAmortizationType
        
        Private amortizationTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' recurrenceType is a separate enum with its own flag. Setting amortizationType does not
        ''' set this one.
        ''' </summary>
        Private recurrenceTypeField As RevRecScheduleRecurrenceType
        
        Private recurrenceTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' This enum is also gated by its own Specified flag. An unset flag means no element,
        ''' whatever the field holds.
        ''' </summary>
        Private recogIntervalSrcField As RevRecScheduleRecogIntervalSrc
        
        Private recogIntervalSrcFieldSpecified As Boolean
        
        ''' <summary>
        ''' amortizationPeriod is a Long with no range check. For example, a value of 12 with
        ''' amortizationPeriodSpecified True is sent as 12, and with the flag False it is not sent.
        ''' </summary>
        Private amortizationPeriodField As Long
        
        Private amortizationPeriodFieldSpecified As Boolean
        
        ''' <summary>
        ''' periodOffset and revRecOffset are distinct Long values with separate flags. Setting one
        ''' does not affect the other.
        ''' </summary>
        Private periodOffsetField As Long
        
        Private periodOffsetFieldSpecified As Boolean
        
        ''' <summary>
        ''' revRecOffset needs revRecOffsetSpecified True to be written, even when its value is
        ''' non-zero.
        ''' </summary>
        Private revRecOffsetField As Long
        
        Private revRecOffsetFieldSpecified As Boolean
        
        ''' <summary>
        ''' XmlSerializer writes a Double with invariant formatting, so 1234.5 goes out as "1234.5"
        ''' whatever the thread culture. An amount of 0 is sent only if initialAmountSpecified is
        ''' True.
        ''' </summary>
        Private initialAmountField As Double
        
        Private initialAmountFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' The recurrence list is a nested object. Nothing omits the element. A non-Nothing list
        ''' writes its own replaceAll attribute, which follows the default-True rule of that class.
        ''' </summary>
        Private recurrenceListField As RevRecScheduleRecurrenceList
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                ' The name is a String. Nothing omits it and "" sends an empty element.
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizationType() As RevRecScheduleAmortizationType
            Get
                Return Me.amortizationTypeField
            End Get
            Set
                Me.amortizationTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amortizationTypeSpecified() As Boolean
            Get
                Return Me.amortizationTypeFieldSpecified
            End Get
            Set
                Me.amortizationTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property recurrenceType() As RevRecScheduleRecurrenceType
            Get
                Return Me.recurrenceTypeField
            End Get
            Set
                Me.recurrenceTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property recurrenceTypeSpecified() As Boolean
            Get
                Return Me.recurrenceTypeFieldSpecified
            End Get
            Set
                Me.recurrenceTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property recogIntervalSrc() As RevRecScheduleRecogIntervalSrc
            Get
                Return Me.recogIntervalSrcField
            End Get
            Set
                Me.recogIntervalSrcField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property recogIntervalSrcSpecified() As Boolean
            Get
                Return Me.recogIntervalSrcFieldSpecified
            End Get
            Set
                Me.recogIntervalSrcFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizationPeriod() As Long
            Get
                Return Me.amortizationPeriodField
            End Get
            Set
                ' The setter stores the count without validation. Zero and negative values are
                ' accepted as given.
                Me.amortizationPeriodField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amortizationPeriodSpecified() As Boolean
            Get
                Return Me.amortizationPeriodFieldSpecified
            End Get
            Set
                Me.amortizationPeriodFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property periodOffset() As Long
            Get
                Return Me.periodOffsetField
            End Get
            Set
                Me.periodOffsetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodOffsetSpecified() As Boolean
            Get
                Return Me.periodOffsetFieldSpecified
            End Get
            Set
                Me.periodOffsetFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecOffset() As Long
            Get
                Return Me.revRecOffsetField
            End Get
            Set
                Me.revRecOffsetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecOffsetSpecified() As Boolean
            Get
                Return Me.revRecOffsetFieldSpecified
            End Get
            Set
                Me.revRecOffsetFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property initialAmount() As Double
            Get
                Return Me.initialAmountField
            End Get
            Set
                ' Assigning an amount does not mark it for sending. Set initialAmountSpecified as
                ' well.
                Me.initialAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property initialAmountSpecified() As Boolean
            Get
                Return Me.initialAmountFieldSpecified
            End Get
            Set
                Me.initialAmountFieldSpecified = value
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
        Public Property recurrenceList() As RevRecScheduleRecurrenceList
            Get
                ' The getter returns the stored list object itself. Changes made through it affect
                ' later serialization of this schedule.
                Return Me.recurrenceListField
            End Get
            Set
                Me.recurrenceListField = value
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class RevRecScheduleRecurrenceList
        
        ''' <summary>
        ''' Entries are written as repeated revRecScheduleRecurrence elements directly inside the
        ''' list, with no wrapper. Nothing and empty arrays both yield no children.
        ''' </summary>
        Private revRecScheduleRecurrenceField() As RevRecScheduleRecurrence
        
        ''' <summary>
        ''' As in the other lists, the True initializer pairs with DefaultValue(true). An omitted
        ''' attribute therefore reads back as True, and True is never written.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("revRecScheduleRecurrence")>  _
        Public Property revRecScheduleRecurrence() As RevRecScheduleRecurrence()
            Get
                Return Me.revRecScheduleRecurrenceField
            End Get
            Set
                Me.revRecScheduleRecurrenceField = value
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
                ' Only False leaves a trace in the XML. Example: replaceAll False produces
                ' replaceAll="false", while True produces nothing.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class RevRecScheduleRecurrence
        
        ''' <summary>
        ''' This has the same member shape as the template recurrence, but its XML type is distinct,
        ''' so an instance of one cannot be placed in the other's list.
        ''' </summary>
        Private incomeaccountField As RecordRef
        
        ''' <summary>
        ''' The Long offset is sent only when periodOffsetSpecified is True, which lets an explicit
        ''' 0 be told apart from "unset".
        ''' </summary>
        Private periodOffsetField As Long
        
        Private periodOffsetFieldSpecified As Boolean
        
        ''' <summary>
        ''' The amount is kept as raw text and passed through without numeric handling.
        ''' </summary>
        Private recamountField As String
        
        '''<remarks/>
        Public Property incomeaccount() As RecordRef
            Get
                Return Me.incomeaccountField
            End Get
            Set
                Me.incomeaccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property periodOffset() As Long
            Get
                Return Me.periodOffsetField
            End Get
            Set
                ' The setter accepts any Long and leaves periodOffsetSpecified as it was.
                Me.periodOffsetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodOffsetSpecified() As Boolean
            Get
                Return Me.periodOffsetFieldSpecified
            End Get
            Set
                Me.periodOffsetFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property recamount() As String
            Get
                Return Me.recamountField
            End Get
            Set
                Me.recamountField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class InventoryNumber
        Inherits Record
        
        ''' <summary>
        ''' VB names are case-insensitive, so this member matches the class name. Inside the class,
        ''' an unqualified InventoryNumber resolves to the property, so the type must be referred to
        ''' with qualification.
        ''' </summary>
        Private inventoryNumberField As String
        
        ''' <summary>
        ''' The item is a record reference. It is omitted when Nothing.
        ''' </summary>
        Private itemField As RecordRef
        
        ''' <summary>
        ''' status and units are free-text Strings with no validation. Nothing omits the element and
        ''' "" sends an empty one.
        ''' </summary>
        Private statusField As String
        
        Private unitsField As String
        
        ''' <summary>
        ''' expirationDate is a Date, sent only while expirationDateSpecified is True. XmlSerializer
        ''' writes it as xs:dateTime, and the value's Kind decides whether a UTC marker, a local
        ''' offset or no offset is included.
        ''' </summary>
        Private expirationDateField As Date
        
        Private expirationDateFieldSpecified As Boolean
        
        Private memoField As String
        
        ''' <summary>
        ''' The locations list is a nested object and is omitted when Nothing.
        ''' </summary>
        Private locationsListField As InventoryNumberLocationsList
        
        ''' <summary>
        ''' XmlArrayItem gives this array a customFieldList wrapper element whose customField
        ''' children are in the core platform namespace, not the accounting one. A Nothing array
        ''' omits the wrapper, while an empty array writes an empty wrapper.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property inventoryNumber() As String
            Get
                Return Me.inventoryNumberField
            End Get
            Set
                Me.inventoryNumberField = value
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
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property units() As String
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expirationDate() As Date
            Get
                Return Me.expirationDateField
            End Get
            Set
                ' Setting a date does not mark it for sending. expirationDateSpecified must also
                ' be True.
                Me.expirationDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expirationDateSpecified() As Boolean
            Get
                ' After reading, this flag shows whether the incoming record carried an expiration
                ' date. Without it, the field holds the default Date value.
                Return Me.expirationDateFieldSpecified
            End Get
            Set
                Me.expirationDateFieldSpecified = value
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
        Public Property locationsList() As InventoryNumberLocationsList
            Get
                Return Me.locationsListField
            End Get
            Set
                Me.locationsListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                ' The caller's array is stored by reference, so later edits to it are serialized
                ' too.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class InventoryNumberLocationsList
        
        ''' <summary>
        ''' Each entry is written as a repeated locations element directly inside the list element,
        ''' with no wrapper.
        ''' </summary>
        Private locationsField() As InventoryNumberLocations
        
        ''' <summary>
        ''' The True initializer pairs with DefaultValue(true), so an omitted attribute reads back
        ''' as True and True is never written out.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("locations")>  _
        Public Property locations() As InventoryNumberLocations()
            Get
                Return Me.locationsField
            End Get
            Set
                Me.locationsField = value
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
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PricingGroup
        Inherits Record
        
        ''' <summary>
        ''' PricingGroup holds a name, an inactive flag with its Specified companion, and the two
        ''' identifier attributes.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' isInactive is sent only while isInactiveSpecified is True, so False and "unset" differ
        ''' only by the flag.
        ''' </summary>
        Private isInactiveField As Boolean
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class BudgetCategory
        Inherits Record
        
        ''' <summary>
        ''' BudgetCategory holds a name, two gated Booleans and a single identifier attribute.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' budgetType is a Boolean despite its name. Like the other value types, it is written only
        ''' while budgetTypeSpecified is True.
        ''' </summary>
        Private budgetTypeField As Boolean
        
        Private budgetTypeFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' This class declares only internalId as an attribute member. It has no externalId
        ''' property of its own.
        ''' </summary>
        Private internalIdField As String
        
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
        Public Property budgetType() As Boolean
            Get
                Return Me.budgetTypeField
            End Get
            Set
                ' The setter leaves budgetTypeSpecified unchanged. Both must be set for a value to
                ' be sent.
                Me.budgetTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property budgetTypeSpecified() As Boolean
            Get
                Return Me.budgetTypeFieldSpecified
            End Get
            Set
                Me.budgetTypeFieldSpecified = value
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
                ' The identifier is written as an attribute when not Nothing and omitted
                ' otherwise.
                Me.internalIdField = value
            End Set
        End Property
    End Class
    
End Namespace
