' Holds search result rows for site categories, coupon and promotion codes, campaigns, custom
' lists and records, jobs, payroll items, employees, messages and notes, plus two asynchronous
' list-operation results, as plain objects for XmlSerializer. Each row class extends SearchRow.
' Each one pairs a basic member, holding the record's own columns, with join members for related
' records, and some add an array of custom search joins. XmlSerializer reads and writes only the
' public properties, whose names become the element names, while the private fields just hold the
' references. No accessor validates, defaults or creates anything, so every member left unset
' reads back as Nothing and needs a null check before use.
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
    ''' This attribute set comes before every class below. SerializableAttribute lets runtime
    ''' formatters copy the private backing fields. DebuggerStepThroughAttribute makes the debugger
    ''' step over the one-line accessors. The XmlTypeAttribute namespace is part of the XML type
    ''' identity, so editing the urn changes which schema type this class maps to. Here it is the
    ''' website namespace, unlike the marketing, customization, employees, communication and
    ''' messages namespaces used further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:website_2021_1.lists.webservices.netsuite.com")>  _
    Public Class SiteCategorySearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Backing store for basic, the site category's own columns. Being private, it is invisible
        ''' to XmlSerializer, which goes through the public property of the same stem instead.
        ''' </summary>
        Private basicField As SiteCategorySearchRowBasic
        
        ''' <summary>
        ''' Customer columns reached through the shopper relationship. The wire element takes its
        ''' name from the property, shopperJoin, so renaming the property to match its
        ''' CustomerSearchRowBasic type would change the XML this row reads and writes.
        ''' </summary>
        Private shopperJoinField As CustomerSearchRowBasic
        
        ''' <summary>
        ''' Employee columns joined as user. The same EmployeeSearchRowBasic type sits under
        ''' userJoin in most row classes in this namespace block.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As SiteCategorySearchRowBasic
            Get
                ' Returns the stored reference as is, with no lazy creation. If neither a caller
                ' nor the deserializer filled it, the result is Nothing, so dereference it only
                ' after a null check.
                Return Me.basicField
            End Get
            Set
                ' Stores whatever is passed, Nothing included, with no check. Assigning Nothing
                ' drops the element from the next serialization, because XmlSerializer skips null
                ' reference members that are not marked nillable.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shopperJoin() As CustomerSearchRowBasic
            Get
                ' Nothing here means no shopperJoin element was present. An empty shopperJoin
                ' element instead yields a non-null object whose own members are unset, so the two
                ' cases must be told apart by this null check.
                Return Me.shopperJoinField
            End Get
            Set
                ' Setting shopperJoin never touches userJoin or basic. The three members are
                ' independent slots, and any consistency between them is up to the caller.
                Me.shopperJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                ' Same pattern as the other getters: a direct field read, Nothing until assigned.
                Return Me.userJoinField
            End Get
            Set
                ' Replaces the previous userJoin reference outright. No merge of old and new
                ' column values takes place.
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CouponCodeSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Coupon code rows have only basic and userJoin beyond what SearchRow brings. Unlike
        ''' PromotionCodeSearchRow below, they have no customSearchJoin array, so code that walks
        ''' custom joins generically must not expect that member here.
        ''' </summary>
        Private basicField As CouponCodeSearchRowBasic
        
        ''' <summary>
        ''' Shares the EmployeeSearchRowBasic type with the userJoin of the site category row, so
        ''' the same object can be assigned to either without conversion.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As CouponCodeSearchRowBasic
            Get
                ' Returns Nothing for a row whose basic element was absent.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                ' Plain assignment. Callers that build request objects set this; deserialization
                ' fills it on the way back.
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PromotionCodeSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Promotion code rows add a customSearchJoin array to the basic-plus-userJoin shape of the
        ''' coupon code row.
        ''' </summary>
        Private basicField As PromotionCodeSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' Array of custom search join columns. It may be Nothing, zero-length or hold any number
        ''' of items, and the code enforces no upper bound or per-item non-null rule.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As PromotionCodeSearchRowBasic
            Get
                ' Direct read of the backing field, with no default object supplied.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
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
                ' Hands back the live array rather than a copy, so writing customSearchJoin(0) = x
                ' alters this row's data without ever calling the setter.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Keeps the caller's array reference. Because of the XmlElementAttribute, an array
                ' of 3 items is written as 3 sibling customSearchJoin elements directly inside the
                ' row, with no wrapper. Without the attribute, XmlSerializer would nest items
                ' inside one customSearchJoin wrapper, with each item named after its type,
                ' changing the wire shape.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CampaignSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Campaign rows carry eight single-valued joins besides basic and the customSearchJoin
        ''' array, the most of the marketing classes here. Each join is optional and independent.
        ''' </summary>
        Private basicField As CampaignSearchRowBasic
        
        ''' <summary>
        ''' Typed as the general EntitySearchRowBasic rather than a specific entity kind, so
        ''' recipients of any entity kind share one column shape.
        ''' </summary>
        Private campaignRecipientJoinField As EntitySearchRowBasic
        
        Private fileJoinField As FileSearchRowBasic
        
        ''' <summary>
        ''' Message columns joined to the campaign. MessageSearchRowBasic is also the basic type of
        ''' MessageSearchRow below.
        ''' </summary>
        Private messagesJoinField As MessageSearchRowBasic
        
        Private originatingLeadJoinField As OriginatingLeadSearchRowBasic
        
        ''' <summary>
        ''' Same Basic type as PromotionCodeSearchRow.basic. A promotion code's columns can
        ''' therefore arrive either as a main row or as a join here, and one object can be assigned
        ''' to both places.
        ''' </summary>
        Private promotionCodeJoinField As PromotionCodeSearchRowBasic
        
        Private transactionJoinField As TransactionSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' Note columns joined to the campaign. The same NoteSearchRowBasic type appears as
        ''' userNotesJoin on custom record and employee rows.
        ''' </summary>
        Private userNotesJoinField As NoteSearchRowBasic
        
        ''' <summary>
        ''' Custom join array serialized as flat repeated customSearchJoin elements, like the one in
        ''' PromotionCodeSearchRow.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As CampaignSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property campaignRecipientJoin() As EntitySearchRowBasic
            Get
                ' Nothing unless the campaign row carried recipient columns.
                Return Me.campaignRecipientJoinField
            End Get
            Set
                Me.campaignRecipientJoinField = value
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
        Public Property messagesJoin() As MessageSearchRowBasic
            Get
                Return Me.messagesJoinField
            End Get
            Set
                Me.messagesJoinField = value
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
        Public Property promotionCodeJoin() As PromotionCodeSearchRowBasic
            Get
                Return Me.promotionCodeJoinField
            End Get
            Set
                ' Stores the reference only. Later changes to the assigned object show through
                ' this row, and vice versa.
                Me.promotionCodeJoinField = value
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
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Returns the shared array, so callers can resize it only by assigning a new array
                ' through the setter.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class CustomListSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Custom list rows have the same two-member shape as coupon code rows. The types and XML
        ''' namespace differ, though, so the two classes cannot stand in for each other.
        ''' </summary>
        Private basicField As CustomListSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As CustomListSearchRowBasic
            Get
                ' Direct field read, Nothing when absent.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class CustomRecordSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Custom record rows carry file, messages, owner, user and user-notes joins plus the
        ''' custom array, much like campaign rows without the marketing-specific joins.
        ''' </summary>
        Private basicField As CustomRecordSearchRowBasic
        
        Private fileJoinField As FileSearchRowBasic
        
        Private messagesJoinField As MessageSearchRowBasic
        
        ''' <summary>
        ''' ownerJoin and userJoin share the EmployeeSearchRowBasic type, so only the property name,
        ''' and thus the element name, tells them apart. Swapping the fields behind their accessors
        ''' would compile cleanly yet silently exchange owner and user data.
        ''' </summary>
        Private ownerJoinField As EmployeeSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private userNotesJoinField As NoteSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As CustomRecordSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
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
        Public Property messagesJoin() As MessageSearchRowBasic
            Get
                Return Me.messagesJoinField
            End Get
            Set
                Me.messagesJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ownerJoin() As EmployeeSearchRowBasic
            Get
                ' Returns the owner's columns, never the user's. Each getter is tied to its own
                ' field.
                Return Me.ownerJoinField
            End Get
            Set
                Me.ownerJoinField = value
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
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Live array, as in the other rows; element order follows array index order.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Public Class HcmJobSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Job rows join the employee as employeeJoin rather than userJoin. Code that reads
        ''' userJoin generically across rows will not find one on this class.
        ''' </summary>
        Private basicField As HcmJobSearchRowBasic
        
        ''' <summary>
        ''' The reverse link of EmployeeSearchRow.hcmJobJoin. The two classes reference each other's
        ''' Basic types, not each other's Row types.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As HcmJobSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property employeeJoin() As EmployeeSearchRowBasic
            Get
                ' Nothing if the job row came back without employee columns.
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PayrollItemSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Payroll item rows have no single-valued join at all, only basic and the customSearchJoin
        ''' array, so the custom array is the only way to carry related-record columns here.
        ''' </summary>
        Private basicField As PayrollItemSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As PayrollItemSearchRowBasic
            Get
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
                ' Returns the stored array or Nothing. No empty array is substituted.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Public Class EmployeeSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Employee rows have sixteen joins besides basic and the custom array. basic and userJoin
        ''' both use EmployeeSearchRowBasic, one for the employee found by the search and one for
        ''' the joined user.
        ''' </summary>
        Private basicField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' Campaign columns joined as campaign response. CampaignSearchRowBasic is the basic type
        ''' of CampaignSearchRow above.
        ''' </summary>
        Private campaignResponseJoinField As CampaignSearchRowBasic
        
        Private chargeJoinField As ChargeSearchRowBasic
        
        Private departmentJoinField As DepartmentSearchRowBasic
        
        Private fileJoinField As FileSearchRowBasic
        
        ''' <summary>
        ''' Job columns for the employee. Paired with HcmJobSearchRow.employeeJoin, this lets each
        ''' side of the job-employee link carry the other's columns.
        ''' </summary>
        Private hcmJobJoinField As HcmJobSearchRowBasic
        
        Private locationJoinField As LocationSearchRowBasic
        
        ''' <summary>
        ''' Uses JobSearchRowBasic, a different type from HcmJobSearchRowBasic, so managed-job and
        ''' hcm-job values cannot be assigned to each other.
        ''' </summary>
        Private managedJobJoinField As JobSearchRowBasic
        
        ''' <summary>
        ''' messagesJoin, messagesFromJoin and messagesToJoin all hold MessageSearchRowBasic. Only
        ''' the element names keep general, sent-from and sent-to message columns apart, so each
        ''' accessor must stay bound to its own field.
        ''' </summary>
        Private messagesJoinField As MessageSearchRowBasic
        
        Private messagesFromJoinField As MessageSearchRowBasic
        
        Private messagesToJoinField As MessageSearchRowBasic
        
        Private resourceAllocationJoinField As ResourceAllocationSearchRowBasic
        
        Private subsidiaryJoinField As SubsidiarySearchRowBasic
        
        ''' <summary>
        ''' The element is named timeJoin although the type is TimeBillSearchRowBasic. The property
        ''' name, not the type, fixes the XML name.
        ''' </summary>
        Private timeJoinField As TimeBillSearchRowBasic
        
        Private transactionJoinField As TransactionSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private userNotesJoinField As NoteSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As EmployeeSearchRowBasic
            Get
                ' Returns the employee's own columns, which are a separate object from userJoin
                ' even though the types match.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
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
        Public Property chargeJoin() As ChargeSearchRowBasic
            Get
                Return Me.chargeJoinField
            End Get
            Set
                Me.chargeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property departmentJoin() As DepartmentSearchRowBasic
            Get
                Return Me.departmentJoinField
            End Get
            Set
                Me.departmentJoinField = value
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
        Public Property hcmJobJoin() As HcmJobSearchRowBasic
            Get
                Return Me.hcmJobJoinField
            End Get
            Set
                Me.hcmJobJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property locationJoin() As LocationSearchRowBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property managedJobJoin() As JobSearchRowBasic
            Get
                Return Me.managedJobJoinField
            End Get
            Set
                Me.managedJobJoinField = value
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
                ' Reads only the from-side field, never falling back to messagesJoin when empty.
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
        Public Property resourceAllocationJoin() As ResourceAllocationSearchRowBasic
            Get
                Return Me.resourceAllocationJoinField
            End Get
            Set
                Me.resourceAllocationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiaryJoin() As SubsidiarySearchRowBasic
            Get
                Return Me.subsidiaryJoinField
            End Get
            Set
                Me.subsidiaryJoinField = value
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
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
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
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Same live-array behaviour as the other customSearchJoin getters.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:communication_2021_1.general.webservices.netsuite.com")>  _
    Public Class MessageSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Message rows carry fifteen joins besides basic and, unlike most rows here, have no
        ''' customSearchJoin array. Three joins share EntitySearchRowBasic and two share
        ''' EmployeeSearchRowBasic.
        ''' </summary>
        Private basicField As MessageSearchRowBasic
        
        ''' <summary>
        ''' Holds a single FileSearchRowBasic rather than an array, so one row carries at most one
        ''' set of attachment columns.
        ''' </summary>
        Private attachmentsJoinField As FileSearchRowBasic
        
        ''' <summary>
        ''' authorJoin, entityJoin and recipientJoin are all EntitySearchRowBasic. Only their
        ''' element names separate author, entity and recipient columns, so mixing up the fields
        ''' would go unnoticed by the compiler.
        ''' </summary>
        Private authorJoinField As EntitySearchRowBasic
        
        Private campaignJoinField As CampaignSearchRowBasic
        
        Private caseJoinField As SupportCaseSearchRowBasic
        
        Private contactJoinField As ContactSearchRowBasic
        
        Private customerJoinField As CustomerSearchRowBasic
        
        ''' <summary>
        ''' employeeJoin and userJoin are both EmployeeSearchRowBasic and are kept in separate
        ''' fields. Setting one leaves the other unchanged.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchRowBasic
        
        Private entityJoinField As EntitySearchRowBasic
        
        Private opportunityJoinField As OpportunitySearchRowBasic
        
        Private originatingLeadJoinField As OriginatingLeadSearchRowBasic
        
        Private partnerJoinField As PartnerSearchRowBasic
        
        Private recipientJoinField As EntitySearchRowBasic
        
        Private transactionJoinField As TransactionSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private vendorJoinField As VendorSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As MessageSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property attachmentsJoin() As FileSearchRowBasic
            Get
                Return Me.attachmentsJoinField
            End Get
            Set
                Me.attachmentsJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property authorJoin() As EntitySearchRowBasic
            Get
                Return Me.authorJoinField
            End Get
            Set
                Me.authorJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property campaignJoin() As CampaignSearchRowBasic
            Get
                Return Me.campaignJoinField
            End Get
            Set
                Me.campaignJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property caseJoin() As SupportCaseSearchRowBasic
            Get
                ' Support case columns, or Nothing when the message row had no case join.
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contactJoin() As ContactSearchRowBasic
            Get
                Return Me.contactJoinField
            End Get
            Set
                Me.contactJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerJoin() As CustomerSearchRowBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property employeeJoin() As EmployeeSearchRowBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property entityJoin() As EntitySearchRowBasic
            Get
                Return Me.entityJoinField
            End Get
            Set
                Me.entityJoinField = value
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
        Public Property partnerJoin() As PartnerSearchRowBasic
            Get
                Return Me.partnerJoinField
            End Get
            Set
                Me.partnerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property recipientJoin() As EntitySearchRowBasic
            Get
                ' Returns recipient columns only; authorJoin and entityJoin are untouched.
                Return Me.recipientJoinField
            End Get
            Set
                Me.recipientJoinField = value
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
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vendorJoin() As VendorSearchRowBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                Me.vendorJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:communication_2021_1.general.webservices.netsuite.com")>  _
    Public Class NoteSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Note rows have nineteen joins besides basic, plus the custom array, the largest set in
        ''' this namespace block. Every join is an independent optional slot.
        ''' </summary>
        Private basicField As NoteSearchRowBasic
        
        ''' <summary>
        ''' Here authorJoin is EmployeeSearchRowBasic, while MessageSearchRow.authorJoin is
        ''' EntitySearchRowBasic. The element name is the same but the types differ, so an author
        ''' object cannot be moved between the two rows.
        ''' </summary>
        Private authorJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' Element name callJoin with type PhoneCallSearchRowBasic. As elsewhere, the property name
        ''' sets the XML name.
        ''' </summary>
        Private callJoinField As PhoneCallSearchRowBasic
        
        Private campaignJoinField As CampaignSearchRowBasic
        
        Private caseJoinField As SupportCaseSearchRowBasic
        
        Private contactJoinField As ContactSearchRowBasic
        
        Private customerJoinField As CustomerSearchRowBasic
        
        Private employeeJoinField As EmployeeSearchRowBasic
        
        Private entityJoinField As EntitySearchRowBasic
        
        ''' <summary>
        ''' eventJoin holds CalendarEventSearchRowBasic columns.
        ''' </summary>
        Private eventJoinField As CalendarEventSearchRowBasic
        
        Private issueJoinField As IssueSearchRowBasic
        
        Private itemJoinField As ItemSearchRowBasic
        
        Private opportunityJoinField As OpportunitySearchRowBasic
        
        Private originatingLeadJoinField As OriginatingLeadSearchRowBasic
        
        Private partnerJoinField As PartnerSearchRowBasic
        
        Private solutionJoinField As SolutionSearchRowBasic
        
        Private taskJoinField As TaskSearchRowBasic
        
        Private transactionJoinField As TransactionSearchRowBasic
        
        ''' <summary>
        ''' authorJoin, employeeJoin and userJoin on this class all hold EmployeeSearchRowBasic.
        ''' Keep each accessor paired with its own field.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        Private vendorJoinField As VendorSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As NoteSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property authorJoin() As EmployeeSearchRowBasic
            Get
                Return Me.authorJoinField
            End Get
            Set
                Me.authorJoinField = value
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
        Public Property campaignJoin() As CampaignSearchRowBasic
            Get
                Return Me.campaignJoinField
            End Get
            Set
                Me.campaignJoinField = value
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
                Return Me.contactJoinField
            End Get
            Set
                Me.contactJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerJoin() As CustomerSearchRowBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property employeeJoin() As EmployeeSearchRowBasic
            Get
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property entityJoin() As EntitySearchRowBasic
            Get
                Return Me.entityJoinField
            End Get
            Set
                Me.entityJoinField = value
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
        Public Property issueJoin() As IssueSearchRowBasic
            Get
                Return Me.issueJoinField
            End Get
            Set
                Me.issueJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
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
        Public Property partnerJoin() As PartnerSearchRowBasic
            Get
                Return Me.partnerJoinField
            End Get
            Set
                Me.partnerJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property solutionJoin() As SolutionSearchRowBasic
            Get
                Return Me.solutionJoinField
            End Get
            Set
                Me.solutionJoinField = value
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
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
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
        Public Property vendorJoin() As VendorSearchRowBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                Me.vendorJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Returns the note row's custom join array by reference.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AsyncGetListResult
        Inherits AsyncResult
        
        ''' <summary>
        ''' Unlike the rows above, this class extends AsyncResult and carries one ReadResponseList
        ''' for a get-list operation. It lives in the messages namespace instead of a record
        ''' namespace.
        ''' </summary>
        Private readResponseListField As ReadResponseList
        
        '''<remarks/>
        Public Property readResponseList() As ReadResponseList
            Get
                ' Nothing until the deserializer or a caller fills it, so callers should check
                ' before reading individual responses.
                Return Me.readResponseListField
            End Get
            Set
                Me.readResponseListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class AsyncDeleteListResult
        Inherits AsyncResult
        
        ''' <summary>
        ''' The delete-list result carries a WriteResponseList, not a ReadResponseList, so code that
        ''' handles both async results must branch on the class before touching the list.
        ''' </summary>
        Private writeResponseListField As WriteResponseList
        
        '''<remarks/>
        Public Property writeResponseList() As WriteResponseList
            Get
                Return Me.writeResponseListField
            End Get
            Set
                ' Stores the list reference as given; any change to that list object afterwards is
                ' seen through this property.
                Me.writeResponseListField = value
            End Set
        End Property
    End Class
    
End Namespace
