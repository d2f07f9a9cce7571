' Maps result rows of a web-service search to .NET objects that XmlSerializer reads and writes.
' Each class holds one hit as a basic block with the searched record's own columns, plus optional
' blocks of columns taken from related records through joins. No class contains logic: each
' property only returns or replaces a private field, and the serializer matches child elements to
' properties by name, within the namespace set on each class. A block the XML leaves out stays
' Nothing, so callers must check each join before reading it. Every class derives from SearchRow,
' so result lists can be handled as the base type and cast to the concrete row to reach its joins.
Option Strict On
Option Explicit On


Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' Holds one calendar-event hit. XmlType puts the class's content in the scheduling activities
    ''' URN, and the serializer matches incoming elements only in that exact namespace, so editing
    ''' the string leaves the properties Nothing when reading XML in the old namespace. Serializable
    ''' permits runtime serialization of the object graph. DebuggerStepThrough makes the debugger
    ''' step over these accessors rather than into them. DesignerCategory code keeps Visual Studio
    ''' opening the file as code instead of a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class CalendarEventSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        ''' <summary>
        ''' The event's own columns. Nothing in the class forces this block to be present, so a row
        ''' carrying only join data has basic set to Nothing.
        ''' </summary>
        Private basicField As CalendarEventSearchRowBasic
        
        ''' <summary>
        ''' Three attendee joins exist side by side with different row types: this generic entity
        ''' row, then contact and customer rows. A caller picks the one whose type carries the
        ''' columns it needs, and each can be filled or left Nothing on its own.
        ''' </summary>
        Private attendeeJoinField As EntitySearchRowBasic
        
        Private attendeeContactJoinField As ContactSearchRowBasic
        
        Private attendeeCustomerJoinField As CustomerSearchRowBasic
        
        Private caseJoinField As SupportCaseSearchRowBasic
        
        Private fileJoinField As FileSearchRowBasic
        
        Private opportunityJoinField As OpportunitySearchRowBasic
        
        Private originatingLeadJoinField As OriginatingLeadSearchRowBasic
        
        Private timeJoinField As TimeBillSearchRowBasic
        
        Private transactionJoinField As TransactionSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private userNotesJoinField As NoteSearchRowBasic
        
        ''' <summary>
        ''' An array because one row can carry several custom joins. The setter stores the caller's
        ''' array reference, so later changes to that array show up in this row and in anything
        ''' serialized from it.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        ''' <summary>
        ''' There is no XmlElement attribute, so the serializer uses the property name basic as the
        ''' element name. Renaming the property breaks matching with existing XML, and the same
        ''' holds for every join property below.
        ''' </summary>
        Public Property basic() As CalendarEventSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' The setter accepts Nothing and runs no checks. Assigning Nothing removes the
                ' element from the next serialized output, because XmlSerializer omits null
                ' references unless told otherwise.
                Me.basicField = value
            End Set
        End Property
        
        Public Property attendeeJoin() As EntitySearchRowBasic
            Get
                Return Me.attendeeJoinField
            End Get
            Set
                Me.attendeeJoinField = value
            End Set
        End Property
        
        Public Property attendeeContactJoin() As ContactSearchRowBasic
            Get
                Return Me.attendeeContactJoinField
            End Get
            Set
                Me.attendeeContactJoinField = value
            End Set
        End Property
        
        Public Property attendeeCustomerJoin() As CustomerSearchRowBasic
            Get
                Return Me.attendeeCustomerJoinField
            End Get
            Set
                Me.attendeeCustomerJoinField = value
            End Set
        End Property
        
        Public Property caseJoin() As SupportCaseSearchRowBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property
        
        Public Property fileJoin() As FileSearchRowBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property
        
        Public Property opportunityJoin() As OpportunitySearchRowBasic
            Get
                Return Me.opportunityJoinField
            End Get
            Set
                Me.opportunityJoinField = value
            End Set
        End Property
        
        Public Property originatingLeadJoin() As OriginatingLeadSearchRowBasic
            Get
                Return Me.originatingLeadJoinField
            End Get
            Set
                Me.originatingLeadJoinField = value
            End Set
        End Property
        
        Public Property timeJoin() As TimeBillSearchRowBasic
            Get
                Return Me.timeJoinField
            End Get
            Set
                Me.timeJoinField = value
            End Set
        End Property
        
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' userJoin appears with the same EmployeeSearchRowBasic type on most rows in this file.
        ''' Code that reads user columns can therefore take that type no matter which row it came
        ''' from.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        Public Property userNotesJoin() As NoteSearchRowBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array drops the usual wrapper element. A two-item array serializes as
        ''' two consecutive customSearchJoin elements directly inside the row, and an empty or
        ''' Nothing array writes no element at all. On reading, the array is built from however many
        ''' such elements appear and stays Nothing when there are none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one issue hit in the support lists namespace, with a basic block, six joins and a
    ''' custom-join array. Its attributes match the other row classes, so the same serialization
    ''' rules apply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:support_2021_1.lists.webservices.netsuite.com")>  _
    Public Class IssueSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As IssueSearchRowBasic
        
        Private caseJoinField As SupportCaseSearchRowBasic
        
        ''' <summary>
        ''' Same type as userJoin below. Only the element name tells the two employee blocks apart,
        ''' so swapping the two property names would silently file one employee's columns under the
        ''' other.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchRowBasic
        
        Private fileJoinField As FileSearchRowBasic
        
        ''' <summary>
        ''' A product team comes back as a generic entity-group row. ManufacturingRoutingSearchRow
        ''' uses the same type for its work-center join, so code handling group columns can serve
        ''' both.
        ''' </summary>
        Private productTeamJoinField As EntityGroupSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private userNotesJoinField As NoteSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        Public Property basic() As IssueSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property caseJoin() As SupportCaseSearchRowBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property
        
        Public Property employeeJoin() As EmployeeSearchRowBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property
        
        Public Property fileJoin() As FileSearchRowBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property
        
        Public Property productTeamJoin() As EntityGroupSearchRowBasic
            Get
                Return Me.productTeamJoinField
            End Get
            Set
                Me.productTeamJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        Public Property userNotesJoin() As NoteSearchRowBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Arrays have a fixed length and the property has no add method. To add one more custom
        ''' join, assign a new, longer array that contains the old entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The smallest row in the support group: topic columns plus solution and user joins, with no
    ''' customSearchJoin property. Any customSearchJoin elements inside a topic row have no property
    ''' to bind to, so the serializer skips them as unknown elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:support_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TopicSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As TopicSearchRowBasic
        
        Private solutionJoinField As SolutionSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Public Property basic() As TopicSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property solutionJoin() As SolutionSearchRowBasic
            Get
                Return Me.solutionJoinField
            End Get
            Set
                Me.solutionJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one solution hit. A single row can carry two SolutionSearchRowBasic blocks: the hit's
    ''' own in basic and a linked solution's in relatedSolutionJoin.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:support_2021_1.lists.webservices.netsuite.com")>  _
    Public Class SolutionSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As SolutionSearchRowBasic
        
        Private caseJoinField As SupportCaseSearchRowBasic
        
        ''' <summary>
        ''' Shares its type with basic. Code that finds blocks by type rather than by property would
        ''' mix up the hit and the related solution.
        ''' </summary>
        Private relatedSolutionJoinField As SolutionSearchRowBasic
        
        ''' <summary>
        ''' Typed as the basic block of TopicSearchRow, while TopicSearchRow in turn joins back
        ''' through SolutionSearchRowBasic. Topic and solution rows can therefore each expose the
        ''' other's columns.
        ''' </summary>
        Private topicJoinField As TopicSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private userNotesJoinField As NoteSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        Public Property basic() As SolutionSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property caseJoin() As SupportCaseSearchRowBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property
        
        Public Property relatedSolutionJoin() As SolutionSearchRowBasic
            Get
                Return Me.relatedSolutionJoinField
            End Get
            Set
                Me.relatedSolutionJoinField = value
            End Set
        End Property
        
        Public Property topicJoin() As TopicSearchRowBasic
            Get
                Return Me.topicJoinField
            End Get
            Set
                Me.topicJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        Public Property userNotesJoin() As NoteSearchRowBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one manufacturing operation task hit in the supply-chain lists namespace, with
    ''' predecessor, user and work-order joins and a custom-join array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:supplychain_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ManufacturingOperationTaskSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As ManufacturingOperationTaskSearchRowBasic
        
        ''' <summary>
        ''' Same type as basic. For a task whose predecessor is another task, this block holds that
        ''' task's columns next to the hit's own.
        ''' </summary>
        Private predecessorJoinField As ManufacturingOperationTaskSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' Work-order columns arrive through the generic transaction row type, the same one
        ''' ChargeSearchRow uses for its invoice, sales-order and transaction joins.
        ''' </summary>
        Private workOrderJoinField As TransactionSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        Public Property basic() As ManufacturingOperationTaskSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property predecessorJoin() As ManufacturingOperationTaskSearchRowBasic
            Get
                Return Me.predecessorJoinField
            End Get
            Set
                Me.predecessorJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        Public Property workOrderJoin() As TransactionSearchRowBasic
            Get
                Return Me.workOrderJoinField
            End Get
            Set
                Me.workOrderJoinField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one manufacturing routing hit. It joins to item, location, cost template, work center
    ''' and user, and also has a custom-join array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:supplychain_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ManufacturingRoutingSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As ManufacturingRoutingSearchRowBasic
        
        Private itemJoinField As ItemSearchRowBasic
        
        Private locationJoinField As LocationSearchRowBasic
        
        ''' <summary>
        ''' Typed as the basic block of ManufacturingCostTemplateSearchRow below. A routing row can
        ''' therefore hold the same template columns that a cost-template search returns as its
        ''' primary block.
        ''' </summary>
        Private manufacturingCostTemplateJoinField As ManufacturingCostTemplateSearchRowBasic
        
        ''' <summary>
        ''' The work center is read as an entity-group row, not a type of its own. Its columns are
        ''' limited to what EntityGroupSearchRowBasic carries.
        ''' </summary>
        Private manufacturingWorkCenterJoinField As EntityGroupSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        Public Property basic() As ManufacturingRoutingSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        Public Property locationJoin() As LocationSearchRowBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = value
            End Set
        End Property
        
        Public Property manufacturingCostTemplateJoin() As ManufacturingCostTemplateSearchRowBasic
            Get
                Return Me.manufacturingCostTemplateJoinField
            End Get
            Set
                Me.manufacturingCostTemplateJoinField = value
            End Set
        End Property
        
        Public Property manufacturingWorkCenterJoin() As EntityGroupSearchRowBasic
            Get
                Return Me.manufacturingWorkCenterJoinField
            End Get
            Set
                Me.manufacturingWorkCenterJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one cost-template hit, with item and user joins and a custom-join array. Its namespace
    ''' matches the other supply-chain rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:supplychain_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ManufacturingCostTemplateSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As ManufacturingCostTemplateSearchRowBasic
        
        Private itemJoinField As ItemSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        Public Property basic() As ManufacturingCostTemplateSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one folder hit in the file-cabinet documents namespace. Like FileSearchRow below, it
    ''' has no customSearchJoin property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:filecabinet_2021_1.documents.webservices.netsuite.com")>  _
    Public Class FolderSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As FolderSearchRowBasic
        
        ''' <summary>
        ''' Typed as the basic block of FileSearchRow. A folder row can hold a contained file's
        ''' columns in the same shape a file search returns.
        ''' </summary>
        Private fileJoinField As FileSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Public Property basic() As FolderSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property fileJoin() As FileSearchRowBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one file hit, with shopper and user joins only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:filecabinet_2021_1.documents.webservices.netsuite.com")>  _
    Public Class FileSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As FileSearchRowBasic
        
        ''' <summary>
        ''' A shopper is read as a customer row. This is the same CustomerSearchRowBasic type that
        ''' CalendarEventSearchRow and ChargeSearchRow use for their customer-side joins.
        ''' </summary>
        Private shopperJoinField As CustomerSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Public Property basic() As FileSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property shopperJoin() As CustomerSearchRowBasic
            Get
                Return Me.shopperJoinField
            End Get
            Set
                Me.shopperJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one item supply plan hit in the demand-planning transactions namespace. It joins item,
    ''' location and user and carries a custom-join array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:demandplanning_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemSupplyPlanSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As ItemSupplyPlanSearchRowBasic
        
        Private itemJoinField As ItemSearchRowBasic
        
        Private locationJoinField As LocationSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        Public Property basic() As ItemSupplyPlanSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        Public Property locationJoin() As LocationSearchRowBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one item demand plan hit. It has the same joins as the supply-plan row plus a second
    ''' item join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:demandplanning_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemDemandPlanSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As ItemDemandPlanSearchRowBasic
        
        Private itemJoinField As ItemSearchRowBasic
        
        ''' <summary>
        ''' Shares ItemSearchRowBasic with itemJoin. Only the element name separates the planned
        ''' item from the last alternate source item, so the two properties must keep their distinct
        ''' names.
        ''' </summary>
        Private lastAlternateSourceItemJoinField As ItemSearchRowBasic
        
        Private locationJoinField As LocationSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        Public Property basic() As ItemDemandPlanSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        Public Property lastAlternateSourceItemJoin() As ItemSearchRowBasic
            Get
                Return Me.lastAlternateSourceItemJoinField
            End Get
            Set
                Me.lastAlternateSourceItemJoinField = value
            End Set
        End Property
        
        Public Property locationJoin() As LocationSearchRowBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one charge hit. This is the widest row here, with eleven single joins plus the
    ''' custom-join array. Several joins share a type, so the property, not the block type, says
    ''' what each block is about.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customers_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ChargeSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As ChargeSearchRowBasic
        
        Private billingAccountJoinField As BillingAccountSearchRowBasic
        
        Private billingScheduleJoinField As BillingScheduleSearchRowBasic
        
        ''' <summary>
        ''' Same type as userJoin further down. The two employee blocks can differ within one row
        ''' and are separated only by element name.
        ''' </summary>
        Private chargeEmployeeJoinField As EmployeeSearchRowBasic
        
        Private customerJoinField As CustomerSearchRowBasic
        
        ''' <summary>
        ''' invoiceJoin, salesOrderJoin and transactionJoin all hold TransactionSearchRowBasic. Read
        ''' the property that matches the relation you need, because a type check cannot tell them
        ''' apart.
        ''' </summary>
        Private invoiceJoinField As TransactionSearchRowBasic
        
        Private itemJoinField As ItemSearchRowBasic
        
        Private jobJoinField As JobSearchRowBasic
        
        Private salesOrderJoinField As TransactionSearchRowBasic
        
        Private timeJoinField As TimeBillSearchRowBasic
        
        Private transactionJoinField As TransactionSearchRowBasic
        
        ''' <summary>
        ''' The only join in this file typed UsageSearchRowBasic.
        ''' </summary>
        Private usageJoinField As UsageSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        Public Property basic() As ChargeSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property billingAccountJoin() As BillingAccountSearchRowBasic
            Get
                Return Me.billingAccountJoinField
            End Get
            Set
                Me.billingAccountJoinField = value
            End Set
        End Property
        
        Public Property billingScheduleJoin() As BillingScheduleSearchRowBasic
            Get
                Return Me.billingScheduleJoinField
            End Get
            Set
                Me.billingScheduleJoinField = value
            End Set
        End Property
        
        Public Property chargeEmployeeJoin() As EmployeeSearchRowBasic
            Get
                Return Me.chargeEmployeeJoinField
            End Get
            Set
                Me.chargeEmployeeJoinField = value
            End Set
        End Property
        
        Public Property customerJoin() As CustomerSearchRowBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property
        
        Public Property invoiceJoin() As TransactionSearchRowBasic
            Get
                Return Me.invoiceJoinField
            End Get
            Set
                Me.invoiceJoinField = value
            End Set
        End Property
        
        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        Public Property jobJoin() As JobSearchRowBasic
            Get
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property
        
        Public Property salesOrderJoin() As TransactionSearchRowBasic
            Get
                Return Me.salesOrderJoinField
            End Get
            Set
                Me.salesOrderJoinField = value
            End Set
        End Property
        
        Public Property timeJoin() As TimeBillSearchRowBasic
            Get
                Return Me.timeJoinField
            End Get
            Set
                Me.timeJoinField = value
            End Set
        End Property
        
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
        
        Public Property usageJoin() As UsageSearchRowBasic
            Get
                Return Me.usageJoinField
            End Get
            Set
                Me.usageJoinField = value
            End Set
        End Property
        
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same repeated-element rule as the other customSearchJoin arrays. Assigning
        ''' Nothing drops every custom join from this charge row's output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one vendor-to-subsidiary relationship hit in the relationships lists namespace. It is
    ''' the only row in this file without a userJoin; it joins the subsidiary and the vendor and
    ''' carries a custom-join array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class VendorSubsidiaryRelationshipSearchRow
        Inherits com.netsuite.webservices.SearchRow
        
        Private basicField As VendorSubsidiaryRelationshipSearchRowBasic
        
        ''' <summary>
        ''' The subsidiary side of the relationship. Its columns come back separately from
        ''' vendorJoin, so either side can be Nothing on its own.
        ''' </summary>
        Private subsidiaryJoinField As SubsidiarySearchRowBasic
        
        Private vendorJoinField As VendorSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        Public Property basic() As VendorSubsidiaryRelationshipSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property subsidiaryJoin() As SubsidiarySearchRowBasic
            Get
                Return Me.subsidiaryJoinField
            End Get
            Set
                Me.subsidiaryJoinField = value
            End Set
        End Property
        
        Public Property vendorJoin() As VendorSearchRowBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                Me.vendorJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same repeated-element mapping as the other custom-join arrays. The elements sit directly
        ''' under the relationship row with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
