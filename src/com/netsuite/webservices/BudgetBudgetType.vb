' Declares the two budget types a budget record can carry in XML, written and read by member name.
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' _global is 0, the default held by any unset field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.financial_2021_1.transactions.webservices.netsuite.com")>
    Public Enum BudgetBudgetType

        '''<remarks/>
        _global

        '''<remarks/>
        _local
    End Enum

End Namespace
