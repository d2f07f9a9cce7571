' Defines customer setting enumerations for the monthly closing day, the credit hold override, and
' how numbers, including negative ones, are formatted, each mapped to XML by member name.
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' Numeric values are positions, not days: _one is 0, _five 1, _twentyFive 5 and _endOfTheMonth
    ''' 6, so converting to Integer never gives the closing day.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.relationships_2021_1.lists.webservices.netsuite.com")>
    Public Enum CustomerMonthlyClosing

        '''<remarks/>
        _one

        '''<remarks/>
        _five

        '''<remarks/>
        _ten

        '''<remarks/>
        _fifteen

        '''<remarks/>
        _twenty

        '''<remarks/>
        _twentyFive

        '''<remarks/>
        _endOfTheMonth
    End Enum

    ''' <summary>
    ''' _auto is 0, the value an unset field holds; _on is 1 and _off is 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.relationships_2021_1.lists.webservices.netsuite.com")>
    Public Enum CustomerCreditHoldOverride

        '''<remarks/>
        _auto

        '''<remarks/>
        _on

        '''<remarks/>
        _off
    End Enum

    ''' <summary>
    ''' Each name gives the digit group separator first and then the decimal mark. The six members
    ''' run from 0, space with a decimal comma, to 5, apostrophe with a decimal point.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.relationships_2021_1.lists.webservices.netsuite.com")>
    Public Enum CustomerNumberFormat

        '''<remarks/>
        _spaceAsDigitGroupSeparatorAndDecimalComma

        '''<remarks/>
        _spaceAsDigitGroupSeparatorAndDecimalPoint

        '''<remarks/>
        _commaAsDigitGroupSeparatorAndDecimalPoint

        '''<remarks/>
        _pointAsDigitGroupSeparatorAndDecimalComma

        '''<remarks/>
        _apostropheAsDigitGroupSeparatorAndDecimalComma

        '''<remarks/>
        _apostropheAsDigitGroupSeparatorAndDecimalPoint
    End Enum

    ''' <summary>
    ''' _bracketSurrounded is 0 and _minusSigned is 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.relationships_2021_1.lists.webservices.netsuite.com")>
    Public Enum CustomerNegativeNumberFormat

        '''<remarks/>
        _bracketSurrounded

        '''<remarks/>
        _minusSigned
    End Enum

End Namespace
