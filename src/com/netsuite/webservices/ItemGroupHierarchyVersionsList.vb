' Wraps the array of hierarchy-version rows sent with an item group, together with a replaceAll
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
    Public Class ItemGroupHierarchyVersionsList
        Private itemGroupHierarchyVersionsField() As ItemGroupHierarchyVersions
        ''' <summary>
        ''' XmlElement on an array writes each row as a sibling itemGroupHierarchyVersions element
        ''' with no extra wrapper; Nothing writes no rows.
        ''' </summary>
        <XmlElementAttribute("itemGroupHierarchyVersions")> _
        Public Property itemGroupHierarchyVersions() As ItemGroupHierarchyVersions()
            Get
                Return Me.itemGroupHierarchyVersionsField
            End Get
            Set(ByVal value As ItemGroupHierarchyVersions())
                Me.itemGroupHierarchyVersionsField = value
            End Set
        End Property
#Region "replaceAll"
        ''' <summary>
        ''' Initialised to True so that a fresh list matches DefaultValue(True).
        ''' </summary>
        Private replaceAllField As Boolean = True

        ''' <summary>
        ''' XmlSerializer omits the attribute while it equals the default True, and writes it only
        ''' after it is set to False; on reading, a missing attribute leaves the initial True.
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
