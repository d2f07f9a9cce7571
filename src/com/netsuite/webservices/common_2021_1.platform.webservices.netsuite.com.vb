Namespace com.netsuite.webservices
    
    ' Types that the generated proxy and the program name but no other file of this folder declares,
    ' written in the same generated form (schema namespace common, types.common).
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class Address
        
        ''' <summary>
        ''' Backing store for the internalId attribute. While it is Nothing, XmlSerializer writes no
        ''' attribute at all, because it skips reference-typed attribute members that are null.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' Backing store for addr1. Each string field here starts as Nothing, and the serializer
        ''' leaves out the matching element until a value is assigned.
        ''' </summary>
        Private addr1Field As String
        
        ''' <summary>
        ''' Backing store for addr2. No code in the class reads it together with addr1, so the two
        ''' lines stay independent values.
        ''' </summary>
        Private addr2Field As String
        
        ''' <summary>
        ''' Backing store for city. Nothing is checked or normalised on the way in or out.
        ''' </summary>
        Private cityField As String
        
        ''' <summary>
        ''' Backing store for state. It is plain text with no lookup against any list of states.
        ''' </summary>
        Private stateField As String
        
        ''' <summary>
        ''' Backing store for zip. It is kept as a string, so leading zeros and letters survive the
        ''' round trip through XML unchanged.
        ''' </summary>
        Private zipField As String
        
        ''' <summary>
        ''' Backing store for addrText. It is never built from or kept in step with the separate
        ''' parts above; whatever the caller or the response puts here is kept as given.
        ''' </summary>
        Private addrTextField As String
        
        ''' <summary>
        ''' A Boolean can never be Nothing, so this field alone cannot say whether the element was
        ''' present. That is why it is paired with the flag below.
        ''' </summary>
        Private overrideField As Boolean
        
        ''' <summary>
        ''' Only the public property name matters to the serializer's "Specified" convention, not
        ''' this field's name. Renaming the field is harmless, but renaming overrideSpecified breaks
        ''' the pairing.
        ''' </summary>
        Private overrideFieldSpecified As Boolean
        
        ''' <summary>
        ''' XmlAttribute makes internalId an attribute on the Address element instead of a child
        ''' element. No AttributeName is given, so renaming the property renames the attribute on
        ''' the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                ' The setter stores the value as is, with no check on format. Any string is passed
                ' straight to the XML.
                Me.internalIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No XmlElement attribute is present, so the element name is taken from the property name.
        ''' Renaming addr1 in code changes the XML the service receives and reads back.
        ''' </summary>
        Public Property addr1() As String
            Get
                Return Me.addr1Field
            End Get
            Set
                ' Assigning Nothing here is the way to drop addr1 from the next serialized
                ' request.
                Me.addr1Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer emits these elements in the order the properties are declared. Moving
        ''' addr2 above addr1 would change the element sequence sent.
        ''' </summary>
        Public Property addr2() As String
            Get
                Return Me.addr2Field
            End Get
            Set
                Me.addr2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' A null city is simply omitted on write. On read, an absent element leaves the property
        ''' at Nothing rather than an empty string.
        ''' </summary>
        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property name state is used verbatim as the element name. Keep it lower case as
        ''' declared, because XML names are case-sensitive.
        ''' </summary>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A null zip is omitted on write, like the other string members. No numeric parsing
        ''' happens at any point.
        ''' </summary>
        Public Property zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting addrText does not clear or alter addr1, addr2, city, state or zip, and setting
        ''' those does not change addrText. The class stores both forms side by side.
        ''' </summary>
        Public Property addrText() As String
            Get
                Return Me.addrTextField
            End Get
            Set
                Me.addrTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is written only when overrideSpecified is True. For example, override = True
        ''' with overrideSpecified = False sends no override element at all, and the True value is
        ''' silently dropped.
        ''' </summary>
        Public Property override() As Boolean
            Get
                Return Me.overrideField
            End Get
            Set
                ' Assigning override does not set overrideSpecified. A caller who wants the value
                ' sent must set both, in either order, before serialization.
                Me.overrideField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore stops the flag from being written as an element of its own. The serializer
        ''' still reads and sets it by the override + "Specified" naming convention: after reading,
        ''' it is True exactly when an override element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property overrideSpecified() As Boolean
            Get
                Return Me.overrideFieldSpecified
            End Get
            Set
                ' Setting this to False after deserialization makes a later serialization omit
                ' override, whatever override holds.
                Me.overrideFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Declares no members and no base type. XmlSerializer writes it as an empty element, and on
    ''' read it skips any child elements, raising its UnknownElement event instead of failing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AccountingBookDetailList
    End Class
    
    ''' <summary>
    ''' With no fields, any two instances serialize to identical XML. Equality stays
    ''' reference-based, as inherited from Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class Duration
    End Class
    
    ''' <summary>
    ''' The compiler supplies the implicit public parameterless constructor, which XmlSerializer
    ''' needs in order to create instances while reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class Partners
    End Class
    
    ''' <summary>
    ''' Serializable here lets runtime serialization copy instances, though with no fields there is
    ''' no state to carry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TaxDetailsList
    End Class
    
    ''' <summary>
    ''' Unlike the classes, this enum sits in the types.common namespace. No XmlEnum attributes are
    ''' present, so the text written and expected in XML is exactly the member name, leading
    ''' underscore included.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum Language
        
        ''' <summary>
        ''' The first member has underlying value 0, so it is also the default of any uninitialised
        ''' Language variable. An unset Language member elsewhere would be sent as "_english" unless
        ''' a Specified flag suppresses it.
        ''' </summary>
        _english
        
        ''' <summary>
        ''' Underlying value 1. On read, any text other than "_english" or "_englishUS" makes
        ''' XmlSerializer throw InvalidOperationException, so a new value from the service would
        ''' break deserialization until a member is added.
        ''' </summary>
        _englishUS
    End Enum
    
    ''' <summary>
    ''' The serialized form of each member is its exact name, underscore included. Renaming a member
    ''' in code changes what is sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum ShippingCarrier
        
        ''' <summary>
        ''' Underlying value 0, and therefore the default of an uninitialised ShippingCarrier.
        ''' </summary>
        _fedexUspsMore
        
        ''' <summary>
        ''' Underlying value 1. Reordering the members would swap the numeric values, but not the
        ''' XML text, which follows the names.
        ''' </summary>
        _ups
    End Enum
    
    ''' <summary>
    ''' Three members with implicit values 0, 1 and 2 in declaration order. XML carries the names,
    ''' not the numbers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum LandedCostMethod
        
        ''' <summary>
        ''' Value 0, so an unassigned LandedCostMethod reads as _quantity.
        ''' </summary>
        _quantity
        
        ''' <summary>
        ''' Value 1. The leading underscore keeps the identifier distinct from the lowercase word
        ''' value and is part of the serialized text.
        ''' </summary>
        _value
        
        ''' <summary>
        ''' Value 2, the last member. Casting 3 to this enum compiles, but XmlSerializer cannot
        ''' write it and throws.
        ''' </summary>
        _weight
    End Enum
    
    ''' <summary>
    ''' Two members in the types.common namespace, written by name like the enums above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum LandedCostSource
        
        ''' <summary>
        ''' Value 0 and the default, so an unset LandedCostSource would be sent as "_manual" if it
        ''' is written.
        ''' </summary>
        _manual
        
        ''' <summary>
        ''' Value 1. Reading any other text for this type throws during deserialization.
        ''' </summary>
        _otherTransaction
    End Enum
    
    ''' <summary>
    ''' Derives from SearchRecordBasic, so XmlSerializer writes the inherited members first and then
    ''' the four declared here, in declaration order. Each property left at Nothing is omitted from
    ''' the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ItemSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Same name as Address.internalId but a different shape. Here it is a child element
        ''' holding a SearchMultiSelectField, not an attribute holding a string.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' A reference type, so unlike Address.override it needs no Specified flag. Nothing already
        ''' means "not sent".
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' Backing store for itemId. Its content is whatever SearchStringField carries, and this
        ''' class adds no handling of its own.
        ''' </summary>
        Private itemIdField As SearchStringField
        
        ''' <summary>
        ''' Backing store for type. The element is named type, taken from the property name.
        ''' </summary>
        Private typeField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' Replacing this property swaps the whole object reference. Changes made later to the old
        ''' object no longer reach the serialized request.
        ''' </summary>
        Public Property internalId() As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning Nothing removes the isInactive element from the next serialized request.
        ''' </summary>
        Public Property isInactive() As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getter and setter pass the reference through unchanged, so two ItemSearchBasic instances
        ''' may share one SearchStringField object.
        ''' </summary>
        Public Property itemId() As SearchStringField
            Get
                Return Me.itemIdField
            End Get
            Set
                Me.itemIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property is named type, which is legal in VB as a member name. Callers write it as
        ''' obj.type, and the XML element uses the same lowercase name.
        ''' </summary>
        Public Property type() As SearchEnumMultiSelectField
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Also derives from SearchRecordBasic. Its six declared properties serialize after the
    ''' inherited ones, each omitted while Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TransactionSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Backing store for entity. Nothing here leaves the element out of the request.
        ''' </summary>
        Private entityField As SearchMultiSelectField
        
        ''' <summary>
        ''' SearchBooleanField is a class, so absence is expressed by Nothing rather than by a
        ''' separate Specified flag.
        ''' </summary>
        Private mainLineField As SearchBooleanField
        
        ''' <summary>
        ''' Backing store for otherRefNum, holding a SearchTextNumberField reference.
        ''' </summary>
        Private otherRefNumField As SearchTextNumberField
        
        ''' <summary>
        ''' Backing store for tranDate. No date handling happens in this class; everything lives
        ''' inside SearchDateField.
        ''' </summary>
        Private tranDateField As SearchDateField
        
        ''' <summary>
        ''' Backing store for tranId. The stored reference is returned as is.
        ''' </summary>
        Private tranIdField As SearchStringField
        
        ''' <summary>
        ''' Same element name and type as ItemSearchBasic.type, but the two classes are unrelated
        ''' siblings. A value object can still be shared between them, because only the reference is
        ''' stored.
        ''' </summary>
        Private typeField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' Setting entity does not touch any other property. Each element is independent in the
        ''' serialized output.
        ''' </summary>
        Public Property entity() As SearchMultiSelectField
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No coupling with entity or tranDate exists in this class. The caller decides which
        ''' combination to send.
        ''' </summary>
        Public Property mainLine() As SearchBooleanField
            Get
                Return Me.mainLineField
            End Get
            Set
                Me.mainLineField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name otherRefNum comes straight from the property name, so renaming the
        ''' property breaks the XML contract.
        ''' </summary>
        Public Property otherRefNum() As SearchTextNumberField
            Get
                Return Me.otherRefNumField
            End Get
            Set
                Me.otherRefNumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getter returns the stored reference, so changes made through it show up in the next
        ''' serialization of this instance.
        ''' </summary>
        Public Property tranDate() As SearchDateField
            Get
                Return Me.tranDateField
            End Get
            Set
                Me.tranDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declaration order places tranId after tranDate in the emitted XML.
        ''' </summary>
        Public Property tranId() As SearchStringField
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last declared, so type is written after all other members, inherited ones included.
        ''' </summary>
        Public Property type() As SearchEnumMultiSelectField
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Declares nothing beyond SearchRecordBasic, so an instance serializes exactly as its base
    ''' would. The only difference is the XML type name, taken from the class name because XmlType
    ''' gives no TypeName.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AccountSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Holds only inherited state. Its class name is what distinguishes it in XML when it is sent
    ''' in place of the base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BillingAccountSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Serializable on a derived class only works at runtime if SearchRecordBasic is serializable
    ''' too, since runtime serialization walks the base chain.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BillingScheduleSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Its implicit parameterless constructor also runs the base constructor, and XmlSerializer
    ''' relies on that constructor while reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CalendarEventSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' No members of its own, so any change in its XML output can only come from SearchRecordBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CampaignSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Type name plus the urn:common namespace identify this type to XmlSerializer. The name must
    ''' stay unique within that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ChargeSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Adding members later would append elements after the inherited ones, following the
    ''' serializer's base-first order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ClassificationSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' A distinct subclass with identical contents to its siblings. Instances of different siblings
    ''' cannot be assigned to one another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ContactSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Instances carry only what SearchRecordBasic declares. No additional fields exist to reset or
    ''' copy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomerSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Declares no members of its own. Its identity in XML is its class name within the common
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomerSubsidiaryRelationshipSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over its own code, here only the implicit
    ''' constructor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class DepartmentSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Serializes as the base members alone. The class name, taken verbatim, is the only thing this
    ''' declaration adds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class EmployeeSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Shares the SearchRecordBasic base with every class in this run. Code that accepts the base
    ''' type accepts this one too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class EntityGroupSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Adds nothing to SearchRecordBasic. Renaming the class would change its XML type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class EntitySearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Contents are entirely inherited. Two instances with the same base values produce the same
    ''' XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class FairValuePriceSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' No declared fields, so runtime serialization copies only base-class state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class FileSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Like its siblings, it relies on the compiler-supplied constructor for XmlSerializer to
    ''' create instances.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class IssueSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Holds inherited members only. Setting them through base-class properties is the only way to
    ''' change its output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class JobSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' The XmlType namespace repeats the one used by every class in this group. Changing it on one
    ''' class alone would move that type to a different XML namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class LocationSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' An empty subclass of SearchRecordBasic, written as its base would be but under its own type
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ManufacturingOperationTaskSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Carries only inherited state, like the other classes of this group.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class MessageSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Its name is used as written, without change, for the XML type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class MseSubsidiarySearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Declares no members. All of its serialized content comes from SearchRecordBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class NoteSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Distinct from OpportunitySearchRowBasic, which derives from SearchRowBasic instead. The two
    ''' share no base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class OpportunitySearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Contents come entirely from the base class. The class name alone separates it from the
    ''' others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class OriginatingLeadSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Unrelated by inheritance to PartnerSearchRowBasic, despite the shared prefix.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PartnerSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' An empty subclass, so no extra state needs initialising before it is serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PaymentInstrumentSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Inherits everything, and its serialized form differs from its siblings only in type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PaymentMethodSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Distinct from PricingSearchRowBasic, so one cannot stand in for the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PricingSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing beyond the base, like ProjectTaskSearchBasic below it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ProjectTaskAssignmentSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Only inherited members, written base-first by XmlSerializer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ProjectTaskSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' No members of its own to set or clear.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PromotionCodeSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Same shape as every other SearchRecordBasic subclass here: attributes and base class,
    ''' nothing more.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ResourceAllocationSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Inherits all state. Its XML type name is RevRecTemplateSearchBasic, as spelled here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class RevRecTemplateSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' Declares no members, so its serialized form depends only on the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SupportCaseSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' An empty SearchRecordBasic subclass, identified only by its class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TaskSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' The last SearchRecordBasic subclass in the group. Like the others, it adds a type name and
    ''' no members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class UsageSearchBasic
        Inherits SearchRecordBasic
    End Class
    
    ''' <summary>
    ''' The first of a run of classes deriving from SearchRowBasic rather than SearchRecordBasic.
    ''' Each declares no members, so its XML content is whatever SearchRowBasic provides.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AccountSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Holds only SearchRowBasic state, and its class name becomes its XML type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AccountingPeriodSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' No members of its own. Runtime serialization of it needs SearchRowBasic to be serializable
    ''' as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AccountingTransactionSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Shares nothing with Address except a name prefix. It derives from SearchRowBasic and carries
    ''' none of Address's fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AddressSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing, so instances are fully described by their base-class values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AssemblyItemBomSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Unrelated by inheritance to BillingAccountSearchBasic, which sits under SearchRecordBasic
    ''' instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BillingAccountSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' An empty SearchRowBasic subclass. Its only contribution is its type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BillingScheduleSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Contents are all inherited. The implicit constructor lets XmlSerializer build it while
    ''' reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BinSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares no members, like BomRevisionSearchRowBasic that follows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BomRevisionComponentSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Only base-class state, written as SearchRowBasic would write it, under this type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BomRevisionSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' No fields of its own to copy or compare.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BomSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Empty subclass. Any field added later would serialize after the inherited ones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BudgetSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Not interchangeable with CalendarEventSearchBasic, because the two have different base
    ''' classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CalendarEventSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Holds inherited state only. Its name must stay unique within the urn:common namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CampaignSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Distinct from ChargeSearchBasic, which derives from SearchRecordBasic instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ChargeSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Adds no members to SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ClassificationSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing, so its XML content is fixed entirely by the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ConsolidatedExchangeRateSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Differs from ContactSearchBasic in base type, not in declared members, since neither
    ''' declares any.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ContactSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' An empty SearchRowBasic subclass carrying its own XML type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CostCategorySearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Only inherited members. No state here needs resetting between uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CouponCodeSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Contents come entirely from SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CurrencyRateSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares no members. Its class name is the whole of what it adds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomListSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Inherits all state from SearchRowBasic, like the rows around it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomRecordSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' No own fields, so runtime serialization copies only base data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomerMessageSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from CustomerSearchBasic. Code expecting one type does not accept the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomerSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Empty subclass of SearchRowBasic, serialized base-first with nothing of its own after.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomerSubsidiaryRelationshipSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Holds only inherited members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class DepartmentSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing. Instances with equal base values serialize to the same XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class EmployeeSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' An empty SearchRowBasic subclass, identified in XML by this class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class EntityGroupSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Contents are all inherited from SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class EntityTaxRegistrationSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Not related by inheritance to FairValuePriceSearchBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class FairValuePriceSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' No members of its own. Its output depends on the base alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class FileSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing beyond SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class FolderSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Only base-class state, under its own type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GiftCertificateSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Empty subclass. Its implicit constructor runs the base constructor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GlobalAccountMappingSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Holds inherited members only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class HcmJobSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares no members, as does InventoryNumberSearchRowBasic below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class InventoryNumberBinSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' All state is inherited from SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class InventoryNumberSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from IssueSearchBasic, which has a different base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class IssueSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' An empty subclass, identified only by its class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ItemAccountMappingSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' No fields of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ItemBinNumberSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Contents come entirely from SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ItemDemandPlanSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares no members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ItemRevisionSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Unrelated to ItemSearchBasic. That class declares four search properties, while this one
    ''' declares none and derives from SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ItemSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Inherits all state. Its XML type name is the class name as written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ItemSupplyPlanSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from JobSearchBasic by base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class JobSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class LocationSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Empty SearchRowBasic subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ManufacturingCostTemplateSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from ManufacturingOperationTaskSearchBasic by base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ManufacturingOperationTaskSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' No own members. Its serialized form is its base's, under this type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ManufacturingRoutingSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Holds only inherited state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class MerchandiseHierarchyNodeSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from MessageSearchBasic. The two share no base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class MessageSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares no members, like MseSubsidiarySearchBasic, but under SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class MseSubsidiarySearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Contents are all inherited.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class NexusSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from NoteSearchBasic by base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class NoteSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' An empty SearchRowBasic subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class OpportunitySearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing beyond its base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class OriginatingLeadSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Only inherited members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class OtherNameCategorySearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' No fields of its own, so copying an instance copies base data only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PartnerSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Holds inherited state only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PaycheckSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from PaymentInstrumentSearchBasic by base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PaymentInstrumentSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares no members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PaymentOptionSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' An empty subclass under its own XML type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PayrollItemSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Contents come entirely from SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PhoneCallSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PricingGroupSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from PricingSearchBasic. Neither can be assigned to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PricingSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Only inherited members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ProjectTaskAssignmentSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Empty SearchRowBasic subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ProjectTaskSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Holds base-class state only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PromotionCodeSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares no members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ResourceAllocationSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' No own fields. Its XML type name is RevRecScheduleSearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class RevRecScheduleSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from RevRecTemplateSearchBasic by base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class RevRecTemplateSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Contents are all inherited.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SalesTaxItemSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' An empty SearchRowBasic subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SiteCategorySearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing beyond its base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SolutionSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Only inherited state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SubsidiarySearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from SupportCaseSearchBasic by base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SupportCaseSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares no members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TaskSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Holds inherited members only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TaxGroupSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Empty subclass with its own type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TaxTypeSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Contents come entirely from SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TimeBillSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares nothing of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TimeEntrySearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Only base-class state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TimeSheetSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' An empty SearchRowBasic subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TopicSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Unrelated to TransactionSearchBasic. That class declares six properties under
    ''' SearchRecordBasic, while this one declares none under SearchRowBasic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TransactionSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Declares no members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class UnitsTypeSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Separate from UsageSearchBasic by base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class UsageSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' Holds inherited state only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class VendorSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
    ''' <summary>
    ''' The last SearchRowBasic subclass here. Like the rest, it adds only a type name, and its
    ''' serialized content is whatever SearchRowBasic carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class VendorSubsidiaryRelationshipSearchRowBasic
        Inherits SearchRowBasic
    End Class
    
End Namespace
