' Defines the result-row shapes for record searches, one class per record kind, each extending
' SearchRow. Every row holds a basic block with the record's own columns, and most add join blocks
' carrying columns from related records; some also carry a customSearchJoin array. The classes
' hold data only: XML serialization fills them by matching element names to the public property
' names and writes them back the same way, and no member reads, checks or links another. Every
' backing field starts as Nothing, and a block whose element is absent from the XML stays Nothing,
' so callers must test each block before reading it.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' Result row for cost category searches, pairing the category's own columns with account and
    ''' transaction join blocks. Serializable lets runtime serialization capture the private fields,
    ''' while XmlSerializer works through the public properties instead. The XmlType namespace is
    ''' the schema namespace the serializer ties to this type. DebuggerStepThrough makes the
    ''' debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class CostCategorySearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it stays Nothing until a setter or the deserializer assigns it.
        ''' </summary>
        Private basicField As CostCategorySearchRowBasic

        ''' <summary>
        ''' Holds the joined account columns; it is Nothing when the row carries no account join
        ''' element.
        ''' </summary>
        Private accountJoinField As AccountSearchRowBasic

        Private transactionJoinField As TransactionSearchRowBasic

        ''' <summary>
        ''' XmlSerializer maps this public read/write property to an element named basic. Renaming
        ''' the property renames the element, so incoming basic elements would no longer match and
        ''' the block would stay Nothing.
        ''' </summary>
        Public Property basic() As CostCategorySearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer writes members in declaration order, so moving this property above basic
        ''' would change the order of elements in the output.
        ''' </summary>
        Public Property accountJoin() As AccountSearchRowBasic
            Get
                Return Me.accountJoinField
            End Get
            Set
                Me.accountJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter and setter pass the stored reference through unchanged; the row does not copy
        ''' or validate the block.
        ''' </summary>
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for fair value price searches. Besides the basic block and an item join, it
    ''' carries a customSearchJoin array, so one row can hold any number of custom join blocks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class FairValuePriceSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As FairValuePriceSearchRowBasic

        ''' <summary>
        ''' Joined item columns, or Nothing when no item join element is present.
        ''' </summary>
        Private itemJoinField As ItemSearchRowBasic

        ''' <summary>
        ''' Array of custom join blocks; it starts as Nothing rather than as an empty array, so
        ''' callers must test for Nothing before reading Length.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic

        Public Property basic() As FairValuePriceSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement with an explicit name flattens the array: each item is written as its own
        ''' customSearchJoin element directly under the row, with no wrapper element. For example,
        ''' an array of two blocks becomes two sibling customSearchJoin elements, and two such
        ''' siblings in the input become a two-item array. Removing the attribute would make the
        ''' serializer expect a wrapper element instead.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Returns the stored array itself, so changing an element through the result
                ' changes this row.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Stores the caller's array without copying it, so later changes the caller makes
                ' to that array show up in this row.
                Me.customSearchJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for item account mapping searches. It has seven single join blocks plus a
    ''' customSearchJoin array. Two joins share the AccountSearchRowBasic type, so only the element
    ''' name tells them apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ItemAccountMappingSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic, with the mapping's own columns; it is Nothing until assigned.
        ''' </summary>
        Private basicField As ItemAccountMappingSearchRowBasic

        ''' <summary>
        ''' Joined classification columns, exposed as classJoin.
        ''' </summary>
        Private classJoinField As ClassificationSearchRowBasic

        ''' <summary>
        ''' Joined department columns; Nothing when the row has no department join element.
        ''' </summary>
        Private departmentJoinField As DepartmentSearchRowBasic

        ''' <summary>
        ''' Same type as sourceAccountJoinField; only the property name decides which XML element
        ''' fills this field.
        ''' </summary>
        Private destinationAccountJoinField As AccountSearchRowBasic

        ''' <summary>
        ''' Joined location columns; Nothing when absent.
        ''' </summary>
        Private locationJoinField As LocationSearchRowBasic

        ''' <summary>
        ''' Same type as destinationAccountJoinField, so code holding an AccountSearchRowBasic
        ''' cannot tell which of the two accounts it came from without knowing which property
        ''' supplied it.
        ''' </summary>
        Private sourceAccountJoinField As AccountSearchRowBasic

        ''' <summary>
        ''' Joined subsidiary columns; Nothing when absent.
        ''' </summary>
        Private subsidiaryJoinField As SubsidiarySearchRowBasic

        ''' <summary>
        ''' Custom join blocks; Nothing until assigned or until customSearchJoin elements are read.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element; an instance of ItemAccountMappingSearchRowBasic is expected,
        ''' not a shared base type.
        ''' </summary>
        Public Property basic() As ItemAccountMappingSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        ''' <summary>
        ''' The property name is classJoin while the type is ClassificationSearchRowBasic; the
        ''' element name comes from the property, so the XML uses classJoin.
        ''' </summary>
        Public Property classJoin() As ClassificationSearchRowBasic
            Get
                Return Me.classJoinField
            End Get
            Set
                Me.classJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain pass-through to departmentJoinField; no check on assignment.
        ''' </summary>
        Public Property departmentJoin() As DepartmentSearchRowBasic
            Get
                Return Me.departmentJoinField
            End Get
            Set
                Me.departmentJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' The element name destinationAccountJoin is all that separates this block from
        ''' sourceAccountJoin. Swapping the two property names would silently swap which account
        ''' lands in each field, with no error.
        ''' </summary>
        Public Property destinationAccountJoin() As AccountSearchRowBasic
            Get
                Return Me.destinationAccountJoinField
            End Get
            Set
                Me.destinationAccountJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Pass-through to locationJoinField.
        ''' </summary>
        Public Property locationJoin() As LocationSearchRowBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Filled from the sourceAccountJoin element; see destinationAccountJoin for why the two
        ''' must not be swapped.
        ''' </summary>
        Public Property sourceAccountJoin() As AccountSearchRowBasic
            Get
                Return Me.sourceAccountJoinField
            End Get
            Set
                Me.sourceAccountJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Pass-through to subsidiaryJoinField.
        ''' </summary>
        Public Property subsidiaryJoin() As SubsidiarySearchRowBasic
            Get
                Return Me.subsidiaryJoinField
            End Get
            Set
                Me.subsidiaryJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Flattened array, as in the other rows: each custom join block is its own
        ''' customSearchJoin element under the row.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for global account mapping searches. Its join layout matches
    ''' ItemAccountMappingSearchRow, but the basic type differs and the two classes share only
    ''' SearchRow, so code that handles both needs separate branches or a cast per class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class GlobalAccountMappingSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As GlobalAccountMappingSearchRowBasic

        ''' <summary>
        ''' Joined classification columns, exposed as classJoin.
        ''' </summary>
        Private classJoinField As ClassificationSearchRowBasic

        Private departmentJoinField As DepartmentSearchRowBasic

        ''' <summary>
        ''' Destination account columns; the same type as sourceAccountJoinField.
        ''' </summary>
        Private destinationAccountJoinField As AccountSearchRowBasic

        Private locationJoinField As LocationSearchRowBasic

        ''' <summary>
        ''' Source account columns; only the element name sourceAccountJoin routes data here.
        ''' </summary>
        Private sourceAccountJoinField As AccountSearchRowBasic

        Private subsidiaryJoinField As SubsidiarySearchRowBasic

        ''' <summary>
        ''' Custom join blocks; Nothing rather than empty when none have been set.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element with the GlobalAccountMappingSearchRowBasic columns.
        ''' </summary>
        Public Property basic() As GlobalAccountMappingSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property classJoin() As ClassificationSearchRowBasic
            Get
                Return Me.classJoinField
            End Get
            Set
                Me.classJoinField = Value
            End Set
        End Property

        Public Property departmentJoin() As DepartmentSearchRowBasic
            Get
                Return Me.departmentJoinField
            End Get
            Set
                Me.departmentJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Filled only from destinationAccountJoin elements; a source account element never reaches
        ''' this property.
        ''' </summary>
        Public Property destinationAccountJoin() As AccountSearchRowBasic
            Get
                Return Me.destinationAccountJoinField
            End Get
            Set
                Me.destinationAccountJoinField = Value
            End Set
        End Property

        Public Property locationJoin() As LocationSearchRowBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Counterpart of destinationAccountJoin; same type, different element name.
        ''' </summary>
        Public Property sourceAccountJoin() As AccountSearchRowBasic
            Get
                Return Me.sourceAccountJoinField
            End Get
            Set
                Me.sourceAccountJoinField = Value
            End Set
        End Property

        Public Property subsidiaryJoin() As SubsidiarySearchRowBasic
            Get
                Return Me.subsidiaryJoinField
            End Get
            Set
                Me.subsidiaryJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Each array item becomes a separate customSearchJoin element with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for billing schedule searches. It has no join blocks, so basic is its only
    ''' content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class BillingScheduleSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' The row's only data field; if it is Nothing, the row carries no columns.
        ''' </summary>
        Private basicField As BillingScheduleSearchRowBasic

        ''' <summary>
        ''' Reading a row without a basic element yields Nothing here, not an empty block.
        ''' </summary>
        Public Property basic() As BillingScheduleSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for item revision searches, combining the revision's columns with an item join
    ''' and a user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ItemRevisionSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As ItemRevisionSearchRowBasic

        ''' <summary>
        ''' Joined item columns; Nothing when absent.
        ''' </summary>
        Private itemJoinField As ItemSearchRowBasic

        ''' <summary>
        ''' The join is named user, but its type is EmployeeSearchRowBasic, so its columns use the
        ''' employee row shape.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic

        Public Property basic() As ItemRevisionSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Maps to the userJoin element and yields an EmployeeSearchRowBasic.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for currency rate searches: basic columns plus a user join of the employee row
    ''' shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class CurrencyRateSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As CurrencyRateSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        Public Property basic() As CurrencyRateSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        ''' <summary>
        ''' Joined columns for the related user, in the employee row shape; Nothing when absent.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for customer message searches: basic columns plus an employee-shaped user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class CustomerMessageSearchRow
        Inherits SearchRow

        Private basicField As CustomerMessageSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element; Nothing when the response omits it.
        ''' </summary>
        Public Property basic() As CustomerMessageSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for other name category searches, with the same basic and user join layout as the
    ''' rows around it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class OtherNameCategorySearchRow
        Inherits SearchRow

        Private basicField As OtherNameCategorySearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Pass-through to basicField; the row performs no checks.
        ''' </summary>
        Public Property basic() As OtherNameCategorySearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for nexus searches: basic columns and an employee-shaped user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class NexusSearchRow
        Inherits SearchRow

        Private basicField As NexusSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element with NexusSearchRowBasic columns.
        ''' </summary>
        Public Property basic() As NexusSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for RevRecTemplate searches, with basic columns plus a user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class RevRecTemplateSearchRow
        Inherits SearchRow

        Private basicField As RevRecTemplateSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element; Nothing when it is absent.
        ''' </summary>
        Public Property basic() As RevRecTemplateSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for RevRecSchedule searches and the widest join set among the basic-plus-user
    ''' rows. Two joins share TransactionSearchRowBasic, so appliedToTransactionJoin and
    ''' transactionJoin differ only by element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class RevRecScheduleSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As RevRecScheduleSearchRowBasic

        ''' <summary>
        ''' Same type as transactionJoinField; it is filled only from appliedToTransactionJoin
        ''' elements.
        ''' </summary>
        Private appliedToTransactionJoinField As TransactionSearchRowBasic

        ''' <summary>
        ''' Joined customer columns; Nothing when absent.
        ''' </summary>
        Private customerJoinField As CustomerSearchRowBasic

        ''' <summary>
        ''' Joined item columns; Nothing when absent.
        ''' </summary>
        Private itemJoinField As ItemSearchRowBasic

        ''' <summary>
        ''' Same type as appliedToTransactionJoinField, so these two must not be confused when
        ''' reading transaction columns off a row.
        ''' </summary>
        Private transactionJoinField As TransactionSearchRowBasic

        ''' <summary>
        ''' Employee-shaped user join.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic

        Public Property basic() As RevRecScheduleSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        ''' <summary>
        ''' Swapping this property's name with transactionJoin would route each transaction block
        ''' into the other field, with no error.
        ''' </summary>
        Public Property appliedToTransactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.appliedToTransactionJoinField
            End Get
            Set
                Me.appliedToTransactionJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Pass-through to customerJoinField.
        ''' </summary>
        Public Property customerJoin() As CustomerSearchRowBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Pass-through to itemJoinField.
        ''' </summary>
        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Filled from the transactionJoin element; distinct from appliedToTransactionJoin despite
        ''' the shared type.
        ''' </summary>
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Pass-through to userJoinField.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for inventory number searches: basic columns, item and user joins, and a
    ''' flattened customSearchJoin array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class InventoryNumberSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As InventoryNumberSearchRowBasic

        ''' <summary>
        ''' Joined item columns; Nothing when absent.
        ''' </summary>
        Private itemJoinField As ItemSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Custom join blocks; Nothing until assigned.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic

        Public Property basic() As InventoryNumberSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property itemJoin() As ItemSearchRowBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Each array item becomes its own customSearchJoin element; an array that is Nothing
        ''' writes no such elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for pricing group searches: basic columns plus an employee-shaped user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class PricingGroupSearchRow
        Inherits SearchRow

        Private basicField As PricingGroupSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element with PricingGroupSearchRowBasic columns.
        ''' </summary>
        Public Property basic() As PricingGroupSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for units type searches, with the shared basic and user join layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class UnitsTypeSearchRow
        Inherits SearchRow

        Private basicField As UnitsTypeSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Pass-through to basicField; Nothing until assigned.
        ''' </summary>
        Public Property basic() As UnitsTypeSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for win/loss reason searches: basic columns plus a user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class WinLossReasonSearchRow
        Inherits SearchRow

        Private basicField As WinLossReasonSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element; Nothing when it is absent.
        ''' </summary>
        Public Property basic() As WinLossReasonSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for vendor category searches, with the shared basic and user join layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class VendorCategorySearchRow
        Inherits SearchRow

        Private basicField As VendorCategorySearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Pass-through to basicField.
        ''' </summary>
        Public Property basic() As VendorCategorySearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for term searches: basic columns plus an employee-shaped user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class TermSearchRow
        Inherits SearchRow

        Private basicField As TermSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element with TermSearchRowBasic columns.
        ''' </summary>
        Public Property basic() As TermSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for sales role searches, with the shared basic and user join layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class SalesRoleSearchRow
        Inherits SearchRow

        Private basicField As SalesRoleSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Pass-through to basicField; Nothing until assigned.
        ''' </summary>
        Public Property basic() As SalesRoleSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for price level searches: basic columns plus a user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class PriceLevelSearchRow
        Inherits SearchRow

        Private basicField As PriceLevelSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element with PriceLevelSearchRowBasic columns.
        ''' </summary>
        Public Property basic() As PriceLevelSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for payment method searches, with the shared basic and user join layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class PaymentMethodSearchRow
        Inherits SearchRow

        Private basicField As PaymentMethodSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Pass-through to basicField.
        ''' </summary>
        Public Property basic() As PaymentMethodSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for partner category searches: basic columns plus an employee-shaped user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class PartnerCategorySearchRow
        Inherits SearchRow

        Private basicField As PartnerCategorySearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element; Nothing when it is absent.
        ''' </summary>
        Public Property basic() As PartnerCategorySearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for note type searches, with the shared basic and user join layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class NoteTypeSearchRow
        Inherits SearchRow

        Private basicField As NoteTypeSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Pass-through to basicField; Nothing until assigned.
        ''' </summary>
        Public Property basic() As NoteTypeSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for expense category searches. Unlike the other category rows here, it adds a
    ''' flattened customSearchJoin array to the basic block and user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ExpenseCategorySearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As ExpenseCategorySearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Custom join blocks; Nothing rather than empty when none are present.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic

        Public Property basic() As ExpenseCategorySearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Each array item is written as a separate customSearchJoin element under the row, with no
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for customer category searches: basic columns plus an employee-shaped user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class CustomerCategorySearchRow
        Inherits SearchRow

        Private basicField As CustomerCategorySearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element with CustomerCategorySearchRowBasic columns.
        ''' </summary>
        Public Property basic() As CustomerCategorySearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for contact role searches, with the shared basic and user join layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ContactRoleSearchRow
        Inherits SearchRow

        Private basicField As ContactRoleSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Pass-through to basicField.
        ''' </summary>
        Public Property basic() As ContactRoleSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for contact category searches: basic columns plus a user join.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class ContactCategorySearchRow
        Inherits SearchRow

        Private basicField As ContactCategorySearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Maps to the basic element; Nothing when it is absent.
        ''' </summary>
        Public Property basic() As ContactCategorySearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for accounting period searches. Beside the employee-shaped user join, it carries
    ''' a userNotes join in the NoteSearchRowBasic shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class AccountingPeriodSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As AccountingPeriodSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Joined note columns, filled from the userNotesJoin element; Nothing when absent.
        ''' </summary>
        Private userNotesJoinField As NoteSearchRowBasic

        Public Property basic() As AccountingPeriodSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Maps to the userNotesJoin element and yields NoteSearchRowBasic columns, not employee
        ''' columns.
        ''' </summary>
        Public Property userNotesJoin() As NoteSearchRowBasic
            Get
                Return Me.userNotesJoinField
            End Get
            Set
                ' Visual Basic identifiers are case-insensitive, so lowercase value is the
                ' setter's implicit parameter, just like Value in the other setters.
                Me.userNotesJoinField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for gift certificate searches: basic columns, an employee-shaped user join, and a
    ''' flattened customSearchJoin array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class GiftCertificateSearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As GiftCertificateSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Custom join blocks; Nothing until assigned.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic

        Public Property basic() As GiftCertificateSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Flattened array: one customSearchJoin element per item, placed directly under the row.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result row for subsidiary searches. Three joins share AddressSearchRowBasic (address, return
    ''' address and shipping address), so the element name alone decides which address block fills
    ''' which field. It also carries an account join, a user join and a customSearchJoin array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
        System.SerializableAttribute(),
        System.Diagnostics.DebuggerStepThroughAttribute(),
        System.ComponentModel.DesignerCategoryAttribute("code"),
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>
    Public Class SubsidiarySearchRow
        Inherits SearchRow

        ''' <summary>
        ''' Backing store for basic; it is Nothing until assigned.
        ''' </summary>
        Private basicField As SubsidiarySearchRowBasic

        ''' <summary>
        ''' First of three AddressSearchRowBasic fields; it is filled only from addressJoin
        ''' elements.
        ''' </summary>
        Private addressJoinField As AddressSearchRowBasic

        ''' <summary>
        ''' Joined account columns, filled from the defaultAdvanceToApplyAccountJoin element.
        ''' </summary>
        Private defaultAdvanceToApplyAccountJoinField As AccountSearchRowBasic

        ''' <summary>
        ''' Second address field; it is filled only from returnAddressJoin elements.
        ''' </summary>
        Private returnAddressJoinField As AddressSearchRowBasic

        ''' <summary>
        ''' Third address field; it is filled only from shippingAddressJoin elements.
        ''' </summary>
        Private shippingAddressJoinField As AddressSearchRowBasic

        Private userJoinField As EmployeeSearchRowBasic

        ''' <summary>
        ''' Custom join blocks; Nothing rather than empty when none are present.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic

        Public Property basic() As SubsidiarySearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = Value
            End Set
        End Property

        ''' <summary>
        ''' Renaming this property or either of the other two address properties would reroute
        ''' address blocks between fields with no error, because all three share a type.
        ''' </summary>
        Public Property addressJoin() As AddressSearchRowBasic
            Get
                Return Me.addressJoinField
            End Get
            Set
                Me.addressJoinField = Value
            End Set
        End Property

        Public Property defaultAdvanceToApplyAccountJoin() As AccountSearchRowBasic
            Get
                Return Me.defaultAdvanceToApplyAccountJoinField
            End Get
            Set
                Me.defaultAdvanceToApplyAccountJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Maps to the returnAddressJoin element; distinct from addressJoin and shippingAddressJoin
        ''' despite the shared type.
        ''' </summary>
        Public Property returnAddressJoin() As AddressSearchRowBasic
            Get
                Return Me.returnAddressJoinField
            End Get
            Set
                Me.returnAddressJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Maps to the shippingAddressJoin element.
        ''' </summary>
        Public Property shippingAddressJoin() As AddressSearchRowBasic
            Get
                Return Me.shippingAddressJoinField
            End Get
            Set
                Me.shippingAddressJoinField = Value
            End Set
        End Property

        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = Value
            End Set
        End Property

        ''' <summary>
        ''' Each array item becomes a separate customSearchJoin element; the property's getter and
        ''' setter pass the array reference through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = Value
            End Set
        End Property
    End Class

End Namespace
