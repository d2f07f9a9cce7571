' Describes an item group record for XML exchange: creation and modification dates, form and
' shipping references, identity strings, organisation references, member and translation sublists,
' hierarchy versions and custom fields. Each property is a direct get and set over a private
' field, so any validation must happen outside this class. Each value-typed member (dates,
' Booleans and itemCarrier) pairs with a Specified flag that must be True for the value to be
' written, and each reference member is written only when it is not Nothing. Child rows travel in
' the ItemMemberList, TranslationList and ItemGroupHierarchyVersionsList objects, each with its
' own replaceAll attribute. subsidiaryList, itemShipMethodList and customFieldList are bare
' arrays.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    ''' <summary>
    ''' Bound to the lists namespace by XmlType; it derives from Record, so it can be passed where a
    ''' Record is taken.
    ''' </summary>
    <Serializable(),
     DebuggerStepThrough(),
     GeneratedCode("System.Xml", "4.8.4084.0"),
     DesignerCategory("code"),
     XmlType(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ItemGroup
        Inherits Record
        ''' <summary>
        ''' createdDate and lastModifiedDate are Date values; without their Specified flags a
        ''' default Date could not be told apart from a real one, so the flags decide what is
        ''' written.
        ''' </summary>
        Private createdDateField As Date
        Private createdDateFieldSpecified As Boolean
        Private lastModifiedDateField As Date
        Private lastModifiedDateFieldSpecified As Boolean
        ''' <summary>
        ''' customForm stays out of the XML while Nothing, like every RecordRef member here.
        ''' </summary>
        Private customFormField As RecordRef
        Private includeStartEndLinesField As Boolean
        Private includeStartEndLinesFieldSpecified As Boolean
        Private isVsoeBundleField As Boolean
        Private isVsoeBundleFieldSpecified As Boolean
        Private defaultItemShipMethodField As RecordRef
        Private availableToPartnersField As Boolean
        Private availableToPartnersFieldSpecified As Boolean
        Private isInactiveField As Boolean
        Private isInactiveFieldSpecified As Boolean
        Private itemIdField As String
        Private upcCodeField As String
        Private displayNameField As String
        Private vendorNameField As String
        Private issueProductField As RecordRef
        Private parentField As RecordRef
        Private descriptionField As String
        Private subsidiaryListField() As RecordRef
        Private includeChildrenField As Boolean
        Private includeChildrenFieldSpecified As Boolean
        Private departmentField As RecordRef
        Private classField As RecordRef
        Private locationField As RecordRef
        Private itemCarrierField As ShippingCarrier
        Private itemCarrierFieldSpecified As Boolean
        Private itemShipMethodListField() As RecordRef
        Private printItemsField As Boolean
        Private printItemsFieldSpecified As Boolean
        Private memberListField As ItemMemberList
        Private translationsListField As TranslationList
        Private hierarchyVersionsListField As ItemGroupHierarchyVersionsList
        Private customFieldListField() As CustomFieldRef
        Private internalIdField As String
        Private externalIdField As String
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set(ByVal value As Date)
                Me.createdDateField = value
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore hides the flag itself. XmlSerializer still looks it up by the name
        ''' createdDateSpecified, and sets it True when it reads a createdDate element.
        ''' </summary>
        <XmlIgnoreAttribute()>
        Public Property createdDateSpecified() As Boolean
            Get
                Return Me.createdDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.createdDateFieldSpecified = value
            End Set
        End Property
        Public Property lastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set(ByVal value As Date)
                Me.lastModifiedDateField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property lastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set(ByVal value As RecordRef)
                Me.customFormField = value
            End Set
        End Property
        ''' <summary>
        ''' includeStartEndLines is sent only when includeStartEndLinesSpecified is True, so a False
        ''' value must be paired with the flag to be sent.
        ''' </summary>
        Public Property includeStartEndLines() As Boolean
            Get
                Return Me.includeStartEndLinesField
            End Get
            Set(ByVal value As Boolean)
                Me.includeStartEndLinesField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property includeStartEndLinesSpecified() As Boolean
            Get
                Return Me.includeStartEndLinesFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.includeStartEndLinesFieldSpecified = value
            End Set
        End Property
        Public Property isVsoeBundle() As Boolean
            Get
                Return Me.isVsoeBundleField
            End Get
            Set(ByVal value As Boolean)
                Me.isVsoeBundleField = value
            End Set
        End Property
        ''' <summary>
        ''' Same pairing as the other flags: isVsoeBundle = True with this left False produces no
        ''' isVsoeBundle element.
        ''' </summary>
        <XmlIgnoreAttribute()>
        Public Property isVsoeBundleSpecified() As Boolean
            Get
                Return Me.isVsoeBundleFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.isVsoeBundleFieldSpecified = value
            End Set
        End Property
        Public Property defaultItemShipMethod() As RecordRef
            Get
                Return Me.defaultItemShipMethodField
            End Get
            Set(ByVal value As RecordRef)
                Me.defaultItemShipMethodField = value
            End Set
        End Property
        Public Property availableToPartners() As Boolean
            Get
                Return Me.availableToPartnersField
            End Get
            Set(ByVal value As Boolean)
                Me.availableToPartnersField = value
            End Set
        End Property
        ''' <summary>
        ''' availableToPartners, isInactive, includeChildren and printItems follow the same rule;
        ''' each flag is independent, so setting one does not send the others.
        ''' </summary>
        <XmlIgnoreAttribute()>
        Public Property availableToPartnersSpecified() As Boolean
            Get
                Return Me.availableToPartnersFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.availableToPartnersFieldSpecified = value
            End Set
        End Property
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set(ByVal value As Boolean)
                Me.isInactiveField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' The string members itemId, upcCode, displayName, vendorName and description need no
        ''' flag, because a value of Nothing already drops the element.
        ''' </summary>
        Public Property itemId() As String
            Get
                Return Me.itemIdField
            End Get
            Set(ByVal value As String)
                Me.itemIdField = value
            End Set
        End Property
        Public Property upcCode() As String
            Get
                Return Me.upcCodeField
            End Get
            Set(ByVal value As String)
                Me.upcCodeField = value
            End Set
        End Property
        Public Property displayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set(ByVal value As String)
                Me.displayNameField = value
            End Set
        End Property
        Public Property vendorName() As String
            Get
                Return Me.vendorNameField
            End Get
            Set(ByVal value As String)
                Me.vendorNameField = value
            End Set
        End Property
        Public Property issueProduct() As RecordRef
            Get
                Return Me.issueProductField
            End Get
            Set(ByVal value As RecordRef)
                Me.issueProductField = value
            End Set
        End Property
        ''' <summary>
        ''' Like the other RecordRef members, parent is omitted while Nothing.
        ''' </summary>
        Public Property parent() As RecordRef
            Get
                Return Me.parentField
            End Get
            Set(ByVal value As RecordRef)
                Me.parentField = value
            End Set
        End Property
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(ByVal value As String)
                Me.descriptionField = value
            End Set
        End Property
        ''' <summary>
        ''' Written as a subsidiaryList wrapper element with one recordRef child per entry, in the
        ''' core namespace. IsNullable:=False means entries that are Nothing are skipped rather than
        ''' written as nil; for example, an array of 3 refs with one Nothing gives 2 recordRef
        ''' children. A Nothing array omits the wrapper entirely.
        ''' </summary>
        <XmlArrayItemAttribute("recordRef", Namespace:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>
        Public Property subsidiaryList() As RecordRef()
            Get
                Return Me.subsidiaryListField
            End Get
            Set(ByVal value As RecordRef())
                Me.subsidiaryListField = value
            End Set
        End Property
        Public Property includeChildren() As Boolean
            Get
                Return Me.includeChildrenField
            End Get
            Set(ByVal value As Boolean)
                Me.includeChildrenField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property includeChildrenSpecified() As Boolean
            Get
                Return Me.includeChildrenFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.includeChildrenFieldSpecified = value
            End Set
        End Property
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set(ByVal value As RecordRef)
                Me.departmentField = value
            End Set
        End Property
        ''' <summary>
        ''' The brackets let the VB keyword Class serve as the member name; the XML element is still
        ''' named class.
        ''' </summary>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set(ByVal value As RecordRef)
                Me.classField = value
            End Set
        End Property
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set(ByVal value As RecordRef)
                Me.locationField = value
            End Set
        End Property
        ''' <summary>
        ''' itemCarrier is value-typed, so like the Booleans it relies on itemCarrierSpecified to be
        ''' sent.
        ''' </summary>
        Public Property itemCarrier() As ShippingCarrier
            Get
                Return Me.itemCarrierField
            End Get
            Set(ByVal value As ShippingCarrier)
                Me.itemCarrierField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property itemCarrierSpecified() As Boolean
            Get
                Return Me.itemCarrierFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.itemCarrierFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' Uses the same wrapper-and-recordRef layout, namespace and nil rule as subsidiaryList.
        ''' </summary>
        <XmlArrayItemAttribute("recordRef", Namespace:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>
        Public Property itemShipMethodList() As RecordRef()
            Get
                Return Me.itemShipMethodListField
            End Get
            Set(ByVal value As RecordRef())
                Me.itemShipMethodListField = value
            End Set
        End Property
        Public Property printItems() As Boolean
            Get
                Return Me.printItemsField
            End Get
            Set(ByVal value As Boolean)
                Me.printItemsField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property printItemsSpecified() As Boolean
            Get
                Return Me.printItemsFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.printItemsFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' ItemMemberList holds the group's member rows; the whole list object is omitted while
        ''' Nothing.
        ''' </summary>
        Public Property memberList() As ItemMemberList
            Get
                Return Me.memberListField
            End Get
            Set(ByVal value As ItemMemberList)
                Me.memberListField = value
            End Set
        End Property
        Public Property translationsList() As TranslationList
            Get
                Return Me.translationsListField
            End Get
            Set(ByVal value As TranslationList)
                Me.translationsListField = value
            End Set
        End Property
        ''' <summary>
        ''' hierarchyVersionsList and translationsList are sent as nested list objects, each
        ''' carrying its own replaceAll attribute.
        ''' </summary>
        Public Property hierarchyVersionsList() As ItemGroupHierarchyVersionsList
            Get
                Return Me.hierarchyVersionsListField
            End Get
            Set(ByVal value As ItemGroupHierarchyVersionsList)
                Me.hierarchyVersionsListField = value
            End Set
        End Property
        ''' <summary>
        ''' Each entry is written as a customField element inside a customFieldList wrapper in the
        ''' core namespace, and entries that are Nothing are skipped.
        ''' </summary>
        <XmlArrayItemAttribute("customField", Namespace:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set(ByVal value As CustomFieldRef())
                Me.customFieldListField = value
            End Set
        End Property
        ''' <summary>
        ''' internalId and externalId are attributes of the record element, each left out while
        ''' Nothing.
        ''' </summary>
        <XmlAttributeAttribute()>
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set(ByVal value As String)
                Me.internalIdField = value
            End Set
        End Property
        <XmlAttributeAttribute()>
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set(ByVal value As String)
                Me.externalIdField = value
            End Set
        End Property
    End Class
End Namespace
