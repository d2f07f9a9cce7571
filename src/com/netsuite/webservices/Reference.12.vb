' Defines two XML-serializable types in the urn:accounting_2021_1 lists namespace: a list holding
' an array of hierarchy-version entries plus a replaceAll attribute, and the entry type itself.
' XmlSerializer reads and writes both types through their public properties. Each property only
' stores into or returns a private backing field, with no checks. The entry type pairs each
' value-type field with a Boolean Specified flag, and the serializer writes that field only when
' its flag is True. Callers must therefore set both the value and its flag for the field to reach
' the XML.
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
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com"), _
     Serializable()>  _
    Public Class NonInventoryResaleItemHierarchyVersionsList
        
        ''' <summary>
        ''' Nothing and an empty array both produce no nonInventoryResaleItemHierarchyVersions
        ''' elements in the output.
        ''' </summary>
        Private nonInventoryResaleItemHierarchyVersionsField() As NonInventoryResaleItemHierarchyVersions
        
        ''' <summary>
        ''' Starts at True to match the DefaultValue on replaceAll, so XmlSerializer leaves the
        ''' attribute out for a new list and writes it only when it is False.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' With XmlElement on an array, each entry becomes its own repeated element directly under
        ''' the list, with no wrapping element around them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("nonInventoryResaleItemHierarchyVersions")>  _
        Public Property nonInventoryResaleItemHierarchyVersions() As NonInventoryResaleItemHierarchyVersions()
            Get
                Return Me.nonInventoryResaleItemHierarchyVersionsField
            End Get
            Set
                Me.nonInventoryResaleItemHierarchyVersionsField = value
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
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com"), _
     Serializable()>  _
    Public Class NonInventoryResaleItemHierarchyVersions
        
        Private isIncludedField As Boolean
        
        ''' <summary>
        ''' This flag is not written itself. XmlSerializer writes isIncluded only when the flag is
        ''' True, and sets the flag to True when reading finds the element.
        ''' </summary>
        Private isIncludedFieldSpecified As Boolean
        
        ''' <summary>
        ''' RecordRef is a reference type, so it needs no Specified flag, and a Nothing value is
        ''' simply omitted.
        ''' </summary>
        Private hierarchyVersionField As RecordRef
        
        Private startDateField As DateTime
        
        ''' <summary>
        ''' For example, assigning startDate alone leaves this False, so the date is dropped from
        ''' the output; set startDateSpecified to True as well.
        ''' </summary>
        Private startDateFieldSpecified As Boolean
        
        Private endDateField As DateTime
        
        Private endDateFieldSpecified As Boolean
        
        Private hierarchyNodeField As RecordRef
        
        Public Property isIncluded() As Boolean
            Get
                Return Me.isIncludedField
            End Get
            Set
                Me.isIncludedField = value
            End Set
        End Property
        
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
        
        Public Property startDate() As DateTime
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
        
        Public Property endDate() As DateTime
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same rule as startDateSpecified applies: endDate is written only when this is True,
        ''' whatever the state of startDate.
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
