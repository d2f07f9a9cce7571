' Declares XML-serializable data types for shipment line items, inventory detail and assignment
' entries, typed custom field references, purchase requisition records and the requisition item
' list. Each type is mapped by XmlTypeAttribute to one of three schema namespaces. Every property
' shown is a plain accessor over a private backing field, so the classes only hold state, and
' XmlSerializer reads and writes them through the public properties. Value-typed members of the
' line and record classes are paired with a Boolean XxxSpecified property that decides whether the
' element is written, while the custom field subclasses and the replaceAll flags rely on other
' rules. Data nests from a shipment line to an InventoryDetail, then an InventoryAssignmentList,
' then InventoryAssignment entries; a requisition holds item, expense and accounting lists plus an
' array of CustomFieldRef subclasses chosen at run time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class InboundShipmentItems
        
        ''' <summary>
        ''' Backing store for id. A Long starts at 0, and 0 cannot be told apart from a real value,
        ''' so presence is tracked separately by idFieldSpecified.
        ''' </summary>
        Private idField As Long
        
        ''' <summary>
        ''' XmlSerializer reads this flag through idSpecified. When it is False the id element is
        ''' left out of the XML even if idField holds a number, and when an id element is parsed on
        ''' reading it becomes True. Set it to True together with id, or the assignment is silently
        ''' not sent.
        ''' </summary>
        Private idFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference-typed members such as this RecordRef need no Specified flag: a Nothing value
        ''' makes XmlSerializer omit the element, and an absent element leaves the field Nothing
        ''' after reading.
        ''' </summary>
        Private purchaseOrderField As RecordRef
        
        Private shipmentItemField As RecordRef
        
        Private shipmentItemDescriptionField As String
        
        ''' <summary>
        ''' poVendor is plain text, while purchaseOrder and shipmentItem above are RecordRef
        ''' objects, so callers fill them in different shapes.
        ''' </summary>
        Private poVendorField As String
        
        Private receivingLocationField As RecordRef
        
        ''' <summary>
        ''' Quantities are Double, so fractional amounts round-trip as numeric text. Because 0.0 is
        ''' a legal quantity, presence is tracked by quantityReceivedFieldSpecified and not by the
        ''' number itself.
        ''' </summary>
        Private quantityReceivedField As Double
        
        ''' <summary>
        ''' Must be True for quantityReceived to reach the XML. A caller that sets quantityReceived
        ''' = 5 and leaves this False sends no quantityReceived element.
        ''' </summary>
        Private quantityReceivedFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored independently of quantityReceived; no check here keeps expected at or above
        ''' received.
        ''' </summary>
        Private quantityExpectedField As Double
        
        ''' <summary>
        ''' Same pairing rule as the other Specified flags: quantityExpected is written only while
        ''' this is True.
        ''' </summary>
        Private quantityExpectedFieldSpecified As Boolean
        
        ''' <summary>
        ''' quantityRemaining is a separate stored number. Nothing in this class derives it, so
        ''' expected 10 and received 4 does not make it 6 unless a caller or a parsed reply sets it.
        ''' </summary>
        Private quantityRemainingField As Double
        
        Private quantityRemainingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unit reference object, omitted from the XML when Nothing.
        ''' </summary>
        Private unitField As RecordRef
        
        ''' <summary>
        ''' poRate and expectedRate are two independent Doubles; neither is copied into or compared
        ''' with the other.
        ''' </summary>
        Private poRateField As Double
        
        ''' <summary>
        ''' poRate is written only while this flag is True, so a rate of 0.0 can still be sent on
        ''' purpose.
        ''' </summary>
        Private poRateFieldSpecified As Boolean
        
        ''' <summary>
        ''' expectedRate is held apart from poRate, so a difference between them comes from the data
        ''' and not from this class.
        ''' </summary>
        Private expectedRateField As Double
        
        ''' <summary>
        ''' Companion presence flag for expectedRate, set on reading when the element appears.
        ''' </summary>
        Private expectedRateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as given; no property multiplies rates by this exchange rate, so converted values
        ''' must be computed by the caller.
        ''' </summary>
        Private shipmentItemExchangeRateField As Double
        
        Private shipmentItemExchangeRateFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Date never assigned holds DateTime.MinValue. While
        ''' shipmentItemEffectiveDateFieldSpecified stays False that placeholder is not written.
        ''' </summary>
        Private shipmentItemEffectiveDateField As Date
        
        ''' <summary>
        ''' Set this to True after assigning shipmentItemEffectiveDate, or the date is kept locally
        ''' but never serialized.
        ''' </summary>
        Private shipmentItemEffectiveDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' unitLandedCost, totalUnitCost and shipmentItemAmount are separate stored numbers. No
        ''' property computes one from another or from quantities and rates, so quantity 3 at rate
        ''' 2.5 does not fill shipmentItemAmount with 7.5.
        ''' </summary>
        Private unitLandedCostField As Double
        
        ''' <summary>
        ''' Presence flag for unitLandedCost, following the same write-only-when-True rule.
        ''' </summary>
        Private unitLandedCostFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held apart from unitLandedCost; the two are never summed or compared here.
        ''' </summary>
        Private totalUnitCostField As Double
        
        ''' <summary>
        ''' Presence flag for totalUnitCost.
        ''' </summary>
        Private totalUnitCostFieldSpecified As Boolean
        
        ''' <summary>
        ''' The amount is whatever was assigned or parsed, with no link to the quantity fields.
        ''' </summary>
        Private shipmentItemAmountField As Double
        
        ''' <summary>
        ''' Presence flag for shipmentItemAmount; leaving it False drops the amount even when the
        ''' field is non-zero.
        ''' </summary>
        Private shipmentItemAmountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Currency reference for the line, independent of the exchange rate stored above.
        ''' </summary>
        Private poCurrencyField As RecordRef
        
        ''' <summary>
        ''' Reference object; Nothing omits the element.
        ''' </summary>
        Private incotermField As RecordRef
        
        ''' <summary>
        ''' Nested object. When it is non-Nothing, its whole subtree, including the assignment list
        ''' and its replaceAll attribute, is serialized inside this element.
        ''' </summary>
        Private inventoryDetailField As InventoryDetail
        
        '''<remarks/>
        Public Property id() As Long
            Get
                ' The accessors do no validation, so id accepts any Long, including 0 and negative
                ' numbers.
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idSpecified() As Boolean
            Get
                ' XmlIgnoreAttribute keeps the flag itself out of the XML, while XmlSerializer
                ' still finds it by the member name plus Specified pattern.
                Return Me.idFieldSpecified
            End Get
            Set
                ' Setting this to False after a read suppresses id on the next write without
                ' clearing idField.
                Me.idFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property purchaseOrder() As RecordRef
            Get
                ' Returns the stored object itself, so changes made through the returned RecordRef
                ' affect this line item.
                Return Me.purchaseOrderField
            End Get
            Set
                Me.purchaseOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipmentItem() As RecordRef
            Get
                Return Me.shipmentItemField
            End Get
            Set
                Me.shipmentItemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipmentItemDescription() As String
            Get
                Return Me.shipmentItemDescriptionField
            End Get
            Set
                Me.shipmentItemDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property poVendor() As String
            Get
                Return Me.poVendorField
            End Get
            Set
                Me.poVendorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property receivingLocation() As RecordRef
            Get
                Return Me.receivingLocationField
            End Get
            Set
                Me.receivingLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityReceived() As Double
            Get
                ' Reading quantityReceived returns 0.0 both when it was never sent and when 0 was
                ' sent; check quantityReceivedSpecified to tell the cases apart.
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
        Public Property quantityExpected() As Double
            Get
                Return Me.quantityExpectedField
            End Get
            Set
                Me.quantityExpectedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityExpectedSpecified() As Boolean
            Get
                Return Me.quantityExpectedFieldSpecified
            End Get
            Set
                Me.quantityExpectedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityRemaining() As Double
            Get
                Return Me.quantityRemainingField
            End Get
            Set
                Me.quantityRemainingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityRemainingSpecified() As Boolean
            Get
                Return Me.quantityRemainingFieldSpecified
            End Get
            Set
                Me.quantityRemainingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unit() As RecordRef
            Get
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property poRate() As Double
            Get
                Return Me.poRateField
            End Get
            Set
                Me.poRateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property poRateSpecified() As Boolean
            Get
                Return Me.poRateFieldSpecified
            End Get
            Set
                Me.poRateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expectedRate() As Double
            Get
                Return Me.expectedRateField
            End Get
            Set
                Me.expectedRateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expectedRateSpecified() As Boolean
            Get
                Return Me.expectedRateFieldSpecified
            End Get
            Set
                Me.expectedRateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipmentItemExchangeRate() As Double
            Get
                Return Me.shipmentItemExchangeRateField
            End Get
            Set
                Me.shipmentItemExchangeRateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property shipmentItemExchangeRateSpecified() As Boolean
            Get
                Return Me.shipmentItemExchangeRateFieldSpecified
            End Get
            Set
                Me.shipmentItemExchangeRateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipmentItemEffectiveDate() As Date
            Get
                ' Returns DateTime.MinValue when no date was parsed;
                ' shipmentItemEffectiveDateSpecified says whether the value is real.
                Return Me.shipmentItemEffectiveDateField
            End Get
            Set
                Me.shipmentItemEffectiveDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property shipmentItemEffectiveDateSpecified() As Boolean
            Get
                Return Me.shipmentItemEffectiveDateFieldSpecified
            End Get
            Set
                Me.shipmentItemEffectiveDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unitLandedCost() As Double
            Get
                Return Me.unitLandedCostField
            End Get
            Set
                Me.unitLandedCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unitLandedCostSpecified() As Boolean
            Get
                Return Me.unitLandedCostFieldSpecified
            End Get
            Set
                Me.unitLandedCostFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property totalUnitCost() As Double
            Get
                Return Me.totalUnitCostField
            End Get
            Set
                Me.totalUnitCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalUnitCostSpecified() As Boolean
            Get
                Return Me.totalUnitCostFieldSpecified
            End Get
            Set
                Me.totalUnitCostFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipmentItemAmount() As Double
            Get
                Return Me.shipmentItemAmountField
            End Get
            Set
                Me.shipmentItemAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property shipmentItemAmountSpecified() As Boolean
            Get
                Return Me.shipmentItemAmountFieldSpecified
            End Get
            Set
                Me.shipmentItemAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property poCurrency() As RecordRef
            Get
                Return Me.poCurrencyField
            End Get
            Set
                Me.poCurrencyField = value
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
        Public Property inventoryDetail() As InventoryDetail
            Get
                ' Can be Nothing after reading a line that carried no inventoryDetail element, so
                ' callers should check before reaching into the assignment list.
                Return Me.inventoryDetailField
            End Get
            Set
                Me.inventoryDetailField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class InventoryDetail
        Inherits Record
        
        ''' <summary>
        ''' Holds the list wrapper rather than a bare array, so the replaceAll attribute of
        ''' InventoryAssignmentList travels with the entries.
        ''' </summary>
        Private inventoryAssignmentListField As InventoryAssignmentList
        
        ''' <summary>
        ''' Form reference for this detail record, omitted when Nothing.
        ''' </summary>
        Private customFormField As RecordRef
        
        '''<remarks/>
        Public Property inventoryAssignmentList() As InventoryAssignmentList
            Get
                Return Me.inventoryAssignmentListField
            End Get
            Set
                Me.inventoryAssignmentListField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class InventoryAssignmentList
        
        ''' <summary>
        ''' Array of entries. The XmlElementAttribute on the property writes each entry as its own
        ''' sibling element named inventoryAssignment with no wrapper element, and a Nothing array
        ''' writes none.
        ''' </summary>
        Private inventoryAssignmentField() As InventoryAssignment
        
        ''' <summary>
        ''' The initializer false matches DefaultValueAttribute(false) on replaceAll. XmlSerializer
        ''' omits the attribute when the value equals that default, and on reading a missing
        ''' attribute leaves the initializer in place, so the two must stay equal for False to
        ''' round-trip.
        ''' </summary>
        Private replaceAllField As Boolean = false
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("inventoryAssignment")>  _
        Public Property inventoryAssignment() As InventoryAssignment()
            Get
                ' A zero-length array and Nothing both produce no inventoryAssignment elements.
                ' After reading XML with no entries the property can be Nothing, so check before
                ' indexing.
                Return Me.inventoryAssignmentField
            End Get
            Set
                Me.inventoryAssignmentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Written as an XML attribute on the list element, and in practice only when True,
                ' because DefaultValue(false) suppresses the False case.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class InventoryAssignment
        
        ''' <summary>
        ''' internalId is a child element here, not an attribute as in CustomFieldRef and
        ''' ListOrRecordRef, because this property has no XmlAttributeAttribute.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' issueInventoryNumber is a nested RecordRef while receiptInventoryNumber below is plain
        ''' text, so the two are filled in different shapes.
        ''' </summary>
        Private issueInventoryNumberField As RecordRef
        
        ''' <summary>
        ''' A Nothing string omits the element.
        ''' </summary>
        Private receiptInventoryNumberField As String
        
        ''' <summary>
        ''' binNumber and toBinNumber are separate references; neither is defaulted from the other.
        ''' </summary>
        Private binNumberField As RecordRef
        
        Private toBinNumberField As RecordRef
        
        ''' <summary>
        ''' Quantity as Double, with presence tracked by quantityFieldSpecified so that 0.0 can
        ''' still be sent on purpose.
        ''' </summary>
        Private quantityField As Double
        
        ''' <summary>
        ''' Must be True for quantity to be written; it becomes True on reading when a quantity
        ''' element is present.
        ''' </summary>
        Private quantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unassigned, this holds DateTime.MinValue, which is not sent while
        ''' expirationDateFieldSpecified is False.
        ''' </summary>
        Private expirationDateField As Date
        
        ''' <summary>
        ''' Presence flag for expirationDate.
        ''' </summary>
        Private expirationDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored separately from quantity, with no check that quantity stays within it.
        ''' </summary>
        Private quantityAvailableField As Double
        
        ''' <summary>
        ''' Presence flag for quantityAvailable.
        ''' </summary>
        Private quantityAvailableFieldSpecified As Boolean
        
        ''' <summary>
        ''' inventoryStatus and toInventoryStatus are independent references, each omitted when
        ''' Nothing.
        ''' </summary>
        Private inventoryStatusField As RecordRef
        
        Private toInventoryStatusField As RecordRef
        
        '''<remarks/>
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property issueInventoryNumber() As RecordRef
            Get
                Return Me.issueInventoryNumberField
            End Get
            Set
                Me.issueInventoryNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property receiptInventoryNumber() As String
            Get
                Return Me.receiptInventoryNumberField
            End Get
            Set
                Me.receiptInventoryNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property binNumber() As RecordRef
            Get
                Return Me.binNumberField
            End Get
            Set
                Me.binNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property toBinNumber() As RecordRef
            Get
                Return Me.toBinNumberField
            End Get
            Set
                Me.toBinNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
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
                Me.quantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expirationDate() As Date
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expirationDateSpecified() As Boolean
            Get
                Return Me.expirationDateFieldSpecified
            End Get
            Set
                Me.expirationDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityAvailable() As Double
            Get
                Return Me.quantityAvailableField
            End Get
            Set
                Me.quantityAvailableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityAvailableSpecified() As Boolean
            Get
                Return Me.quantityAvailableFieldSpecified
            End Get
            Set
                Me.quantityAvailableFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryStatus() As RecordRef
            Get
                Return Me.inventoryStatusField
            End Get
            Set
                Me.inventoryStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property toInventoryStatus() As RecordRef
            Get
                Return Me.toInventoryStatusField
            End Get
            Set
                Me.toInventoryStatusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MultiSelectCustomFieldRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SelectCustomFieldRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DateCustomFieldRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(StringCustomFieldRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BooleanCustomFieldRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DoubleCustomFieldRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LongCustomFieldRef)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public MustInherit Class CustomFieldRef
        
        ''' <summary>
        ''' Shared by all seven subclasses and written as an attribute of the custom field element.
        ''' The class is MustInherit and lists each subclass in XmlIncludeAttribute, so
        ''' XmlSerializer writes an xsi:type naming the concrete subclass and uses it on reading to
        ''' build the right one. A subclass missing from that list would fail to serialize through a
        ''' CustomFieldRef-typed member.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' Second identifying attribute; both attributes are independent, and a null one is not
        ''' written.
        ''' </summary>
        Private scriptIdField As String
        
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
        Public Property scriptId() As String
            Get
                Return Me.scriptIdField
            End Get
            Set
                Me.scriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class MultiSelectCustomFieldRef
        Inherits CustomFieldRef
        
        ''' <summary>
        ''' Holds multiple ListOrRecordRef values. XmlElementAttribute("value") emits each as a
        ''' repeated value element directly inside the custom field element.
        ''' </summary>
        Private valueField() As ListOrRecordRef
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("value")>  _
        Public Property value() As ListOrRecordRef()
            Get
                Return Me.valueField
            End Get
            Set
                ' Inside the setter, value names the setter parameter, which shadows the property
                ' of the same name, so this stores the incoming array and does not recurse.
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class ListOrRecordRef
        
        ''' <summary>
        ''' name is written as a child element, while internalId, externalId and typeId below are
        ''' attributes. A ListOrRecordRef with only name set therefore carries no identifying
        ''' attribute.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Attribute on the value element; Nothing omits it.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' Second identifier attribute, independent of internalId; both may be set at once.
        ''' </summary>
        Private externalIdField As String
        
        ''' <summary>
        ''' Third attribute, written when non-Nothing.
        ''' </summary>
        Private typeIdField As String
        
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property typeId() As String
            Get
                Return Me.typeIdField
            End Get
            Set
                Me.typeIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SelectCustomFieldRef
        Inherits CustomFieldRef
        
        ''' <summary>
        ''' Single-choice counterpart of MultiSelectCustomFieldRef: one ListOrRecordRef written as
        ''' one value element, or none when Nothing.
        ''' </summary>
        Private valueField As ListOrRecordRef
        
        '''<remarks/>
        Public Property value() As ListOrRecordRef
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class DateCustomFieldRef
        Inherits CustomFieldRef
        
        ''' <summary>
        ''' This class declares no valueSpecified companion, so presence is not tracked here, and an
        ''' unassigned instance holds DateTime.MinValue as its value.
        ''' </summary>
        Private valueField As Date
        
        '''<remarks/>
        Public Property value() As Date
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class StringCustomFieldRef
        Inherits CustomFieldRef
        
        ''' <summary>
        ''' The only subclass value shown that is a reference type besides the ListOrRecordRef ones,
        ''' so Nothing here omits the value element.
        ''' </summary>
        Private valueField As String
        
        '''<remarks/>
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class BooleanCustomFieldRef
        Inherits CustomFieldRef
        
        ''' <summary>
        ''' With no Specified flag declared here, the default False cannot be told apart from an
        ''' explicit False.
        ''' </summary>
        Private valueField As Boolean
        
        '''<remarks/>
        Public Property value() As Boolean
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class DoubleCustomFieldRef
        Inherits CustomFieldRef
        
        ''' <summary>
        ''' An unassigned instance holds 0.0, the same as an explicit zero.
        ''' </summary>
        Private valueField As Double
        
        '''<remarks/>
        Public Property value() As Double
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class LongCustomFieldRef
        Inherits CustomFieldRef
        
        ''' <summary>
        ''' An unassigned instance holds 0, the same as an explicit zero.
        ''' </summary>
        Private valueField As Long
        
        '''<remarks/>
        Public Property value() As Long
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class PurchaseRequisition
        Inherits Record
        
        ''' <summary>
        ''' createdDate and lastModifiedDate each pair a Date with its own Specified flag, so either
        ''' can be left out of a write independently.
        ''' </summary>
        Private createdDateField As Date
        
        ''' <summary>
        ''' Presence flag for createdDate, set on reading when the element is parsed.
        ''' </summary>
        Private createdDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds DateTime.MinValue until assigned or read.
        ''' </summary>
        Private lastModifiedDateField As Date
        
        ''' <summary>
        ''' Presence flag for lastModifiedDate.
        ''' </summary>
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Form reference, omitted when Nothing.
        ''' </summary>
        Private customFormField As RecordRef
        
        Private sourceField As String
        
        ''' <summary>
        ''' subTotal, estimatedTotal, taxTotal, tax2Total and total are all stored independently.
        ''' Nothing here sums subTotal 100 and taxTotal 8 into total 108.
        ''' </summary>
        Private subTotalField As Double
        
        ''' <summary>
        ''' Presence flag for subTotal.
        ''' </summary>
        Private subTotalFieldSpecified As Boolean
        
        ''' <summary>
        ''' currencyName is text and currency further down is a RecordRef; setting one does not
        ''' update the other.
        ''' </summary>
        Private currencyNameField As String
        
        ''' <summary>
        ''' Stored as given, with no conversion applied to the totals.
        ''' </summary>
        Private exchangeRateField As Double
        
        ''' <summary>
        ''' Presence flag for exchangeRate, so a rate of 0 is distinguishable from none.
        ''' </summary>
        Private exchangeRateFieldSpecified As Boolean
        
        ''' <summary>
        ''' vatRegNum is a string while taxRegNum below is a reference object; the two are not
        ''' linked.
        ''' </summary>
        Private vatRegNumField As String
        
        Private nexusField As RecordRef
        
        Private taxRegNumField As RecordRef
        
        ''' <summary>
        ''' Unlike BooleanCustomFieldRef, this Boolean has a Specified flag, so False can be sent
        ''' explicitly by also setting taxRegOverrideSpecified to True.
        ''' </summary>
        Private taxRegOverrideField As Boolean
        
        ''' <summary>
        ''' Presence flag for taxRegOverride.
        ''' </summary>
        Private taxRegOverrideFieldSpecified As Boolean
        
        Private estimatedTotalField As Double
        
        ''' <summary>
        ''' Presence flag for estimatedTotal.
        ''' </summary>
        Private estimatedTotalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Free text with no enumeration check in this class.
        ''' </summary>
        Private statusField As String
        
        Private currencyField As RecordRef
        
        Private entityField As RecordRef
        
        ''' <summary>
        ''' dueDate and tranDate follow the Date plus Specified pattern, so an unassigned MinValue
        ''' is kept out of the XML while its flag is False.
        ''' </summary>
        Private dueDateField As Date
        
        ''' <summary>
        ''' Presence flag for dueDate.
        ''' </summary>
        Private dueDateFieldSpecified As Boolean
        
        Private tranDateField As Date
        
        ''' <summary>
        ''' Presence flag for tranDate.
        ''' </summary>
        Private tranDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' tranId is text, separate from the internalId and externalId attributes at the end of the
        ''' class.
        ''' </summary>
        Private tranIdField As String
        
        Private memoField As String
        
        ''' <summary>
        ''' approvalStatus and nextApprover are independent references; no ordering between them is
        ''' enforced here.
        ''' </summary>
        Private approvalStatusField As RecordRef
        
        Private nextApproverField As RecordRef
        
        Private taxTotalField As Double
        
        ''' <summary>
        ''' Presence flag for taxTotal.
        ''' </summary>
        Private taxTotalFieldSpecified As Boolean
        
        Private tax2TotalField As Double
        
        ''' <summary>
        ''' Presence flag for tax2Total, kept apart from taxTotal.
        ''' </summary>
        Private tax2TotalFieldSpecified As Boolean
        
        Private subsidiaryField As RecordRef
        
        Private departmentField As RecordRef
        
        ''' <summary>
        ''' Backing store for the property written as [class]; the field name itself has no keyword
        ''' conflict.
        ''' </summary>
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        Private totalField As Double
        
        ''' <summary>
        ''' Presence flag for total.
        ''' </summary>
        Private totalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Item list wrapper whose replaceAll defaults to True, unlike InventoryAssignmentList,
        ''' whose default is False.
        ''' </summary>
        Private itemListField As PurchaseRequisitionItemList
        
        Private expenseListField As PurchaseRequisitionExpenseList
        
        Private accountingBookDetailListField As AccountingBookDetailList
        
        ''' <summary>
        ''' Array of the abstract CustomFieldRef, where each entry's concrete subclass decides the
        ''' xsi:type written for it.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' internalId and externalId are written as attributes of the requisition element, not as
        ''' child elements.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property createdDateSpecified() As Boolean
            Get
                Return Me.createdDateFieldSpecified
            End Get
            Set
                Me.createdDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastModifiedDate() As Date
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
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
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
        Public Property source() As String
            Get
                Return Me.sourceField
            End Get
            Set
                Me.sourceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subTotal() As Double
            Get
                Return Me.subTotalField
            End Get
            Set
                Me.subTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property subTotalSpecified() As Boolean
            Get
                Return Me.subTotalFieldSpecified
            End Get
            Set
                Me.subTotalFieldSpecified = value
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
        Public Property exchangeRate() As Double
            Get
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
        Public Property vatRegNum() As String
            Get
                Return Me.vatRegNumField
            End Get
            Set
                Me.vatRegNumField = value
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
        Public Property taxRegNum() As RecordRef
            Get
                Return Me.taxRegNumField
            End Get
            Set
                Me.taxRegNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRegOverride() As Boolean
            Get
                Return Me.taxRegOverrideField
            End Get
            Set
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
        Public Property estimatedTotal() As Double
            Get
                Return Me.estimatedTotalField
            End Get
            Set
                Me.estimatedTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property estimatedTotalSpecified() As Boolean
            Get
                Return Me.estimatedTotalFieldSpecified
            End Get
            Set
                Me.estimatedTotalFieldSpecified = value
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
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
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
        Public Property dueDate() As Date
            Get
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
        Public Property tranDate() As Date
            Get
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
                Me.tranDateFieldSpecified = value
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
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property approvalStatus() As RecordRef
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property nextApprover() As RecordRef
            Get
                Return Me.nextApproverField
            End Get
            Set
                Me.nextApproverField = value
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
        Public Property tax2Total() As Double
            Get
                Return Me.tax2TotalField
            End Get
            Set
                Me.tax2TotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax2TotalSpecified() As Boolean
            Get
                Return Me.tax2TotalFieldSpecified
            End Get
            Set
                Me.tax2TotalFieldSpecified = value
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
                ' The brackets escape the Visual Basic keyword Class. The serialized element name
                ' is class, taken from the property name without brackets.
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
        Public Property total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalSpecified() As Boolean
            Get
                Return Me.totalFieldSpecified
            End Get
            Set
                Me.totalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemList() As PurchaseRequisitionItemList
            Get
                Return Me.itemListField
            End Get
            Set
                Me.itemListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expenseList() As PurchaseRequisitionExpenseList
            Get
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
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' XmlArrayItemAttribute turns customFieldList into a wrapper element whose
                ' children are named customField and placed in the core namespace rather than this
                ' class's purchases namespace. IsNullable:=false means Nothing entries are not
                ' written as nil elements.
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
                ' Returned as the raw string, which is Nothing when the attribute was absent on
                ' reading.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class PurchaseRequisitionItemList
        
        ''' <summary>
        ''' Entries are emitted as repeated purchaseRequisitionItem elements with no extra wrapper,
        ''' because XmlElementAttribute is applied to the array property.
        ''' </summary>
        Private purchaseRequisitionItemField() As PurchaseRequisitionItem
        
        ''' <summary>
        ''' The initializer true matches DefaultValueAttribute(true). When replaceAll is True the
        ''' attribute is left out of the XML, and a reader that finds no attribute keeps True, so
        ''' True round-trips by absence and only False is written.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("purchaseRequisitionItem")>  _
        Public Property purchaseRequisitionItem() As PurchaseRequisitionItem()
            Get
                Return Me.purchaseRequisitionItemField
            End Get
            Set
                Me.purchaseRequisitionItemField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' A new instance reports True here without any assignment; set it to False for the
                ' attribute to appear as replaceAll="false".
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
End Namespace
