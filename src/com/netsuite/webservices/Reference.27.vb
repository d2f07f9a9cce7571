' Describes, for XML serialization, the shape of search result rows from the relationships part of
' the NetSuite web services, with one class per record kind and each class extending SearchRow.
' Every class pairs a basic block, holding columns of the record itself, with join blocks holding
' columns taken from related records, and several add a customSearchJoin array. The properties
' only store and return what they are given, with no validation, copying or defaulting, so a row
' holds exactly what the serializer or the caller put into it. The classes share no state and need
' no call order, and XmlSerializer reads and writes them through their public properties. Option
' Strict Off allows implicit narrowing and late binding in this file, although every accessor here
' assigns a value of its own declared type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerSubsidiaryRelationshipSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Holds the relationship record's own columns and stays Nothing until the setter or the
        ''' deserializer assigns it. While it is Nothing, XmlSerializer writes no basic element for
        ''' this row.
        ''' </summary>
        Private basicField As CustomerSubsidiaryRelationshipSearchRowBasic
        
        ''' <summary>
        ''' Columns from the related customer record, written as a customerJoin element. The element
        ''' name comes from the property name, so renaming the property changes the XML written and
        ''' the XML accepted on reading.
        ''' </summary>
        Private customerJoinField As CustomerSearchRowBasic
        
        ''' <summary>
        ''' Subsidiary-side columns, stored apart from customerJoinField. Either join can be set
        ''' while the other stays Nothing, and each is written or left out on its own.
        ''' </summary>
        Private subsidiaryJoinField As SubsidiarySearchRowBasic
        
        ''' <summary>
        ''' Custom-record join results. Because of the XmlElementAttribute on its property, an array
        ''' of two items is written as two sibling customSearchJoin elements with no wrapping
        ''' element around them.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As CustomerSubsidiaryRelationshipSearchRowBasic
            Get
                ' Returns whatever was last stored, Nothing included, so callers reading a
                ' deserialized row must check for Nothing when the response carried no basic
                ' element.
                Return Me.basicField
            End Get
            Set
                ' Accepts Nothing without complaint. Assigning Nothing drops the basic element
                ' from the next serialization instead of writing an empty one.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerJoin() As CustomerSearchRowBasic
            Get
                ' Returns the join block as stored, so it is Nothing whenever the row carries no
                ' customer columns.
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiaryJoin() As SubsidiarySearchRowBasic
            Get
                ' Like the customer join, this is Nothing unless subsidiary columns were present
                ' or assigned.
                Return Me.subsidiaryJoinField
            End Get
            Set
                Me.subsidiaryJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Returns the very array the setter stored, since arrays are reference types, so
                ' assigning an element through the result changes this row.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Stores the caller's array without copying it. Two rows given the same array
                ' share its elements, and changing one changes the other.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class BillingAccountSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' The billing account's own columns. The same BillingAccountSearchRowBasic type also fills
        ''' billingAccountJoin on CustomerSearchRow, so a change to that type alters both shapes.
        ''' </summary>
        Private basicField As BillingAccountSearchRowBasic
        
        ''' <summary>
        ''' The only typed record join in this class, holding the related job's columns. It is
        ''' written as a jobJoin element when set.
        ''' </summary>
        Private jobJoinField As JobSearchRowBasic
        
        ''' <summary>
        ''' Flat array of custom-record joins, written without a wrapper, the same layout used by
        ''' the other customSearchJoin members in this file.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As BillingAccountSearchRowBasic
            Get
                ' Nothing means the row carried no basic block, which callers must tell apart from
                ' a block whose columns are all empty.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobJoin() As JobSearchRowBasic
            Get
                ' Returns Nothing when no job columns were requested or returned for this row.
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Hands out the stored array itself, so callers that change its elements change
                ' this row.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Replaces the whole array in one step; there is no method here to append one join
                ' at a time.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class OriginatingLeadSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Own columns of the originating lead. OriginatingLeadSearchRowBasic is also the type of
        ''' originatingLeadJoin on CustomerSearchRow, so this shape and that join change together.
        ''' </summary>
        Private basicField As OriginatingLeadSearchRowBasic
        
        ''' <summary>
        ''' The only join member this class has, because it declares no typed record joins, so every
        ''' related-record column reaches it through this array.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As OriginatingLeadSearchRowBasic
            Get
                ' Returns Nothing if the basic block was never assigned or was missing from the
                ' XML.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Shares the stored array with the caller rather than returning a copy.
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobTypeSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Job type columns. Unlike the classes above, this class has no customSearchJoin member,
        ''' so custom-record join results have no place to land in this row.
        ''' </summary>
        Private basicField As JobTypeSearchRowBasic
        
        ''' <summary>
        ''' Employee columns for the related user. The element is named userJoin after the property,
        ''' even though its type is EmployeeSearchRowBasic.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As JobTypeSearchRowBasic
            Get
                ' Plain pass-through, so it returns Nothing until something assigns the field.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                ' Nothing when the row carries no user columns.
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class JobStatusSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Job status columns. This class has the same two-member layout as JobTypeSearchRow, a
        ''' basic block plus userJoin, and no custom join array.
        ''' </summary>
        Private basicField As JobStatusSearchRowBasic
        
        ''' <summary>
        ''' User join typed as EmployeeSearchRowBasic, the same type used for userJoin in the other
        ''' classes of this file.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As JobStatusSearchRowBasic
            Get
                ' Returns the stored block unchanged, or Nothing.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                ' Returns Nothing unless employee columns were assigned or deserialized.
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerStatusSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Customer status columns. The layout again matches JobTypeSearchRow and
        ''' JobStatusSearchRow, with a basic block and a user join only.
        ''' </summary>
        Private basicField As CustomerStatusSearchRowBasic
        
        ''' <summary>
        ''' Employee columns for the related user, written as userJoin.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As CustomerStatusSearchRowBasic
            Get
                ' Pass-through getter with no defaulting, so a missing block reads as Nothing.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                ' Nothing when no user columns are present.
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class EntityGroupSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Entity group columns; the group row below carries three joins in total: basic, two typed
        ''' joins and the custom array.
        ''' </summary>
        Private basicField As EntityGroupSearchRowBasic
        
        ''' <summary>
        ''' Columns of group members, typed as the general EntitySearchRowBasic rather than a
        ''' specific record kind. It is written as groupMemberJoin.
        ''' </summary>
        Private groupMemberJoinField As EntitySearchRowBasic
        
        ''' <summary>
        ''' Employee columns for the related user, separate from the member join, so both can be set
        ''' for the same row.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' Flat array of custom-record joins, serialized as repeated customSearchJoin elements.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As EntityGroupSearchRowBasic
            Get
                ' Returns Nothing until a basic block is assigned.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property groupMemberJoin() As EntitySearchRowBasic
            Get
                ' Holds a single EntitySearchRowBasic rather than an array, so one row carries at
                ' most one set of member columns.
                Return Me.groupMemberJoinField
            End Get
            Set
                Me.groupMemberJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Returns the stored array itself, Nothing when none was set.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Keeps the caller's array by reference, with no copying or checks on its length
                ' or items.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' The customer's own columns. CustomerSearchRowBasic is also the type of three joins in
        ''' this class and of customerJoin on CustomerSubsidiaryRelationshipSearchRow.
        ''' </summary>
        Private basicField As CustomerSearchRowBasic
        
        ''' <summary>
        ''' Billing account columns, with the same type that serves as basic in
        ''' BillingAccountSearchRow.
        ''' </summary>
        Private billingAccountJoinField As BillingAccountSearchRowBasic
        
        Private billingScheduleJoinField As BillingScheduleSearchRowBasic
        
        Private callJoinField As PhoneCallSearchRowBasic
        
        ''' <summary>
        ''' Campaign columns reached through campaign responses. leadSourceJoinField has the same
        ''' type, and only the element name tells the two apart in XML.
        ''' </summary>
        Private campaignResponseJoinField As CampaignSearchRowBasic
        
        Private caseJoinField As SupportCaseSearchRowBasic
        
        ''' <summary>
        ''' Contact columns. contactPrimaryJoinField shares this type, so code reading a response
        ''' must pick the property by name, not by type.
        ''' </summary>
        Private contactJoinField As ContactSearchRowBasic
        
        Private contactPrimaryJoinField As ContactSearchRowBasic
        
        Private eventJoinField As CalendarEventSearchRowBasic
        
        ''' <summary>
        ''' File columns. hostedPageJoinField uses the same FileSearchRowBasic type under a
        ''' different element name.
        ''' </summary>
        Private fileJoinField As FileSearchRowBasic
        
        Private hostedPageJoinField As FileSearchRowBasic
        
        Private jobJoinField As JobSearchRowBasic
        
        Private leadSourceJoinField As CampaignSearchRowBasic
        
        ''' <summary>
        ''' First of three message joins typed MessageSearchRowBasic. messagesJoin, messagesFromJoin
        ''' and messagesToJoin are kept in separate fields and elements.
        ''' </summary>
        Private messagesJoinField As MessageSearchRowBasic
        
        Private messagesFromJoinField As MessageSearchRowBasic
        
        Private messagesToJoinField As MessageSearchRowBasic
        
        Private mseSubsidiaryJoinField As MseSubsidiarySearchRowBasic
        
        Private opportunityJoinField As OpportunitySearchRowBasic
        
        ''' <summary>
        ''' Originating lead columns, with the type that OriginatingLeadSearchRow uses for its basic
        ''' block.
        ''' </summary>
        Private originatingLeadJoinField As OriginatingLeadSearchRowBasic
        
        ''' <summary>
        ''' Parent customer columns. subCustomerJoinField and topLevelParentJoinField hold the same
        ''' type, so one row can carry three customer blocks besides its own basic block.
        ''' </summary>
        Private parentCustomerJoinField As CustomerSearchRowBasic
        
        Private partnerJoinField As PartnerSearchRowBasic
        
        Private paymentInstrumentJoinField As PaymentInstrumentSearchRowBasic
        
        Private pricingJoinField As PricingSearchRowBasic
        
        ''' <summary>
        ''' First of three ItemSearchRowBasic joins, along with upsellItemJoinField and
        ''' webSiteItemJoinField, each written under its own element name.
        ''' </summary>
        Private purchasedItemJoinField As ItemSearchRowBasic
        
        Private resourceAllocationJoinField As ResourceAllocationSearchRowBasic
        
        ''' <summary>
        ''' Sales rep columns. userJoinField has the same EmployeeSearchRowBasic type, so the
        ''' element name is the only thing that separates them.
        ''' </summary>
        Private salesRepJoinField As EmployeeSearchRowBasic
        
        Private subCustomerJoinField As CustomerSearchRowBasic
        
        Private taskJoinField As TaskSearchRowBasic
        
        Private taxRegistrationJoinField As EntityTaxRegistrationSearchRowBasic
        
        Private timeJoinField As TimeBillSearchRowBasic
        
        Private topLevelParentJoinField As CustomerSearchRowBasic
        
        Private transactionJoinField As TransactionSearchRowBasic
        
        Private upsellItemJoinField As ItemSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private userNotesJoinField As NoteSearchRowBasic
        
        Private webSiteCategoryJoinField As SiteCategorySearchRowBasic
        
        Private webSiteItemJoinField As ItemSearchRowBasic
        
        ''' <summary>
        ''' Custom-record join results, written as repeated customSearchJoin elements after the
        ''' typed joins. Each typed join above is a single block, not an array.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As CustomerSearchRowBasic
            Get
                ' Returns Nothing when the response held no basic block for this customer row.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billingAccountJoin() As BillingAccountSearchRowBasic
            Get
                ' Pass-through; Nothing when billing account columns are absent.
                Return Me.billingAccountJoinField
            End Get
            Set
                Me.billingAccountJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billingScheduleJoin() As BillingScheduleSearchRowBasic
            Get
                Return Me.billingScheduleJoinField
            End Get
            Set
                Me.billingScheduleJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property callJoin() As PhoneCallSearchRowBasic
            Get
                Return Me.callJoinField
            End Get
            Set
                Me.callJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property campaignResponseJoin() As CampaignSearchRowBasic
            Get
                Return Me.campaignResponseJoinField
            End Get
            Set
                Me.campaignResponseJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property caseJoin() As SupportCaseSearchRowBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contactJoin() As ContactSearchRowBasic
            Get
                ' Returns the contact block for contactJoin only. contactPrimaryJoin has its own
                ' field and is never filled from this one.
                Return Me.contactJoinField
            End Get
            Set
                Me.contactJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contactPrimaryJoin() As ContactSearchRowBasic
            Get
                ' Reads only contactPrimaryJoinField, so it stays Nothing unless that element or
                ' setter supplied it.
                Return Me.contactPrimaryJoinField
            End Get
            Set
                Me.contactPrimaryJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eventJoin() As CalendarEventSearchRowBasic
            Get
                Return Me.eventJoinField
            End Get
            Set
                Me.eventJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property fileJoin() As FileSearchRowBasic
            Get
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property hostedPageJoin() As FileSearchRowBasic
            Get
                Return Me.hostedPageJoinField
            End Get
            Set
                Me.hostedPageJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobJoin() As JobSearchRowBasic
            Get
                Return Me.jobJoinField
            End Get
            Set
                Me.jobJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property leadSourceJoin() As CampaignSearchRowBasic
            Get
                Return Me.leadSourceJoinField
            End Get
            Set
                Me.leadSourceJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property messagesJoin() As MessageSearchRowBasic
            Get
                Return Me.messagesJoinField
            End Get
            Set
                Me.messagesJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property messagesFromJoin() As MessageSearchRowBasic
            Get
                Return Me.messagesFromJoinField
            End Get
            Set
                Me.messagesFromJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property messagesToJoin() As MessageSearchRowBasic
            Get
                Return Me.messagesToJoinField
            End Get
            Set
                Me.messagesToJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property mseSubsidiaryJoin() As MseSubsidiarySearchRowBasic
            Get
                Return Me.mseSubsidiaryJoinField
            End Get
            Set
                Me.mseSubsidiaryJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property opportunityJoin() As OpportunitySearchRowBasic
            Get
                Return Me.opportunityJoinField
            End Get
            Set
                Me.opportunityJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property originatingLeadJoin() As OriginatingLeadSearchRowBasic
            Get
                Return Me.originatingLeadJoinField
            End Get
            Set
                Me.originatingLeadJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentCustomerJoin() As CustomerSearchRowBasic
            Get
                ' Returns the parent customer block. It is independent of subCustomerJoin and
                ' topLevelParentJoin, and no value is shared or copied between them.
                Return Me.parentCustomerJoinField
            End Get
            Set
                Me.parentCustomerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property partnerJoin() As PartnerSearchRowBasic
            Get
                Return Me.partnerJoinField
            End Get
            Set
                Me.partnerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property paymentInstrumentJoin() As PaymentInstrumentSearchRowBasic
            Get
                Return Me.paymentInstrumentJoinField
            End Get
            Set
                Me.paymentInstrumentJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pricingJoin() As PricingSearchRowBasic
            Get
                Return Me.pricingJoinField
            End Get
            Set
                Me.pricingJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property purchasedItemJoin() As ItemSearchRowBasic
            Get
                Return Me.purchasedItemJoinField
            End Get
            Set
                Me.purchasedItemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property resourceAllocationJoin() As ResourceAllocationSearchRowBasic
            Get
                Return Me.resourceAllocationJoinField
            End Get
            Set
                Me.resourceAllocationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property salesRepJoin() As EmployeeSearchRowBasic
            Get
                ' Returns the sales rep block alone. userJoin is stored separately even though
                ' both are EmployeeSearchRowBasic.
                Return Me.salesRepJoinField
            End Get
            Set
                Me.salesRepJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subCustomerJoin() As CustomerSearchRowBasic
            Get
                Return Me.subCustomerJoinField
            End Get
            Set
                Me.subCustomerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taskJoin() As TaskSearchRowBasic
            Get
                Return Me.taskJoinField
            End Get
            Set
                Me.taskJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRegistrationJoin() As EntityTaxRegistrationSearchRowBasic
            Get
                Return Me.taxRegistrationJoinField
            End Get
            Set
                Me.taxRegistrationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeJoin() As TimeBillSearchRowBasic
            Get
                Return Me.timeJoinField
            End Get
            Set
                Me.timeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property topLevelParentJoin() As CustomerSearchRowBasic
            Get
                Return Me.topLevelParentJoinField
            End Get
            Set
                Me.topLevelParentJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property upsellItemJoin() As ItemSearchRowBasic
            Get
                Return Me.upsellItemJoinField
            End Get
            Set
                Me.upsellItemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userNotesJoin() As NoteSearchRowBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                Me.userNotesJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property webSiteCategoryJoin() As SiteCategorySearchRowBasic
            Get
                Return Me.webSiteCategoryJoinField
            End Get
            Set
                Me.webSiteCategoryJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property webSiteItemJoin() As ItemSearchRowBasic
            Get
                Return Me.webSiteItemJoinField
            End Get
            Set
                Me.webSiteItemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Returns the stored array instance, so element changes made by callers show up in
                ' this row's next serialization.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Replaces the whole custom join array by reference; assigning Nothing leaves no
                ' customSearchJoin elements in the output.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
