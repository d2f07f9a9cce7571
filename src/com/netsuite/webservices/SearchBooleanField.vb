' Holds one boolean search criterion for XML serialization, paired with a flag telling
' XmlSerializer whether to write it. Setting searchValue alone leaves the element out, so callers
' also set searchValueSpecified to True.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SearchBooleanField
        
        Private searchValueField As Boolean
        
        ''' <summary>
        ''' Defaults to False, which separates an unset criterion from a deliberate False value.
        ''' </summary>
        Private searchValueFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property searchValue() As Boolean
            Get
                Return Me.searchValueField
            End Get
            Set
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValueSpecified() As Boolean
            Get
                ' XmlSerializer reads this to decide whether to emit searchValue. XmlIgnore keeps
                ' the flag itself out of the XML.
                Return Me.searchValueFieldSpecified
            End Get
            Set
                Me.searchValueFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
