' Holds one line of an item fulfillment record as a plain data object that the .NET XmlSerializer
' reads and writes under the transactions XML namespace set on the class. Each property passes
' straight through to its private backing field with no checks or conversion, so whatever is
' assigned is exactly what gets serialized. Each Boolean, Double or Long property is paired with
' an XmlIgnore'd Specified flag. The serializer writes that element only when its flag is True,
' and it sets the flag when it reads the element, so callers must set both. Reference-typed
' properties left as Nothing produce no element, and the two CustomFieldRef arrays serialize as
' wrapper elements holding customField children.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class ItemFulfillmentItem
        
        ''' <summary>
        ''' Each private field backs exactly one public property of the matching name, and the
        ''' serializer works through the properties, not these fields.
        ''' </summary>
        Private jobNameField As String
        
        ''' <summary>
        ''' A Boolean cannot be Nothing, so False here is indistinguishable from "never set". Only
        ''' itemReceiveFieldSpecified tells the two apart on the wire.
        ''' </summary>
        Private itemReceiveField As Boolean
        
        Private itemReceiveFieldSpecified As Boolean
        
        Private itemNameField As String
        
        Private descriptionField As String
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        ''' <summary>
        ''' Defaults to 0.0, and that zero is sent only when onHandFieldSpecified is True, so an
        ''' explicit zero needs the flag set.
        ''' </summary>
        Private onHandField As Double
        
        Private onHandFieldSpecified As Boolean
        
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        Private unitsDisplayField As String
        
        Private createPoField As String
        
        Private inventoryDetailField As InventoryDetail
        
        Private binNumbersField As String
        
        Private serialNumbersField As String
        
        Private poNumField As String
        
        Private itemField As RecordRef
        
        ''' <summary>
        ''' A Long is a 64-bit integer, so any line number within that range fits. Its default 0 is
        ''' omitted unless orderLineFieldSpecified is True.
        ''' </summary>
        Private orderLineField As Long
        
        Private orderLineFieldSpecified As Boolean
        
        Private quantityRemainingField As Double
        
        Private quantityRemainingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing here means the options element is left out of the XML entirely.
        ''' </summary>
        Private optionsField() As CustomFieldRef
        
        Private shipGroupField As Long
        
        Private shipGroupFieldSpecified As Boolean
        
        Private itemIsFulfilledField As Boolean
        
        Private itemIsFulfilledFieldSpecified As Boolean
        
        Private shipAddressField As RecordRef
        
        Private shipMethodField As RecordRef
        
        Private customFieldListField() As CustomFieldRef
        
        Public Property jobName() As String
            Get
                Return Me.jobNameField
            End Get
            Set
                Me.jobNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter leaves itemReceiveSpecified untouched, so assigning True here alone still
        ''' sends no itemReceive element.
        ''' </summary>
        Public Property itemReceive() As Boolean
            Get
                Return Me.itemReceiveField
            End Get
            Set
                Me.itemReceiveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore stops the flag from being written as its own element. The serializer still
        ''' uses it because the name is the property name followed by Specified.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property itemReceiveSpecified() As Boolean
            Get
                Return Me.itemReceiveFieldSpecified
            End Get
            Set
                Me.itemReceiveFieldSpecified = value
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
        
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Class. With no element-name attribute, the
        ''' XML element is still named class.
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
        
        Public Property onHand() As Double
            Get
                Return Me.onHandField
            End Get
            Set
                Me.onHandField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After deserializing a document that has no onHand element, this stays False and onHand
        ''' stays 0.0, which lets readers tell a real zero from an absent value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property onHandSpecified() As Boolean
            Get
                Return Me.onHandFieldSpecified
            End Get
            Set
                Me.onHandFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: setting quantity = 3 while quantitySpecified is False writes no quantity
        ''' element. Setting quantitySpecified = True as well writes a quantity element with the
        ''' value 3.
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
        
        Public Property unitsDisplay() As String
            Get
                Return Me.unitsDisplayField
            End Get
            Set
                Me.unitsDisplayField = value
            End Set
        End Property
        
        Public Property createPo() As String
            Get
                Return Me.createPoField
            End Get
            Set
                Me.createPoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter hands back the same InventoryDetail object that is stored, so changes made
        ''' through it alter this line directly.
        ''' </summary>
        Public Property inventoryDetail() As InventoryDetail
            Get
                Return Me.inventoryDetailField
            End Get
            Set
                Me.inventoryDetailField = value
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
        
        Public Property serialNumbers() As String
            Get
                Return Me.serialNumbersField
            End Get
            Set
                Me.serialNumbersField = value
            End Set
        End Property
        
        Public Property poNum() As String
            Get
                Return Me.poNumField
            End Get
            Set
                Me.poNumField = value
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
        ''' As with every value-typed property here, the element name matches the property name
        ''' because no XmlElement attribute renames it.
        ''' </summary>
        Public Property orderLine() As Long
            Get
                Return Me.orderLineField
            End Get
            Set
                Me.orderLineField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True alongside orderLine for the line number to be serialized. Reading a
        ''' document with an orderLine element sets it automatically.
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
        
        Public Property quantityRemaining() As Double
            Get
                Return Me.quantityRemainingField
            End Get
            Set
                Me.quantityRemainingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pairs with quantityRemaining; leaving it False keeps quantityRemaining out of the output
        ''' even when the value is nonzero.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityRemainingSpecified() As Boolean
            Get
                Return Me.quantityRemainingFieldSpecified
            End Get
            Set
                Me.quantityRemainingFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serializes as an options wrapper element in the class namespace, whose children are each
        ''' named customField in the core platform namespace. With IsNullable false, a Nothing entry
        ''' in the array is not written as a nil element.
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
        ''' The default 0 is indistinguishable from an unset group unless shipGroupSpecified is
        ''' True.
        ''' </summary>
        Public Property shipGroup() As Long
            Get
                Return Me.shipGroupField
            End Get
            Set
                Me.shipGroupField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Works like the other Specified flags: the serializer sends shipGroup only when this is
        ''' True, and sets it when it reads shipGroup.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property shipGroupSpecified() As Boolean
            Get
                Return Me.shipGroupFieldSpecified
            End Get
            Set
                Me.shipGroupFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Defaults to False, and that False is only transmitted when itemIsFulfilledSpecified is
        ''' True.
        ''' </summary>
        Public Property itemIsFulfilled() As Boolean
            Get
                Return Me.itemIsFulfilledField
            End Get
            Set
                Me.itemIsFulfilledField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property itemIsFulfilledSpecified() As Boolean
            Get
                Return Me.itemIsFulfilledFieldSpecified
            End Get
            Set
                Me.itemIsFulfilledFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other RecordRef properties, a value of Nothing produces no shipAddress element,
        ''' so no separate Specified flag is needed.
        ''' </summary>
        Public Property shipAddress() As RecordRef
            Get
                Return Me.shipAddressField
            End Get
            Set
                Me.shipAddressField = value
            End Set
        End Property
        
        Public Property shipMethod() As RecordRef
            Get
                Return Me.shipMethodField
            End Get
            Set
                Me.shipMethodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same array mapping as options, with each entry written as a customField element
        ''' in the core namespace. The array is returned as stored, so editing its entries edits
        ''' this object. A different length needs a new array assigned here.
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
    
End Namespace
