Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace com.netsuite.webservices


    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Enum BillingScheduleYearDowimMonth


        '''<remarks/>
        _january


        '''<remarks/>
        _february


        '''<remarks/>
        _march


        '''<remarks/>
        _april


        '''<remarks/>
        _may


        '''<remarks/>
        _june


        '''<remarks/>
        _july


        '''<remarks/>
        _august


        '''<remarks/>
        _september


        '''<remarks/>
        _october


        '''<remarks/>
        _november


        '''<remarks/>
        _december
    End Enum



    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Enum BillingScheduleYearMonth


        '''<remarks/>
        _january


        '''<remarks/>
        _february


        '''<remarks/>
        _march


        '''<remarks/>
        _april


        '''<remarks/>
        _may


        '''<remarks/>
        _june


        '''<remarks/>
        _july


        '''<remarks/>
        _august


        '''<remarks/>
        _september


        '''<remarks/>
        _october


        '''<remarks/>
        _november


        '''<remarks/>
        _december
    End Enum


End Namespace
