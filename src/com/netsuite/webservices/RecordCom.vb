' Declares the access and permission enumerations for custom record types, read from and written
' to XML by member name.
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' _noPermissionRequired is 0, which is also what an unset field of this type holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.customization_2021_1.setup.webservices.netsuite.com")>
    Public Enum CustomRecordTypeAccessType

        '''<remarks/>
        _noPermissionRequired

        '''<remarks/>
        _requireCustomRecordEntriesPermission

        '''<remarks/>
        _usePermissionList
    End Enum

    ''' <summary>
    ''' Levels are listed alphabetically, so the numbers don't rank access: _create is 0, _full 2,
    ''' _none 3 and _view 4. This means _none compares above _full.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.customization_2021_1.setup.webservices.netsuite.com")>
    Public Enum CustomRecordTypePermissionsPermittedLevel

        '''<remarks/>
        _create

        '''<remarks/>
        _edit

        '''<remarks/>
        _full

        '''<remarks/>
        _none

        '''<remarks/>
        _view
    End Enum

    ''' <summary>
    ''' Two members, with _editingOnly at 0 and _viewingAndEditing at 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.customization_2021_1.setup.webservices.netsuite.com")>
    Public Enum CustomRecordTypePermissionsRestriction

        '''<remarks/>
        _editingOnly

        '''<remarks/>
        _viewingAndEditing
    End Enum

End Namespace
