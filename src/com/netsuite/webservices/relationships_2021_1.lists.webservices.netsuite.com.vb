Namespace com.netsuite.webservices
    
    ' Types that the generated proxy and the program name but no other file of this folder declares,
    ' written in the same generated form (schema namespace relationships lists).
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class Customer
        Inherits Record
        
        ''' <summary>
        ''' Date is a value type, so createdDateField holds Date.MinValue (midnight, 1 January 0001)
        ''' until something assigns it. createdDateFieldSpecified is what tells a real date apart
        ''' from that default.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' entityIdField is a reference type, so Nothing makes XmlSerializer leave out the entityId
        ''' element entirely rather than write an empty one.
        ''' </summary>
        Private entityIdField As String
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' parentField, priceLevelField, termsField and shippingItemField are all RecordRef
        ''' references and follow the same rule: Nothing means no element.
        ''' </summary>
        Private parentField As RecordRef
        
        Private priceLevelField As RecordRef
        
        Private termsField As RecordRef
        
        ''' <summary>
        ''' A Double defaults to 0, so without its Specified partner a credit limit of 0 could not
        ''' be told apart from no credit limit at all.
        ''' </summary>
        Private creditLimitField As Double
        
        Private creditLimitFieldSpecified As Boolean
        
        ''' <summary>
        ''' This enum field starts at underlying value 0. creditHoldOverrideFieldSpecified keeps
        ''' that default from being sent unless the flag is set.
        ''' </summary>
        Private creditHoldOverrideField As CustomerCreditHoldOverride
        
        Private creditHoldOverrideFieldSpecified As Boolean
        
        Private balanceField As Double
        
        Private balanceFieldSpecified As Boolean
        
        Private shippingItemField As RecordRef
        
        ''' <summary>
        ''' The address book and group pricing lists are single wrapper objects, not arrays, so
        ''' their own classes decide how their entries serialize.
        ''' </summary>
        Private addressbookListField As CustomerAddressbookList
        
        Private groupPricingListField As CustomerGroupPricingList
        
        ''' <summary>
        ''' customFieldListField is a plain array. Nothing writes no customFieldList element, while
        ''' an empty array writes an empty wrapper element.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' internalIdField and externalIdField back the two XML attributes declared at the end of
        ''' the class.
        ''' </summary>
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
        ''' XmlIgnore keeps createdDateSpecified out of the XML itself. XmlSerializer pairs it with
        ''' createdDate by name: it writes createdDate only while the flag is True and sets the flag
        ''' True on read when the element is present. Renaming either property breaks that pairing.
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
        
        Public Property entityId() As String
            Get
                Return Me.entityIdField
            End Get
            Set
                Me.entityIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: isInactive = False with isInactiveSpecified = True writes an explicit false.
        ''' Leaving the flag False writes no isInactive element at all.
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
        
        Public Property parent() As RecordRef
            Get
                Return Me.parentField
            End Get
            Set
                Me.parentField = value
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
        
        Public Property terms() As RecordRef
            Get
                Return Me.termsField
            End Get
            Set
                Me.termsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting creditLimit = 2500 alone writes nothing. creditLimitSpecified must also be set
        ''' True, because this setter does not touch the flag.
        ''' </summary>
        Public Property creditLimit() As Double
            Get
                Return Me.creditLimitField
            End Get
            Set
                Me.creditLimitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property creditLimitSpecified() As Boolean
            Get
                Return Me.creditLimitFieldSpecified
            End Get
            Set
                Me.creditLimitFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' creditHoldOverride is written by enum member name, and only while
        ''' creditHoldOverrideSpecified is True.
        ''' </summary>
        Public Property creditHoldOverride() As CustomerCreditHoldOverride
            Get
                Return Me.creditHoldOverrideField
            End Get
            Set
                Me.creditHoldOverrideField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property creditHoldOverrideSpecified() As Boolean
            Get
                Return Me.creditHoldOverrideFieldSpecified
            End Get
            Set
                Me.creditHoldOverrideFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' On read, a balance element with text 12.5 leaves balance = 12.5 and balanceSpecified =
        ''' True. A response without that element leaves balance at 0 and the flag False.
        ''' </summary>
        Public Property balance() As Double
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property balanceSpecified() As Boolean
            Get
                Return Me.balanceFieldSpecified
            End Get
            Set
                Me.balanceFieldSpecified = value
            End Set
        End Property
        
        Public Property shippingItem() As RecordRef
            Get
                Return Me.shippingItemField
            End Get
            Set
                Me.shippingItemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setters store the reference they are given, so a caller that keeps the same list
        ''' object and later changes it also changes this customer's list.
        ''' </summary>
        Public Property addressbookList() As CustomerAddressbookList
            Get
                Return Me.addressbookListField
            End Get
            Set
                Me.addressbookListField = value
            End Set
        End Property
        
        Public Property groupPricingList() As CustomerGroupPricingList
            Get
                Return Me.groupPricingListField
            End Get
            Set
                Me.groupPricingListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem names each array entry customField in the core platform namespace, under a
        ''' customFieldList wrapper. IsNullable:=false means entries are not written as nil
        ''' elements.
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
        ''' XmlAttribute makes internalId an attribute on the customer element instead of a child
        ''' element; Nothing omits the attribute.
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
        ''' externalId is the second attribute and is independent of internalId; neither setter
        ''' checks or fills the other.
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
    ''' JobSearch and VendorSearch add nothing to SearchRecord, so their serialized content is
    ''' whatever the base declares.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobSearch
        Inherits SearchRecord
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class VendorSearch
        Inherits SearchRecord
    End Class
    
    ''' <summary>
    ''' ContactSearchRow, JobSearchRow, PartnerSearchRow and VendorSearchRow likewise inherit
    ''' SearchRow without adding members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ContactSearchRow
        Inherits SearchRow
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobSearchRow
        Inherits SearchRow
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PartnerSearchRow
        Inherits SearchRow
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class VendorSearchRow
        Inherits SearchRow
    End Class
    
    ''' <summary>
    ''' JobPlStatement has no base class and no members, so it round-trips as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobPlStatement
    End Class
    
    ''' <summary>
    ''' EntityGroupType members take the values 0 through 4 in declaration order, with _contact as 0
    ''' and _vendor as 4. The XML uses the member names, so reordering changes integer casts but not
    ''' serialized text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum EntityGroupType
        
        _contact
        
        _customer
        
        _employee
        
        _partner
        
        _vendor
    End Enum
    
End Namespace
