' Wraps the member rows of an item group as repeated itemMember elements, with a replaceAll
' attribute whose default is True.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    <Serializable(), _
     DebuggerStepThrough(), _
     GeneratedCode("System.Xml", "4.8.4084.0"), _
     DesignerCategory("code"), _
     XmlType(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Class ItemMemberList
        Private itemMemberField() As ItemMember
        ''' <summary>
        ''' Each array entry becomes an itemMember element directly under the list element; a
        ''' Nothing array writes no rows.
        ''' </summary>
        <XmlElementAttribute("itemMember")> _
        Public Property itemMember() As ItemMember()
            Get
                Return Me.itemMemberField
            End Get
            Set(ByVal value As ItemMember())
                Me.itemMemberField = value
            End Set
        End Property
#Region "replaceAll"
        ''' <summary>
        ''' Starts True to match DefaultValue(True).
        ''' </summary>
        Private replaceAllField As Boolean = True

        ''' <summary>
        ''' Written only when False, since XmlSerializer skips an attribute that equals its
        ''' DefaultValue.
        ''' </summary>
        <XmlAttributeAttribute(), DefaultValue(True)> _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set(ByVal value As Boolean)
                Me.replaceAllField = value
            End Set
        End Property
#End Region
    End Class

End Namespace
