' Holds one hierarchy-version row for an item group: an inclusion flag, the version and node
' references, and a start and end date. It has no base class and no id attributes, and its rows
' appear inside ItemGroupHierarchyVersionsList. Each value-typed member has a Specified flag that
' decides whether it is written, and the references are skipped while Nothing.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    ''' <summary>
    ''' A plain serializable type in the lists namespace.
    ''' </summary>
    <Serializable(), _
     DebuggerStepThrough(), _
     GeneratedCode("System.Xml", "4.8.4084.0"), _
     DesignerCategory("code"), _
     XmlType(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Class ItemGroupHierarchyVersions
        ''' <summary>
        ''' isIncluded is Boolean, so False and unset can be told apart only by
        ''' isIncludedFieldSpecified.
        ''' </summary>
        Private isIncludedField As Boolean
        Private isIncludedFieldSpecified As Boolean
        Private hierarchyVersionField As RecordRef
        ''' <summary>
        ''' Each date is sent according to its own flag, so a row can carry a start without an end.
        ''' </summary>
        Private startDateField As Date
        Private startDateFieldSpecified As Boolean
        Private endDateField As Date
        Private endDateFieldSpecified As Boolean
        Private hierarchyNodeField As RecordRef
        Public Property isIncluded() As Boolean
            Get
                Return Me.isIncludedField
            End Get
            Set(ByVal value As Boolean)
                Me.isIncludedField = value
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML; XmlSerializer sets it True when it reads an
        ''' isIncluded element.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property isIncludedSpecified() As Boolean
            Get
                Return Me.isIncludedFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.isIncludedFieldSpecified = value
            End Set
        End Property
        Public Property hierarchyVersion() As RecordRef
            Get
                Return Me.hierarchyVersionField
            End Get
            Set(ByVal value As RecordRef)
                Me.hierarchyVersionField = value
            End Set
        End Property
        Public Property startDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set(ByVal value As Date)
                Me.startDateField = value
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property startDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.startDateFieldSpecified = value
            End Set
        End Property
        Public Property endDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set(ByVal value As Date)
                Me.endDateField = value
            End Set
        End Property
        ''' <summary>
        ''' For example, startDateSpecified True with endDateSpecified False writes only the
        ''' startDate element.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property endDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.endDateFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' The node reference is omitted while Nothing, independently of hierarchyVersion.
        ''' </summary>
        Public Property hierarchyNode() As RecordRef
            Get
                Return Me.hierarchyNodeField
            End Get
            Set(ByVal value As RecordRef)
                Me.hierarchyNodeField = value
            End Set
        End Property
    End Class
End Namespace
