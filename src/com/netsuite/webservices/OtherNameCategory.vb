' Holds a simple named category record, with an inactive flag and internal and external id
' attributes, for XML serialization. The properties are direct field accessors. isInactive is
' written only when isInactiveSpecified is True, and the strings are skipped while Nothing.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    ''' <summary>
    ''' Derives from Record in the lists namespace.
    ''' </summary>
    <Serializable(), _
     DebuggerStepThrough(), _
     GeneratedCode("System.Xml", "4.8.4084.0"), _
     DesignerCategory("code"), _
     XmlType(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Class OtherNameCategory
        Inherits Record
        Private nameField As String
        ''' <summary>
        ''' A Boolean, so without its flag a False value could not be told apart from an unset one.
        ''' </summary>
        Private isInactiveField As Boolean
        Private isInactiveFieldSpecified As Boolean
        Private internalIdField As String
        Private externalIdField As String
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal value As String)
                Me.nameField = value
            End Set
        End Property
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set(ByVal value As Boolean)
                Me.isInactiveField = value
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore hides the flag, and XmlSerializer sets it True when it reads an isInactive
        ''' element; for example, isInactive = True with this left False writes no isInactive
        ''' element.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' Both ids are written as attributes of the record element.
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
