' Holds the rows a search returns, one class per record kind, each derived from SearchRow. Each
' class keeps a basic row with the record's own columns and one field per joined record whose
' columns came back with it. Most classes also keep an array of custom join rows. The XML
' serializer maps each public property to a child element named after it, in declaration order,
' and leaves out any join that is Nothing, so a row carries only the joins that hold data. Each
' accessor only stores or returns a reference, so a row is plain state shared by everyone holding
' it.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' These attributes mark the type as tool-produced and let runtime serialization copy its
    ''' private fields. They also make the debugger step over its accessors and tie it to the
    ''' accounting lists XML namespace. The classes from PaycheckSearchRow on use the employees or
    ''' sales transaction namespaces, so moving a class between groups changes which XML type it
    ''' matches.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class BinSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Holds the bin record's own columns. If it is Nothing, the serializer writes no basic
        ''' element, and a reply without one leaves it Nothing.
        ''' </summary>
        Private basicField As BinSearchRowBasic
        
        ''' <summary>
        ''' Filled only when the reply carries a userJoin element. The serializer takes the element
        ''' name from the property name, so renaming the property breaks the mapping even though the
        ''' type stays the same.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' With the XmlElement attribute on its property, each entry is read and written as a
        ''' sibling customSearchJoin element with no wrapping element, so two such elements give a
        ''' two-entry array.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As BinSearchRowBasic
            Get
                ' Returns the stored reference as is, so changing the returned object changes this
                ' row.
                Return Me.basicField
            End Get
            Set
                ' Stores the reference without copying or checking it; setting Nothing removes the
                ' basic element from the next serialization.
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
                ' Hands out the live array, so writing an entry through it changes this row;
                ' growing or shrinking the list means assigning a new array through the setter.
                Return Me.customSearchJoinField
            End Get
            Set
                ' The new array replaces the old one in full; entries are not merged.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ItemSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Item columns; ItemSearchRowBasic also types the correlatedItemJoin, memberItemJoin and
        ''' parentJoin fields, so one row can carry the same column set four times under four
        ''' element names.
        ''' </summary>
        Private basicField As ItemSearchRowBasic
        
        ''' <summary>
        ''' Typed RevRecTemplateSearchRowBasic, not the RevRecScheduleSearchRowBasic that
        ''' AccountingTransactionSearchRow uses, so a value from one cannot be assigned to the
        ''' other.
        ''' </summary>
        Private accountingBookRevRecScheduleJoinField As RevRecTemplateSearchRowBasic
        
        Private assemblyItemBillOfMaterialsJoinField As AssemblyItemBomSearchRowBasic
        
        ''' <summary>
        ''' Same type as BinSearchRow.basic, so code that reads bin columns can take either source.
        ''' </summary>
        Private binNumberJoinField As BinSearchRowBasic
        
        ''' <summary>
        ''' Typed ItemBinNumberSearchRowBasic, unlike binNumberJoin above, so bin-on-hand data
        ''' arrives with a different column set than the bin record itself.
        ''' </summary>
        Private binOnHandJoinField As ItemBinNumberSearchRowBasic
        
        ''' <summary>
        ''' One of three joins typed ItemSearchRowBasic. Only the element name correlatedItemJoin
        ''' tells it apart from memberItemJoin and parentJoin when the XML is read.
        ''' </summary>
        Private correlatedItemJoinField As ItemSearchRowBasic
        
        ''' <summary>
        ''' Shares ItemRevisionSearchRowBasic with obsoleteRevisionJoin; the element name decides
        ''' which field a revision row lands in.
        ''' </summary>
        Private effectiveRevisionJoinField As ItemRevisionSearchRowBasic
        
        Private fileJoinField As FileSearchRowBasic
        
        Private hierarchyNodeJoinField As MerchandiseHierarchyNodeSearchRowBasic
        
        Private inventoryDetailJoinField As InventoryDetailSearchRowBasic
        
        ''' <summary>
        ''' Shares LocationSearchRowBasic with preferredLocationJoin. A reply holding both elements
        ''' fills both fields separately, and either can be Nothing on its own.
        ''' </summary>
        Private inventoryLocationJoinField As LocationSearchRowBasic
        
        ''' <summary>
        ''' Typed InventoryNumberSearchRowBasic; the next field, inventoryNumberBinOnHandJoin, uses
        ''' a separate bin-level type.
        ''' </summary>
        Private inventoryNumberJoinField As InventoryNumberSearchRowBasic
        
        Private inventoryNumberBinOnHandJoinField As InventoryNumberBinSearchRowBasic
        
        Private memberItemJoinField As ItemSearchRowBasic
        
        ''' <summary>
        ''' Holds obsolete-revision columns, kept apart from effectiveRevisionJoin even though both
        ''' fields have the same type.
        ''' </summary>
        Private obsoleteRevisionJoinField As ItemRevisionSearchRowBasic
        
        ''' <summary>
        ''' The third ItemSearchRowBasic join. Reading parent data through memberItemJoin or
        ''' correlatedItemJoin would return the wrong element's contents.
        ''' </summary>
        Private parentJoinField As ItemSearchRowBasic
        
        Private preferredLocationJoinField As LocationSearchRowBasic
        
        ''' <summary>
        ''' Shares VendorSearchRowBasic with vendorJoin further down; the two are written as
        ''' separate preferredVendorJoin and vendorJoin elements.
        ''' </summary>
        Private preferredVendorJoinField As VendorSearchRowBasic
        
        Private pricingJoinField As PricingSearchRowBasic
        
        Private shopperJoinField As CustomerSearchRowBasic
        
        ''' <summary>
        ''' TransactionSearchRowBasic is also the type of
        ''' AccountingTransactionSearchRow.transactionJoin.
        ''' </summary>
        Private transactionJoinField As TransactionSearchRowBasic
        
        ''' <summary>
        ''' Declared after transactionJoinField and before userNotesJoinField. The serializer writes
        ''' elements in declaration order, so moving this declaration changes the order of the
        ''' emitted XML.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        Private userNotesJoinField As NoteSearchRowBasic
        
        Private vendorJoinField As VendorSearchRowBasic
        
        ''' <summary>
        ''' Last member, so any customSearchJoin elements are written after every named join.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As ItemSearchRowBasic
            Get
                ' Returns whatever was last assigned or read from the XML, including Nothing.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountingBookRevRecScheduleJoin() As RevRecTemplateSearchRowBasic
            Get
                Return Me.accountingBookRevRecScheduleJoinField
            End Get
            Set
                Me.accountingBookRevRecScheduleJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property assemblyItemBillOfMaterialsJoin() As AssemblyItemBomSearchRowBasic
            Get
                Return Me.assemblyItemBillOfMaterialsJoinField
            End Get
            Set
                Me.assemblyItemBillOfMaterialsJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property binNumberJoin() As BinSearchRowBasic
            Get
                Return Me.binNumberJoinField
            End Get
            Set
                Me.binNumberJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property binOnHandJoin() As ItemBinNumberSearchRowBasic
            Get
                Return Me.binOnHandJoinField
            End Get
            Set
                Me.binOnHandJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property correlatedItemJoin() As ItemSearchRowBasic
            Get
                ' A Nothing result means no correlatedItemJoin element was present; it does not
                ' mean an empty item.
                Return Me.correlatedItemJoinField
            End Get
            Set
                Me.correlatedItemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property effectiveRevisionJoin() As ItemRevisionSearchRowBasic
            Get
                Return Me.effectiveRevisionJoinField
            End Get
            Set
                Me.effectiveRevisionJoinField = value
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
        Public Property hierarchyNodeJoin() As MerchandiseHierarchyNodeSearchRowBasic
            Get
                Return Me.hierarchyNodeJoinField
            End Get
            Set
                Me.hierarchyNodeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryDetailJoin() As InventoryDetailSearchRowBasic
            Get
                Return Me.inventoryDetailJoinField
            End Get
            Set
                Me.inventoryDetailJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryLocationJoin() As LocationSearchRowBasic
            Get
                Return Me.inventoryLocationJoinField
            End Get
            Set
                Me.inventoryLocationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryNumberJoin() As InventoryNumberSearchRowBasic
            Get
                Return Me.inventoryNumberJoinField
            End Get
            Set
                Me.inventoryNumberJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryNumberBinOnHandJoin() As InventoryNumberBinSearchRowBasic
            Get
                Return Me.inventoryNumberBinOnHandJoinField
            End Get
            Set
                Me.inventoryNumberBinOnHandJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memberItemJoin() As ItemSearchRowBasic
            Get
                Return Me.memberItemJoinField
            End Get
            Set
                Me.memberItemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property obsoleteRevisionJoin() As ItemRevisionSearchRowBasic
            Get
                ' Returns the obsolete-revision row only; the effective revision is read through
                ' effectiveRevisionJoin.
                Return Me.obsoleteRevisionJoinField
            End Get
            Set
                Me.obsoleteRevisionJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentJoin() As ItemSearchRowBasic
            Get
                Return Me.parentJoinField
            End Get
            Set
                ' Setting this does not touch memberItemJoin or correlatedItemJoin, even though
                ' they share a type.
                Me.parentJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property preferredLocationJoin() As LocationSearchRowBasic
            Get
                Return Me.preferredLocationJoinField
            End Get
            Set
                Me.preferredLocationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property preferredVendorJoin() As VendorSearchRowBasic
            Get
                Return Me.preferredVendorJoinField
            End Get
            Set
                ' Assigning Nothing here drops the preferredVendorJoin element but leaves
                ' vendorJoin in place.
                Me.preferredVendorJoinField = value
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
        Public Property shopperJoin() As CustomerSearchRowBasic
            Get
                Return Me.shopperJoinField
            End Get
            Set
                Me.shopperJoinField = value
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
        Public Property vendorJoin() As VendorSearchRowBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                ' Replaces the vendorJoin reference only.
                Me.vendorJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Returns the array the setter stored or the serializer built; callers must allow
                ' for Nothing before indexing it.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Any array is accepted, including one of zero length.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ClassificationSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Same shape as BinSearchRow, DepartmentSearchRow and AccountSearchRow: a basic row, a
        ''' userJoin and custom joins, with only the basic type differing.
        ''' ClassificationSearchRowBasic is also the type of TimeEntrySearchRow.classJoin.
        ''' </summary>
        Private basicField As ClassificationSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As ClassificationSearchRowBasic
            Get
                ' Plain field read; it does no lookup and has no fallback.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class DepartmentSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' DepartmentSearchRowBasic reappears as TimeEntrySearchRow.departmentJoin, so department
        ''' columns can come either from this row or from that join.
        ''' </summary>
        Private basicField As DepartmentSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As DepartmentSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' Stores the reference as given; two rows assigned the same object share later
                ' changes to it.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class AccountSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' AccountSearchRowBasic also types AccountingTransactionSearchRow.accountJoin.
        ''' </summary>
        Private basicField As AccountSearchRowBasic
        
        Private userJoinField As EmployeeSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As AccountSearchRowBasic
            Get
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
                ' Like the other customSearchJoin getters, it returns the backing array itself,
                ' not a copy.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' This class lives in the employees transactions namespace and has no customSearchJoin
        ''' array, unlike the rows above. A custom join element in its XML has no member to receive
        ''' it.
        ''' </summary>
        Private basicField As PaycheckSearchRowBasic
        
        ''' <summary>
        ''' The joined employee here is named employeeJoin, not userJoin as in the accounting rows,
        ''' so code reading employee data must use the name of the class it is working with.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' PayrollItemSearchRowBasic appears nowhere else in this namespace block, so payroll item
        ''' columns reach a caller only through this join.
        ''' </summary>
        Private payrollItemJoinField As PayrollItemSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As PaycheckSearchRowBasic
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
                ' Returns Nothing when the reply carried no employeeJoin element.
                Return Me.employeeJoinField
            End Get
            Set
                Me.employeeJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property payrollItemJoin() As PayrollItemSearchRowBasic
            Get
                Return Me.payrollItemJoinField
            End Get
            Set
                Me.payrollItemJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeSheetSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' TimeSheetSearchRowBasic is also the type of TimeEntrySearchRow.timeSheetJoin, and
        ''' TimeEntrySearchRowBasic types both timeEntryJoin here and TimeEntrySearchRow.basic.
        ''' Sheets and entries can therefore be read from either side with the same types.
        ''' </summary>
        Private basicField As TimeSheetSearchRowBasic
        
        Private employeeJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' The time bill join uses TimeBillSearchRowBasic, which is separate from the time entry
        ''' type two fields down.
        ''' </summary>
        Private timeBillJoinField As TimeBillSearchRowBasic
        
        Private timeEntryJoinField As TimeEntrySearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As TimeSheetSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' The basic row is set independently of the joins; none of the setters updates
                ' another field.
                Me.basicField = value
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
        Public Property timeBillJoin() As TimeBillSearchRowBasic
            Get
                Return Me.timeBillJoinField
            End Get
            Set
                Me.timeBillJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeEntryJoin() As TimeEntrySearchRowBasic
            Get
                ' Gives back the joined entry's columns in the same type TimeEntrySearchRow.basic
                ' uses.
                Return Me.timeEntryJoinField
            End Get
            Set
                Me.timeEntryJoinField = value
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeEntrySearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' The record's own time entry columns; the eighteen join fields below are each independent
        ''' and optional.
        ''' </summary>
        Private basicField As TimeEntrySearchRowBasic
        
        Private callJoinField As PhoneCallSearchRowBasic
        
        Private caseJoinField As SupportCaseSearchRowBasic
        
        ''' <summary>
        ''' Same type as ClassificationSearchRow.basic.
        ''' </summary>
        Private classJoinField As ClassificationSearchRowBasic
        
        Private customerJoinField As CustomerSearchRowBasic
        
        Private departmentJoinField As DepartmentSearchRowBasic
        
        ''' <summary>
        ''' Shares EmployeeSearchRowBasic with userJoinField further down. The element names
        ''' employeeJoin and userJoin keep the two apart, so one row can hold two different
        ''' employees.
        ''' </summary>
        Private employeeJoinField As EmployeeSearchRowBasic
        
        Private eventJoinField As CalendarEventSearchRowBasic
        
        ''' <summary>
        ''' ItemSearchRowBasic, the same type ItemSearchRow.basic uses.
        ''' </summary>
        Private itemJoinField As ItemSearchRowBasic
        
        Private jobJoinField As JobSearchRowBasic
        
        Private locationJoinField As LocationSearchRowBasic
        
        Private projectTaskJoinField As ProjectTaskSearchRowBasic
        
        Private projectTaskAssignmentJoinField As ProjectTaskAssignmentSearchRowBasic
        
        Private resourceAllocationJoinField As ResourceAllocationSearchRowBasic
        
        Private taskJoinField As TaskSearchRowBasic
        
        ''' <summary>
        ''' The reverse link to TimeSheetSearchRow, whose timeEntryJoin has this class's basic type.
        ''' </summary>
        Private timeSheetJoinField As TimeSheetSearchRowBasic
        
        ''' <summary>
        ''' Declared after timeSheetJoinField, so the serializer writes userJoin after timeSheetJoin
        ''' and before vendorJoin.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        Private vendorJoinField As VendorSearchRowBasic
        
        Private customSearchJoinField() As CustomSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As TimeEntrySearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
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
        Public Property caseJoin() As SupportCaseSearchRowBasic
            Get
                Return Me.caseJoinField
            End Get
            Set
                Me.caseJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property classJoin() As ClassificationSearchRowBasic
            Get
                ' Returns the classification columns read from the classJoin element, or Nothing
                ' if there were none.
                Return Me.classJoinField
            End Get
            Set
                Me.classJoinField = value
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
        Public Property departmentJoin() As DepartmentSearchRowBasic
            Get
                Return Me.departmentJoinField
            End Get
            Set
                Me.departmentJoinField = value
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
        Public Property eventJoin() As CalendarEventSearchRowBasic
            Get
                Return Me.eventJoinField
            End Get
            Set
                Me.eventJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                ' Assigning an ItemSearchRowBasic from another row shares that object rather than
                ' copying it.
                Me.itemJoinField = value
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
        Public Property locationJoin() As LocationSearchRowBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property projectTaskJoin() As ProjectTaskSearchRowBasic
            Get
                Return Me.projectTaskJoinField
            End Get
            Set
                Me.projectTaskJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property projectTaskAssignmentJoin() As ProjectTaskAssignmentSearchRowBasic
            Get
                Return Me.projectTaskAssignmentJoinField
            End Get
            Set
                Me.projectTaskAssignmentJoinField = value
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
        Public Property taskJoin() As TaskSearchRowBasic
            Get
                Return Me.taskJoinField
            End Get
            Set
                Me.taskJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeSheetJoin() As TimeSheetSearchRowBasic
            Get
                Return Me.timeSheetJoinField
            End Get
            Set
                Me.timeSheetJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                ' Setting userJoin leaves employeeJoin untouched even though both have the same
                ' type.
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
                ' This row's custom joins come after all eighteen named joins in the XML because
                ' of declaration order.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class UsageSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Usage rows are in the sales transactions namespace and have no customSearchJoin array,
        ''' so custom join elements find no member here.
        ''' </summary>
        Private basicField As UsageSearchRowBasic
        
        Private chargeJoinField As ChargeSearchRowBasic
        
        Private customerJoinField As CustomerSearchRowBasic
        
        ''' <summary>
        ''' Shares ItemSearchRowBasic with subscriptionPlanJoinField. Item columns and subscription
        ''' plan columns are told apart only by the itemJoin and subscriptionPlanJoin element names.
        ''' </summary>
        Private itemJoinField As ItemSearchRowBasic
        
        ''' <summary>
        ''' A subscription plan is read with the item column type, so any code that handles item
        ''' rows can take this value.
        ''' </summary>
        Private subscriptionPlanJoinField As ItemSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As UsageSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                ' No check links the basic row to the joins; a row may hold joins with no basic
                ' row.
                Me.basicField = value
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
        Public Property customerJoin() As CustomerSearchRowBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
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
        Public Property subscriptionPlanJoin() As ItemSearchRowBasic
            Get
                Return Me.subscriptionPlanJoinField
            End Get
            Set
                ' Stores the plan row only; itemJoin keeps its own value.
                Me.subscriptionPlanJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class AccountingTransactionSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Accounting transaction rows are in the sales transactions namespace and keep a basic row
        ''' plus three joins, with no custom join array.
        ''' </summary>
        Private basicField As AccountingTransactionSearchRowBasic
        
        Private accountJoinField As AccountSearchRowBasic
        
        ''' <summary>
        ''' Typed RevRecScheduleSearchRowBasic, while ItemSearchRow.accountingBookRevRecScheduleJoin
        ''' uses RevRecTemplateSearchRowBasic, so schedule values from the two rows are not
        ''' interchangeable.
        ''' </summary>
        Private revRecScheduleJoinField As RevRecScheduleSearchRowBasic
        
        ''' <summary>
        ''' Same TransactionSearchRowBasic type as ItemSearchRow.transactionJoin.
        ''' </summary>
        Private transactionJoinField As TransactionSearchRowBasic
        
        '''<remarks/>
        Public Property basic() As AccountingTransactionSearchRowBasic
            Get
                ' Returns Nothing when no basic element was read or assigned.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountJoin() As AccountSearchRowBasic
            Get
                Return Me.accountJoinField
            End Get
            Set
                ' The account row stored here has the same type as AccountSearchRow.basic.
                Me.accountJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecScheduleJoin() As RevRecScheduleSearchRowBasic
            Get
                Return Me.revRecScheduleJoinField
            End Get
            Set
                Me.revRecScheduleJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                ' Last setter in the block; like the rest, it overwrites the reference and does
                ' nothing else.
                Me.transactionJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
