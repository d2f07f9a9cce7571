' Declares the payment operation and handling mode enumerations for cash sales, mapped to XML by
' member name.
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' Has the same seven members in the same order as the refund and deposit payment operations,
    ''' so _sale is 2 and _void is 6 in each, yet each is its own type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>
    Public Enum CashSalePaymentOperation

        '''<remarks/>
        _authorization

        '''<remarks/>
        _capture

        '''<remarks/>
        _sale

        '''<remarks/>
        _refund

        '''<remarks/>
        _credit

        '''<remarks/>
        _refresh

        '''<remarks/>
        _void
    End Enum

    ''' <summary>
    ''' _process is 0 here, as in the other handling modes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>
    Public Enum CashSaleHandlingMode

        '''<remarks/>
        _process

        '''<remarks/>
        _recordExternalEvent

        '''<remarks/>
        _saveOnly
    End Enum

End Namespace
