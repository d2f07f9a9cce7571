Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Namespace com.netsuite.webservices

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Enum ConsolidatedRate
        '''<remarks/>
        _average
        '''<remarks/>
        _current
        '''<remarks/>
        _historical
    End Enum

End Namespace
