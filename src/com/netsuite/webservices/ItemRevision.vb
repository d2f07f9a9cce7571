' Holds an item revision record: the item it belongs to, a name, effective and obsolete dates, a
' memo, an inactive flag, and internal and external ids as attributes. All properties read and
' write their private fields directly. The two dates and the inactive Boolean each have a
' Specified flag that must be True for XmlSerializer to write them. The item reference and the
' strings are left out when Nothing.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    ''' <summary>
    ''' Derives from Record and is typed in the lists namespace.
    ''' </summary>
    <Serializable(), _
     DebuggerStepThrough(), _
     GeneratedCode("System.Xml", "4.8.4084.0"), _
     DesignerCategory("code"), _
     XmlType(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Class ItemRevision
        Inherits Record
        ''' <summary>
        ''' Reference to the item this revision belongs to, omitted while Nothing.
        ''' </summary>
        Private itemField As RecordRef
        Private nameField As String
        ''' <summary>
        ''' An unset Date field holds the minimum Date value, so the flags, not the value, decide
        ''' whether a date is sent.
        ''' </summary>
        Private effectiveDateField As Date
        Private effectiveDateFieldSpecified As Boolean
        Private obsoleteDateField As Date
        Private obsoleteDateFieldSpecified As Boolean
        Private memoField As String
        ''' <summary>
        ''' Named inactive here, where the other records use isInactive; the XML element follows the
        ''' property name, so renaming the property would change the element.
        ''' </summary>
        Private inactiveField As Boolean
        Private inactiveFieldSpecified As Boolean
        Private internalIdField As String
        Private externalIdField As String
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As RecordRef)
                Me.itemField = value
            End Set
        End Property
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal value As String)
                Me.nameField = value
            End Set
        End Property
        Public Property effectiveDate() As Date
            Get
                Return Me.effectiveDateField
            End Get
            Set(ByVal value As Date)
                Me.effectiveDateField = value
            End Set
        End Property
        ''' <summary>
        ''' For example, with effectiveDate set but this flag left False, the record is written with
        ''' no effectiveDate element.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property effectiveDateSpecified() As Boolean
            Get
                Return Me.effectiveDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.effectiveDateFieldSpecified = value
            End Set
        End Property
        Public Property obsoleteDate() As Date
            Get
                Return Me.obsoleteDateField
            End Get
            Set(ByVal value As Date)
                Me.obsoleteDateField = value
            End Set
        End Property
        ''' <summary>
        ''' Set independently of effectiveDateSpecified, so a revision can carry either date alone.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property obsoleteDateSpecified() As Boolean
            Get
                Return Me.obsoleteDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.obsoleteDateFieldSpecified = value
            End Set
        End Property
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As String)
                Me.memoField = value
            End Set
        End Property
        Public Property inactive() As Boolean
            Get
                Return Me.inactiveField
            End Get
            Set(ByVal value As Boolean)
                Me.inactiveField = value
            End Set
        End Property
        ''' <summary>
        ''' XmlSerializer checks this before writing inactive, and sets it True when it reads an
        ''' inactive element.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property inactiveSpecified() As Boolean
            Get
                Return Me.inactiveFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.inactiveFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' Written as an attribute of the record element, and left out while Nothing.
        ''' </summary>
        <XmlAttributeAttribute()> _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set(ByVal value As String)
                Me.internalIdField = value
            End Set
        End Property
        <XmlAttributeAttribute()> _
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set(ByVal value As String)
                Me.externalIdField = value
            End Set
        End Property
    End Class
End Namespace
