' Holds the XML data contracts for a SOAP web service client. They cover search request shapes,
' role and session data, password change input, and SOAP header objects for preferences, token
' authentication, search paging and document and application identifiers. None of the classes
' computes anything: they only store values, and XmlSerializer reads and writes them as XML. The
' attributes on each class and property set the element names, namespaces and whether a value
' becomes an element, an attribute or text. A value-type member with a companion ...Specified flag
' is written only when that flag is True. The completed-event-args classes give asynchronous
' callers the first result slot, cast to the operation's response type, after raising any stored
' error or cancellation.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' Search request for message records. basic carries criteria on the message itself, and each
    ''' ...Join property carries criteria on one related record type. XmlSerializer writes a Nothing
    ''' reference member as no element, so only the joins a caller fills in reach the request. Some
    ''' joins share a criteria type: authorJoin, entityJoin and recipientJoin are all
    ''' EntitySearchBasic, and employeeJoin and userJoin are both EmployeeSearchBasic. For those
    ''' joins, only the element name taken from the property name tells the server which relation is
    ''' meant.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:communication_2021_1.general.webservices.netsuite.com")>  _
    Public Class MessageSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria on the searched message record itself, as opposed to the join fields below,
        ''' which filter through related records.
        ''' </summary>
        Private basicField As MessageSearchBasic
        
        Private attachmentsJoinField As FileSearchBasic
        
        ''' <summary>
        ''' Same type as entityJoinField and recipientJoinField. Putting criteria here instead of
        ''' there changes only which element name is written.
        ''' </summary>
        Private authorJoinField As EntitySearchBasic
        
        Private campaignJoinField As CampaignSearchBasic
        
        Private caseJoinField As SupportCaseSearchBasic
        
        Private contactJoinField As ContactSearchBasic
        
        Private customerJoinField As CustomerSearchBasic
        
        Private employeeJoinField As EmployeeSearchBasic
        
        Private entityJoinField As EntitySearchBasic
        
        Private opportunityJoinField As OpportunitySearchBasic
        
        Private originatingLeadJoinField As OriginatingLeadSearchBasic
        
        Private partnerJoinField As PartnerSearchBasic
        
        Private recipientJoinField As EntitySearchBasic
        
        Private transactionJoinField As TransactionSearchBasic
        
        ''' <summary>
        ''' Same type as employeeJoinField. Criteria placed here are written under the userJoin
        ''' element, not employeeJoin.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        Private vendorJoinField As VendorSearchBasic
        
        ''' <summary>
        ''' Written as a basic child element in the class's XML namespace. When left Nothing, the
        ''' request carries no criteria on the message itself.
        ''' </summary>
        Public Property basic() As MessageSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        Public Property attachmentsJoin() As FileSearchBasic
            Get
                Return Me.attachmentsJoinField
            End Get
            Set
                Me.attachmentsJoinField = value
            End Set
        End Property
        
        Public Property authorJoin() As EntitySearchBasic
            Get
                Return Me.authorJoinField
            End Get
            Set
                Me.authorJoinField = value
            End Set
        End Property
        
        Public Property campaignJoin() As CampaignSearchBasic
            Get
                Return Me.campaignJoinField
            End Get
            Set
                Me.campaignJoinField = value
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
        
        Public Property contactJoin() As ContactSearchBasic
            Get
                Return Me.contactJoinField
            End Get
            Set
                Me.contactJoinField = value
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
        
        Public Property entityJoin() As EntitySearchBasic
            Get
                Return Me.entityJoinField
            End Get
            Set
                Me.entityJoinField = value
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
        
        Public Property partnerJoin() As PartnerSearchBasic
            Get
                Return Me.partnerJoinField
            End Get
            Set
                Me.partnerJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Third EntitySearchBasic join. Assigning one shared criteria object to authorJoin and
        ''' recipientJoin writes the same criteria under both elements.
        ''' </summary>
        Public Property recipientJoin() As EntitySearchBasic
            Get
                Return Me.recipientJoinField
            End Get
            Set
                Me.recipientJoinField = value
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
        
        Public Property vendorJoin() As VendorSearchBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                Me.vendorJoinField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Advanced note search. criteria filters which notes match, and columns selects which fields
    ''' come back for each match. The two saved-search identifiers become XML attributes on this
    ''' element rather than child elements. Because it derives from SearchRecord, it can be stored
    ''' in any SearchRecord-typed variable alongside MessageSearch.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:communication_2021_1.general.webservices.netsuite.com")> _
    Public Class NoteSearchAdvanced
        Inherits SearchRecord

        ''' <summary>
        ''' Filter half of the advanced search. A Nothing value writes no criteria element.
        ''' </summary>
        Private criteriaField As NoteSearch

        ''' <summary>
        ''' Result-shape half of the advanced search. It names the fields wanted in each returned
        ''' row, separately from the filtering done by criteria.
        ''' </summary>
        Private columnsField As NoteSearchRow

        ''' <summary>
        ''' Saved-search identifier, kept as a plain string with no format check here. A Nothing
        ''' value leaves the attribute out entirely.
        ''' </summary>
        Private savedSearchIdField As String

        Private savedSearchScriptIdField As String

        Public Property criteria() As NoteSearch
            Get
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property

        Public Property columns() As NoteSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute makes this savedSearchId="..." on the NoteSearchAdvanced element instead of
        ''' a nested element. Nothing drops the attribute, while an empty string still writes it
        ''' with no content.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Same attribute handling as savedSearchId. Setting both identifiers writes both
        ''' attributes; this class does not choose between them.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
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
    ''' Minimal search-criteria type whose one criterion is a group reference. It derives from
    ''' SearchRecordBasic rather than SearchRecord, so it is a criteria block, not a full search
    ''' request. Unlike the surrounding classes, it is declared in the common namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")> _
    Public Class GroupMemberSearchBasic
        Inherits SearchRecordBasic

        ''' <summary>
        ''' Reference to the group whose members are searched. When Nothing, no groupId element is
        ''' written and the block carries no criterion.
        ''' </summary>
        Private groupIdField As RecordRef

        Public Property groupId() As RecordRef
            Get
                Return Me.groupIdField
            End Get
            Set
                Me.groupIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a reference to a reason code with a free-text memo. It has no base class and sits in
    ''' the core namespace. Both members are reference types, so either one left Nothing is omitted
    ''' from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class DeletionReason
        
        Private deletionReasonCodeField As RecordRef
        
        ''' <summary>
        ''' Memo text is passed through exactly as set. No length or content check is done here.
        ''' </summary>
        Private deletionReasonMemoField As String
        
        Public Property deletionReasonCode() As RecordRef
            Get
                Return Me.deletionReasonCodeField
            End Get
            Set
                Me.deletionReasonCodeField = value
            End Set
        End Property
        
        Public Property deletionReasonMemo() As String
            Get
                Return Me.deletionReasonMemoField
            End Get
            Set
                Me.deletionReasonMemoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One role available to a user: the role reference plus three flags. Each Boolean has a
    ''' ...Specified companion because XmlSerializer cannot otherwise tell a missing element from an
    ''' explicit false. On read, it sets isDefaultSpecified to True only when an isDefault element
    ''' was present. If isDefault is False and isDefaultSpecified is False, the response simply said
    ''' nothing about it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class WsRole
        
        Private roleField As RecordRef
        
        Private isDefaultField As Boolean
        
        ''' <summary>
        ''' Companion flag for isDefaultField. It decides whether isDefault is written, and it
        ''' records whether isDefault was read.
        ''' </summary>
        Private isDefaultFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        Private isLoggedInRoleField As Boolean
        
        Private isLoggedInRoleFieldSpecified As Boolean
        
        Public Property role() As RecordRef
            Get
                Return Me.roleField
            End Get
            Set
                Me.roleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Value-type property. Assigning True here alone writes nothing unless isDefaultSpecified
        ''' is also set to True.
        ''' </summary>
        Public Property isDefault() As Boolean
            Get
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the companion flag itself out of the XML. The serializer finds it by its
        ''' name, isDefault plus Specified, not by this attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isDefaultSpecified() As Boolean
            Get
                Return Me.isDefaultFieldSpecified
            End Get
            Set
                Me.isDefaultFieldSpecified = value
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
        
        ''' <summary>
        ''' Read from a response, this tells which listed role the session is using. Check
        ''' isLoggedInRoleSpecified before treating a False here as meaningful.
        ''' </summary>
        Public Property isLoggedInRole() As Boolean
            Get
                Return Me.isLoggedInRoleField
            End Get
            Set
                Me.isLoggedInRoleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isLoggedInRoleSpecified() As Boolean
            Get
                Return Me.isLoggedInRoleFieldSpecified
            End Get
            Set
                Me.isLoggedInRoleFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to session operations; the changePassword and changeEmail completion args below expose
    ''' it as their Result. The class itself lives in the messages namespace, but its status element
    ''' and wsRoleList are placed in the core namespace through member-level attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SessionResponse
        
        Private statusField As Status
        
        Private userIdField As RecordRef
        
        ''' <summary>
        ''' The getter hands out this same array reference, so changing its elements through
        ''' wsRoleList changes this object's contents too.
        ''' </summary>
        Private wsRoleListField() As WsRole
        
        ''' <summary>
        ''' The Namespace argument writes and reads the status element in the core namespace instead
        ''' of the class's messages namespace. Removing it would make the element name fail to
        ''' match.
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
        
        Public Property userId() As RecordRef
            Get
                Return Me.userIdField
            End Get
            Set
                Me.userIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray wraps the roles in one wsRoleList element in the core namespace, with each role
        ''' as a wsRole child. IsNullable:=false means a Nothing entry in the array is skipped
        ''' rather than written as a nil element. A Nothing array writes no wrapper at all.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com"),  _
         System.Xml.Serialization.XmlArrayItemAttribute("wsRole", IsNullable:=false)>  _
        Public Property wsRoleList() As WsRole()
            Get
                Return Me.wsRoleListField
            End Get
            Set
                Me.wsRoleListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Input for a password change: the current password and the new password given twice. Nothing
    ''' here compares newPassword with newPassword2 or checks their format; the three strings are
    ''' serialized as set. A Nothing member is left out of the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ChangePassword
        
        Private currentPasswordField As String
        
        Private newPasswordField As String
        
        ''' <summary>
        ''' Second copy of the new password, kept as its own string. This class does not copy it
        ''' from newPassword or check that the two match.
        ''' </summary>
        Private newPassword2Field As String
        
        Public Property currentPassword() As String
            Get
                Return Me.currentPasswordField
            End Get
            Set
                Me.currentPasswordField = value
            End Set
        End Property
        
        Public Property newPassword() As String
            Get
                Return Me.newPasswordField
            End Get
            Set
                Me.newPasswordField = value
            End Set
        End Property
        
        Public Property newPassword2() As String
            Get
                Return Me.newPassword2Field
            End Get
            Set
                Me.newPassword2Field = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Signature element made of an algorithm attribute and a text body. For example, algorithm "A"
    ''' and Value "xyz" serialize as &lt;signature algorithm="A"&gt;xyz&lt;/signature&gt;. The
    ''' element name comes from the property that holds the object, here TokenPassport.signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TokenPassportSignature
        
        Private algorithmField As String
        
        Private valueField As String
        
        ''' <summary>
        ''' Written as an attribute of the signature element. A Nothing value writes the element
        ''' with no algorithm attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property algorithm() As String
            Get
                Return Me.algorithmField
            End Get
            Set
                Me.algorithmField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText puts this string directly inside the element as its character content, with no
        ''' child element. Inside the setter, value is the implicit setter parameter, which hides
        ''' this property of the same name, so the assignment stores the incoming string.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SOAP header object whose root element is preferences in the messages namespace. Deriving
    ''' from SoapHeader lets the web service client machinery place it in the SOAP header section
    ''' instead of the body. All five options are Booleans with ...Specified companions. For
    ''' example, setting warningAsError = True while warningAsErrorSpecified stays False sends no
    ''' warningAsError element at all. Setting both to True sends
    ''' &lt;warningAsError&gt;true&lt;/warningAsError&gt;.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlRootAttribute("preferences", [Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
    Public Class Preferences
        Inherits System.Web.Services.Protocols.SoapHeader
        
        Private warningAsErrorField As Boolean
        
        ''' <summary>
        ''' Decides whether warningAsErrorField is serialized. It starts False, so a new Preferences
        ''' instance writes none of its option elements until the matching flags are set.
        ''' </summary>
        Private warningAsErrorFieldSpecified As Boolean
        
        Private disableMandatoryCustomFieldValidationField As Boolean
        
        Private disableMandatoryCustomFieldValidationFieldSpecified As Boolean
        
        Private disableSystemNotesForCustomFieldsField As Boolean
        
        Private disableSystemNotesForCustomFieldsFieldSpecified As Boolean
        
        Private ignoreReadOnlyFieldsField As Boolean
        
        Private ignoreReadOnlyFieldsFieldSpecified As Boolean
        
        Private runServerSuiteScriptAndTriggerWorkflowsField As Boolean
        
        Private runServerSuiteScriptAndTriggerWorkflowsFieldSpecified As Boolean
        
        Public Property warningAsError() As Boolean
            Get
                Return Me.warningAsErrorField
            End Get
            Set
                Me.warningAsErrorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property warningAsErrorSpecified() As Boolean
            Get
                Return Me.warningAsErrorFieldSpecified
            End Get
            Set
                Me.warningAsErrorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every option here, a value assigned without its Specified flag is kept in memory
        ''' but never sent.
        ''' </summary>
        Public Property disableMandatoryCustomFieldValidation() As Boolean
            Get
                Return Me.disableMandatoryCustomFieldValidationField
            End Get
            Set
                Me.disableMandatoryCustomFieldValidationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for disableMandatoryCustomFieldValidation to appear in the header. On read,
        ''' it reports whether that element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property disableMandatoryCustomFieldValidationSpecified() As Boolean
            Get
                Return Me.disableMandatoryCustomFieldValidationFieldSpecified
            End Get
            Set
                Me.disableMandatoryCustomFieldValidationFieldSpecified = value
            End Set
        End Property
        
        Public Property disableSystemNotesForCustomFields() As Boolean
            Get
                Return Me.disableSystemNotesForCustomFieldsField
            End Get
            Set
                Me.disableSystemNotesForCustomFieldsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property disableSystemNotesForCustomFieldsSpecified() As Boolean
            Get
                Return Me.disableSystemNotesForCustomFieldsFieldSpecified
            End Get
            Set
                Me.disableSystemNotesForCustomFieldsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Option flag with the same Specified pairing as the others; False with
        ''' ignoreReadOnlyFieldsSpecified True sends an explicit false.
        ''' </summary>
        Public Property ignoreReadOnlyFields() As Boolean
            Get
                Return Me.ignoreReadOnlyFieldsField
            End Get
            Set
                Me.ignoreReadOnlyFieldsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ignoreReadOnlyFieldsSpecified() As Boolean
            Get
                Return Me.ignoreReadOnlyFieldsFieldSpecified
            End Get
            Set
                Me.ignoreReadOnlyFieldsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when runServerSuiteScriptAndTriggerWorkflowsSpecified is True. Otherwise the
        ''' header says nothing about this option.
        ''' </summary>
        Public Property runServerSuiteScriptAndTriggerWorkflows() As Boolean
            Get
                Return Me.runServerSuiteScriptAndTriggerWorkflowsField
            End Get
            Set
                Me.runServerSuiteScriptAndTriggerWorkflowsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property runServerSuiteScriptAndTriggerWorkflowsSpecified() As Boolean
            Get
                Return Me.runServerSuiteScriptAndTriggerWorkflowsFieldSpecified
            End Get
            Set
                Me.runServerSuiteScriptAndTriggerWorkflowsFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SOAP header for token-based authentication. It is written as a tokenPassport root element in
    ''' the messages namespace, though the type itself is declared under core. It only carries
    ''' values the caller fills in; nothing here makes the nonce, the timestamp or the signature.
    ''' String members left Nothing are omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlRootAttribute("tokenPassport", [Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
    Public Class TokenPassport
        Inherits System.Web.Services.Protocols.SoapHeader
        
        Private accountField As String
        
        Private consumerKeyField As String
        
        Private tokenField As String
        
        Private nonceField As String
        
        ''' <summary>
        ''' Long with no Specified companion, so XmlSerializer always writes it. An unset instance
        ''' sends &lt;timestamp&gt;0&lt;/timestamp&gt; rather than leaving the element out.
        ''' </summary>
        Private timestampField As Long
        
        ''' <summary>
        ''' Nested TokenPassportSignature object. Its algorithm becomes an attribute and its Value
        ''' the element text inside a signature element.
        ''' </summary>
        Private signatureField As TokenPassportSignature
        
        Public Property account() As String
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held and serialized as a plain string. Nothing here masks or clears it after use.
        ''' </summary>
        Public Property consumerKey() As String
            Get
                Return Me.consumerKeyField
            End Get
            Set
                Me.consumerKeyField = value
            End Set
        End Property
        
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        Public Property nonce() As String
            Get
                Return Me.nonceField
            End Get
            Set
                Me.nonceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No range or unit check is applied; any Long, negative ones included, is written as set.
        ''' </summary>
        Public Property timestamp() As Long
            Get
                Return Me.timestampField
            End Get
            Set
                Me.timestampField = value
            End Set
        End Property
        
        Public Property signature() As TokenPassportSignature
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SOAP header for search behavior, written as searchPreferences. Two of the three options use
    ''' DefaultValue(true) instead of Specified flags: XmlSerializer leaves an option out while it
    ''' equals True and writes it only when set to False. pageSize uses the Specified pattern
    ''' instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlRootAttribute("searchPreferences", [Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
    Public Class SearchPreferences
        Inherits System.Web.Services.Protocols.SoapHeader
        
        Private bodyFieldsOnlyField As Boolean
        
        Private returnSearchColumnsField As Boolean
        
        ''' <summary>
        ''' Integer page size. 0 is also the value type's default, so pageSizeSpecified, not the
        ''' number, decides whether it is sent.
        ''' </summary>
        Private pageSizeField As Integer
        
        Private pageSizeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Sets both flags to True so a fresh instance matches its DefaultValue(true) markers.
        ''' Without this, Boolean's default False would differ from the declared default, and both
        ''' elements would be written as false. XmlSerializer also calls this constructor when
        ''' reading, so options missing from incoming XML come back as True.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.bodyFieldsOnlyField = true
            Me.returnSearchColumnsField = true
        End Sub
        
        ''' <summary>
        ''' With DefaultValue(true), bodyFieldsOnly = True writes nothing. Setting it to False
        ''' writes &lt;bodyFieldsOnly&gt;false&lt;/bodyFieldsOnly&gt;. Changing the default here
        ''' without changing the constructor would make unset instances send the element.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property bodyFieldsOnly() As Boolean
            Get
                Return Me.bodyFieldsOnlyField
            End Get
            Set
                Me.bodyFieldsOnlyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same default handling as bodyFieldsOnly. This option is sent only after it is set to
        ''' False.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property returnSearchColumns() As Boolean
            Get
                Return Me.returnSearchColumnsField
            End Get
            Set
                Me.returnSearchColumnsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting pageSize = 50 with pageSizeSpecified left False sends no pageSize element. The
        ''' number reaches the header only once pageSizeSpecified is True. No bounds are checked
        ''' here.
        ''' </summary>
        Public Property pageSize() As Integer
            Get
                Return Me.pageSizeField
            End Get
            Set
                Me.pageSizeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gate for pageSize. It is hidden from the XML by XmlIgnore and linked to pageSize by its
        ''' name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pageSizeSpecified() As Boolean
            Get
                Return Me.pageSizeFieldSpecified
            End Get
            Set
                Me.pageSizeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SOAP header carrying one identifier string, written as documentInfo in the messages
    ''' namespace. When nsId is Nothing, the header element is written empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlRootAttribute("documentInfo", [Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
    Public Class DocumentInfo
        Inherits System.Web.Services.Protocols.SoapHeader
        
        Private nsIdField As String
        
        Public Property nsId() As String
            Get
                Return Me.nsIdField
            End Get
            Set
                Me.nsIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SOAP header carrying an application identifier, written as applicationInfo in the messages
    ''' namespace. As with DocumentInfo, the string is sent exactly as assigned, with no format
    ''' check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlRootAttribute("applicationInfo", [Namespace]:="urn:messages_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
    Public Class ApplicationInfo
        Inherits System.Web.Services.Protocols.SoapHeader
        
        Private applicationIdField As String
        
        Public Property applicationId() As String
            Get
                Return Me.applicationIdField
            End Get
            Set
                Me.applicationIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Passed to handlers when an asynchronous changePassword call completes. The base class holds
    ''' Error, Cancelled and UserState, and Result gives typed access to the returned
    ''' SessionResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class changePasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call in an Object array. Result reads only slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in the same assembly. The error, cancelled flag and
        ''' user state go to AsyncCompletedEventArgs, and the results array is kept as given,
        ''' without copying.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Handlers should check Error and Cancelled before reading this, because the getter throws
        ''' in either case instead of returning a value.
        ''' </summary>
        Public ReadOnly Property Result() As SessionResponse
            Get
                ' AsyncCompletedEventArgs.RaiseExceptionIfNecessary throws a
                ' TargetInvocationException wrapping Error when the call failed, and an
                ' InvalidOperationException when it was cancelled. This way a failed call never
                ' yields a result.
                Me.RaiseExceptionIfNecessary
                ' CType throws InvalidCastException if slot 0 holds another type, and passes
                ' Nothing through as Nothing. Indexing an empty array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),SessionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for asynchronous changeEmail. The result type is the same SessionResponse as
    ''' for changePassword, so a handler can pass either Result to the same session-handling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class changeEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SessionResponse
            Get
                ' Checked first, so a failed or cancelled email change surfaces as an exception
                ' here rather than as a Nothing or partial result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SessionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for asynchronous add. Result yields one WriteResponse, the same type
    ''' returned for delete, update and upsert.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class addCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WriteResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is cast to WriteResponse; any other object there throws
                ' InvalidCastException.
                Return CType(Me.results(0),WriteResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for asynchronous delete. The construction and Result flow match add, with
    ''' WriteResponse as the typed result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class deleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WriteResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WriteResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for asynchronous search. Result yields a SearchResult, the same type
    ''' produced by searchMoreWithId, so paging code can treat the first page and later pages alike.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class searchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SearchResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to SearchResult after the error and cancellation check. A successful call
                ' whose slot 0 is Nothing returns Nothing.
                Return CType(Me.results(0),SearchResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for asynchronous searchMoreWithId. Apart from its name, it matches
    ''' searchCompletedEventArgs and returns a SearchResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class searchMoreWithIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SearchResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SearchResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for asynchronous update, typed to WriteResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class updateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WriteResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WriteResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for asynchronous upsert, typed to WriteResponse like add and update.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class upsertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WriteResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WriteResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for asynchronous addList. Result is one WriteResponseList for the whole
    ''' batch, not one WriteResponse per record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class addListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WriteResponseList
            Get
                Me.RaiseExceptionIfNecessary
                ' The batch response sits in slot 0 like single-record results. Only the cast
                ' target differs.
                Return CType(Me.results(0),WriteResponseList)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for asynchronous deleteList, typed to WriteResponseList like addList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class deleteListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WriteResponseList
            Get
                ' Throws for a failed or cancelled batch delete before the cast below is
                ' attempted.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WriteResponseList)
            End Get
        End Property
    End Class
End Namespace
