' Wraps an item's translation entries as repeated translation elements, with a replaceAll
' attribute that defaults to True.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    <Serializable(), _
     DebuggerStepThrough(), _
     GeneratedCode("System.Xml", "4.8.4084.0"), _
     DesignerCategory("code"), _
     XmlType(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Class TranslationList
        Private translationField() As Translation
        ''' <summary>
        ''' No per-entry wrapper: each Translation becomes a translation element directly inside the
        ''' list element, and a Nothing array writes none.
        ''' </summary>
        <XmlElementAttribute("translation")> _
        Public Property translation() As Translation()
            Get
                Return Me.translationField
            End Get
            Set(ByVal value As Translation())
                Me.translationField = value
            End Set
        End Property
#Region "replaceAll"
        ''' <summary>
        ''' Starts True, so it equals DefaultValue(True) until it is changed.
        ''' </summary>
        Private replaceAllField As Boolean = True

        ''' <summary>
        ''' XmlSerializer omits the attribute while it is True and writes it only when it is False.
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
