' Defines two XML-serializable data classes: a list wrapper that holds an array of
' hierarchy-version entries and a replaceAll flag, and the entry type itself. XmlSerializer writes
' the wrapper as one repeated element per array entry, with replaceAll as an attribute. In the
' entry type, each value-type field is paired with a Specified flag that decides whether the
' serializer writes it or has read it, so callers must set both the value and its flag.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class LotNumberedInventoryItemHierarchyVersionsList
        
        ''' <summary>
        ''' Each array item is written as its own lotNumberedInventoryItemHierarchyVersions element,
        ''' with no enclosing array element; a Nothing array writes no elements at all.
        ''' </summary>
        Private lotNumberedInventoryItemHierarchyVersionsField() As LotNumberedInventoryItemHierarchyVersions
        
        ''' <summary>
        ''' Starts as true to match the DefaultValue below; XmlSerializer omits an attribute equal
        ''' to its declared default, so replaceAll appears in the output only when set to false.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("lotNumberedInventoryItemHierarchyVersions")>  _
        Public Property lotNumberedInventoryItemHierarchyVersions() As LotNumberedInventoryItemHierarchyVersions()
            Get
                Return Me.lotNumberedInventoryItemHierarchyVersionsField
            End Get
            Set
                Me.lotNumberedInventoryItemHierarchyVersionsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class LotNumberedInventoryItemHierarchyVersions
        
        ''' <summary>
        ''' Written only when isIncludedFieldSpecified is True; otherwise the element is left out
        ''' even if this field holds True.
        ''' </summary>
        Private isIncludedField As Boolean
        
        ''' <summary>
        ''' This follows XmlSerializer's Specified pattern: the flag is checked before writing, and
        ''' it is set to True on reading when the element was present.
        ''' </summary>
        Private isIncludedFieldSpecified As Boolean
        
        ''' <summary>
        ''' Because this is a reference type, it needs no Specified flag; a Nothing value is simply
        ''' not written.
        ''' </summary>
        Private hierarchyVersionField As RecordRef
        
        ''' <summary>
        ''' Defaults to Date.MinValue; whatever it holds is sent only after startDateFieldSpecified
        ''' is set to True.
        ''' </summary>
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        Private endDateField As Date
        
        ''' <summary>
        ''' Like the start date flag, this must be True for endDate to be written.
        ''' </summary>
        Private endDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Omitted from the output when Nothing, the same as hierarchyVersion.
        ''' </summary>
        Private hierarchyNodeField As RecordRef
        
        Public Property isIncluded() As Boolean
            Get
                Return Me.isIncludedField
            End Get
            Set
                Me.isIncludedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself; it only controls whether isIncluded
        ''' appears.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isIncludedSpecified() As Boolean
            Get
                Return Me.isIncludedFieldSpecified
            End Get
            Set
                Me.isIncludedFieldSpecified = value
            End Set
        End Property
        
        Public Property hierarchyVersion() As RecordRef
            Get
                Return Me.hierarchyVersionField
            End Get
            Set
                Me.hierarchyVersionField = value
            End Set
        End Property
        
        Public Property startDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property startDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set
                Me.startDateFieldSpecified = value
            End Set
        End Property
        
        Public Property endDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' If a caller sets endDate but leaves this False, the serializer drops the end date
        ''' without any error.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property endDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set
                Me.endDateFieldSpecified = value
            End Set
        End Property
        
        Public Property hierarchyNode() As RecordRef
            Get
                Return Me.hierarchyNodeField
            End Get
            Set
                Me.hierarchyNodeField = value
            End Set
        End Property
    End Class
    
End Namespace
