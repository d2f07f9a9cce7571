' Defines the data shapes that XmlSerializer reads and writes for several inventory transaction
' records: the work order close, completion and issue records, their component and operation
' lines, and cost revaluation cost components. The three record classes inherit Record and carry
' header values, RecordRef links to other records, a customFieldList array, and internalId and
' externalId attributes. Line data hangs off wrapper classes that pair a repeated element array
' with a replaceAll attribute. No member does more than read or write its backing field, so all
' XML behavior comes from the attributes on the properties, and a value-type property with a
' Specified partner is written only when that flag is True. Option Strict Off permits implicit
' narrowing conversions and late binding in this file, while Option Explicit On still requires
' every variable to be declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class InventoryCostRevaluationCostComponentList
        
        ''' <summary>
        ''' Backing array for the cost component lines. The property uses XmlElementAttribute rather
        ''' than XmlArrayAttribute, so each item is written as a repeated costComponent element
        ''' directly inside this list's own element, with no extra wrapper between them. A Nothing
        ''' array writes no costComponent elements at all, and an array of three items writes three
        ''' sibling elements in array order.
        ''' </summary>
        Private costComponentField() As InventoryCostRevaluationCostComponent
        
        ''' <summary>
        ''' Starts as True, which matches the DefaultValueAttribute(true) on replaceAll.
        ''' XmlSerializer therefore leaves the replaceAll attribute out while the value stays True
        ''' and writes replaceAll="false" only after a caller sets it False. When XML without a
        ''' replaceAll attribute is read, this field keeps its initial True.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("costComponent")>  _
        Public Property costComponent() As InventoryCostRevaluationCostComponent()
            Get
                ' Returns the stored array reference itself rather than a copy, so edits a caller
                ' makes to its elements show up in whatever is serialized later.
                Return Me.costComponentField
            End Get
            Set
                ' Keeps the caller's array reference without copying it, so the caller and this
                ' list share one array; assigning Nothing removes every costComponent element from
                ' the output.
                Me.costComponentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' The serializer reads this getter to compare against the declared default of True
                ' before deciding whether to emit the attribute.
                Return Me.replaceAllField
            End Get
            Set
                ' No check is made here. Setting False makes the serializer emit
                ' replaceAll="false", and setting True again returns to omitting the attribute,
                ' because True equals the declared default.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class InventoryCostRevaluationCostComponent
        
        ''' <summary>
        ''' Cost of one revaluation component. As a Double it can never be Nothing, so whether it
        ''' appears in the XML is decided by costFieldSpecified, not by its value. Example: cost = 0
        ''' with the flag False sends no cost element, while cost = 0 with the flag True sends a
        ''' cost element holding 0.
        ''' </summary>
        Private costField As Double
        
        ''' <summary>
        ''' Presence flag for costField. XmlSerializer recognizes the costSpecified naming pattern:
        ''' it writes cost only while this is True and sets it True itself when it reads a cost
        ''' element.
        ''' </summary>
        Private costFieldSpecified As Boolean
        
        ''' <summary>
        ''' Link to the component item. A reference-type member needs no Specified partner, because
        ''' the serializer simply omits the componentItem element when the field is Nothing.
        ''' </summary>
        Private componentItemField As RecordRef
        
        ''' <summary>
        ''' Component quantity, which follows the same value-plus-flag rule as cost: it is written
        ''' only while quantityFieldSpecified is True.
        ''' </summary>
        Private quantityField As Double
        
        ''' <summary>
        ''' Presence flag for quantityField. After reading XML, False here means no quantity element
        ''' arrived, which lets a reader tell a missing quantity from an explicit 0.
        ''' </summary>
        Private quantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unit link for the component quantity. Like componentItem, it is dropped from the XML
        ''' whenever it is Nothing.
        ''' </summary>
        Private unitsField As RecordRef
        
        ''' <summary>
        ''' Cost category link, which is also omitted from the output when Nothing.
        ''' </summary>
        Private costCategoryField As RecordRef
        
        '''<remarks/>
        Public Property cost() As Double
            Get
                ' Returns the stored Double, which is 0 both when nothing was read and when 0 was
                ' read; check costSpecified to tell the two apart.
                Return Me.costField
            End Get
            Set
                ' Assigning cost leaves costSpecified unchanged. A caller who only sets cost =
                ' 12.5 still sends no cost element until costSpecified is also set True.
                Me.costField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property costSpecified() As Boolean
            Get
                ' The XmlIgnoreAttribute above stops this flag from appearing as an element of its
                ' own; it exists only to steer whether cost is serialized.
                Return Me.costFieldSpecified
            End Get
            Set
                ' Setting this True while cost still holds its initial 0 sends an explicit zero
                ' cost.
                Me.costFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property componentItem() As RecordRef
            Get
                Return Me.componentItemField
            End Get
            Set
                Me.componentItemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
                ' As with cost, assigning quantity does not mark it present, so pair this
                ' assignment with quantitySpecified = True.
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
                ' Clearing this flag suppresses the quantity element without erasing the stored
                ' value, so setting it True later sends the same number again.
                Me.quantityFieldSpecified = value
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
        Public Property costCategory() As RecordRef
            Get
                Return Me.costCategoryField
            End Get
            Set
                Me.costCategoryField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class WorkOrderClose
        Inherits Record
        
        ''' <summary>
        ''' Header fields of a work order close record, which derives from Record. XmlSerializer
        ''' writes Date members in xs:dateTime form, and, like the other value-type members here,
        ''' only while their Specified flags are True.
        ''' </summary>
        Private createdDateField As Date
        
        ''' <summary>
        ''' Presence flag for createdDate. While it stays False, createdDate is left out of the XML
        ''' even if the Date field holds a value.
        ''' </summary>
        Private createdDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Last-modified timestamp, gated by lastModifiedDateFieldSpecified in the same way as
        ''' createdDate.
        ''' </summary>
        Private lastModifiedDateField As Date
        
        ''' <summary>
        ''' After deserialization this reports whether a lastModifiedDate element was present; when
        ''' it is False, the Date field holds only the language default value.
        ''' </summary>
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Custom form link, omitted from the XML when Nothing.
        ''' </summary>
        Private customFormField As RecordRef
        
        ''' <summary>
        ''' Transaction identifier text. A Nothing string produces no tranId element.
        ''' </summary>
        Private tranIdField As String
        
        ''' <summary>
        ''' Link to the item the work order builds.
        ''' </summary>
        Private itemField As RecordRef
        
        ''' <summary>
        ''' This record carries three separate quantities, each with its own flag, so any subset can
        ''' be sent. Example: to send only a scrap quantity of 3, set scrapQuantity = 3 and
        ''' scrapQuantitySpecified = True and leave the other two flags False; only scrapQuantity is
        ''' then written.
        ''' </summary>
        Private quantityField As Double
        
        ''' <summary>
        ''' Presence flag for quantityField, set True by the serializer when a quantity element is
        ''' read.
        ''' </summary>
        Private quantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Order quantity, written only while orderQuantityFieldSpecified is True.
        ''' </summary>
        Private orderQuantityField As Double
        
        ''' <summary>
        ''' Presence flag for orderQuantityField. With it False, an orderQuantity of 0 and an absent
        ''' orderQuantity look the same in the output.
        ''' </summary>
        Private orderQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Scrap quantity, gated by scrapQuantityFieldSpecified.
        ''' </summary>
        Private scrapQuantityField As Double
        
        ''' <summary>
        ''' Presence flag for scrapQuantityField.
        ''' </summary>
        Private scrapQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Link to the record this close was created from; omitted when Nothing.
        ''' </summary>
        Private createdFromField As RecordRef
        
        ''' <summary>
        ''' Transaction date. Like the other Date members, it is written in xs:dateTime form when
        ''' its flag is True.
        ''' </summary>
        Private tranDateField As Date
        
        ''' <summary>
        ''' Presence flag for tranDateField. The serializer does not infer it from the date value.
        ''' </summary>
        Private tranDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Accounting period link, omitted when Nothing.
        ''' </summary>
        Private postingPeriodField As RecordRef
        
        ''' <summary>
        ''' Free-text memo; a Nothing value produces no memo element.
        ''' </summary>
        Private memoField As String
        
        ''' <summary>
        ''' Subsidiary link, omitted when Nothing.
        ''' </summary>
        Private subsidiaryField As RecordRef
        
        ''' <summary>
        ''' Department link, omitted when Nothing.
        ''' </summary>
        Private departmentField As RecordRef
        
        ''' <summary>
        ''' Backs the [class] property. The brackets there escape the Visual Basic keyword, and
        ''' because no element name is given, the XML element is still named class.
        ''' </summary>
        Private classField As RecordRef
        
        ''' <summary>
        ''' Location link, omitted when Nothing.
        ''' </summary>
        Private locationField As RecordRef
        
        ''' <summary>
        ''' Revision link, omitted when Nothing.
        ''' </summary>
        Private revisionField As RecordRef
        
        ''' <summary>
        ''' Custom field values. The XmlArrayItemAttribute on the property wraps them in a single
        ''' customFieldList element whose children are customField elements in the core platform
        ''' namespace, not in this type's own namespace.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' Written as an XML attribute on the record's element rather than as a child element,
        ''' because internalId carries XmlAttributeAttribute; a Nothing value leaves the attribute
        ''' out.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' Also written as an attribute and skipped when Nothing, so a record can carry internalId,
        ''' externalId, both or neither.
        ''' </summary>
        Private externalIdField As String
        
        '''<remarks/>
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                ' A plain store with no validation; any Date is accepted, and createdDateSpecified
                ' is not touched.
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
                ' Setting this True while createdDate still holds the default Date value sends
                ' that default to the service.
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
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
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
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
                ' Assigning quantity leaves quantitySpecified as it was, so both must be set for
                ' the value to travel.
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
                ' The serializer sets this True when it reads a quantity element and leaves it
                ' False otherwise.
                Me.quantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property orderQuantity() As Double
            Get
                Return Me.orderQuantityField
            End Get
            Set
                ' A plain store with no validation; orderQuantitySpecified stays as it was.
                Me.orderQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property orderQuantitySpecified() As Boolean
            Get
                Return Me.orderQuantityFieldSpecified
            End Get
            Set
                Me.orderQuantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property scrapQuantity() As Double
            Get
                Return Me.scrapQuantityField
            End Get
            Set
                ' Negative or fractional values are stored as given; nothing here checks the
                ' range.
                Me.scrapQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property scrapQuantitySpecified() As Boolean
            Get
                Return Me.scrapQuantityFieldSpecified
            End Get
            Set
                ' Clearing this flag hides scrapQuantity from the next serialization but keeps the
                ' stored number.
                Me.scrapQuantityFieldSpecified = value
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
        Public Property tranDate() As Date
            Get
                Return Me.tranDateField
            End Get
            Set
                ' Assigning tranDate leaves tranDateSpecified unchanged, so the date is not sent
                ' until that flag is also True.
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
                ' False here after reading XML means the input had no tranDate element.
                Me.tranDateFieldSpecified = value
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
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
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
                Return Me.classField
            End Get
            Set
                ' The stored RecordRef is the same object the caller passed in, so later changes
                ' to it are seen at serialization time.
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
        Public Property revision() As RecordRef
            Get
                Return Me.revisionField
            End Get
            Set
                Me.revisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                ' Stores the array reference directly. Because the item attribute sets IsNullable
                ' to false, Nothing entries inside the array are skipped rather than written as
                ' nil elements.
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
                ' Assigning Nothing removes the internalId attribute from the next serialized
                ' output.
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
                ' Like internalId, this is written as an attribute only when it is not Nothing.
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class WorkOrderCompletion
        Inherits Record
        
        ''' <summary>
        ''' Header fields of a work order completion record, which derives from Record. It repeats
        ''' the close record's header members and adds backflush, total, inventory detail, operation
        ''' range, routing, and both component and operation line lists.
        ''' </summary>
        Private createdDateField As Date
        
        ''' <summary>
        ''' Presence flag for createdDateField, which gates that element's output.
        ''' </summary>
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Custom form link, omitted when Nothing.
        ''' </summary>
        Private customFormField As RecordRef
        
        Private tranIdField As String
        
        ''' <summary>
        ''' Link to the item being completed.
        ''' </summary>
        Private itemField As RecordRef
        
        ''' <summary>
        ''' Completion quantity, written only while quantityFieldSpecified is True.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Scrap quantity, gated by scrapQuantityFieldSpecified.
        ''' </summary>
        Private scrapQuantityField As Double
        
        Private scrapQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unit link for the quantities, omitted when Nothing.
        ''' </summary>
        Private unitsField As RecordRef
        
        ''' <summary>
        ''' A Boolean with its own Specified partner, so False can be sent explicitly. isBackflush =
        ''' False with isBackflushSpecified = True writes isBackflush as false, while leaving the
        ''' flag False sends nothing at all.
        ''' </summary>
        Private isBackflushField As Boolean
        
        ''' <summary>
        ''' Presence flag for isBackflushField; without it, a False flag value could not be told
        ''' apart from an absent element.
        ''' </summary>
        Private isBackflushFieldSpecified As Boolean
        
        ''' <summary>
        ''' Order quantity, gated by orderQuantityFieldSpecified.
        ''' </summary>
        Private orderQuantityField As Double
        
        Private orderQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Total amount, written only while totalFieldSpecified is True.
        ''' </summary>
        Private totalField As Double
        
        ''' <summary>
        ''' Presence flag for totalField. When reading, it shows whether a total element was
        ''' supplied.
        ''' </summary>
        Private totalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Source record link, omitted when Nothing.
        ''' </summary>
        Private createdFromField As RecordRef
        
        ''' <summary>
        ''' Nested InventoryDetail object. When set, it is serialized as a child element built from
        ''' its own members; when Nothing, it is omitted.
        ''' </summary>
        Private inventoryDetailField As InventoryDetail
        
        ''' <summary>
        ''' Transaction date, gated by tranDateFieldSpecified.
        ''' </summary>
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private postingPeriodField As RecordRef
        
        Private memoField As String
        
        Private subsidiaryField As RecordRef
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        ''' <summary>
        ''' Revision link, omitted when Nothing.
        ''' </summary>
        Private revisionField As RecordRef
        
        ''' <summary>
        ''' First operation covered by this completion; it is omitted when Nothing.
        ''' </summary>
        Private startOperationField As RecordRef
        
        ''' <summary>
        ''' Last operation covered by this completion, paired with startOperation; each of the two
        ''' is omitted on its own when Nothing.
        ''' </summary>
        Private endOperationField As RecordRef
        
        ''' <summary>
        ''' Completed quantity, which is separate from quantity and scrapQuantity and has its own
        ''' flag, so each of these can be sent alone.
        ''' </summary>
        Private completedQuantityField As Double
        
        ''' <summary>
        ''' Presence flag for completedQuantityField.
        ''' </summary>
        Private completedQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Manufacturing routing link, omitted when Nothing.
        ''' </summary>
        Private manufacturingRoutingField As RecordRef
        
        ''' <summary>
        ''' Wrapper for the component lines. Because it is its own class, the serializer writes a
        ''' componentList element, then the wrapper's replaceAll attribute when it differs from
        ''' False, and then its repeated workOrderCompletionComponent elements.
        ''' </summary>
        Private componentListField As WorkOrderCompletionComponentList
        
        ''' <summary>
        ''' Wrapper for the operation lines. Its replaceAll starts True, the opposite of
        ''' componentList, whose replaceAll starts False.
        ''' </summary>
        Private operationListField As WorkOrderCompletionOperationList
        
        ''' <summary>
        ''' Custom field values, wrapped the same way as on the close record, with customField items
        ''' in the core platform namespace.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' Serialized as an attribute on the record element and omitted when Nothing.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' Serialized as an attribute and omitted when Nothing.
        ''' </summary>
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
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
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
        Public Property scrapQuantity() As Double
            Get
                Return Me.scrapQuantityField
            End Get
            Set
                Me.scrapQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property scrapQuantitySpecified() As Boolean
            Get
                Return Me.scrapQuantityFieldSpecified
            End Get
            Set
                Me.scrapQuantityFieldSpecified = value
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
        Public Property isBackflush() As Boolean
            Get
                ' Returns the stored flag, which is False both when the element was absent and
                ' when it held false; isBackflushSpecified tells the two apart.
                Return Me.isBackflushField
            End Get
            Set
                ' Assigning isBackflush leaves isBackflushSpecified unchanged, so set both when
                ' the value must reach the service.
                Me.isBackflushField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isBackflushSpecified() As Boolean
            Get
                Return Me.isBackflushFieldSpecified
            End Get
            Set
                Me.isBackflushFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property orderQuantity() As Double
            Get
                Return Me.orderQuantityField
            End Get
            Set
                Me.orderQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property orderQuantitySpecified() As Boolean
            Get
                Return Me.orderQuantityFieldSpecified
            End Get
            Set
                Me.orderQuantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                ' A plain store with no validation; the amount is kept exactly as the Double
                ' given.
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
        Public Property createdFrom() As RecordRef
            Get
                Return Me.createdFromField
            End Get
            Set
                Me.createdFromField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryDetail() As InventoryDetail
            Get
                Return Me.inventoryDetailField
            End Get
            Set
                ' Keeps the caller's InventoryDetail instance, so changes made to it afterwards
                ' still reach the output.
                Me.inventoryDetailField = value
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
        Public Property postingPeriod() As RecordRef
            Get
                Return Me.postingPeriodField
            End Get
            Set
                Me.postingPeriodField = value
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
        Public Property revision() As RecordRef
            Get
                Return Me.revisionField
            End Get
            Set
                Me.revisionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startOperation() As RecordRef
            Get
                Return Me.startOperationField
            End Get
            Set
                ' No check ties startOperation to endOperation here; whatever pair is assigned is
                ' sent as is.
                Me.startOperationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property endOperation() As RecordRef
            Get
                Return Me.endOperationField
            End Get
            Set
                Me.endOperationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property completedQuantity() As Double
            Get
                Return Me.completedQuantityField
            End Get
            Set
                ' Setting completedQuantity does not set completedQuantitySpecified.
                Me.completedQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property completedQuantitySpecified() As Boolean
            Get
                Return Me.completedQuantityFieldSpecified
            End Get
            Set
                Me.completedQuantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property manufacturingRouting() As RecordRef
            Get
                Return Me.manufacturingRoutingField
            End Get
            Set
                Me.manufacturingRoutingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property componentList() As WorkOrderCompletionComponentList
            Get
                Return Me.componentListField
            End Get
            Set
                ' Replacing the wrapper also replaces its replaceAll setting, since that attribute
                ' lives on the wrapper object.
                Me.componentListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property operationList() As WorkOrderCompletionOperationList
            Get
                Return Me.operationListField
            End Get
            Set
                ' Assigning Nothing drops the whole operationList element, including its
                ' replaceAll attribute.
                Me.operationListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class WorkOrderCompletionComponentList
        
        ''' <summary>
        ''' Backing array for the completion component lines; each item is written as a repeated
        ''' workOrderCompletionComponent element directly inside the componentList element.
        ''' </summary>
        Private workOrderCompletionComponentField() As WorkOrderCompletionComponent
        
        ''' <summary>
        ''' Starts False, which matches DefaultValueAttribute(false), so the attribute stays out of
        ''' the XML until a caller sets it True and replaceAll="true" is written. This is the
        ''' opposite default to the operation list and the cost component list, so code that copies
        ''' settings between lists cannot assume they start from the same value.
        ''' </summary>
        Private replaceAllField As Boolean = false
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("workOrderCompletionComponent")>  _
        Public Property workOrderCompletionComponent() As WorkOrderCompletionComponent()
            Get
                Return Me.workOrderCompletionComponentField
            End Get
            Set
                ' Stores the array reference as given; a Nothing array writes no component
                ' elements.
                Me.workOrderCompletionComponentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                ' Setting True is the only way this list emits a replaceAll attribute, since False
                ' equals the declared default.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class WorkOrderCompletionComponent
        
        ''' <summary>
        ''' Link to the component item consumed by this line; omitted when Nothing.
        ''' </summary>
        Private itemField As RecordRef
        
        ''' <summary>
        ''' Whole-number operation sequence for this component, held as a 64-bit Long. It is written
        ''' only while operationSequenceNumberFieldSpecified is True, so a value of 0 without the
        ''' flag is never sent.
        ''' </summary>
        Private operationSequenceNumberField As Long
        
        ''' <summary>
        ''' Presence flag for operationSequenceNumberField, set True by the serializer when the
        ''' element is read.
        ''' </summary>
        Private operationSequenceNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Per-unit quantity for the component, gated by quantityPerFieldSpecified. Nothing in this
        ''' class multiplies it by any other quantity.
        ''' </summary>
        Private quantityPerField As Double
        
        ''' <summary>
        ''' Presence flag for quantityPerField.
        ''' </summary>
        Private quantityPerFieldSpecified As Boolean
        
        ''' <summary>
        ''' Line quantity, held independently of quantityPer; each is sent only when its own flag is
        ''' True.
        ''' </summary>
        Private quantityField As Double
        
        ''' <summary>
        ''' Presence flag for quantityField.
        ''' </summary>
        Private quantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested InventoryDetail for this component line, separate from the record-level
        ''' inventoryDetail; omitted when Nothing.
        ''' </summary>
        Private componentInventoryDetailField As InventoryDetail
        
        ''' <summary>
        ''' Line number held as a 64-bit Long and gated by lineNumberFieldSpecified.
        ''' </summary>
        Private lineNumberField As Long
        
        ''' <summary>
        ''' Presence flag for lineNumberField. After reading XML, False means the line carried no
        ''' lineNumber element.
        ''' </summary>
        Private lineNumberFieldSpecified As Boolean
        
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
        Public Property operationSequenceNumber() As Long
            Get
                Return Me.operationSequenceNumberField
            End Get
            Set
                ' A plain store; negative or zero sequence numbers are accepted unchanged.
                Me.operationSequenceNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operationSequenceNumberSpecified() As Boolean
            Get
                Return Me.operationSequenceNumberFieldSpecified
            End Get
            Set
                Me.operationSequenceNumberFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityPer() As Double
            Get
                Return Me.quantityPerField
            End Get
            Set
                ' Assigning quantityPer does not set quantityPerSpecified.
                Me.quantityPerField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityPerSpecified() As Boolean
            Get
                Return Me.quantityPerFieldSpecified
            End Get
            Set
                Me.quantityPerFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
                ' Example: quantity = 4 with quantitySpecified left False writes no quantity
                ' element for this line.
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
        Public Property componentInventoryDetail() As InventoryDetail
            Get
                Return Me.componentInventoryDetailField
            End Get
            Set
                Me.componentInventoryDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lineNumber() As Long
            Get
                Return Me.lineNumberField
            End Get
            Set
                ' Assigning lineNumber leaves lineNumberSpecified unchanged.
                Me.lineNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineNumberSpecified() As Boolean
            Get
                Return Me.lineNumberFieldSpecified
            End Get
            Set
                Me.lineNumberFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class WorkOrderCompletionOperationList
        
        ''' <summary>
        ''' Backing array for the operation lines; each item is written as a repeated
        ''' workOrderCompletionOperation element directly inside the operationList element.
        ''' </summary>
        Private workOrderCompletionOperationField() As WorkOrderCompletionOperation
        
        ''' <summary>
        ''' Starts True and matches DefaultValueAttribute(true), so replaceAll is omitted until set
        ''' False, and reading XML without the attribute leaves it True.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("workOrderCompletionOperation")>  _
        Public Property workOrderCompletionOperation() As WorkOrderCompletionOperation()
            Get
                Return Me.workOrderCompletionOperationField
            End Get
            Set
                ' Stores the caller's array without copying it.
                Me.workOrderCompletionOperationField = value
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
                ' Setting False is the only way this list writes a replaceAll attribute.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class WorkOrderCompletionOperation
        
        ''' <summary>
        ''' Operation sequence held as a 64-bit Long, written only while
        ''' operationSequenceFieldSpecified is True.
        ''' </summary>
        Private operationSequenceField As Long
        
        ''' <summary>
        ''' Presence flag for operationSequenceField.
        ''' </summary>
        Private operationSequenceFieldSpecified As Boolean
        
        ''' <summary>
        ''' Operation name text; a Nothing value produces no element.
        ''' </summary>
        Private operationNameField As String
        
        ''' <summary>
        ''' Work center held as a plain string rather than a RecordRef, so it is written as a simple
        ''' text element.
        ''' </summary>
        Private workCenterField As String
        
        ''' <summary>
        ''' Machine resource amount, gated by machineResourcesFieldSpecified.
        ''' </summary>
        Private machineResourcesField As Double
        
        ''' <summary>
        ''' Presence flag for machineResourcesField.
        ''' </summary>
        Private machineResourcesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Labor resource amount, gated by laborResourcesFieldSpecified.
        ''' </summary>
        Private laborResourcesField As Double
        
        ''' <summary>
        ''' Presence flag for laborResourcesField.
        ''' </summary>
        Private laborResourcesFieldSpecified As Boolean
        
        ''' <summary>
        ''' The four quantities from here down each have their own flag, so a request may carry any
        ''' subset. Example: completedQuantity = 10 with only its flag True writes completedQuantity
        ''' and none of inputQuantity, quantityRemaining or predecessorCompletedQuantity.
        ''' </summary>
        Private inputQuantityField As Double
        
        ''' <summary>
        ''' Presence flag for inputQuantityField.
        ''' </summary>
        Private inputQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Remaining quantity, stored as given. This class does not compute it from the other
        ''' quantities.
        ''' </summary>
        Private quantityRemainingField As Double
        
        ''' <summary>
        ''' Presence flag for quantityRemainingField.
        ''' </summary>
        Private quantityRemainingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Predecessor's completed quantity, gated by its own flag.
        ''' </summary>
        Private predecessorCompletedQuantityField As Double
        
        ''' <summary>
        ''' Presence flag for predecessorCompletedQuantityField.
        ''' </summary>
        Private predecessorCompletedQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Completed quantity for this operation, gated by completedQuantityFieldSpecified.
        ''' </summary>
        Private completedQuantityField As Double
        
        ''' <summary>
        ''' Presence flag for completedQuantityField.
        ''' </summary>
        Private completedQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Boolean with a Specified partner, so an explicit False can be sent only when
        ''' recordSetupFieldSpecified is True.
        ''' </summary>
        Private recordSetupField As Boolean
        
        ''' <summary>
        ''' Presence flag for recordSetupField.
        ''' </summary>
        Private recordSetupFieldSpecified As Boolean
        
        ''' <summary>
        ''' Setup and run times for machine and labor follow below, four Doubles each gated by its
        ''' own flag. This member is the machine setup time.
        ''' </summary>
        Private machineSetupTimeField As Double
        
        ''' <summary>
        ''' Presence flag for machineSetupTimeField.
        ''' </summary>
        Private machineSetupTimeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Labor setup time, gated by laborSetupTimeFieldSpecified.
        ''' </summary>
        Private laborSetupTimeField As Double
        
        ''' <summary>
        ''' Presence flag for laborSetupTimeField.
        ''' </summary>
        Private laborSetupTimeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Machine run time, gated by machineRunTimeFieldSpecified.
        ''' </summary>
        Private machineRunTimeField As Double
        
        ''' <summary>
        ''' Presence flag for machineRunTimeField.
        ''' </summary>
        Private machineRunTimeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Labor run time, gated by laborRunTimeFieldSpecified.
        ''' </summary>
        Private laborRunTimeField As Double
        
        ''' <summary>
        ''' Presence flag for laborRunTimeField.
        ''' </summary>
        Private laborRunTimeFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property operationSequence() As Long
            Get
                Return Me.operationSequenceField
            End Get
            Set
                Me.operationSequenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operationSequenceSpecified() As Boolean
            Get
                Return Me.operationSequenceFieldSpecified
            End Get
            Set
                Me.operationSequenceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property operationName() As String
            Get
                Return Me.operationNameField
            End Get
            Set
                Me.operationNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property workCenter() As String
            Get
                Return Me.workCenterField
            End Get
            Set
                Me.workCenterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property machineResources() As Double
            Get
                Return Me.machineResourcesField
            End Get
            Set
                Me.machineResourcesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property machineResourcesSpecified() As Boolean
            Get
                Return Me.machineResourcesFieldSpecified
            End Get
            Set
                Me.machineResourcesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property laborResources() As Double
            Get
                Return Me.laborResourcesField
            End Get
            Set
                Me.laborResourcesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property laborResourcesSpecified() As Boolean
            Get
                Return Me.laborResourcesFieldSpecified
            End Get
            Set
                Me.laborResourcesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inputQuantity() As Double
            Get
                Return Me.inputQuantityField
            End Get
            Set
                Me.inputQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property inputQuantitySpecified() As Boolean
            Get
                Return Me.inputQuantityFieldSpecified
            End Get
            Set
                Me.inputQuantityFieldSpecified = value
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
        Public Property predecessorCompletedQuantity() As Double
            Get
                Return Me.predecessorCompletedQuantityField
            End Get
            Set
                Me.predecessorCompletedQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property predecessorCompletedQuantitySpecified() As Boolean
            Get
                Return Me.predecessorCompletedQuantityFieldSpecified
            End Get
            Set
                Me.predecessorCompletedQuantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property completedQuantity() As Double
            Get
                Return Me.completedQuantityField
            End Get
            Set
                Me.completedQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property completedQuantitySpecified() As Boolean
            Get
                Return Me.completedQuantityFieldSpecified
            End Get
            Set
                Me.completedQuantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property recordSetup() As Boolean
            Get
                Return Me.recordSetupField
            End Get
            Set
                ' Assigning recordSetup does not set recordSetupSpecified.
                Me.recordSetupField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property recordSetupSpecified() As Boolean
            Get
                Return Me.recordSetupFieldSpecified
            End Get
            Set
                Me.recordSetupFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property machineSetupTime() As Double
            Get
                Return Me.machineSetupTimeField
            End Get
            Set
                Me.machineSetupTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property machineSetupTimeSpecified() As Boolean
            Get
                Return Me.machineSetupTimeFieldSpecified
            End Get
            Set
                Me.machineSetupTimeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property laborSetupTime() As Double
            Get
                Return Me.laborSetupTimeField
            End Get
            Set
                Me.laborSetupTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property laborSetupTimeSpecified() As Boolean
            Get
                Return Me.laborSetupTimeFieldSpecified
            End Get
            Set
                Me.laborSetupTimeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property machineRunTime() As Double
            Get
                Return Me.machineRunTimeField
            End Get
            Set
                ' Times are stored as plain Doubles with no unit conversion.
                Me.machineRunTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property machineRunTimeSpecified() As Boolean
            Get
                Return Me.machineRunTimeFieldSpecified
            End Get
            Set
                Me.machineRunTimeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property laborRunTime() As Double
            Get
                Return Me.laborRunTimeField
            End Get
            Set
                Me.laborRunTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property laborRunTimeSpecified() As Boolean
            Get
                Return Me.laborRunTimeFieldSpecified
            End Get
            Set
                Me.laborRunTimeFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class WorkOrderIssue
        Inherits Record
        
        ''' <summary>
        ''' Header fields of a work order issue record, which derives from Record. Unlike the close
        ''' and completion records, it has no quantity members of its own, so quantities travel only
        ''' on the component lines.
        ''' </summary>
        Private createdDateField As Date
        
        ''' <summary>
        ''' Presence flag for createdDateField.
        ''' </summary>
        Private createdDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Last-modified timestamp, gated by lastModifiedDateFieldSpecified.
        ''' </summary>
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private customFormField As RecordRef
        
        Private tranIdField As String
        
        ''' <summary>
        ''' Link to the item the work order builds; omitted when Nothing.
        ''' </summary>
        Private itemField As RecordRef
        
        Private createdFromField As RecordRef
        
        ''' <summary>
        ''' Transaction date, gated by tranDateFieldSpecified.
        ''' </summary>
        Private tranDateField As Date
        
        ''' <summary>
        ''' Presence flag for tranDateField.
        ''' </summary>
        Private tranDateFieldSpecified As Boolean
        
        Private postingPeriodField As RecordRef
        
        Private memoField As String
        
        Private subsidiaryField As RecordRef
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        Private revisionField As RecordRef
        
        ''' <summary>
        ''' Manufacturing routing link, omitted when Nothing.
        ''' </summary>
        Private manufacturingRoutingField As RecordRef
        
        ''' <summary>
        ''' First operation covered by this issue; omitted when Nothing.
        ''' </summary>
        Private startOperationField As RecordRef
        
        ''' <summary>
        ''' Last operation covered by this issue; omitted when Nothing.
        ''' </summary>
        Private endOperationField As RecordRef
        
        ''' <summary>
        ''' Wrapper for the issued component lines, whose replaceAll starts False.
        ''' </summary>
        Private componentListField As WorkOrderIssueComponentList
        
        ''' <summary>
        ''' Custom field values, wrapped in customFieldList with customField items in the core
        ''' platform namespace.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' Serialized as an attribute on the record element and omitted when Nothing.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' Serialized as an attribute and omitted when Nothing.
        ''' </summary>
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
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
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
        Public Property createdFrom() As RecordRef
            Get
                Return Me.createdFromField
            End Get
            Set
                Me.createdFromField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranDate() As Date
            Get
                Return Me.tranDateField
            End Get
            Set
                ' Assigning tranDate leaves tranDateSpecified unchanged.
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
        Public Property postingPeriod() As RecordRef
            Get
                Return Me.postingPeriodField
            End Get
            Set
                Me.postingPeriodField = value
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
        Public Property revision() As RecordRef
            Get
                Return Me.revisionField
            End Get
            Set
                Me.revisionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property manufacturingRouting() As RecordRef
            Get
                Return Me.manufacturingRoutingField
            End Get
            Set
                Me.manufacturingRoutingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startOperation() As RecordRef
            Get
                Return Me.startOperationField
            End Get
            Set
                Me.startOperationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property endOperation() As RecordRef
            Get
                Return Me.endOperationField
            End Get
            Set
                Me.endOperationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property componentList() As WorkOrderIssueComponentList
            Get
                Return Me.componentListField
            End Get
            Set
                ' Assigning Nothing drops the componentList element from the output entirely.
                Me.componentListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                ' Stores the array reference; Nothing entries are skipped when written because
                ' IsNullable is false.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class WorkOrderIssueComponentList
        
        ''' <summary>
        ''' Backing array for the issue component lines; each item is written as a repeated
        ''' workOrderIssueComponent element inside the componentList element.
        ''' </summary>
        Private workOrderIssueComponentField() As WorkOrderIssueComponent
        
        ''' <summary>
        ''' Starts False and matches DefaultValueAttribute(false), so the attribute is omitted until
        ''' set True, and XML without it leaves this False.
        ''' </summary>
        Private replaceAllField As Boolean = false
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("workOrderIssueComponent")>  _
        Public Property workOrderIssueComponent() As WorkOrderIssueComponent()
            Get
                Return Me.workOrderIssueComponentField
            End Get
            Set
                ' Stores the caller's array without copying it; Nothing writes no component
                ' elements.
                Me.workOrderIssueComponentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                ' Setting True makes the serializer write replaceAll="true"; False leaves the
                ' attribute out.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
End Namespace
