' Classes here hold the data of SOAP messages and map each property to an XML element or attribute
' in one of two XML namespaces, one for messages and one for core types. Response objects such as
' the governance, deleted-record and read results each carry a shared Status object, and that
' object holds a list of StatusDetail entries. Value-typed members use a paired Boolean
' "Specified" property. XmlSerializer reads that flag to decide whether to write the member and
' sets it when the member is present on read. Abstract bases with XmlInclude let a BaseRef or
' AsyncResult member hold any listed subclass, told apart in XML by xsi:type.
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
    ''' Deriving from SoapHeader lets a web-service client send an instance as a SOAP header, and
    ''' XmlRoot names that header element partnerInfo in the messages namespace. IsNullable false
    ''' means a null header is not written as an element marked xsi:nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlRootAttribute("partnerInfo", [Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
    Public Class PartnerInfo
        Inherits System.Web.Services.Protocols.SoapHeader
        
        Private partnerIdField As String
        
        ''' <summary>
        ''' This is a plain string element, so a null value is left out of the header element
        ''' instead of being written empty.
        ''' </summary>
        Public Property partnerId() As String
            Get
                Return Me.partnerIdField
            End Get
            Set
                Me.partnerIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the reply to an integration-level governance query: the shared Status, a 64-bit
    ''' concurrency limit and a limit type. The two value-typed members each need their Specified
    ''' flag set before they are written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetIntegrationGovernanceInfoResult
        
        ''' <summary>
        ''' This is a reference type, so the serializer writes it only when it is non-null and needs
        ''' no Specified companion. It uses the same Status type as the other result classes in this
        ''' namespace.
        ''' </summary>
        Private statusField As Status
        
        ''' <summary>
        ''' A Long cannot be null, so a zero left here is indistinguishable from a real zero unless
        ''' integrationConcurrencyLimitFieldSpecified is also consulted.
        ''' </summary>
        Private integrationConcurrencyLimitField As Long
        
        Private integrationConcurrencyLimitFieldSpecified As Boolean
        
        Private limitTypeField As GetIntegrationGovernanceInfoLimitType
        
        Private limitTypeFieldSpecified As Boolean
        
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, setting this to 5 while leaving integrationConcurrencyLimitSpecified False
        ''' writes no element at all. Reading a reply that contains 5 sets both this value and the
        ''' flag.
        ''' </summary>
        Public Property integrationConcurrencyLimit() As Long
            Get
                Return Me.integrationConcurrencyLimitField
            End Get
            Set
                Me.integrationConcurrencyLimitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer matches it to
        ''' integrationConcurrencyLimit by the name suffix "Specified" and uses it in both
        ''' directions: it gates writing and is set to True when the element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property integrationConcurrencyLimitSpecified() As Boolean
            Get
                Return Me.integrationConcurrencyLimitFieldSpecified
            End Get
            Set
                Me.integrationConcurrencyLimitFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' An enum value is written as the text of its member name. If limitTypeSpecified is False,
        ''' a read limitType keeps its zero default, which the caller must not treat as a value from
        ''' the server.
        ''' </summary>
        Public Property limitType() As GetIntegrationGovernanceInfoLimitType
            Get
                Return Me.limitTypeField
            End Get
            Set
                Me.limitTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property limitTypeSpecified() As Boolean
            Get
                Return Me.limitTypeFieldSpecified
            End Get
            Set
                Me.limitTypeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shared outcome record. It is embedded in every result class here, in ReadResponseList and in
    ''' ReadResponse. The success flag travels as an XML attribute, and any number of detail entries
    ''' are written as child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class Status
        
        Private statusDetailField() As StatusDetail
        
        Private isSuccessField As Boolean
        
        Private isSuccessFieldSpecified As Boolean
        
        ''' <summary>
        ''' XmlElement on an array writes each item as a sibling statusDetail element with no
        ''' wrapping list element. A null array writes nothing, and on read the entries are
        ''' collected back into a new array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("statusDetail")>  _
        Public Property statusDetail() As StatusDetail()
            Get
                Return Me.statusDetailField
            End Get
            Set
                Me.statusDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attribute on the status element rather than as a child element. Because
        ''' Boolean defaults to False, reading isSuccess alone cannot tell an absent attribute from
        ''' an explicit false; check isSuccessSpecified too.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property isSuccess() As Boolean
            Get
                Return Me.isSuccessField
            End Get
            Set
                Me.isSuccessField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set to True by the serializer when the isSuccess attribute is present on read. When
        ''' building a Status to send, the caller must set it before isSuccess will be emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isSuccessSpecified() As Boolean
            Get
                Return Me.isSuccessFieldSpecified
            End Get
            Set
                Me.isSuccessFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry in a Status detail list, holding an optional code, a message, an optional
    ''' afterSubmitFailed flag and a severity-like type attribute. It is the only class here that
    ''' gives a field a non-default starting value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class StatusDetail
        
        ''' <summary>
        ''' Enum-typed element guarded by codeFieldSpecified, so code is written only when that flag
        ''' is True.
        ''' </summary>
        Private codeField As StatusDetailCodeType
        
        Private codeFieldSpecified As Boolean
        
        Private messageField As String
        
        Private afterSubmitFailedField As Boolean
        
        Private afterSubmitFailedFieldSpecified As Boolean
        
        ''' <summary>
        ''' The initializer runs in the constructor. A StatusDetail created in code, or read from
        ''' XML that lacks the type attribute, therefore reports ERROR, because deserialization only
        ''' assigns attributes that are present.
        ''' </summary>
        Private typeField As StatusDetailType = StatusDetailType.[ERROR]
        
        ''' <summary>
        ''' Paired with codeSpecified. If that flag is False, code holds the enum's zero value and
        ''' is not written.
        ''' </summary>
        Public Property code() As StatusDetailCodeType
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codeSpecified() As Boolean
            Get
                Return Me.codeFieldSpecified
            End Get
            Set
                Me.codeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A null message is omitted on write, and an empty element reads back as an empty string.
        ''' </summary>
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other optional Booleans here, this is written only when
        ''' afterSubmitFailedSpecified is True, and reading False means nothing unless that flag is
        ''' also True.
        ''' </summary>
        Public Property afterSubmitFailed() As Boolean
            Get
                Return Me.afterSubmitFailedField
            End Get
            Set
                Me.afterSubmitFailedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property afterSubmitFailedSpecified() As Boolean
            Get
                Return Me.afterSubmitFailedFieldSpecified
            End Get
            Set
                Me.afterSubmitFailedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DefaultValue tells XmlSerializer to leave the type attribute out whenever the current
        ''' value equals the declared default, and there is no Specified flag here. Whether a given
        ''' value is written therefore depends only on its comparison with that default.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(0)>  _
        Public Property type() As StatusDetailType
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Account-level governance reply. It has the same shape as the integration result but carries
    ''' two 64-bit limits, each with its own Specified flag, and no limit type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetAccountGovernanceInfoResult
        
        Private statusField As Status
        
        Private accountConcurrencyLimitField As Long
        
        Private accountConcurrencyLimitFieldSpecified As Boolean
        
        Private unallocatedConcurrencyLimitField As Long
        
        Private unallocatedConcurrencyLimitFieldSpecified As Boolean
        
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Long, so an unset limit reads as 0. Use accountConcurrencyLimitSpecified to tell
        ''' whether the server actually sent it.
        ''' </summary>
        Public Property accountConcurrencyLimit() As Long
            Get
                Return Me.accountConcurrencyLimitField
            End Get
            Set
                Me.accountConcurrencyLimitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property accountConcurrencyLimitSpecified() As Boolean
            Get
                Return Me.accountConcurrencyLimitFieldSpecified
            End Get
            Set
                Me.accountConcurrencyLimitFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of accountConcurrencyLimit. Either element may be present without the other,
        ''' because each has its own Specified flag.
        ''' </summary>
        Public Property unallocatedConcurrencyLimit() As Long
            Get
                Return Me.unallocatedConcurrencyLimitField
            End Get
            Set
                Me.unallocatedConcurrencyLimitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unallocatedConcurrencyLimitSpecified() As Boolean
            Get
                Return Me.unallocatedConcurrencyLimitFieldSpecified
            End Get
            Set
                Me.unallocatedConcurrencyLimitFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one deletion in a deleted-records reply: an optional timestamp and a polymorphic
    ''' reference to the record that was deleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class DeletedRecord
        
        Private deletedDateField As Date
        
        Private deletedDateFieldSpecified As Boolean
        
        Private recordField As BaseRef
        
        ''' <summary>
        ''' Written through XmlSerializer's Date handling only when deletedDateSpecified is True.
        ''' Otherwise the field keeps the default Date value, which is not a real deletion time.
        ''' </summary>
        Public Property deletedDate() As Date
            Get
                Return Me.deletedDateField
            End Get
            Set
                Me.deletedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property deletedDateSpecified() As Boolean
            Get
                Return Me.deletedDateFieldSpecified
            End Get
            Set
                Me.deletedDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as the abstract BaseRef, so the element carries an xsi:type naming the concrete
        ''' reference class. The serializer can create that class only because BaseRef lists it with
        ''' XmlInclude.
        ''' </summary>
        Public Property record() As BaseRef
            Get
                Return Me.recordField
            End Get
            Set
                Me.recordField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Abstract root of the reference types. Each XmlInclude registers a subclass so that a member
    ''' declared as BaseRef can be written and read as that subclass. CustomizationRef is listed
    ''' both here and on RecordRef, because it derives from RecordRef.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(InitializeAuxRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InitializeRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomTransactionRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomRecordRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RecordRef)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomizationRef)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public MustInherit Class BaseRef
        
        ''' <summary>
        ''' The only member shared by all references, written as a child name element. The
        ''' identifiers in the subclasses are attributes instead.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Base-class members are written before derived ones, so name appears as the element
        ''' content after the subclass's identifying attributes on the same element.
        ''' </summary>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reference with an optional enum type plus three string identifiers, all written as
    ''' attributes on the element. Only type needs a Specified flag, because the strings can be null
    ''' and are then simply omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class InitializeAuxRef
        Inherits BaseRef
        
        Private typeField As InitializeAuxRefType
        
        Private typeFieldSpecified As Boolean
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Private scriptIdField As String
        
        ''' <summary>
        ''' Attribute-valued enum. It is emitted only when typeSpecified is True, and otherwise it
        ''' reads back as the enum's zero value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property type() As InitializeAuxRefType
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property typeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                Me.typeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Strings assigned to internalId, externalId and scriptId become attributes on the same
        ''' element. Any left null produces no attribute.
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
    
    ''' <summary>
    ''' Same layout as InitializeAuxRef but with its own enum type and without scriptId. Only type
    ''' is gated by a Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class InitializeRef
        Inherits BaseRef
        
        Private typeField As InitializeRefType
        
        Private typeFieldSpecified As Boolean
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        ''' <summary>
        ''' Uses the InitializeRefType enum, so values from other reference classes' type enums
        ''' cannot be assigned here without conversion. Under Option Strict Off that conversion may
        ''' happen implicitly.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property type() As InitializeRefType
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property typeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                Me.typeFieldSpecified = value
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
    ''' String-only reference. All four identifiers are attributes, none are value types, so there
    ''' are no Specified flags and a null identifier is omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomTransactionRef
        Inherits BaseRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Private typeIdField As String
        
        Private scriptIdField As String
        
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
        
        ''' <summary>
        ''' typeId is a string attribute here, unlike the enum type attribute on RecordRef and the
        ''' Initialize references.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property typeId() As String
            Get
                Return Me.typeIdField
            End Get
            Set
                Me.typeIdField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Has exactly the same members and XML shape as CustomTransactionRef. The two are
    ''' distinguished only by the xsi:type written when they appear where a BaseRef is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomRecordRef
        Inherits BaseRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Private typeIdField As String
        
        Private scriptIdField As String
        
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property typeId() As String
            Get
                Return Me.typeIdField
            End Get
            Set
                Me.typeIdField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Concrete reference that is also a base. XmlInclude of CustomizationRef lets a member typed
    ''' RecordRef carry that subclass.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomizationRef)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class RecordRef
        Inherits BaseRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Private typeField As RecordType
        
        Private typeFieldSpecified As Boolean
        
        ''' <summary>
        ''' internalId and externalId are attributes and are omitted when null, so a RecordRef with
        ''' neither set is written with only its type attribute, and that only if typeSpecified is
        ''' True.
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
        
        ''' <summary>
        ''' RecordType is an enum, so this attribute follows the Specified pattern. After reading,
        ''' check typeSpecified before trusting the value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property type() As RecordType
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property typeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                Me.typeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Extends RecordRef with one more attribute. An instance writes internalId, externalId, type
    ''' (when typeSpecified) and scriptId as attributes, plus the inherited name element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomizationRef
        Inherits RecordRef
        
        Private scriptIdField As String
        
        ''' <summary>
        ''' Adds scriptId at this level, so a plain RecordRef never carries this attribute.
        ''' </summary>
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
    
    ''' <summary>
    ''' One page of a deleted-records reply. It carries the shared Status, four paging counters,
    ''' each guarded by its own Specified flag, and the list of DeletedRecord entries. Each counter
    ''' is independent, so read the matching flag before using a number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetDeletedResult
        
        Private statusField As Status
        
        Private totalRecordsField As Integer
        
        Private totalRecordsFieldSpecified As Boolean
        
        Private pageSizeField As Integer
        
        Private pageSizeFieldSpecified As Boolean
        
        Private totalPagesField As Integer
        
        Private totalPagesFieldSpecified As Boolean
        
        Private pageIndexField As Integer
        
        Private pageIndexFieldSpecified As Boolean
        
        Private deletedRecordListField() As DeletedRecord
        
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, a reply containing a totalRecords element of 0 reads back as 0 with
        ''' totalRecordsSpecified True. A reply without the element also reads 0, but with the flag
        ''' False.
        ''' </summary>
        Public Property totalRecords() As Integer
            Get
                Return Me.totalRecordsField
            End Get
            Set
                Me.totalRecordsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRecordsSpecified() As Boolean
            Get
                Return Me.totalRecordsFieldSpecified
            End Get
            Set
                Me.totalRecordsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' pageSize, totalPages and pageIndex are separate Integer elements. Nothing in this class
        ''' computes one from another or checks that they agree.
        ''' </summary>
        Public Property pageSize() As Integer
            Get
                Return Me.pageSizeField
            End Get
            Set
                Me.pageSizeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pageSizeSpecified() As Boolean
            Get
                Return Me.pageSizeFieldSpecified
            End Get
            Set
                Me.pageSizeFieldSpecified = value
            End Set
        End Property
        
        Public Property totalPages() As Integer
            Get
                Return Me.totalPagesField
            End Get
            Set
                Me.totalPagesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPagesSpecified() As Boolean
            Get
                Return Me.totalPagesFieldSpecified
            End Get
            Set
                Me.totalPagesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' pageIndex keeps whatever number the XML holds. Callers that loop over pages must rely on
        ''' the server's numbering, since nothing here converts it to zero-based or one-based form.
        ''' </summary>
        Public Property pageIndex() As Integer
            Get
                Return Me.pageIndexField
            End Get
            Set
                Me.pageIndexField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pageIndexSpecified() As Boolean
            Get
                Return Me.pageIndexFieldSpecified
            End Get
            Set
                Me.pageIndexFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike Status.statusDetail, XmlArrayItem gives this array a wrapping deletedRecordList
        ''' element with one deletedRecord child per entry. With IsNullable false the items are not
        ''' written with xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("deletedRecord", IsNullable:=false)>  _
        Public Property deletedRecordList() As DeletedRecord()
            Get
                Return Me.deletedRecordListField
            End Get
            Set
                Me.deletedRecordListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Criteria for a deleted-records query. Each of the three criteria is a nested search field
    ''' object, and any left null is omitted from the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetDeletedFilter
        
        Private deletedDateField As SearchDateField
        
        Private typeField As SearchEnumMultiSelectField
        
        Private scriptIdField As SearchStringField
        
        ''' <summary>
        ''' SearchDateField carries its own Specified flags, so setting this property alone is not
        ''' enough: its inner values must also be flagged.
        ''' </summary>
        Public Property deletedDate() As SearchDateField
            Get
                Return Me.deletedDateField
            End Get
            Set
                Me.deletedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A multi-select enum criterion whose values are plain strings, so the server, not this
        ''' class, decides which strings are valid.
        ''' </summary>
        Public Property type() As SearchEnumMultiSelectField
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property scriptId() As SearchStringField
            Get
                Return Me.scriptIdField
            End Get
            Set
                Me.scriptIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A date criterion with an optional predefined value, two explicit dates and an operator
    ''' attribute. Every member is a value type with its own Specified flag, so any member whose
    ''' flag is False is dropped from the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchDateField
        
        Private predefinedSearchValueField As SearchDate
        
        Private predefinedSearchValueFieldSpecified As Boolean
        
        Private searchValueField As Date
        
        Private searchValueFieldSpecified As Boolean
        
        Private searchValue2Field As Date
        
        Private searchValue2FieldSpecified As Boolean
        
        Private operatorField As SearchDateFieldOperator
        
        Private operatorFieldSpecified As Boolean
        
        ''' <summary>
        ''' An enum alternative to the explicit dates. Nothing here prevents setting both, so what
        ''' the server does with both depends on the server.
        ''' </summary>
        Public Property predefinedSearchValue() As SearchDate
            Get
                Return Me.predefinedSearchValueField
            End Get
            Set
                Me.predefinedSearchValueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property predefinedSearchValueSpecified() As Boolean
            Get
                Return Me.predefinedSearchValueFieldSpecified
            End Get
            Set
                Me.predefinedSearchValueFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, assigning a date here and leaving searchValueSpecified False sends an empty
        ''' searchDateField element, because a Date always has a value and the flag alone gates
        ''' output.
        ''' </summary>
        Public Property searchValue() As Date
            Get
                Return Me.searchValueField
            End Get
            Set
                Me.searchValueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValueSpecified() As Boolean
            Get
                Return Me.searchValueFieldSpecified
            End Get
            Set
                Me.searchValueFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A second date with its own searchValue2Specified flag. It is written independently of
        ''' searchValue.
        ''' </summary>
        Public Property searchValue2() As Date
            Get
                Return Me.searchValue2Field
            End Get
            Set
                Me.searchValue2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValue2Specified() As Boolean
            Get
                Return Me.searchValue2FieldSpecified
            End Get
            Set
                Me.searchValue2FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Brackets escape the VB keyword Operator so the member can keep the XML name operator. It
        ''' is written as an attribute only when operatorSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchDateFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Multi-value string criterion: values are repeated child elements and the operator is an
    ''' attribute with a Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchEnumMultiSelectField
        
        Private searchValueField() As String
        
        Private operatorField As SearchEnumMultiSelectFieldOperator
        
        Private operatorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each string in the array becomes one searchValue element. A null array sends none, and
        ''' null entries within a string array are not written as elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("searchValue")>  _
        Public Property searchValue() As String()
            Get
                Return Me.searchValueField
            End Get
            Set
                Me.searchValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Bracketed for the same keyword reason as SearchDateField. The enum type differs, so
        ''' operator values are not interchangeable between the search field classes.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchEnumMultiSelectFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Single-value string criterion with an operator attribute. The value is a reference type and
    ''' needs no Specified flag, but operator does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchStringField
        
        Private searchValueField As String
        
        Private operatorField As SearchStringFieldOperator
        
        Private operatorFieldSpecified As Boolean
        
        ''' <summary>
        ''' A null searchValue is omitted, while an empty string is written as an empty element, so
        ''' the two reach the server differently.
        ''' </summary>
        Public Property searchValue() As String
            Get
                Return Me.searchValueField
            End Get
            Set
                Me.searchValueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchStringFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Empty abstract base. Its XmlInclude list is what allows a member declared as AsyncResult to
    ''' deserialize into one of the seven listed subclasses, chosen by xsi:type.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(AsyncInitializeListResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AsyncSearchResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AsyncGetListResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AsyncDeleteListResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AsyncUpsertListResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AsyncUpdateListResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AsyncAddListResult)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public MustInherit Class AsyncResult
    End Class
    
    ''' <summary>
    ''' The only listed AsyncResult subclass here. It wraps a single ReadResponseList, written as a
    ''' child element in the messages namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AsyncInitializeListResult
        Inherits AsyncResult
        
        Private readResponseListField As ReadResponseList
        
        Public Property readResponseList() As ReadResponseList
            Get
                Return Me.readResponseListField
            End Get
            Set
                Me.readResponseListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch of per-item read outcomes with one overall Status. The XML namespace of each child is
    ''' set per property, not inherited uniformly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ReadResponseList
        
        Private statusField As Status
        
        Private readResponseField() As ReadResponse
        
        ''' <summary>
        ''' The explicit namespace overrides the class's messages namespace, so the status element
        ''' is qualified in the core namespace. Without it the element would not match a
        ''' core-qualified status in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated readResponse elements with no wrapper. They stay in the messages namespace
        ''' because no override is given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("readResponse")>  _
        Public Property readResponse() As ReadResponse()
            Get
                Return Me.readResponseField
            End Get
            Set
                Me.readResponseField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One item of a ReadResponseList, pairing its own Status with the record that was read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ReadResponse
        
        Private statusField As Status
        
        Private recordField As Record
        
        ''' <summary>
        ''' As in ReadResponseList, status is forced into the core namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has no namespace override, so the record element is qualified in this class's messages
        ''' namespace. Its content type follows the declared Record type and any xsi:type it
        ''' carries.
        ''' </summary>
        Public Property record() As Record
            Get
                Return Me.recordField
            End Get
            Set
                Me.recordField = value
            End Set
        End Property
    End Class
End Namespace
