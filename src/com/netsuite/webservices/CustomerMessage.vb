' Carries a customer message record for XML serialization: a name, a description, preferred and
' inactive flags, and internal and external ids. Every property just reads or writes its backing
' field. Each of the two Boolean members has a Specified companion, because False is a real value
' and the flag is the only way to tell "send False" from "send nothing". Both ids go out as
' attributes.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' Placed in the lists namespace by XmlType and derived from Record.
    ''' </summary>
    <Serializable(), _
     DebuggerStepThrough(), _
     GeneratedCode("System.Xml", "4.8.4084.0"), _
     DesignerCategory("code"), _
     XmlType(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Class CustomerMessage
        Inherits Record
        Private nameField As String
        Private descriptionField As String
        ''' <summary>
        ''' Backing value for preferred, which appears in the output only while
        ''' preferredFieldSpecified is True.
        ''' </summary>
        Private preferredField As Boolean
        Private preferredFieldSpecified As Boolean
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
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(ByVal value As String)
                Me.descriptionField = value
            End Set
        End Property
        Public Property preferred() As Boolean
            Get
                Return Me.preferredField
            End Get
            Set(ByVal value As Boolean)
                Me.preferredField = value
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML, but XmlSerializer consults it: setting
        ''' preferred = False without setting this to True sends no preferred element at all.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property preferredSpecified() As Boolean
            Get
                Return Me.preferredFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.preferredFieldSpecified = value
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
        ''' Same pairing for isInactive; on reading, XmlSerializer sets this True only when an
        ''' isInactive element was present.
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
        ''' Either id may be Nothing, in which case that attribute is left off the record element.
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
