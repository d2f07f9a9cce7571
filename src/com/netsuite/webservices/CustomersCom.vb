' Holds the enumerations that cash refund and customer deposit transactions, and charge records,
' exchange with the service as XML text. XmlSerializer maps each value by its exact member name,
' underscore included, so renaming a member changes both what is sent and what is accepted. The
' refund and deposit enums come in matching pairs with the same member lists in the same order.
' Each pair therefore shares numeric values while the two enums stay separate types.
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.customers_2021_1.transactions.webservices.netsuite.com")>
    Public Enum CashRefundHandlingMode

        '''<remarks/>
        _process

        '''<remarks/>
        _recordExternalEvent

        '''<remarks/>
        _saveOnly
    End Enum

    ''' <summary>
    ''' Mirrors CustomerDepositPaymentOperation member for member, from _authorization at 0 to _void
    ''' at 6 in both. A numeric cast between the two keeps the same name, though Option Strict
    ''' requires that conversion to be explicit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.customers_2021_1.transactions.webservices.netsuite.com")>
    Public Enum CashRefundPaymentOperation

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
    ''' Members are in alphabetical order, not by stage: _hold is 0 and _ready is 3, so the numeric
    ''' value says nothing about how far a charge has progressed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.customers_2021_1.transactions.webservices.netsuite.com")>
    Public Enum ChargeStage

        '''<remarks/>
        _hold

        '''<remarks/>
        _nonBillable

        '''<remarks/>
        _processed

        '''<remarks/>
        _ready
    End Enum

    ''' <summary>
    ''' Only two members, with _actual as the 0 default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.customers_2021_1.transactions.webservices.netsuite.com")>
    Public Enum ChargeUse

        '''<remarks/>
        _actual

        '''<remarks/>
        _forecast
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.customers_2021_1.transactions.webservices.netsuite.com")>
    Public Enum CustomerDepositHandlingMode

        '''<remarks/>
        _process

        '''<remarks/>
        _recordExternalEvent

        '''<remarks/>
        _saveOnly
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.customers_2021_1.transactions.webservices.netsuite.com")>
    Public Enum CustomerDepositPaymentOperation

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

End Namespace
