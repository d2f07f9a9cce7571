Namespace com.netsuite.webservices
    
    ' Types that the generated proxy and the program name but no other file of this folder declares,
    ' written in the same generated form (schema namespace inventory transactions).
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class WorkOrder
        Inherits Record
        
        ''' <summary>
        ''' Each Date, Double, Boolean and enum member of this class has a ...Specified partner.
        ''' XmlSerializer emits the element only while the partner is True and sets the partner to
        ''' True on reading, so a freshly constructed instance sends none of these values.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' RecordRef members such as subsidiary, location and createdFrom need no partner flag.
        ''' XmlSerializer omits the element while the reference is Nothing and otherwise writes
        ''' whatever the RecordRef holds.
        ''' </summary>
        Private subsidiaryField As RecordRef
        
        Private locationField As RecordRef
        
        Private createdFromField As RecordRef
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private tranIdField As String
        
        Private assemblyItemField As RecordRef
        
        ''' <summary>
        ''' quantity and built are independent Doubles, and nothing in this class relates one to the
        ''' other, so any agreement between them depends on whoever fills the object.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' built has its own builtSpecified partner, so a caller may send quantity without built or
        ''' built without quantity.
        ''' </summary>
        Private builtField As Double
        
        Private builtFieldSpecified As Boolean
        
        ''' <summary>
        ''' An enum member also needs its Specified partner: an unset enum field still holds the
        ''' member whose value is 0, and without the flag it could not be told apart from a
        ''' deliberate choice of that member.
        ''' </summary>
        Private orderStatusField As WorkOrderOrderStatus
        
        Private orderStatusFieldSpecified As Boolean
        
        ''' <summary>
        ''' firmed defaults to False, so sending an explicit False needs firmedSpecified = True.
        ''' With the flag left False the element is dropped whatever firmed holds.
        ''' </summary>
        Private firmedField As Boolean
        
        Private firmedFieldSpecified As Boolean
        
        ''' <summary>
        ''' startDate and endDate are separate values with separate flags. Setting startDate and
        ''' flagging only startDateSpecified writes a startDate element and no endDate element.
        ''' </summary>
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        Private endDateField As Date
        
        Private endDateFieldSpecified As Boolean
        
        Private memoField As String
        
        ''' <summary>
        ''' Unlike TransferOrder, this record has no line list; its custom fields are the only array
        ''' it serializes.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' internalId and externalId are serialized as attributes of the WorkOrder element rather
        ''' than as child elements, and each is omitted while Nothing.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        ''' <summary>
        ''' The serializer reads and writes through this property, but its partner flag below, not
        ''' this getter, decides whether the value is sent.
        ''' </summary>
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore stops the flag from appearing as an element of its own. The serializer links
        ''' it to createdDate only through the Specified suffix on the same base name.
        ''' </summary>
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
        
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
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
        
        Public Property createdFrom() As RecordRef
            Get
                Return Me.createdFromField
            End Get
            Set
                Me.createdFromField = value
            End Set
        End Property
        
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
        ''' tranId is a String and needs no flag; it is written whenever it is not Nothing.
        ''' </summary>
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        Public Property assemblyItem() As RecordRef
            Get
                Return Me.assemblyItemField
            End Get
            Set
                Me.assemblyItemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Double is written with invariant formatting, so 2.5 goes out as 2.5 even on a machine
        ''' whose locale uses a comma for decimals.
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
        ''' Set this to True along with quantity. For example, quantity = 12 with quantitySpecified
        ''' left False sends no quantity element at all.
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
        
        Public Property built() As Double
            Get
                Return Me.builtField
            End Get
            Set
                Me.builtField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property builtSpecified() As Boolean
            Get
                Return Me.builtFieldSpecified
            End Get
            Set
                Me.builtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The WorkOrderOrderStatus value reaches the XML only when orderStatusSpecified is True.
        ''' </summary>
        Public Property orderStatus() As WorkOrderOrderStatus
            Get
                Return Me.orderStatusField
            End Get
            Set
                Me.orderStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property orderStatusSpecified() As Boolean
            Get
                Return Me.orderStatusFieldSpecified
            End Get
            Set
                Me.orderStatusFieldSpecified = value
            End Set
        End Property
        
        Public Property firmed() As Boolean
            Get
                Return Me.firmedField
            End Get
            Set
                Me.firmedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On read, an absent firmed element leaves both firmed and this flag False; checking the
        ''' flag is how a caller tells a value that was not sent apart from an explicit False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property firmedSpecified() As Boolean
            Get
                Return Me.firmedFieldSpecified
            End Get
            Set
                Me.firmedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date values are written as xs:dateTime, so a date with no time of day still carries a
        ''' T00:00:00 time portion in the XML.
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
        
        ''' <summary>
        ''' endDate has its own flag below. Leaving endDateSpecified False drops the element even
        ''' when a real date has been assigned here.
        ''' </summary>
        Public Property endDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property endDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set
                Me.endDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' memo follows the String rule: it is present when set and absent while Nothing.
        ''' </summary>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' customFieldList becomes a wrapper element whose entries are named customField in the
        ''' core platform namespace, not the inventory namespace of this class. IsNullable false
        ''' keeps Nothing entries from being written as nil elements.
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
        ''' Serialized as an attribute of the record element and skipped while Nothing.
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
        ''' Gets the same attribute handling as internalId. The two are independent, so either, both
        ''' or neither may be set.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TransferOrder
        Inherits Record
        
        ''' <summary>
        ''' This class uses the same date-and-flag pattern as WorkOrder: createdDate and
        ''' lastModifiedDate reach the XML only when their Specified partners are True.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private subsidiaryField As RecordRef
        
        Private locationField As RecordRef
        
        ''' <summary>
        ''' transferLocation is a second RecordRef beside location. The class holds both without
        ''' comparing them, and each is omitted while Nothing.
        ''' </summary>
        Private transferLocationField As RecordRef
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private tranIdField As String
        
        ''' <summary>
        ''' orderStatus uses TransferOrderOrderStatus, a different enum type from the one on
        ''' WorkOrder, and is sent only while orderStatusSpecified is True.
        ''' </summary>
        Private orderStatusField As TransferOrderOrderStatus
        
        Private orderStatusFieldSpecified As Boolean
        
        ''' <summary>
        ''' This Boolean option has its own flag. To send False explicitly, set
        ''' useItemCostAsTransferCostSpecified = True, because a False flag drops the element
        ''' whatever the value.
        ''' </summary>
        Private useItemCostAsTransferCostField As Boolean
        
        Private useItemCostAsTransferCostFieldSpecified As Boolean
        
        Private memoField As String
        
        ''' <summary>
        ''' itemList is an object, not a bare array: it serializes as one itemList element that
        ''' holds the item elements and carries the replaceAll attribute from TransferOrderItemList.
        ''' </summary>
        Private itemListField As TransferOrderItemList
        
        Private customFieldListField() As CustomFieldRef
        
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
        
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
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
        
        Public Property transferLocation() As RecordRef
            Get
                Return Me.transferLocationField
            End Get
            Set
                Me.transferLocationField = value
            End Set
        End Property
        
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
        ''' tranId, like the other Strings, is omitted only while Nothing.
        ''' </summary>
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        Public Property orderStatus() As TransferOrderOrderStatus
            Get
                Return Me.orderStatusField
            End Get
            Set
                Me.orderStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property orderStatusSpecified() As Boolean
            Get
                Return Me.orderStatusFieldSpecified
            End Get
            Set
                Me.orderStatusFieldSpecified = value
            End Set
        End Property
        
        Public Property useItemCostAsTransferCost() As Boolean
            Get
                Return Me.useItemCostAsTransferCostField
            End Get
            Set
                Me.useItemCostAsTransferCostField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property useItemCostAsTransferCostSpecified() As Boolean
            Get
                Return Me.useItemCostAsTransferCostFieldSpecified
            End Get
            Set
                Me.useItemCostAsTransferCostFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' memo is written whenever it is not Nothing.
        ''' </summary>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving itemList Nothing omits the whole element, replaceAll included. A non-Nothing
        ''' itemList with no items still writes an itemList element, plus its attribute when
        ''' replaceAll is False.
        ''' </summary>
        Public Property itemList() As TransferOrderItemList
            Get
                Return Me.itemListField
            End Get
            Set
                Me.itemListField = value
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
    ''' Holds the lines of a TransferOrder together with one replaceAll switch. It does not inherit
    ''' Record and carries no identifiers of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TransferOrderItemList
        
        ''' <summary>
        ''' Lines are written in the order of this array.
        ''' </summary>
        Private itemField() As TransferOrderItem
        
        ''' <summary>
        ''' This initializer and the DefaultValue(true) below must agree. The serializer omits the
        ''' attribute when it equals the default, and a reader that finds no attribute keeps this
        ''' initial True.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' XmlElement with the name item flattens the array: each entry becomes a sibling item
        ''' element directly inside itemList with no extra wrapper, and a Nothing array writes no
        ''' item elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("item")>  _
        Public Property item() As TransferOrderItem()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because of DefaultValue(true) the attribute appears only as replaceAll="false". Setting
        ''' the property back to True removes it from the XML instead of writing true.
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
    ''' Holds one line of a transfer order. Every value-typed member has a Specified partner, so a
    ''' line sends only the fields whose flags have been set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TransferOrderItem
        
        ''' <summary>
        ''' The item RecordRef is the only member of this class without a flag; it is sent whenever
        ''' it is not Nothing.
        ''' </summary>
        Private itemField As RecordRef
        
        ''' <summary>
        ''' line is a Long, so it holds 64-bit integers. Like the other value-typed members, it
        ''' travels only when lineSpecified is True.
        ''' </summary>
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        Private descriptionField As String
        
        ''' <summary>
        ''' quantity, quantityFulfilled and quantityReceived are three independent Doubles with
        ''' three flags. For example, quantity = 10 with only quantitySpecified set writes just the
        ''' quantity element.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        Private quantityFulfilledField As Double
        
        Private quantityFulfilledFieldSpecified As Boolean
        
        Private quantityReceivedField As Double
        
        Private quantityReceivedFieldSpecified As Boolean
        
        Private expectedShipDateField As Date
        
        Private expectedShipDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' isClosed follows the Boolean rule: its default False cannot be told apart from an
        ''' explicit False unless isClosedSpecified is checked.
        ''' </summary>
        Private isClosedField As Boolean
        
        Private isClosedFieldSpecified As Boolean
        
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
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
        
        ''' <summary>
        ''' Setting line without this flag leaves the line number out of the XML; for example, line
        ''' = 3 with the flag False writes nothing for it.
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
        
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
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
        
        ''' <summary>
        ''' Gates quantity for this line only, because each TransferOrderItem in the array carries
        ''' its own set of flags.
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
        
        Public Property quantityFulfilled() As Double
            Get
                Return Me.quantityFulfilledField
            End Get
            Set
                Me.quantityFulfilledField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityFulfilledSpecified() As Boolean
            Get
                Return Me.quantityFulfilledFieldSpecified
            End Get
            Set
                Me.quantityFulfilledFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' On read, a missing quantityReceived element leaves this value at 0 and its flag False,
        ''' so check the flag before trusting a 0 here.
        ''' </summary>
        Public Property quantityReceived() As Double
            Get
                Return Me.quantityReceivedField
            End Get
            Set
                Me.quantityReceivedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityReceivedSpecified() As Boolean
            Get
                Return Me.quantityReceivedFieldSpecified
            End Get
            Set
                Me.quantityReceivedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' expectedShipDate is a Date with its own flag. An unflagged value, including
        ''' Date.MinValue, is not written.
        ''' </summary>
        Public Property expectedShipDate() As Date
            Get
                Return Me.expectedShipDateField
            End Get
            Set
                Me.expectedShipDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expectedShipDateSpecified() As Boolean
            Get
                Return Me.expectedShipDateFieldSpecified
            End Get
            Set
                Me.expectedShipDateFieldSpecified = value
            End Set
        End Property
        
        Public Property isClosed() As Boolean
            Get
                Return Me.isClosedField
            End Get
            Set
                Me.isClosedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last flag pair of the class: each of the six value-typed members of
        ''' TransferOrderItem has its own Specified partner.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isClosedSpecified() As Boolean
            Get
                Return Me.isClosedFieldSpecified
            End Get
            Set
                Me.isClosedFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one item RecordRef and a quantity at a location, together with a createdFrom
    ''' reference. It shares the flag and attribute conventions of the other record classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class AssemblyBuild
        Inherits Record
        
        ''' <summary>
        ''' createdDate and lastModifiedDate are plain Dates gated by their Specified partners, so
        ''' an instance built in code sends neither until the flags are set.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private subsidiaryField As RecordRef
        
        Private createdFromField As RecordRef
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private tranIdField As String
        
        ''' <summary>
        ''' item here is a single RecordRef, not a list; this class has no line array, only custom
        ''' fields.
        ''' </summary>
        Private itemField As RecordRef
        
        ''' <summary>
        ''' quantity is gated by quantitySpecified. For example, quantity = 4 with the flag True is
        ''' written as 4 using invariant formatting.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        Private locationField As RecordRef
        
        Private memoField As String
        
        Private customFieldListField() As CustomFieldRef
        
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
        
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' createdFrom is a RecordRef and is left out of the XML while Nothing.
        ''' </summary>
        Public Property createdFrom() As RecordRef
            Get
                Return Me.createdFromField
            End Get
            Set
                Me.createdFromField = value
            End Set
        End Property
        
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
        
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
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
        
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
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
        ''' Uses the same customFieldList mapping as the other records: a wrapper element whose
        ''' customField entries belong to the core platform namespace.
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
        ''' internalId and externalId go out as attributes of this record's element and are dropped
        ''' while Nothing.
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
    ''' Matches AssemblyBuild member for member except that it has no createdFrom reference, and the
    ''' serialization rules are the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class AssemblyUnbuild
        Inherits Record
        
        ''' <summary>
        ''' The Date members need their flags set to True before the serializer writes them.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private subsidiaryField As RecordRef
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private tranIdField As String
        
        ''' <summary>
        ''' item and location are RecordRefs omitted while Nothing, while the quantity between them
        ''' is a Double gated by quantitySpecified.
        ''' </summary>
        Private itemField As RecordRef
        
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        Private locationField As RecordRef
        
        Private memoField As String
        
        Private customFieldListField() As CustomFieldRef
        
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
        
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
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
        
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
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
        
        ''' <summary>
        ''' A quantity of 0 is sent only when quantitySpecified is True; otherwise 0 and unset
        ''' produce the same XML.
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
        
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' memo is a String and is omitted while Nothing.
        ''' </summary>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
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
    ''' Holds an item reference, a description, an on-hand quantity and an adjustment. It does not
    ''' inherit Record, so it has no internalId or externalId attributes and no custom fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InventoryTransferInventory
        
        ''' <summary>
        ''' item and description are reference types and drop out while Nothing, while the two
        ''' Doubles below each have a flag.
        ''' </summary>
        Private itemField As RecordRef
        
        Private descriptionField As String
        
        ''' <summary>
        ''' quantityOnHand is a plain Double that the class neither derives nor checks against
        ''' adjustQtyBy.
        ''' </summary>
        Private quantityOnHandField As Double
        
        Private quantityOnHandFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing here limits the sign of adjustQtyBy: a value of -3 is stored and, with
        ''' adjustQtyBySpecified True, written as -3.
        ''' </summary>
        Private adjustQtyByField As Double
        
        Private adjustQtyByFieldSpecified As Boolean
        
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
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
        ''' Whether this value is sent depends on quantityOnHandSpecified below.
        ''' </summary>
        Public Property quantityOnHand() As Double
            Get
                Return Me.quantityOnHandField
            End Get
            Set
                Me.quantityOnHandField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityOnHandSpecified() As Boolean
            Get
                Return Me.quantityOnHandFieldSpecified
            End Get
            Set
                Me.quantityOnHandFieldSpecified = value
            End Set
        End Property
        
        Public Property adjustQtyBy() As Double
            Get
                Return Me.adjustQtyByField
            End Get
            Set
                Me.adjustQtyByField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore hides this flag from the XML. It is the serializer's only signal for whether
        ''' adjustQtyBy is written, and it is set to True when that element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property adjustQtyBySpecified() As Boolean
            Get
                Return Me.adjustQtyByFieldSpecified
            End Get
            Set
                Me.adjustQtyByFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
