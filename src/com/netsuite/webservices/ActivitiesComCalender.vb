' Defines the enumerations that calendar event records use for access level, reminder timing and
' channel, attendee attendance and response, and event status, so XmlSerializer can map their XML
' text to typed values. No member carries an XmlEnumAttribute, so each member's name, leading
' underscore included, is the exact text written and read. Text that matches no member makes
' deserialization fail with an InvalidOperationException. Because Option Strict is On, turning an
' Integer into one of these enums needs an explicit conversion.
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.scheduling_2021_1.activities.webservices.netsuite.com")>
    Public Enum CalendarEventAccessLevel

        '''<remarks/>
        _private

        '''<remarks/>
        _public

        '''<remarks/>
        _showAsBusy
    End Enum

    ''' <summary>
    ''' Members are not in duration order, so their numeric values can't be compared as times: _none
    ''' is 0, _0minutes 1, _10minutes 2 and _12hours 3, which puts _12hours ahead of _15minutes at
    ''' 4. An unset field of this type holds 0, which is _none.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.scheduling_2021_1.activities.webservices.netsuite.com")>
    Public Enum CalendarEventReminderMinutes

        '''<remarks/>
        _none

        '''<remarks/>
        _0minutes

        '''<remarks/>
        _10minutes

        '''<remarks/>
        _12hours

        '''<remarks/>
        _15minutes

        '''<remarks/>
        _1day

        '''<remarks/>
        _1hour

        '''<remarks/>
        _1week

        '''<remarks/>
        _2days

        '''<remarks/>
        _2hours

        '''<remarks/>
        _30minutes

        '''<remarks/>
        _3days

        '''<remarks/>
        _3hours

        '''<remarks/>
        _4hours

        '''<remarks/>
        _5hours

        '''<remarks/>
        _5minutes

        '''<remarks/>
        _8hours
    End Enum

    ''' <summary>
    ''' _none is 0, which is also the value a new field of this type starts with.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.scheduling_2021_1.activities.webservices.netsuite.com")>
    Public Enum CalendarEventReminderType

        '''<remarks/>
        _none

        '''<remarks/>
        _eMail

        '''<remarks/>
        _popupWindow
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.scheduling_2021_1.activities.webservices.netsuite.com")>
    Public Enum CalendarEventAttendeeAttendance

        '''<remarks/>
        _optional

        '''<remarks/>
        _required
    End Enum

    ''' <summary>
    ''' This enum carries the core platform namespace rather than the scheduling one used by its
    ''' neighbours, so it binds to the response type declared in that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.core_2021_1.platform.webservices.netsuite.com")>
    Public Enum CalendarEventAttendeeResponse

        '''<remarks/>
        _accepted

        '''<remarks/>
        _declined

        '''<remarks/>
        _noResponse

        '''<remarks/>
        _tentative
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.scheduling_2021_1.activities.webservices.netsuite.com")>
    Public Enum CalendarEventStatus

        '''<remarks/>
        _canceled

        '''<remarks/>
        _completed

        '''<remarks/>
        _confirmed

        '''<remarks/>
        _tentative
    End Enum

End Namespace
