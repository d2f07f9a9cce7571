' Defines data classes that an XmlSerializer turns into search requests and back, for scheduling
' records (resource allocations, project tasks, phone calls, tasks, calendar events) and for
' issues. Each plain search class holds criteria for the searched record in its basic property,
' plus optional criteria on related records in its join properties and an array of custom joins.
' Each Advanced class wraps one of those search classes as its criteria, adds a columns object,
' and can name a saved search through two XML attributes. No member checks or derives anything:
' getters return the last value set, which starts as Nothing, and all meaning comes from how the
' serializer maps properties to XML.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' Holds resource allocation search criteria: basic criteria plus joins on customer, employee,
    ''' job, project task, requester, resource, user and vendor records, and custom joins. The
    ''' XmlType namespace sets the schema type's namespace, and by XmlSerializer's default the child
    ''' elements of untagged properties use the same namespace. Changing it therefore changes the
    ''' namespace of every element this class writes. SerializableAttribute allows runtime
    ''' serialization, DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory("code") keeps design tools from opening the class in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class ResourceAllocationSearch
        Inherits SearchRecord

        ''' <summary>
        ''' Backs basic, the criteria on the allocation record itself; the other fields hold
        ''' criteria on linked records. While it is Nothing, XmlSerializer writes no basic element,
        ''' so a search that sets only joins sends no criteria on the allocation record itself.
        ''' </summary>
        Private basicField As ResourceAllocationSearchBasic

        Private customerJoinField As CustomerSearchBasic

        ''' <summary>
        ''' Backs employeeJoin. userJoin below has the same EmployeeSearchBasic type, so only the
        ''' element name (employeeJoin or userJoin) tells the two relations apart in the XML. Moving
        ''' criteria from one property to the other changes which relation is filtered.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchBasic

        Private jobJoinField As JobSearchBasic

        Private projectTaskJoinField As ProjectTaskSearchBasic

        ''' <summary>
        ''' requestedByJoin and resourceJoin share the type EntitySearchBasic. The serializer tells
        ''' them apart only by property name, so renaming either property changes the element name
        ''' it reads and writes.
        ''' </summary>
        Private requestedByJoinField As EntitySearchBasic

        Private resourceJoinField As EntitySearchBasic

        Private userJoinField As EmployeeSearchBasic

        Private vendorJoinField As VendorSearchBasic

        ''' <summary>
        ''' A plain array with no wrapper element; see the XmlElement attribute on customSearchJoin
        ''' for how its items appear in the XML. Nothing and a zero-length array both produce no
        ''' customSearchJoin elements at all.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin

        ''' <summary>
        ''' Returns exactly the instance stored by the setter, with no copy and no validation.
        ''' Assigning one object to both basic and a join property, or to two searches, shares it,
        ''' so later edits to it show up in all of them.
        ''' </summary>
        Public Property basic() As ResourceAllocationSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property

        Public Property customerJoin() As CustomerSearchBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property

        Public Property employeeJoin() As EmployeeSearchBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property

        Public Property jobJoin() As JobSearchBasic
            Get
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property

        Public Property projectTaskJoin() As ProjectTaskSearchBasic
            Get
                Return Me.projectTaskJoinField
            End Get
            Set
                Me.projectTaskJoinField = value
            End Set
        End Property

        Public Property requestedByJoin() As EntitySearchBasic
            Get
                Return Me.requestedByJoinField
            End Get
            Set
                Me.requestedByJoinField = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other join setters, this accepts Nothing to drop the join from the request.
        ''' Setting resourceJoin to Nothing while requestedByJoin stays set leaves only the
        ''' requestedByJoin element in the output.
        ''' </summary>
        Public Property resourceJoin() As EntitySearchBasic
            Get
                Return Me.resourceJoinField
            End Get
            Set
                Me.resourceJoinField = value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property

        Public Property vendorJoin() As VendorSearchBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                Me.vendorJoinField = value
            End Set
        End Property

        ''' <summary>
        ''' Naming the element on the array makes XmlSerializer write each item as a repeated
        ''' sibling customSearchJoin element, with no enclosing array element. For example, an array
        ''' of two items becomes two consecutive customSearchJoin elements. On reading, every
        ''' customSearchJoin element found is collected back into this array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Advanced form of a project task search: criteria is a ProjectTaskSearch from this file,
    ''' columns is a ProjectTaskSearchRow, and the two saved-search identifiers travel as XML
    ''' attributes. The class itself does not require any of the four to be set and does not check
    ''' how they combine.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class ProjectTaskSearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' Typed as the concrete ProjectTaskSearch. XmlSerializer throws when it meets an instance
        ''' of a subclass it was not told about, so values assigned here should be ProjectTaskSearch
        ''' itself or a type registered with the serializer.
        ''' </summary>
        Private criteriaField As ProjectTaskSearch

        ''' <summary>
        ''' Written as a columns child element when set and left out when Nothing. Nothing here
        ''' relates its contents to those of criteria.
        ''' </summary>
        Private columnsField As ProjectTaskSearchRow

        ''' <summary>
        ''' Stored as given; Nothing means the savedSearchId attribute is absent. An empty string is
        ''' written as an attribute with an empty value, which differs from omitting it.
        ''' </summary>
        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        Public Property criteria() As ProjectTaskSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        Public Property columns() As ProjectTaskSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute moves this value from a child element onto the opening tag of the element
        ''' that represents this object. Because it is an attribute it can hold only a simple text
        ''' value, which is why the type is String.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Sits next to savedSearchId as a second attribute on the same tag. Setting both writes
        ''' both attributes; neither property clears the other when assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds project task search criteria: basic criteria on the task plus joins on job,
    ''' predecessor and successor tasks, task assignments, resource allocations, time entries,
    ''' transactions, the user, user notes, and custom joins. This class is the type of
    ''' ProjectTaskSearchAdvanced.criteria above, so an instance can be sent alone or nested inside
    ''' that advanced wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class ProjectTaskSearch
        Inherits SearchRecord

        Private basicField As ProjectTaskSearchBasic

        Private jobJoinField As JobSearchBasic

        ''' <summary>
        ''' basic, predecessorJoin and successorJoin all use ProjectTaskSearchBasic. The same
        ''' criteria object means different things depending on which of the three properties holds
        ''' it, because only the element name records the relation.
        ''' </summary>
        Private predecessorJoinField As ProjectTaskSearchBasic

        Private projectTaskAssignmentJoinField As ProjectTaskAssignmentSearchBasic

        ''' <summary>
        ''' Uses ResourceAllocationSearchBasic, the same type as ResourceAllocationSearch.basic at
        ''' the top of this file. Allocation criteria built for one can therefore be assigned to the
        ''' other; if both hold the same instance, they share it.
        ''' </summary>
        Private resourceAllocationJoinField As ResourceAllocationSearchBasic

        Private successorJoinField As ProjectTaskSearchBasic

        Private timeJoinField As TimeBillSearchBasic

        Private transactionJoinField As TransactionSearchBasic

        Private userJoinField As EmployeeSearchBasic

        Private userNotesJoinField As NoteSearchBasic

        Private customSearchJoinField() As CustomSearchJoin

        Public Property basic() As ProjectTaskSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property

        Public Property jobJoin() As JobSearchBasic
            Get
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property

        Public Property predecessorJoin() As ProjectTaskSearchBasic
            Get
                Return Me.predecessorJoinField
            End Get
            Set
                Me.predecessorJoinField = value
            End Set
        End Property

        Public Property projectTaskAssignmentJoin() As ProjectTaskAssignmentSearchBasic
            Get
                Return Me.projectTaskAssignmentJoinField
            End Get
            Set
                Me.projectTaskAssignmentJoinField = value
            End Set
        End Property

        Public Property resourceAllocationJoin() As ResourceAllocationSearchBasic
            Get
                Return Me.resourceAllocationJoinField
            End Get
            Set
                Me.resourceAllocationJoinField = value
            End Set
        End Property

        Public Property successorJoin() As ProjectTaskSearchBasic
            Get
                Return Me.successorJoinField
            End Get
            Set
                Me.successorJoinField = value
            End Set
        End Property

        Public Property timeJoin() As TimeBillSearchBasic
            Get
                Return Me.timeJoinField
            End Get
            Set
                Me.timeJoinField = value
            End Set
        End Property

        Public Property transactionJoin() As TransactionSearchBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property

        Public Property userNotesJoin() As NoteSearchBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property

        ''' <summary>
        ''' Same unwrapped layout as the other customSearchJoin arrays here. Order is kept: item 0
        ''' is written first, and on reading, elements fill the array in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Advanced form of a phone call search. Its members mirror ProjectTaskSearchAdvanced, with
    ''' criteria typed as PhoneCallSearch and columns as PhoneCallSearchRow. Only the element types
    ''' differ, so code that builds one advanced search can be adapted to another by swapping these
    ''' two types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class PhoneCallSearchAdvanced
        Inherits SearchRecord

        Private criteriaField As PhoneCallSearch

        Private columnsField As PhoneCallSearchRow

        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        Public Property criteria() As PhoneCallSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        Public Property columns() As PhoneCallSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        ''' <summary>
        ''' Becomes an attribute on this object's element. Leaving it Nothing omits the attribute
        ''' entirely rather than writing an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds phone call search criteria: basic criteria on the call plus joins on support case,
    ''' company or customer, contact, employee, file, opportunity, originating lead, participant,
    ''' transaction, user, user notes, and custom joins. This class adds fileJoin, opportunityJoin
    ''' and originatingLeadJoin, which ResourceAllocationSearch and ProjectTaskSearch lack.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class PhoneCallSearch
        Inherits SearchRecord

        Private basicField As PhoneCallSearchBasic

        Private caseJoinField As SupportCaseSearchBasic

        ''' <summary>
        ''' The field name says company or customer, but the type is CustomerSearchBasic, so only
        ''' customer search fields can be expressed through this join.
        ''' </summary>
        Private companyCustomerJoinField As CustomerSearchBasic

        Private contactJoinField As ContactSearchBasic

        ''' <summary>
        ''' employeeJoin and userJoin again share EmployeeSearchBasic. Each is written under its own
        ''' element name, so both can be set at once with different criteria.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchBasic

        Private fileJoinField As FileSearchBasic

        Private opportunityJoinField As OpportunitySearchBasic

        Private originatingLeadJoinField As OriginatingLeadSearchBasic

        ''' <summary>
        ''' Uses the general EntitySearchBasic rather than a type for a single kind of entity. That
        ''' matches ResourceAllocationSearch's requestedByJoin and resourceJoin, so entity criteria
        ''' built for those joins can be reused here.
        ''' </summary>
        Private participantJoinField As EntitySearchBasic

        Private transactionJoinField As TransactionSearchBasic

        Private userJoinField As EmployeeSearchBasic

        Private userNotesJoinField As NoteSearchBasic

        Private customSearchJoinField() As CustomSearchJoin

        Public Property basic() As PhoneCallSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property

        Public Property caseJoin() As SupportCaseSearchBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property

        Public Property companyCustomerJoin() As CustomerSearchBasic
            Get
                Return Me.companyCustomerJoinField
            End Get
            Set
                Me.companyCustomerJoinField = value
            End Set
        End Property

        Public Property contactJoin() As ContactSearchBasic
            Get
                Return Me.contactJoinField
            End Get
            Set
                Me.contactJoinField = value
            End Set
        End Property

        Public Property employeeJoin() As EmployeeSearchBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property

        Public Property fileJoin() As FileSearchBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property

        Public Property opportunityJoin() As OpportunitySearchBasic
            Get
                Return Me.opportunityJoinField
            End Get
            Set
                Me.opportunityJoinField = value
            End Set
        End Property

        Public Property originatingLeadJoin() As OriginatingLeadSearchBasic
            Get
                Return Me.originatingLeadJoinField
            End Get
            Set
                Me.originatingLeadJoinField = value
            End Set
        End Property

        Public Property participantJoin() As EntitySearchBasic
            Get
                Return Me.participantJoinField
            End Get
            Set
                Me.participantJoinField = value
            End Set
        End Property

        Public Property transactionJoin() As TransactionSearchBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property

        Public Property userNotesJoin() As NoteSearchBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property

        ''' <summary>
        ''' Zero items and Nothing serialize the same way. After reading a request that had no
        ''' customSearchJoin elements, this property can be Nothing rather than an empty array, so
        ''' readers should check for Nothing before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Advanced form of a task search, pairing TaskSearch criteria with TaskSearchRow columns and
    ''' the same pair of saved-search attributes as the other advanced classes in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class TaskSearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' The value assigned here is itself a SearchRecord subclass, so an advanced search nests
        ''' one SearchRecord (the criteria) inside another (this wrapper) when serialized.
        ''' </summary>
        Private criteriaField As TaskSearch

        Private columnsField As TaskSearchRow

        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        Public Property criteria() As TaskSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        Public Property columns() As TaskSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds task search criteria. It has the widest set of joins in this file, with assignedJoin,
    ''' jobJoin and timeJoin alongside the contact, case, customer, file, opportunity and lead joins
    ''' also found on PhoneCallSearch. Every join starts as Nothing, so an unfilled instance carries
    ''' no criteria beyond whatever its base class holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class TaskSearch
        Inherits SearchRecord

        Private basicField As TaskSearchBasic

        ''' <summary>
        ''' assignedJoin, employeeJoin and userJoin all use EmployeeSearchBasic. Three distinct
        ''' element names keep them apart, so putting criteria into the wrong property would filter
        ''' on a different employee relation without any error.
        ''' </summary>
        Private assignedJoinField As EmployeeSearchBasic

        Private caseJoinField As SupportCaseSearchBasic

        Private companyCustomerJoinField As CustomerSearchBasic

        Private contactJoinField As ContactSearchBasic

        Private employeeJoinField As EmployeeSearchBasic

        Private fileJoinField As FileSearchBasic

        Private jobJoinField As JobSearchBasic

        Private opportunityJoinField As OpportunitySearchBasic

        Private originatingLeadJoinField As OriginatingLeadSearchBasic

        Private timeJoinField As TimeBillSearchBasic

        Private transactionJoinField As TransactionSearchBasic

        Private userJoinField As EmployeeSearchBasic

        Private userNotesJoinField As NoteSearchBasic

        Private customSearchJoinField() As CustomSearchJoin

        Public Property basic() As TaskSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property

        Public Property assignedJoin() As EmployeeSearchBasic
            Get
                Return Me.assignedJoinField
            End Get
            Set
                Me.assignedJoinField = value
            End Set
        End Property

        Public Property caseJoin() As SupportCaseSearchBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property

        Public Property companyCustomerJoin() As CustomerSearchBasic
            Get
                Return Me.companyCustomerJoinField
            End Get
            Set
                Me.companyCustomerJoinField = value
            End Set
        End Property

        Public Property contactJoin() As ContactSearchBasic
            Get
                Return Me.contactJoinField
            End Get
            Set
                Me.contactJoinField = value
            End Set
        End Property

        Public Property employeeJoin() As EmployeeSearchBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property

        Public Property fileJoin() As FileSearchBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property

        Public Property jobJoin() As JobSearchBasic
            Get
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property

        Public Property opportunityJoin() As OpportunitySearchBasic
            Get
                Return Me.opportunityJoinField
            End Get
            Set
                Me.opportunityJoinField = value
            End Set
        End Property

        Public Property originatingLeadJoin() As OriginatingLeadSearchBasic
            Get
                Return Me.originatingLeadJoinField
            End Get
            Set
                Me.originatingLeadJoinField = value
            End Set
        End Property

        Public Property timeJoin() As TimeBillSearchBasic
            Get
                Return Me.timeJoinField
            End Get
            Set
                Me.timeJoinField = value
            End Set
        End Property

        Public Property transactionJoin() As TransactionSearchBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property

        Public Property userNotesJoin() As NoteSearchBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property

        ''' <summary>
        ''' Each item becomes its own customSearchJoin element after the other set joins. Items left
        ''' as Nothing inside the array are skipped by XmlSerializer rather than written as empty
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Advanced form of a calendar event search. It has criteria typed as CalendarEventSearch,
    ''' columns as CalendarEventSearchRow, and savedSearchId and savedSearchScriptId written as
    ''' attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class CalendarEventSearchAdvanced
        Inherits SearchRecord

        Private criteriaField As CalendarEventSearch

        Private columnsField As CalendarEventSearchRow

        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        Public Property criteria() As CalendarEventSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        Public Property columns() As CalendarEventSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds calendar event search criteria: basic criteria on the event plus attendee joins by
    ''' entity, contact and customer, and joins on case, file, opportunity, originating lead, time,
    ''' transaction, user, user notes, and custom joins.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class CalendarEventSearch
        Inherits SearchRecord

        Private basicField As CalendarEventSearchBasic

        ''' <summary>
        ''' attendeeJoin takes the general EntitySearchBasic, while attendeeContactJoin and
        ''' attendeeCustomerJoin take narrower types. This lets criteria target attendees of one
        ''' kind by using the matching property.
        ''' </summary>
        Private attendeeJoinField As EntitySearchBasic

        ''' <summary>
        ''' Typed ContactSearchBasic, the same type as contactJoin on PhoneCallSearch and
        ''' TaskSearch, but written under the element name attendeeContactJoin.
        ''' </summary>
        Private attendeeContactJoinField As ContactSearchBasic

        Private attendeeCustomerJoinField As CustomerSearchBasic

        Private caseJoinField As SupportCaseSearchBasic

        Private fileJoinField As FileSearchBasic

        Private opportunityJoinField As OpportunitySearchBasic

        Private originatingLeadJoinField As OriginatingLeadSearchBasic

        Private timeJoinField As TimeBillSearchBasic

        Private transactionJoinField As TransactionSearchBasic

        Private userJoinField As EmployeeSearchBasic

        Private userNotesJoinField As NoteSearchBasic

        Private customSearchJoinField() As CustomSearchJoin

        Public Property basic() As CalendarEventSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property

        Public Property attendeeJoin() As EntitySearchBasic
            Get
                Return Me.attendeeJoinField
            End Get
            Set
                Me.attendeeJoinField = value
            End Set
        End Property

        Public Property attendeeContactJoin() As ContactSearchBasic
            Get
                Return Me.attendeeContactJoinField
            End Get
            Set
                Me.attendeeContactJoinField = value
            End Set
        End Property

        Public Property attendeeCustomerJoin() As CustomerSearchBasic
            Get
                Return Me.attendeeCustomerJoinField
            End Get
            Set
                Me.attendeeCustomerJoinField = value
            End Set
        End Property

        Public Property caseJoin() As SupportCaseSearchBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property

        Public Property fileJoin() As FileSearchBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property

        Public Property opportunityJoin() As OpportunitySearchBasic
            Get
                Return Me.opportunityJoinField
            End Get
            Set
                Me.opportunityJoinField = value
            End Set
        End Property

        Public Property originatingLeadJoin() As OriginatingLeadSearchBasic
            Get
                Return Me.originatingLeadJoinField
            End Get
            Set
                Me.originatingLeadJoinField = value
            End Set
        End Property

        Public Property timeJoin() As TimeBillSearchBasic
            Get
                Return Me.timeJoinField
            End Get
            Set
                Me.timeJoinField = value
            End Set
        End Property

        Public Property transactionJoin() As TransactionSearchBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property

        Public Property userNotesJoin() As NoteSearchBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property

        ''' <summary>
        ''' Unwrapped repeated elements, as in the other search classes. Replacing the array through
        ''' this setter drops all previous custom joins; there is no add method.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Advanced form of an issue search. Unlike the scheduling classes above, its XmlType points at
    ''' the support lists namespace, so its elements are qualified differently even though its
    ''' members match the other advanced classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:support_2021_1.lists.webservices.netsuite.com")>  _
    Public Class IssueSearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' Typed as IssueSearch below, which shares the support lists namespace, so the criteria
        ''' element and the wrapper are qualified consistently.
        ''' </summary>
        Private criteriaField As IssueSearch

        Private columnsField As IssueSearchRow

        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        Public Property criteria() As IssueSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        Public Property columns() As IssueSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds issue search criteria: basic criteria plus joins on support case, employee, file,
    ''' product team, user, user notes, and custom joins. It is declared in the support lists
    ''' namespace, as IssueSearchAdvanced is.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:support_2021_1.lists.webservices.netsuite.com")>  _
    Public Class IssueSearch
        Inherits SearchRecord

        Private basicField As IssueSearchBasic

        Private caseJoinField As SupportCaseSearchBasic

        Private employeeJoinField As EmployeeSearchBasic

        Private fileJoinField As FileSearchBasic

        ''' <summary>
        ''' The only join in this file typed EntityGroupSearchBasic. Criteria built for the
        ''' EntitySearchBasic joins elsewhere cannot be assigned here unless that type derives from
        ''' EntityGroupSearchBasic.
        ''' </summary>
        Private productTeamJoinField As EntityGroupSearchBasic

        Private userJoinField As EmployeeSearchBasic

        Private userNotesJoinField As NoteSearchBasic

        Private customSearchJoinField() As CustomSearchJoin

        Public Property basic() As IssueSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property

        Public Property caseJoin() As SupportCaseSearchBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property

        Public Property employeeJoin() As EmployeeSearchBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property

        Public Property fileJoin() As FileSearchBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property

        Public Property productTeamJoin() As EntityGroupSearchBasic
            Get
                Return Me.productTeamJoinField
            End Get
            Set
                Me.productTeamJoinField = value
            End Set
        End Property

        ''' <summary>
        ''' userJoin and employeeJoin share EmployeeSearchBasic here too, and are written as
        ''' separate elements when both are set.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property

        Public Property userNotesJoin() As NoteSearchBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property

        ''' <summary>
        ''' Items become repeated customSearchJoin elements in this class's namespace. A Nothing
        ''' array writes none, and reading collects every such element back into a new array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
End Namespace
