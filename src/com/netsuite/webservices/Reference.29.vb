' Maps SOAP message fragments to plain objects that XmlSerializer reads and writes. Result classes
' pair a Status with a payload, such as a list of write responses, a server time, data center host
' names or lists of currency, budget and posting summary rows. Filter classes hold RecordRef
' values, or arrays of them, that go out in requests, and PostingTransactionSummaryField holds one
' Boolean per summary dimension. The only code is property accessors over private fields, so
' behaviour comes from the serialization attributes: namespace overrides, type includes, array
' wrappers and the paired "Specified" flags that decide whether an optional value-type element is
' written. No state is shared between instances, and no call order is required beyond setting a
' Specified flag along with its value.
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
    ''' Holds the list-level status and the individual write results. The type lives in the messages
    ''' namespace, but its status element is qualified with the core namespace, so incoming XML must
    ''' use that namespace for the element to bind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class WriteResponseList
        
        ''' <summary>
        ''' List-level status, held apart from the per-item status inside each WriteResponse entry.
        ''' </summary>
        Private statusField As Status
        
        ''' <summary>
        ''' Filled in document order, so index i matches the i-th writeResponse element in the XML.
        ''' </summary>
        Private writeResponseField() As WriteResponse
        
        ''' <summary>
        ''' The namespace override makes the serializer write and expect status in the core
        ''' namespace; XmlSerializer skips unknown elements, so a mismatch here would leave status
        ''' as Nothing without an error.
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
        ''' XmlElement on an array property flattens it into repeated sibling writeResponse elements
        ''' with no wrapper, unlike the XmlArrayItem lists further down, which nest items inside a
        ''' wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("writeResponse")>  _
        Public Property writeResponse() As WriteResponse()
            Get
                Return Me.writeResponseField
            End Get
            Set
                Me.writeResponseField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of a WriteResponseList: a status paired with a BaseRef. status is again moved to
    ''' the core namespace, while baseRef takes the messages namespace of this type because it has
    ''' no element attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class WriteResponse
        
        Private statusField As Status
        
        Private baseRefField As BaseRef
        
        ''' <summary>
        ''' Same core-namespace override as WriteResponseList.status, so both result types share one
        ''' status element shape.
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
        ''' Serialized as an element named baseRef in this type's namespace; a value of Nothing
        ''' writes no element.
        ''' </summary>
        Public Property baseRef() As BaseRef
            Get
                Return Me.baseRefField
            End Get
            Set
                Me.baseRefField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlSerializer writes and reads the inherited AsyncResult members before writeResponseList,
    ''' so element order in the XML follows the inheritance chain.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AsyncUpsertListResult
        Inherits AsyncResult
        
        ''' <summary>
        ''' Nothing until a writeResponseList element is read or a value is assigned; a Nothing
        ''' value writes no element.
        ''' </summary>
        Private writeResponseListField As WriteResponseList
        
        Public Property writeResponseList() As WriteResponseList
            Get
                Return Me.writeResponseListField
            End Get
            Set
                Me.writeResponseListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as AsyncUpsertListResult; only the XML type name differs, so the xsi:type or
    ''' element type in the XML decides which of these classes gets built. A member added to one of
    ''' the three is not picked up by the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AsyncUpdateListResult
        Inherits AsyncResult
        
        Private writeResponseListField As WriteResponseList
        
        Public Property writeResponseList() As WriteResponseList
            Get
                Return Me.writeResponseListField
            End Get
            Set
                Me.writeResponseListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Third member of the same family as the upsert and update results; it also wraps a single
    ''' WriteResponseList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AsyncAddListResult
        Inherits AsyncResult
        
        Private writeResponseListField As WriteResponseList
        
        Public Property writeResponseList() As WriteResponseList
            Get
                Return Me.writeResponseListField
            End Get
            Set
                Me.writeResponseListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Progress record for a background job. The two Double members have no Specified companion, so
    ''' they are always serialized, even when left at 0, and an element missing on read leaves them
    ''' at 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AsyncStatusResult
        
        ''' <summary>
        ''' String key for the job; a Nothing value writes no element.
        ''' </summary>
        Private jobIdField As String
        
        Private statusField As AsyncStatusType
        
        ''' <summary>
        ''' The setter accepts any Double, including negative values or NaN; no range is enforced
        ''' here.
        ''' </summary>
        Private percentCompletedField As Double
        
        ''' <summary>
        ''' Stored exactly as received; the code does not convert units or check the value.
        ''' </summary>
        Private estRemainingDurationField As Double
        
        Public Property jobId() As String
            Get
                Return Me.jobIdField
            End Get
            Set
                Me.jobIdField = value
            End Set
        End Property
        
        Public Property status() As AsyncStatusType
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property percentCompleted() As Double
            Get
                Return Me.percentCompletedField
            End Get
            Set
                Me.percentCompletedField = value
            End Set
        End Property
        
        Public Property estRemainingDuration() As Double
            Get
                Return Me.estRemainingDurationField
            End Get
            Set
                Me.estRemainingDurationField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs an event reference with a response code. Neither setter validates anything, so a
    ''' Nothing eventId simply writes no eventId element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class UpdateInviteeStatusReference
        
        Private eventIdField As RecordRef
        
        Private responseCodeField As CalendarEventAttendeeResponse
        
        Public Property eventId() As RecordRef
            Get
                Return Me.eventIdField
            End Get
            Set
                Me.eventIdField = value
            End Set
        End Property
        
        Public Property responseCode() As CalendarEventAttendeeResponse
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' MustInherit, so it is never instantiated itself. XmlInclude registers DetachBasicReference,
    ''' which lets a member typed as DetachReference carry that subclass, written and read through
    ''' xsi:type. A new subclass needs its own XmlInclude here, or serializing it through this base
    ''' type fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DetachBasicReference))>  _
    Public MustInherit Class DetachReference
        
        ''' <summary>
        ''' Shared by every subclass and written before any subclass member.
        ''' </summary>
        Private detachFromField As BaseRef
        
        Public Property detachFrom() As BaseRef
            Get
                Return Me.detachFromField
            End Get
            Set
                Me.detachFromField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Only subclass registered on DetachReference; on the wire it is detachFrom followed by
    ''' detachedRecord.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class DetachBasicReference
        Inherits DetachReference
        
        ''' <summary>
        ''' Typed as BaseRef like detachFrom, so any BaseRef-derived instance can be assigned.
        ''' </summary>
        Private detachedRecordField As BaseRef
        
        Public Property detachedRecord() As BaseRef
            Get
                Return Me.detachedRecordField
            End Get
            Set
                Me.detachedRecordField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Abstract base with two registered subclasses. XmlInclude lets the serializer pick
    ''' AttachBasicReference or AttachContactReference from xsi:type when a member is typed as
    ''' AttachReference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AttachBasicReference)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AttachContactReference))>  _
    Public MustInherit Class AttachReference
        
        ''' <summary>
        ''' Common target reference, serialized ahead of the subclass members.
        ''' </summary>
        Private attachToField As BaseRef
        
        Public Property attachTo() As BaseRef
            Get
                Return Me.attachToField
            End Get
            Set
                Me.attachToField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds a single BaseRef to the attachTo target it inherits, and mirrors DetachBasicReference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AttachBasicReference
        Inherits AttachReference
        
        Private attachedRecordField As BaseRef
        
        Public Property attachedRecord() As BaseRef
            Get
                Return Me.attachedRecordField
            End Get
            Set
                Me.attachedRecordField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Narrows both added members to RecordRef instead of BaseRef, so only RecordRef instances can
    ''' be assigned to contact and contactRole.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AttachContactReference
        Inherits AttachReference
        
        Private contactField As RecordRef
        
        ''' <summary>
        ''' Independent of contact; either may be Nothing, and each then writes no element.
        ''' </summary>
        Private contactRoleField As RecordRef
        
        Public Property contact() As RecordRef
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        Public Property contactRole() As RecordRef
            Get
                Return Me.contactRoleField
            End Get
            Set
                Me.contactRoleField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Status plus a Date. serverTime has no Specified flag, so it is always written, and a
    ''' response without it leaves Date.MinValue. XmlSerializer writes the offset according to the
    ''' Date's Kind, so a Utc value is written with a Z suffix and an Unspecified one with no
    ''' offset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetServerTimeResult
        
        Private statusField As Status
        
        Private serverTimeField As Date
        
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property serverTime() As Date
            Get
                Return Me.serverTimeField
            End Get
            Set
                Me.serverTimeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One summary row: ten RecordRef dimensions plus an amount. The dimension names match
    ''' PostingTransactionSummaryFilter and PostingTransactionSummaryField one for one, so a
    ''' dimension added here usually needs the same member in those two classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PostingTransactionSummary
        
        Private periodField As RecordRef
        
        Private accountField As RecordRef
        
        Private parentItemField As RecordRef
        
        Private itemField As RecordRef
        
        Private entityField As RecordRef
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        Private subsidiaryField As RecordRef
        
        Private bookField As RecordRef
        
        ''' <summary>
        ''' A Double with no Specified flag: always written, and 0 when missing on read, so a
        ''' missing amount cannot be told apart from a real zero. Binary floating point also means
        ''' sums can drift, for example 0.1 + 0.2 gives 0.30000000000000004.
        ''' </summary>
        Private amountField As Double
        
        Public Property period() As RecordRef
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
            End Set
        End Property
        
        Public Property account() As RecordRef
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        Public Property parentItem() As RecordRef
            Get
                Return Me.parentItemField
            End Get
            Set
                Me.parentItemField = value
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
        
        Public Property entity() As RecordRef
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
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
        ''' Brackets escape the VB keyword; the element name on the wire is still "class".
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
        
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        Public Property book() As RecordRef
            Get
                Return Me.bookField
            End Get
            Set
                Me.bookField = value
            End Set
        End Property
        
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Paged result of a posting summary query. The four Integer paging values each have a
    ''' Specified flag: on read, XmlSerializer sets the flag to True only when the element is
    ''' present, so a pageIndex of 0 with pageIndexSpecified False means the element was absent, not
    ''' page zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetPostingTransactionSummaryResult
        
        Private statusField As Status
        
        Private totalRecordsField As Integer
        
        ''' <summary>
        ''' When writing, setting totalRecords alone is not enough; unless this flag is True the
        ''' element is left out.
        ''' </summary>
        Private totalRecordsFieldSpecified As Boolean
        
        Private pageSizeField As Integer
        
        Private pageSizeFieldSpecified As Boolean
        
        Private totalPagesField As Integer
        
        Private totalPagesFieldSpecified As Boolean
        
        Private pageIndexField As Integer
        
        Private pageIndexFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string, so Nothing writes no element and no Specified flag is needed.
        ''' </summary>
        Private operationIdField As String
        
        ''' <summary>
        ''' Rows in document order; Nothing when no list was received or assigned.
        ''' </summary>
        Private postingTransactionSummaryListField() As PostingTransactionSummary
        
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property totalRecords() As Integer
            Get
                Return Me.totalRecordsField
            End Get
            Set
                Me.totalRecordsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer pairs it with totalRecords by
        ''' the name plus "Specified", so renaming either member breaks the pairing silently.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRecordsSpecified() As Boolean
            Get
                Return Me.totalRecordsFieldSpecified
            End Get
            Set
                Me.totalRecordsFieldSpecified = value
            End Set
        End Property
        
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
        
        Public Property operationId() As String
            Get
                Return Me.operationIdField
            End Get
            Set
                Me.operationIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a postingTransactionSummaryList wrapper holding postingTransactionSummary
        ''' children. IsNullable False means null entries are not written as nil elements, and a
        ''' Nothing array writes no wrapper at all.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("postingTransactionSummary", IsNullable:=false)>  _
        Public Property postingTransactionSummaryList() As PostingTransactionSummary()
            Get
                Return Me.postingTransactionSummaryListField
            End Get
            Set
                Me.postingTransactionSummaryListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Each dimension is an array of RecordRef wrapped in an element named after the property. For
    ''' example, period set to two refs writes a period element with two recordRef children, an
    ''' empty array writes an empty period element, and Nothing writes nothing for that dimension.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PostingTransactionSummaryFilter
        
        ''' <summary>
        ''' Same array pattern as the other nine dimensions; any subset may be left Nothing.
        ''' </summary>
        Private periodField() As RecordRef
        
        Private accountField() As RecordRef
        
        Private parentItemField() As RecordRef
        
        Private itemField() As RecordRef
        
        Private entityField() As RecordRef
        
        Private departmentField() As RecordRef
        
        Private classField() As RecordRef
        
        Private locationField() As RecordRef
        
        Private subsidiaryField() As RecordRef
        
        Private bookField() As RecordRef
        
        ''' <summary>
        ''' The child element name is recordRef for every dimension; only the wrapper name tells
        ''' them apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property period() As RecordRef()
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property account() As RecordRef()
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property parentItem() As RecordRef()
            Get
                Return Me.parentItemField
            End Get
            Set
                Me.parentItemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property item() As RecordRef()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property entity() As RecordRef()
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property department() As RecordRef()
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Escaped keyword; the wrapper element is still named "class".
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property [class]() As RecordRef()
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property location() As RecordRef()
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property subsidiary() As RecordRef()
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", IsNullable:=false)>  _
        Public Property book() As RecordRef()
            Get
                Return Me.bookField
            End Get
            Set
                Me.bookField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Ten Boolean dimension switches, each with its own Specified flag. Setting period to True
    ''' without periodSpecified True writes nothing, so the request carries no period element.
    ''' Setting False with the flag True writes an explicit false.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PostingTransactionSummaryField
        
        ''' <summary>
        ''' Value half of the first pair; read as False when the element is absent.
        ''' </summary>
        Private periodField As Boolean
        
        ''' <summary>
        ''' Tracks presence for periodField; the two fields change independently and neither setter
        ''' touches the other.
        ''' </summary>
        Private periodFieldSpecified As Boolean
        
        Private accountField As Boolean
        
        Private accountFieldSpecified As Boolean
        
        Private parentItemField As Boolean
        
        Private parentItemFieldSpecified As Boolean
        
        Private itemField As Boolean
        
        Private itemFieldSpecified As Boolean
        
        Private entityField As Boolean
        
        Private entityFieldSpecified As Boolean
        
        Private departmentField As Boolean
        
        Private departmentFieldSpecified As Boolean
        
        Private classField As Boolean
        
        Private classFieldSpecified As Boolean
        
        Private locationField As Boolean
        
        Private locationFieldSpecified As Boolean
        
        Private subsidiaryField As Boolean
        
        Private subsidiaryFieldSpecified As Boolean
        
        Private bookField As Boolean
        
        Private bookFieldSpecified As Boolean
        
        Public Property period() As Boolean
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ignored by XML itself; it only controls whether period is emitted. The same pattern
        ''' repeats for the nine dimensions below.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodSpecified() As Boolean
            Get
                Return Me.periodFieldSpecified
            End Get
            Set
                Me.periodFieldSpecified = value
            End Set
        End Property
        
        Public Property account() As Boolean
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property accountSpecified() As Boolean
            Get
                Return Me.accountFieldSpecified
            End Get
            Set
                Me.accountFieldSpecified = value
            End Set
        End Property
        
        Public Property parentItem() As Boolean
            Get
                Return Me.parentItemField
            End Get
            Set
                Me.parentItemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property parentItemSpecified() As Boolean
            Get
                Return Me.parentItemFieldSpecified
            End Get
            Set
                Me.parentItemFieldSpecified = value
            End Set
        End Property
        
        Public Property item() As Boolean
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property itemSpecified() As Boolean
            Get
                Return Me.itemFieldSpecified
            End Get
            Set
                Me.itemFieldSpecified = value
            End Set
        End Property
        
        Public Property entity() As Boolean
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property entitySpecified() As Boolean
            Get
                Return Me.entityFieldSpecified
            End Get
            Set
                Me.entityFieldSpecified = value
            End Set
        End Property
        
        Public Property department() As Boolean
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property departmentSpecified() As Boolean
            Get
                Return Me.departmentFieldSpecified
            End Get
            Set
                Me.departmentFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Escaped keyword; classSpecified pairs with it by name, and the XML element is "class".
        ''' </summary>
        Public Property [class]() As Boolean
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property classSpecified() As Boolean
            Get
                Return Me.classFieldSpecified
            End Get
            Set
                Me.classFieldSpecified = value
            End Set
        End Property
        
        Public Property location() As Boolean
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property locationSpecified() As Boolean
            Get
                Return Me.locationFieldSpecified
            End Get
            Set
                Me.locationFieldSpecified = value
            End Set
        End Property
        
        Public Property subsidiary() As Boolean
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property subsidiarySpecified() As Boolean
            Get
                Return Me.subsidiaryFieldSpecified
            End Get
            Set
                Me.subsidiaryFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last pair; like the others, book is written only when bookSpecified is True.
        ''' </summary>
        Public Property book() As Boolean
            Get
                Return Me.bookField
            End Get
            Set
                Me.bookField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property bookSpecified() As Boolean
            Get
                Return Me.bookFieldSpecified
            End Get
            Set
                Me.bookFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three host name strings returned by the service. The setters neither validate nor normalise
    ''' them, and any left Nothing writes no element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class DataCenterUrls
        
        Private restDomainField As String
        
        Private webservicesDomainField As String
        
        Private systemDomainField As String
        
        Public Property restDomain() As String
            Get
                Return Me.restDomainField
            End Get
            Set
                Me.restDomainField = value
            End Set
        End Property
        
        Public Property webservicesDomain() As String
            Get
                Return Me.webservicesDomainField
            End Get
            Set
                Me.webservicesDomainField = value
            End Set
        End Property
        
        Public Property systemDomain() As String
            Get
                Return Me.systemDomainField
            End Get
            Set
                Me.systemDomainField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Status plus one DataCenterUrls; when the dataCenterUrls element is absent the property stays
    ''' Nothing, so callers must check it before reading the domains.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetDataCenterUrlsResult
        
        Private statusField As Status
        
        Private dataCenterUrlsField As DataCenterUrls
        
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property dataCenterUrls() As DataCenterUrls
            Get
                Return Me.dataCenterUrlsField
            End Get
            Set
                Me.dataCenterUrlsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' TypeName keeps the XML type name as CurrencyRate, so renaming this class does not change the
    ''' wire format. exchangeRate and effectiveDate are value types with no Specified flag, so both
    ''' are always written and default to 0 and Date.MinValue when missing on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CurrencyRate", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CurrencyRate1
        
        Private baseCurrencyField As RecordRef
        
        Private fromCurrencyField As RecordRef
        
        Private exchangeRateField As Double
        
        Private effectiveDateField As Date
        
        Public Property baseCurrency() As RecordRef
            Get
                Return Me.baseCurrencyField
            End Get
            Set
                Me.baseCurrencyField = value
            End Set
        End Property
        
        Public Property fromCurrency() As RecordRef
            Get
                Return Me.fromCurrencyField
            End Get
            Set
                Me.fromCurrencyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No check for zero or negative rates; the value is passed through as is.
        ''' </summary>
        Public Property exchangeRate() As Double
            Get
                Return Me.exchangeRateField
            End Get
            Set
                Me.exchangeRateField = value
            End Set
        End Property
        
        Public Property effectiveDate() As Date
            Get
                Return Me.effectiveDateField
            End Get
            Set
                Me.effectiveDateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Status plus a list of CurrencyRate1 rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetCurrencyRateResult
        
        Private statusField As Status
        
        Private currencyRateListField() As CurrencyRate1
        
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are named currencyRate on the wire even though the .NET class is CurrencyRate1;
        ''' null entries are skipped rather than written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("currencyRate", IsNullable:=false)>  _
        Public Property currencyRateList() As CurrencyRate1()
            Get
                Return Me.currencyRateListField
            End Get
            Set
                Me.currencyRateListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request filter. Unlike CurrencyRate1, effectiveDate here is optional through a Specified
    ''' flag, so leaving the flag False sends only the two currency references.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CurrencyRateFilter
        
        Private baseCurrencyField As RecordRef
        
        Private fromCurrencyField As RecordRef
        
        Private effectiveDateField As Date
        
        ''' <summary>
        ''' Must be set to True alongside effectiveDate, or the date is dropped from the request.
        ''' </summary>
        Private effectiveDateFieldSpecified As Boolean
        
        Public Property baseCurrency() As RecordRef
            Get
                Return Me.baseCurrencyField
            End Get
            Set
                Me.baseCurrencyField = value
            End Set
        End Property
        
        Public Property fromCurrency() As RecordRef
            Get
                Return Me.fromCurrencyField
            End Get
            Set
                Me.fromCurrencyField = value
            End Set
        End Property
        
        Public Property effectiveDate() As Date
            Get
                Return Me.effectiveDateField
            End Get
            Set
                Me.effectiveDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property effectiveDateSpecified() As Boolean
            Get
                Return Me.effectiveDateFieldSpecified
            End Get
            Set
                Me.effectiveDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One budget rate row between two subsidiaries for a period. Each of the three rates has its
    ''' own Specified flag: a response carrying only currentRate leaves averageRate at 0 with
    ''' averageRateSpecified False, so check the flag before treating 0 as a real rate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BudgetExchangeRate
        
        Private periodField As RecordRef
        
        Private fromSubsidiaryField As RecordRef
        
        Private toSubsidiaryField As RecordRef
        
        Private currentRateField As Double
        
        ''' <summary>
        ''' Set to True by the serializer only when currentRate was present in the XML.
        ''' </summary>
        Private currentRateFieldSpecified As Boolean
        
        Private averageRateField As Double
        
        Private averageRateFieldSpecified As Boolean
        
        Private historicalRateField As Double
        
        Private historicalRateFieldSpecified As Boolean
        
        Public Property period() As RecordRef
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
            End Set
        End Property
        
        Public Property fromSubsidiary() As RecordRef
            Get
                Return Me.fromSubsidiaryField
            End Get
            Set
                Me.fromSubsidiaryField = value
            End Set
        End Property
        
        Public Property toSubsidiary() As RecordRef
            Get
                Return Me.toSubsidiaryField
            End Get
            Set
                Me.toSubsidiaryField = value
            End Set
        End Property
        
        Public Property currentRate() As Double
            Get
                Return Me.currentRateField
            End Get
            Set
                Me.currentRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property currentRateSpecified() As Boolean
            Get
                Return Me.currentRateFieldSpecified
            End Get
            Set
                Me.currentRateFieldSpecified = value
            End Set
        End Property
        
        Public Property averageRate() As Double
            Get
                Return Me.averageRateField
            End Get
            Set
                Me.averageRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property averageRateSpecified() As Boolean
            Get
                Return Me.averageRateFieldSpecified
            End Get
            Set
                Me.averageRateFieldSpecified = value
            End Set
        End Property
        
        Public Property historicalRate() As Double
            Get
                Return Me.historicalRateField
            End Get
            Set
                Me.historicalRateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same presence rule as the other two rates; historicalRate is written only when this flag
        ''' is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property historicalRateSpecified() As Boolean
            Get
                Return Me.historicalRateFieldSpecified
            End Get
            Set
                Me.historicalRateFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Status plus the budgetExchangeRate rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GetBudgetExchangeRateResult
        
        Private statusField As Status
        
        Private budgetExchangeRateListField() As BudgetExchangeRate
        
        Public Property status() As Status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapped list whose children are named budgetExchangeRate; a Nothing array writes no
        ''' wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("budgetExchangeRate", IsNullable:=false)>  _
        Public Property budgetExchangeRateList() As BudgetExchangeRate()
            Get
                Return Me.budgetExchangeRateListField
            End Get
            Set
                Me.budgetExchangeRateListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request filter with three optional references; any left Nothing writes no element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class BudgetExchangeRateFilter
        
        Private periodField As RecordRef
        
        Private fromSubsidiaryField As RecordRef
        
        Private toSubsidiaryField As RecordRef
        
        Public Property period() As RecordRef
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
            End Set
        End Property
        
        Public Property fromSubsidiary() As RecordRef
            Get
                Return Me.fromSubsidiaryField
            End Get
            Set
                Me.fromSubsidiaryField = value
            End Set
        End Property
        
        Public Property toSubsidiary() As RecordRef
            Get
                Return Me.toSubsidiaryField
            End Get
            Set
                Me.toSubsidiaryField = value
            End Set
        End Property
    End Class
    
End Namespace
