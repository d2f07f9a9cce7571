' Defines the enumerations campaign records use for direct mail, email and event status, channel
' event type and per-recipient response, all mapped to XML text by member name. The three status
' enums share words but not numeric layout. Direct mail and event status list the same four
' members in the same order. Email status instead replaces _completed with _sent and begins at
' _execute.
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.marketing_2021_1.lists.webservices.netsuite.com")>
    Public Enum CampaignCampaignDirectMailStatus

        '''<remarks/>
        _completed

        '''<remarks/>
        _execute

        '''<remarks/>
        _inProgress

        '''<remarks/>
        _notStarted
    End Enum

    ''' <summary>
    ''' A numeric cast from this type to CampaignCampaignEventStatus shifts meaning: _execute is 0
    ''' here, but 0 there is _completed, and _sent at 3 becomes _notStarted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.marketing_2021_1.lists.webservices.netsuite.com")>
    Public Enum CampaignCampaignEmailStatus

        '''<remarks/>
        _execute

        '''<remarks/>
        _inProgress

        '''<remarks/>
        _notStarted

        '''<remarks/>
        _sent
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.marketing_2021_1.lists.webservices.netsuite.com")>
    Public Enum CampaignCampaignEventStatus

        '''<remarks/>
        _completed

        '''<remarks/>
        _execute

        '''<remarks/>
        _inProgress

        '''<remarks/>
        _notStarted
    End Enum

    ''' <summary>
    ''' Four channels numbered 0 for _directMail through 3 for _other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.marketing_2021_1.lists.webservices.netsuite.com")>
    Public Enum CampaignChannelEventType

        '''<remarks/>
        _directMail

        '''<remarks/>
        _email

        '''<remarks/>
        _integration

        '''<remarks/>
        _other
    End Enum

    ''' <summary>
    ''' Eight members numbered from 0 for _bounced to 7 for _unsubscribed in alphabetical order, so
    ''' a numeric comparison gives alphabetical order, not engagement order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.marketing_2021_1.lists.webservices.netsuite.com")>
    Public Enum CampaignResponseResponse

        '''<remarks/>
        _bounced

        '''<remarks/>
        _clickedThru

        '''<remarks/>
        _purchased

        '''<remarks/>
        _received

        '''<remarks/>
        _responded

        '''<remarks/>
        _sent

        '''<remarks/>
        _subscribed

        '''<remarks/>
        _unsubscribed
    End Enum

End Namespace
