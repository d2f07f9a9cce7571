' Defines the XML shapes that a SOAP client uses to send and receive inventory transaction
' records: a work order component line, bin worksheets, bin transfers and inventory transfers.
' XmlSerializer reads and writes every class through its public properties, and the classes hold
' nothing but stored fields. Each of the three Record-derived header classes points to a list
' wrapper, and that wrapper holds an array of line objects. Each value-type member is paired with
' an XmlIgnore'd ...Specified flag, which the serializer checks before writing the element and
' sets to true when it reads one in. Each list wrapper carries a replaceAll attribute that
' defaults to true and is written only when false.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' A single component line issued against a work order; it lives in the inventory transactions
    ''' XML namespace, so its child elements are qualified with that namespace unless a member
    ''' overrides it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class WorkOrderIssueComponent
        
        ''' <summary>
        ''' Stays Nothing until assigned; a Nothing reference-type member is left out of the XML, so
        ''' no Specified flag is needed for it.
        ''' </summary>
        Private itemField As RecordRef
        
        ''' <summary>
        ''' Long cannot be Nothing, so 0 cannot be told apart from "not set"; the companion flag
        ''' below settles whether the element is sent.
        ''' </summary>
        Private operationSequenceNumberField As Long
        
        ''' <summary>
        ''' Backs operationSequenceNumberSpecified; it starts False, so a freshly built object sends
        ''' no sequence number even after operationSequenceNumber is assigned.
        ''' </summary>
        Private operationSequenceNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Double defaults to 0.0; without quantitySpecified set to True, a caller who sets
        ''' quantity to 3 still sends no quantity element.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Serialized as a nested InventoryDetail element when non-Nothing; its structure is
        ''' defined by that class, not here.
        ''' </summary>
        Private componentInventoryDetailField As InventoryDetail
        
        Private lineNumberField As Long
        
        Private lineNumberFieldSpecified As Boolean
        
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an element only when operationSequenceNumberSpecified is True; on reading,
        ''' the serializer fills this and flips the flag together.
        ''' </summary>
        Public Property operationSequenceNumber() As Long
            Get
                Return Me.operationSequenceNumberField
            End Get
            Set
                Me.operationSequenceNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; XmlSerializer still finds it by the
        ''' "&lt;member&gt;Specified" naming pattern and uses it to gate operationSequenceNumber.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operationSequenceNumberSpecified() As Boolean
            Get
                Return Me.operationSequenceNumberFieldSpecified
            End Get
            Set
                Me.operationSequenceNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' To send a quantity, set both this and quantitySpecified, for example quantity = 2.5 and
        ''' quantitySpecified = True; with the flag False the 2.5 is silently dropped.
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
        ''' After deserialization, False here means the response had no quantity element, so
        ''' quantity's 0.0 is a default, not a received value.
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
        
        ''' <summary>
        ''' Assigning Nothing removes the element from the output entirely rather than sending an
        ''' empty one.
        ''' </summary>
        Public Property componentInventoryDetail() As InventoryDetail
            Get
                Return Me.componentInventoryDetailField
            End Get
            Set
                Me.componentInventoryDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gated by lineNumberSpecified like the other Long members; a line number of 0 is only
        ''' sent if the flag is True.
        ''' </summary>
        Public Property lineNumber() As Long
            Get
                Return Me.lineNumberField
            End Get
            Set
                Me.lineNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set by hand whenever lineNumber is meant to go out, because assigning lineNumber
        ''' does not touch this flag.
        ''' </summary>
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
    
    ''' <summary>
    ''' Header of a bin worksheet transaction, derived from Record; its lines hang off itemList, and
    ''' its record identity travels in the internalId and externalId attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class BinWorksheet
        Inherits Record
        
        ''' <summary>
        ''' The three Date members each pair with a Specified flag, because Date is a value type
        ''' whose default cannot mean "absent".
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' A tranDate assigned without tranDateSpecified = True is not serialized, so the
        ''' transaction date would be left out of the request.
        ''' </summary>
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Null strings are omitted from the XML; an empty string is written as an empty element,
        ''' so Nothing and "" are not interchangeable.
        ''' </summary>
        Private memoField As String
        
        Private locationField As RecordRef
        
        Private tranIdField As String
        
        ''' <summary>
        ''' Nothing omits the whole item list; a non-Nothing wrapper is written even if its item
        ''' array is Nothing.
        ''' </summary>
        Private itemListField As BinWorksheetItemList
        
        ''' <summary>
        ''' Array of custom field references; order is preserved in the XML because the serializer
        ''' writes entries in array index order.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' Held as a string and emitted as an XML attribute on the record element rather than as a
        ''' child element.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        ''' <summary>
        ''' Filled from responses; when sending, it is written only if createdDateSpecified is True.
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
        ''' The serializer skips this flag in the XML but uses it to decide whether createdDate is
        ''' written.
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
        
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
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
        
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Points to the wrapper, which controls both the lines sent and whether they replace the
        ''' existing lines via replaceAll.
        ''' </summary>
        Public Property itemList() As BinWorksheetItemList
            Get
                Return Me.itemListField
            End Get
            Set
                Me.itemListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a customFieldList wrapper element whose children are named customField in
        ''' the core platform namespace, not the transactions namespace; IsNullable False means a
        ''' Nothing entry gets no xsi:nil element.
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
        ''' XmlAttribute places this on the record's own start tag; when Nothing, no attribute is
        ''' written.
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
        ''' Also an attribute on the start tag, independent of internalId; either, both or neither
        ''' may be set.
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
    ''' Wrapper for a worksheet's lines, serialized as one itemList element holding repeated item
    ''' children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class BinWorksheetItemList
        
        ''' <summary>
        ''' Nothing or an empty array results in no item children, while the wrapper element itself
        ''' is still written.
        ''' </summary>
        Private itemField() As BinWorksheetItem
        
        ''' <summary>
        ''' Initialized to True so an object built in code or read from XML without the attribute
        ''' behaves as replaceAll = True.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' XmlElement with a name on an array makes each entry a direct item child of the wrapper,
        ''' with no extra array element around them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("item")>  _
        Public Property item() As BinWorksheetItem()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DefaultValue(True) makes the serializer omit the attribute when the value is True; only
        ''' replaceAll = False actually appears in the XML, for example replaceAll="false".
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
    ''' One worksheet line; apart from quantity and the two object references, its values are all
    ''' plain strings, so no numeric conversion happens on them here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class BinWorksheetItem
        
        Private itemField As RecordRef
        
        Private itemNameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Paired with quantitySpecified below; it is the only value-type member on this line
        ''' class.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as a string, so whatever text the XML carries is stored as-is without being parsed
        ''' into a number.
        ''' </summary>
        Private itemOnHandField As String
        
        Private itemUnitsLabelField As String
        
        Private inventoryDetailField As InventoryDetail
        
        ''' <summary>
        ''' Together with itemBinNumbers, itemBinList, itemPreferBin and itemBlank, each is an
        ''' independent string element; none is derived from another here.
        ''' </summary>
        Private itemBinsField As String
        
        Private itemBinNumbersField As String
        
        Private itemBinListField As String
        
        Private itemPreferBinField As String
        
        Private itemBlankField As String
        
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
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
        
        ''' <summary>
        ''' Sent only when quantitySpecified is True, as with the other quantities in this
        ''' namespace.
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
        ''' Leave False to omit the quantity; set True even when sending 0 if a zero quantity is
        ''' intended.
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
        
        Public Property itemOnHand() As String
            Get
                Return Me.itemOnHandField
            End Get
            Set
                Me.itemOnHandField = value
            End Set
        End Property
        
        Public Property itemUnitsLabel() As String
            Get
                Return Me.itemUnitsLabelField
            End Get
            Set
                Me.itemUnitsLabelField = value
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
        
        Public Property itemBins() As String
            Get
                Return Me.itemBinsField
            End Get
            Set
                Me.itemBinsField = value
            End Set
        End Property
        
        Public Property itemBinNumbers() As String
            Get
                Return Me.itemBinNumbersField
            End Get
            Set
                Me.itemBinNumbersField = value
            End Set
        End Property
        
        Public Property itemBinList() As String
            Get
                Return Me.itemBinListField
            End Get
            Set
                Me.itemBinListField = value
            End Set
        End Property
        
        Public Property itemPreferBin() As String
            Get
                Return Me.itemPreferBinField
            End Get
            Set
                Me.itemPreferBinField = value
            End Set
        End Property
        
        Public Property itemBlank() As String
            Get
                Return Me.itemBlankField
            End Get
            Set
                Me.itemBlankField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header of a bin transfer, derived from Record; besides the shared date, memo and location
    ''' members, it adds a subsidiary reference and its lines sit in inventoryList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class BinTransfer
        Inherits Record
        
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private memoField As String
        
        Private locationField As RecordRef
        
        ''' <summary>
        ''' The wrapper whose replaceAll attribute decides whether the sent lines replace or add to
        ''' the existing ones.
        ''' </summary>
        Private inventoryListField As BinTransferInventoryList
        
        ''' <summary>
        ''' A RecordRef, so it is omitted when Nothing and written as a nested reference element
        ''' otherwise.
        ''' </summary>
        Private subsidiaryField As RecordRef
        
        Private tranIdField As String
        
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
        
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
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
        
        Public Property inventoryList() As BinTransferInventoryList
            Get
                Return Me.inventoryListField
            End Get
            Set
                Me.inventoryListField = value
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
        
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same mapping as on the other records: a customFieldList wrapper with core-namespace
        ''' customField children.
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
        ''' Emitted as an attribute, not a child element, so it appears on the BinTransfer start
        ''' tag.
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
    ''' Line wrapper for a bin transfer, serialized as repeated inventory elements under one
    ''' inventoryList element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class BinTransferInventoryList
        
        ''' <summary>
        ''' Entries are written in index order, so lines appear in the XML in the same order as in
        ''' this array.
        ''' </summary>
        Private inventoryField() As BinTransferInventory
        
        ''' <summary>
        ''' True by default, matching the DefaultValue below so an unset attribute and True mean the
        ''' same.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' Each array entry becomes its own inventory element directly under the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("inventory")>  _
        Public Property inventory() As BinTransferInventory()
            Get
                Return Me.inventoryField
            End Get
            Set
                Me.inventoryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when False, because the value equals its declared default when True.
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
    ''' One bin transfer line; line and quantity are the only value-type members, and both are gated
    ''' by their own Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class BinTransferInventory
        
        ''' <summary>
        ''' Long line index, sent only when lineSpecified is True; 0 alone does not mark a missing
        ''' line.
        ''' </summary>
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        Private itemField As RecordRef
        
        Private descriptionField As String
        
        Private preferredBinField As String
        
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        Private itemUnitsLabelField As String
        
        Private inventoryDetailField As InventoryDetail
        
        Private fromBinsField As String
        
        Private toBinsField As String
        
        ''' <summary>
        ''' Assigning this does not set lineSpecified; both must be set for the line element to be
        ''' sent.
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
        ''' Set automatically on deserialization when a line element was present.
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
        ''' Plain string; the code applies no validation or parsing to bin values.
        ''' </summary>
        Public Property preferredBin() As String
            Get
                Return Me.preferredBinField
            End Get
            Set
                Me.preferredBinField = value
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
        ''' Leave False to omit quantity; set True to send it, including a deliberate 0.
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
        
        Public Property itemUnitsLabel() As String
            Get
                Return Me.itemUnitsLabelField
            End Get
            Set
                Me.itemUnitsLabelField = value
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
        ''' fromBins and toBins are stored and sent as unrelated strings; nothing here checks that
        ''' they differ or are non-empty.
        ''' </summary>
        Public Property fromBins() As String
            Get
                Return Me.fromBinsField
            End Get
            Set
                Me.fromBinsField = value
            End Set
        End Property
        
        Public Property toBins() As String
            Get
                Return Me.toBinsField
            End Get
            Set
                Me.toBinsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header of an inventory transfer between two locations, derived from Record; it adds a
    ''' posting period, department, class and subsidiary references, and its lines sit in
    ''' inventoryList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InventoryTransfer
        Inherits Record
        
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' RecordRef members such as this are omitted when Nothing, so only the references a caller
        ''' assigns are sent.
        ''' </summary>
        Private postingPeriodField As RecordRef
        
        Private tranIdField As String
        
        Private memoField As String
        
        Private locationField As RecordRef
        
        ''' <summary>
        ''' Sits beside location; this code does not require the two to differ or both to be set.
        ''' </summary>
        Private transferLocationField As RecordRef
        
        Private departmentField As RecordRef
        
        ''' <summary>
        ''' Named classField because class is a keyword in Visual Basic.
        ''' </summary>
        Private classField As RecordRef
        
        Private subsidiaryField As RecordRef
        
        Private inventoryListField As InventoryTransferInventoryList
        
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
        
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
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
        
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Brackets escape the reserved word so the property, and so the XML element, can be named
        ''' class.
        ''' </summary>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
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
        ''' The wrapper holding the transfer lines and the replaceAll attribute.
        ''' </summary>
        Public Property inventoryList() As InventoryTransferInventoryList
            Get
                Return Me.inventoryListField
            End Get
            Set
                Me.inventoryListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Custom fields go in a customFieldList element whose customField children use the core
        ''' platform namespace.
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
        ''' Written as an attribute on the InventoryTransfer element, omitted when Nothing.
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
    ''' Line wrapper for an inventory transfer, with the same shape as the bin transfer wrapper but
    ''' holding InventoryTransferInventory entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InventoryTransferInventoryList
        
        ''' <summary>
        ''' Nothing and an empty array both produce a wrapper with no inventory children.
        ''' </summary>
        Private inventoryField() As InventoryTransferInventory
        
        ''' <summary>
        ''' Starts True so that the absence of the attribute in incoming XML still reads as True.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' Each entry is serialized as an inventory element directly inside the wrapper, with no
        ''' extra array element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("inventory")>  _
        Public Property inventory() As InventoryTransferInventory()
            Get
                Return Me.inventoryField
            End Get
            Set
                Me.inventoryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DefaultValue(True) suppresses the attribute when True; only replaceAll = False is
        ''' written to the XML.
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
End Namespace
