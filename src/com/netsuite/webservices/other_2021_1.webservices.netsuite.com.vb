Namespace com.netsuite.webservices
    
    ' Types that the generated proxy and the program name but no other file of this folder declares,
    ' written in the same generated form (employees, marketing, communication, purchases, scheduling, general, customization).
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Public Class EmployeeSearch
        Inherits SearchRecord
    End Class
    
    ''' <summary>
    ''' With no members, EmployeeDirectDeposit serializes as an empty element in the employees lists
    ''' namespace. Any child elements a response carries under it have no property to land in, so
    ''' XmlSerializer skips them instead of storing them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Public Class EmployeeDirectDeposit
    End Class
    
    ''' <summary>
    ''' EmployeeEmergencyContact works the same way. Giving it properties later changes which child
    ''' elements are read and written, and XmlSerializer writes them in the order the properties are
    ''' declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Public Class EmployeeEmergencyContact
    End Class
    
    ''' <summary>
    ''' Enums take their XML type name from the "types." variant of the employees namespace, which
    ''' is separate from the namespace of the classes above. Unlike the classes, they carry only the
    ''' GeneratedCode, Serializable and XmlType attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.employees_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum EmployeeAccruedTimeAccrualMethod
        
        ''' <summary>
        ''' As the sole member, _fixedAmount has the underlying value 0. That is also the default of
        ''' any unassigned field of this type, so a field holding it looks the same as one never set
        ''' unless a separate flag records that.
        ''' </summary>
        _fixedAmount
    End Enum
    
    ''' <summary>
    ''' PaycheckJournalCompanyTaxList sits in the employees transactions namespace, not the lists
    ''' namespace used by the three types above, so its XML qualified name differs even though the
    ''' prefix matches.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckJournalCompanyTaxList
    End Class
    
    ''' <summary>
    ''' PaycheckJournalEarningList shares that transactions namespace and, having no members,
    ''' round-trips as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckJournalEarningList
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckPaySummary
    End Class
    
    ''' <summary>
    ''' CampaignSearch adds nothing to SearchRecord, so everything it writes or reads comes from
    ''' members declared on that base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:marketing_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CampaignSearch
        Inherits SearchRecord
    End Class
    
    ''' <summary>
    ''' PromotionCodeApplyDiscountTo is written and read by member name, so its numeric values
    ''' matter only to code that casts to or from Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.marketing_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum PromotionCodeApplyDiscountTo
        
        ''' <summary>
        ''' _allSales comes first and so equals 0, which is the default for an unassigned field of
        ''' this enum.
        ''' </summary>
        _allSales
        
        ''' <summary>
        ''' _firstSaleOnly equals 1. Swapping the two members would change those integers but not
        ''' the XML text.
        ''' </summary>
        _firstSaleOnly
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.marketing_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum PromotionCodeUseType
        
        ''' <summary>
        ''' _multipleUses is 0 and is therefore what a fresh PromotionCodeUseType field holds;
        ''' _singleUse below is 1.
        ''' </summary>
        _multipleUses
        
        _singleUse
    End Enum
    
    ''' <summary>
    ''' NoteSearch belongs to the communication general namespace and, like CampaignSearch, inherits
    ''' every serialized member from SearchRecord.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:communication_2021_1.general.webservices.netsuite.com")>  _
    Public Class NoteSearch
        Inherits SearchRecord
    End Class
    
    ''' <summary>
    ''' InboundShipmentSearchRow derives from SearchRow rather than SearchRecord and declares no
    ''' members of its own, so a row of this type carries only the base class's data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InboundShipmentSearchRow
        Inherits SearchRow
    End Class
    
    ''' <summary>
    ''' PurchaseRequisitionExpenseList and PurchaseRequisitionItem below have no base class and no
    ''' members, so each is written as an empty element in the purchases transactions namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PurchaseRequisitionExpenseList
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PurchaseRequisitionItem
    End Class
    
    ''' <summary>
    ''' PhoneCallSearchRow, ProjectTaskSearchRow and TaskSearchRow each inherit SearchRow in the
    ''' scheduling activities namespace. An XML type is identified by its local name together with
    ''' this namespace, not by the class name alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class PhoneCallSearchRow
        Inherits SearchRow
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class ProjectTaskSearchRow
        Inherits SearchRow
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:scheduling_2021_1.activities.webservices.netsuite.com")>  _
    Public Class TaskSearchRow
        Inherits SearchRow
    End Class
    
    ''' <summary>
    ''' StatisticalJournalEntryLine lives in the general transactions namespace and has no members
    ''' to serialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class StatisticalJournalEntryLine
    End Class
    
    ''' <summary>
    ''' CustomPurchaseItem and InstallmentList below share the customization setup namespace. Both
    ''' are empty, so any content received for them is dropped on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class CustomPurchaseItem
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class InstallmentList
    End Class
    
End Namespace
