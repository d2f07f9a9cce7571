Namespace com.netsuite.webservices
    
    ' Types that the generated proxy and the program name but no other file of this folder declares,
    ' written in the same generated form (schema namespace accounting lists).
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class AssemblyItem
        Inherits Record
        
        ''' <summary>
        ''' createdDate and the other Date, Boolean and Double members below are value types that
        ''' can never be Nothing, so each has a companion Specified flag. XmlSerializer writes the
        ''' element only when that flag is True, and when reading it sets the flag True for each
        ''' element it finds.
        ''' </summary>
        Private createdDateField As Date
        
        ''' <summary>
        ''' Starts False, so a freshly built AssemblyItem sends no createdDate even though the field
        ''' holds Date.MinValue.
        ''' </summary>
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' String, RecordRef and array fields need no flag. XmlSerializer leaves out an element
        ''' whose value is Nothing, and reading a record without that element leaves the field
        ''' Nothing.
        ''' </summary>
        Private itemIdField As String
        
        Private displayNameField As String
        
        Private descriptionField As String
        
        Private subsidiaryListField() As RecordRef
        
        Private includeChildrenField As Boolean
        
        Private includeChildrenFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        Private isPhantomField As Boolean
        
        Private isPhantomFieldSpecified As Boolean
        
        Private isSpecialWorkOrderItemField As Boolean
        
        Private isSpecialWorkOrderItemFieldSpecified As Boolean
        
        Private cogsAccountField As RecordRef
        
        Private assetAccountField As RecordRef
        
        Private salesTaxCodeField As RecordRef
        
        Private taxScheduleField As RecordRef
        
        ''' <summary>
        ''' weight holds 0.0 until set. With weightSpecified False, a weight of 0 and no weight at
        ''' all look the same to the other side, because neither is written.
        ''' </summary>
        Private weightField As Double
        
        Private weightFieldSpecified As Boolean
        
        ''' <summary>
        ''' pricingMatrix, memberList and locationsList hold whole child objects. Each is serialized
        ''' recursively as a nested element and dropped entirely when Nothing.
        ''' </summary>
        Private pricingMatrixField As PricingMatrix
        
        Private memberListField As ItemMemberList
        
        Private locationsListField As AssemblyItemLocationsList
        
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' internalId and externalId end up as XML attributes on the record's own element rather
        ''' than as child elements.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        ''' <summary>
        ''' Get and Set only move the value in and out of createdDateField. Nothing here touches
        ''' createdDateSpecified, so a caller who assigns a date must also set that flag to True for
        ''' the date to be sent.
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
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still finds it by its
        ''' name, the member name plus Specified, and uses it to decide whether createdDate is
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
        
        ''' <summary>
        ''' A reply that carries lastModifiedDate fills this field and sets
        ''' lastModifiedDateSpecified True. A reply without it leaves Date.MinValue and False, so
        ''' test the flag before trusting the date.
        ''' </summary>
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
        
        ''' <summary>
        ''' With no XmlElement attribute, the element takes the property name, itemId, in this
        ''' type's namespace. XmlSerializer writes the elements in the order the properties are
        ''' declared, so renaming or moving a property changes what goes on the wire.
        ''' </summary>
        Public Property itemId() As String
            Get
                Return Me.itemIdField
            End Get
            Set
                Me.itemIdField = value
            End Set
        End Property
        
        Public Property displayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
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
        ''' XmlArrayItem turns this into one subsidiaryList wrapper element holding one recordRef
        ''' child per entry, in the core namespace rather than this type's. With IsNullable false, a
        ''' Nothing entry produces no element. A Nothing array omits the wrapper, while an empty
        ''' array writes an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property subsidiaryList() As RecordRef()
            Get
                Return Me.subsidiaryListField
            End Get
            Set
                Me.subsidiaryListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False is also the unset default, so includeChildren = False goes out only when
        ''' includeChildrenSpecified is True. That is how an explicit False is told apart from
        ''' leaving the value alone.
        ''' </summary>
        Public Property includeChildren() As Boolean
            Get
                Return Me.includeChildrenField
            End Get
            Set
                Me.includeChildrenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeChildrenSpecified() As Boolean
            Get
                Return Me.includeChildrenFieldSpecified
            End Get
            Set
                Me.includeChildrenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: isInactive = True with isInactiveSpecified = False sends nothing; with both
        ''' True, an isInactive element containing true is written.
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
        
        Public Property isPhantom() As Boolean
            Get
                Return Me.isPhantomField
            End Get
            Set
                Me.isPhantomField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isPhantomSpecified() As Boolean
            Get
                Return Me.isPhantomFieldSpecified
            End Get
            Set
                Me.isPhantomFieldSpecified = value
            End Set
        End Property
        
        Public Property isSpecialWorkOrderItem() As Boolean
            Get
                Return Me.isSpecialWorkOrderItemField
            End Get
            Set
                Me.isSpecialWorkOrderItemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isSpecialWorkOrderItemSpecified() As Boolean
            Get
                Return Me.isSpecialWorkOrderItemFieldSpecified
            End Get
            Set
                Me.isSpecialWorkOrderItemFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The four account and tax members are RecordRef objects, each written as its own child
        ''' element and only when not Nothing; none of them is paired with a flag.
        ''' </summary>
        Public Property cogsAccount() As RecordRef
            Get
                Return Me.cogsAccountField
            End Get
            Set
                Me.cogsAccountField = value
            End Set
        End Property
        
        Public Property assetAccount() As RecordRef
            Get
                Return Me.assetAccountField
            End Get
            Set
                Me.assetAccountField = value
            End Set
        End Property
        
        Public Property salesTaxCode() As RecordRef
            Get
                Return Me.salesTaxCodeField
            End Get
            Set
                Me.salesTaxCodeField = value
            End Set
        End Property
        
        Public Property taxSchedule() As RecordRef
            Get
                Return Me.taxScheduleField
            End Get
            Set
                Me.taxScheduleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Worked case: setting weight = 2.5 alone writes nothing, since weightSpecified is still
        ''' False. Setting weightSpecified = True as well writes the 2.5.
        ''' </summary>
        Public Property weight() As Double
            Get
                Return Me.weightField
            End Get
            Set
                Me.weightField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property weightSpecified() As Boolean
            Get
                Return Me.weightFieldSpecified
            End Get
            Set
                Me.weightFieldSpecified = value
            End Set
        End Property
        
        Public Property pricingMatrix() As PricingMatrix
            Get
                Return Me.pricingMatrixField
            End Get
            Set
                Me.pricingMatrixField = value
            End Set
        End Property
        
        Public Property memberList() As ItemMemberList
            Get
                Return Me.memberListField
            End Get
            Set
                Me.memberListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as AssemblyItemLocationsList, not InventoryItemLocationsList, so the two item
        ''' kinds cannot share a location list object even though their per-location members match.
        ''' </summary>
        Public Property locationsList() As AssemblyItemLocationsList
            Get
                Return Me.locationsListField
            End Get
            Set
                Me.locationsListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper pattern as subsidiaryList, except that each entry is written as a
        ''' customField element in the core namespace.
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
        ''' XmlAttribute puts internalId on the record's opening tag. When the value is Nothing, the
        ''' attribute is left off.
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
        ''' Written only when not Nothing and independent of internalId, so a record may carry
        ''' either, both or neither.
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
    ''' Holds an assembly item's per-location entries plus a replaceAll attribute, and inherits
    ''' nothing explicitly. DebuggerStepThrough makes the debugger step over its accessors.
    ''' Serializable matters only to runtime serializers, because XmlSerializer works from the
    ''' public properties without it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class AssemblyItemLocationsList
        
        Private locationsField() As AssemblyItemLocations
        
        ''' <summary>
        ''' Starts True because the initializer runs at construction. XmlSerializer also leaves it
        ''' True when the incoming XML has no replaceAll attribute, since it assigns only the
        ''' members it finds.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' XmlElement on an array flattens it. Three entries give three sibling locations elements
        ''' with no wrapper around them, while Nothing and an empty array both give none, so those
        ''' two cases cannot be told apart on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("locations")>  _
        Public Property locations() As AssemblyItemLocations()
            Get
                Return Me.locationsField
            End Get
            Set
                Me.locationsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DefaultValue(true) tells XmlSerializer to omit the attribute while the value is True, so
        ''' only False ever appears, as replaceAll="false". This default and the True initializer
        ''' agree, which is why an omitted attribute reads back as the same True that was skipped.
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
    ''' One location row of an assembly item: a RecordRef, a location name string, and seven Double
    ''' quantities, each with its own Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class AssemblyItemLocations
        
        ''' <summary>
        ''' locationId (a RecordRef) and location (plain text) are separate members. Each is omitted
        ''' only when Nothing, so a row may carry one, both or neither.
        ''' </summary>
        Private locationIdField As RecordRef
        
        Private locationField As String
        
        ''' <summary>
        ''' A quantity of 0 is a real stock figure, so quantityOnHandSpecified, not the value,
        ''' records whether the element was present. A reply containing quantityOnHand 0 gives 0 and
        ''' True; a reply without the element gives 0 and False.
        ''' </summary>
        Private quantityOnHandField As Double
        
        Private quantityOnHandFieldSpecified As Boolean
        
        Private quantityOnOrderField As Double
        
        Private quantityOnOrderFieldSpecified As Boolean
        
        Private quantityCommittedField As Double
        
        Private quantityCommittedFieldSpecified As Boolean
        
        Private quantityAvailableField As Double
        
        Private quantityAvailableFieldSpecified As Boolean
        
        Private quantityBackOrderedField As Double
        
        Private quantityBackOrderedFieldSpecified As Boolean
        
        Private reorderPointField As Double
        
        Private reorderPointFieldSpecified As Boolean
        
        Private preferredStockLevelField As Double
        
        Private preferredStockLevelFieldSpecified As Boolean
        
        Public Property locationId() As RecordRef
            Get
                Return Me.locationIdField
            End Get
            Set
                Me.locationIdField = value
            End Set
        End Property
        
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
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
        
        Public Property quantityOnOrder() As Double
            Get
                Return Me.quantityOnOrderField
            End Get
            Set
                Me.quantityOnOrderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityOnOrderSpecified() As Boolean
            Get
                Return Me.quantityOnOrderFieldSpecified
            End Get
            Set
                Me.quantityOnOrderFieldSpecified = value
            End Set
        End Property
        
        Public Property quantityCommitted() As Double
            Get
                Return Me.quantityCommittedField
            End Get
            Set
                Me.quantityCommittedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityCommittedSpecified() As Boolean
            Get
                Return Me.quantityCommittedFieldSpecified
            End Get
            Set
                Me.quantityCommittedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No member here derives one quantity from another. quantityAvailable is stored exactly as
        ''' it was read or set, independent of quantityOnHand and quantityCommitted.
        ''' </summary>
        Public Property quantityAvailable() As Double
            Get
                Return Me.quantityAvailableField
            End Get
            Set
                Me.quantityAvailableField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityAvailableSpecified() As Boolean
            Get
                Return Me.quantityAvailableFieldSpecified
            End Get
            Set
                Me.quantityAvailableFieldSpecified = value
            End Set
        End Property
        
        Public Property quantityBackOrdered() As Double
            Get
                Return Me.quantityBackOrderedField
            End Get
            Set
                Me.quantityBackOrderedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityBackOrderedSpecified() As Boolean
            Get
                Return Me.quantityBackOrderedFieldSpecified
            End Get
            Set
                Me.quantityBackOrderedFieldSpecified = value
            End Set
        End Property
        
        Public Property reorderPoint() As Double
            Get
                Return Me.reorderPointField
            End Get
            Set
                Me.reorderPointField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reorderPointSpecified() As Boolean
            Get
                Return Me.reorderPointFieldSpecified
            End Get
            Set
                Me.reorderPointFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last of the seven flag-paired quantities: setting it to, say, 40 is sent only when
        ''' preferredStockLevelSpecified is also set to True.
        ''' </summary>
        Public Property preferredStockLevel() As Double
            Get
                Return Me.preferredStockLevelField
            End Get
            Set
                Me.preferredStockLevelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property preferredStockLevelSpecified() As Boolean
            Get
                Return Me.preferredStockLevelFieldSpecified
            End Get
            Set
                Me.preferredStockLevelFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A smaller record than AssemblyItem that also inherits Record. It has the same identity,
    ''' date, name and custom-field members, but only isInactive among the flags, and its
    ''' locationsList uses InventoryItemLocationsList. An incoming element with no matching member
    ''' here, such as weight, is skipped on reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class InventoryItem
        Inherits Record
        
        ''' <summary>
        ''' The dates follow the same Specified pairing as in AssemblyItem. Each class declares its
        ''' own fields, so a change to one record's members does not carry over to the other.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private itemIdField As String
        
        Private displayNameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' To mark an item active explicitly, set isInactive to False and isInactiveSpecified to
        ''' True, since False alone is not sent.
        ''' </summary>
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' Points at an InventoryItemLocationsList, whose replaceAll starts True and is left off
        ''' the XML in that state.
        ''' </summary>
        Private locationsListField As InventoryItemLocationsList
        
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
        
        ''' <summary>
        ''' Stored apart from createdDateField, so code that copies createdDate from another item
        ''' has to copy this flag too, or the copied date is not sent.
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
        
        ''' <summary>
        ''' itemId, displayName and description are plain strings. An empty string is written as an
        ''' empty element, whereas Nothing writes no element at all.
        ''' </summary>
        Public Property itemId() As String
            Get
                Return Me.itemIdField
            End Get
            Set
                Me.itemIdField = value
            End Set
        End Property
        
        Public Property displayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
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
        
        Public Property locationsList() As InventoryItemLocationsList
            Get
                Return Me.locationsListField
            End Get
            Set
                Me.locationsListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The customField entries sit inside one customFieldList wrapper in the core namespace,
        ''' and Nothing entries are skipped because IsNullable is false.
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
        ''' Read back from the internalId attribute of the incoming record element; if that
        ''' attribute is absent, the property stays Nothing.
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
    ''' Same shape and defaults as AssemblyItemLocationsList, but typed to hold
    ''' InventoryItemLocations entries. XmlSerializer treats the two lists as unrelated types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class InventoryItemLocationsList
        
        Private locationsField() As InventoryItemLocations
        
        ''' <summary>
        ''' Example: a new list with replaceAll left alone writes a locationsList element with no
        ''' replaceAll attribute; setting it to False adds replaceAll="false".
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' Each entry becomes one locations element placed directly under the list element, in the
        ''' order of the array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("locations")>  _
        Public Property locations() As InventoryItemLocations()
            Get
                Return Me.locationsField
            End Get
            Set
                Me.locationsField = value
            End Set
        End Property
        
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
    ''' Matches AssemblyItemLocations field for field but is a separate type. Moving a row between
    ''' the two means copying each member, with its Specified flag included.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class InventoryItemLocations
        
        Private locationIdField As RecordRef
        
        Private locationField As String
        
        Private quantityOnHandField As Double
        
        Private quantityOnHandFieldSpecified As Boolean
        
        Private quantityOnOrderField As Double
        
        Private quantityOnOrderFieldSpecified As Boolean
        
        Private quantityCommittedField As Double
        
        Private quantityCommittedFieldSpecified As Boolean
        
        Private quantityAvailableField As Double
        
        Private quantityAvailableFieldSpecified As Boolean
        
        Private quantityBackOrderedField As Double
        
        Private quantityBackOrderedFieldSpecified As Boolean
        
        ''' <summary>
        ''' reorderPoint and preferredStockLevel are stored here as independent numbers; nothing in
        ''' the class compares them with each other or with the quantities above.
        ''' </summary>
        Private reorderPointField As Double
        
        Private reorderPointFieldSpecified As Boolean
        
        Private preferredStockLevelField As Double
        
        Private preferredStockLevelFieldSpecified As Boolean
        
        Public Property locationId() As RecordRef
            Get
                Return Me.locationIdField
            End Get
            Set
                Me.locationIdField = value
            End Set
        End Property
        
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The accessors store any Double, including negative values and NaN, without checking it.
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
        
        Public Property quantityOnOrder() As Double
            Get
                Return Me.quantityOnOrderField
            End Get
            Set
                Me.quantityOnOrderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityOnOrderSpecified() As Boolean
            Get
                Return Me.quantityOnOrderFieldSpecified
            End Get
            Set
                Me.quantityOnOrderFieldSpecified = value
            End Set
        End Property
        
        Public Property quantityCommitted() As Double
            Get
                Return Me.quantityCommittedField
            End Get
            Set
                Me.quantityCommittedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityCommittedSpecified() As Boolean
            Get
                Return Me.quantityCommittedFieldSpecified
            End Get
            Set
                Me.quantityCommittedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' As in the assembly row, the available quantity is taken as given and not computed from
        ''' the on-hand and committed quantities.
        ''' </summary>
        Public Property quantityAvailable() As Double
            Get
                Return Me.quantityAvailableField
            End Get
            Set
                Me.quantityAvailableField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityAvailableSpecified() As Boolean
            Get
                Return Me.quantityAvailableFieldSpecified
            End Get
            Set
                Me.quantityAvailableFieldSpecified = value
            End Set
        End Property
        
        Public Property quantityBackOrdered() As Double
            Get
                Return Me.quantityBackOrderedField
            End Get
            Set
                Me.quantityBackOrderedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityBackOrderedSpecified() As Boolean
            Get
                Return Me.quantityBackOrderedFieldSpecified
            End Get
            Set
                Me.quantityBackOrderedFieldSpecified = value
            End Set
        End Property
        
        Public Property reorderPoint() As Double
            Get
                Return Me.reorderPointField
            End Get
            Set
                Me.reorderPointField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reorderPointSpecified() As Boolean
            Get
                Return Me.reorderPointFieldSpecified
            End Get
            Set
                Me.reorderPointFieldSpecified = value
            End Set
        End Property
        
        Public Property preferredStockLevel() As Double
            Get
                Return Me.preferredStockLevelField
            End Get
            Set
                Me.preferredStockLevelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property preferredStockLevelSpecified() As Boolean
            Get
                Return Me.preferredStockLevelFieldSpecified
            End Get
            Set
                Me.preferredStockLevelFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One pricing entry: currency and priceLevel references, an optional discount, and a list of
    ''' Price entries. It inherits nothing explicitly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class Pricing
        
        ''' <summary>
        ''' currency and priceLevel are each omitted when Nothing, so a Pricing can name a price
        ''' level without a currency, or the reverse.
        ''' </summary>
        Private currencyField As RecordRef
        
        Private priceLevelField As RecordRef
        
        ''' <summary>
        ''' A discount of 0 and no discount are told apart only through discountSpecified, which
        ''' reading a discount element sets to True.
        ''' </summary>
        Private discountField As Double
        
        Private discountFieldSpecified As Boolean
        
        Private priceListField() As Price
        
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property priceLevel() As RecordRef
            Get
                Return Me.priceLevelField
            End Get
            Set
                Me.priceLevelField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: discount = -10 with discountSpecified = True writes a discount element holding
        ''' -10. The class neither checks the sign nor relates the discount to priceList.
        ''' </summary>
        Public Property discount() As Double
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property discountSpecified() As Boolean
            Get
                Return Me.discountFieldSpecified
            End Get
            Set
                Me.discountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the recordRef and customField arrays, the item elements here are named price and
        ''' sit in this type's own accounting namespace, inside a priceList wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("price", [Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property priceList() As Price()
            Get
                Return Me.priceListField
            End Get
            Set
                Me.priceListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Declares no members, so XmlSerializer writes an instance as an empty element and, when
    ''' reading, skips whatever child content the element carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class InventoryItemHierarchyVersions
    End Class
    
    ''' <summary>
    ''' Also memberless, so after a read the only thing kept is whether the element was there, seen
    ''' as a property holding an instance rather than Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class InventoryNumberLocations
    End Class
    
    ''' <summary>
    ''' No members, so any bill-of-materials content in an incoming element is skipped rather than
    ''' stored.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class LotNumberedAssemblyItemBillOfMaterials
    End Class
    
    ''' <summary>
    ''' Empty class in the accounting lists namespace; writing one produces an element with no
    ''' children and no attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class LotNumberedInventoryItemLocations
    End Class
    
    ''' <summary>
    ''' Empty class like the four above, so child content of an incoming element is not kept on
    ''' reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class Translation
    End Class
    
    ''' <summary>
    ''' This enum lives in the types namespace, separate from the lists namespace of the classes.
    ''' With no XmlEnum attribute, XmlSerializer writes and reads each member's own name, so
    ''' _phantom goes out as the text _phantom. Renaming a member changes the wire value, and
    ''' incoming text that matches no member makes deserialization fail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum ItemSource
        
        ''' <summary>
        ''' As the first member, _phantom has the value 0, so an ItemSource field that was never set
        ''' holds _phantom.
        ''' </summary>
        _phantom
        
        _purchaseOrder
        
        _stock
        
        _workOrder
    End Enum
    
    ''' <summary>
    ''' With a single member, _visa is both the only value this type can carry by name and the
    ''' default for any field of this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum PaymentCardBrand
        
        _visa
    End Enum
    
    ''' <summary>
    ''' _credit is 0 and _debit is 1 by position. Reordering them changes the stored numbers but not
    ''' the XML text, which uses the names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum PaymentCardType
        
        _credit
        
        _debit
    End Enum
    
    ''' <summary>
    ''' Incoming text other than _verified has no member to map to, so it cannot be read into this
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum PaymentInstrumentState
        
        _verified
    End Enum
    
    ''' <summary>
    ''' A one-member enum; its only member, _authorization, is also the value of an unset field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum PaymentInstrumentSupportedOperation
        
        _authorization
    End Enum
    
    ''' <summary>
    ''' _standard is 0 and _variable is 1; the two are exchanged as these exact names, underscore
    ''' included.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum RevRecScheduleAmortizationType
        
        _standard
        
        _variable
    End Enum
    
    ''' <summary>
    ''' Single member with value 0, written as the text _revRecStartDate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum RevRecScheduleRecogIntervalSrc
        
        _revRecStartDate
    End Enum
    
    ''' <summary>
    ''' Single member, so any field of this type reads and writes only _exactDays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum RevRecScheduleRecurrenceType
        
        _exactDays
    End Enum
    
    ''' <summary>
    ''' Three members by declaration order: _both is 0, _purchase is 1 and _sale is 2. As with the
    ''' other enums, the XML carries the names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum SalesTaxItemAvailable
        
        _both
        
        _purchase
        
        ''' <summary>
        ''' _sale has the value 2. Casting 3 to this enum gives a value with no name, which
        ''' XmlSerializer refuses to write.
        ''' </summary>
        _sale
    End Enum
    
End Namespace
