Option Strict On
Option Explicit On


Namespace com.netsuite.webservices
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerSalesTeamList
        
        Private salesTeamField() As CustomerSalesTeam
        
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute("salesTeam")>  _
        Public Property salesTeam() As CustomerSalesTeam()
            Get
                Return Me.salesTeamField
            End Get
            Set
                Me.salesTeamField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(),  _
         Global.System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerSalesTeam
        
        Private employeeField As RecordRef
        
        Private salesRoleField As RecordRef
        
        Private isPrimaryField As Boolean
        
        Private isPrimaryFieldSpecified As Boolean
        
        Private contributionField As Double
        
        Private contributionFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property employee() As RecordRef
            Get
                Return Me.employeeField
            End Get
            Set
                Me.employeeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property salesRole() As RecordRef
            Get
                Return Me.salesRoleField
            End Get
            Set
                Me.salesRoleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isPrimary() As Boolean
            Get
                Return Me.isPrimaryField
            End Get
            Set
                Me.isPrimaryField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isPrimarySpecified() As Boolean
            Get
                Return Me.isPrimaryFieldSpecified
            End Get
            Set
                Me.isPrimaryFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contribution() As Double
            Get
                Return Me.contributionField
            End Get
            Set
                Me.contributionField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property contributionSpecified() As Boolean
            Get
                Return Me.contributionFieldSpecified
            End Get
            Set
                Me.contributionFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerDownloadList
        
        Private downloadField() As CustomerDownload
        
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute("download")>  _
        Public Property download() As CustomerDownload()
            Get
                Return Me.downloadField
            End Get
            Set
                Me.downloadField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(),  _
         Global.System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerDownload
        
        Private fileField As RecordRef
        
        Private licenseCodeField As String
        
        Private remainingDownloadsField As Long
        
        Private remainingDownloadsFieldSpecified As Boolean
        
        Private expirationField As Date
        
        Private expirationFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property file() As RecordRef
            Get
                Return Me.fileField
            End Get
            Set
                Me.fileField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property licenseCode() As String
            Get
                Return Me.licenseCodeField
            End Get
            Set
                Me.licenseCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property remainingDownloads() As Long
            Get
                Return Me.remainingDownloadsField
            End Get
            Set
                Me.remainingDownloadsField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property remainingDownloadsSpecified() As Boolean
            Get
                Return Me.remainingDownloadsFieldSpecified
            End Get
            Set
                Me.remainingDownloadsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expiration() As Date
            Get
                Return Me.expirationField
            End Get
            Set
                Me.expirationField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expirationSpecified() As Boolean
            Get
                Return Me.expirationFieldSpecified
            End Get
            Set
                Me.expirationFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerAddressbookList
        
        Private addressbookField() As CustomerAddressbook
        
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute("addressbook")>  _
        Public Property addressbook() As CustomerAddressbook()
            Get
                Return Me.addressbookField
            End Get
            Set
                Me.addressbookField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(),  _
         Global.System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerAddressbook
        
        Private defaultShippingField As Boolean
        
        Private defaultShippingFieldSpecified As Boolean
        
        Private defaultBillingField As Boolean
        
        Private defaultBillingFieldSpecified As Boolean
        
        Private isResidentialField As Boolean
        
        Private isResidentialFieldSpecified As Boolean
        
        Private labelField As String
        
        Private addressbookAddressField As Address
        
        Private internalIdField As String
        
        '''<remarks/>
        Public Property defaultShipping() As Boolean
            Get
                Return Me.defaultShippingField
            End Get
            Set
                Me.defaultShippingField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property defaultShippingSpecified() As Boolean
            Get
                Return Me.defaultShippingFieldSpecified
            End Get
            Set
                Me.defaultShippingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property defaultBilling() As Boolean
            Get
                Return Me.defaultBillingField
            End Get
            Set
                Me.defaultBillingField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property defaultBillingSpecified() As Boolean
            Get
                Return Me.defaultBillingFieldSpecified
            End Get
            Set
                Me.defaultBillingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isResidential() As Boolean
            Get
                Return Me.isResidentialField
            End Get
            Set
                Me.isResidentialField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isResidentialSpecified() As Boolean
            Get
                Return Me.isResidentialFieldSpecified
            End Get
            Set
                Me.isResidentialFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property label() As String
            Get
                Return Me.labelField
            End Get
            Set
                Me.labelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property addressbookAddress() As Address
            Get
                Return Me.addressbookAddressField
            End Get
            Set
                Me.addressbookAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerCurrencyList
        
        Private currencyField() As CustomerCurrency
        
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute("currency")>  _
        Public Property currency() As CustomerCurrency()
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(),  _
         Global.System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerCurrency
        
        Private currencyField As RecordRef
        
        Private balanceField As Double
        
        Private balanceFieldSpecified As Boolean
        
        Private consolBalanceField As Double
        
        Private consolBalanceFieldSpecified As Boolean
        
        Private depositBalanceField As Double
        
        Private depositBalanceFieldSpecified As Boolean
        
        Private consolDepositBalanceField As Double
        
        Private consolDepositBalanceFieldSpecified As Boolean
        
        Private overdueBalanceField As Double
        
        Private overdueBalanceFieldSpecified As Boolean
        
        Private consolOverdueBalanceField As Double
        
        Private consolOverdueBalanceFieldSpecified As Boolean
        
        Private unbilledOrdersField As Double
        
        Private unbilledOrdersFieldSpecified As Boolean
        
        Private consolUnbilledOrdersField As Double
        
        Private consolUnbilledOrdersFieldSpecified As Boolean
        
        Private overrideCurrencyFormatField As Boolean
        
        Private overrideCurrencyFormatFieldSpecified As Boolean
        
        Private displaySymbolField As String
        
        Private symbolPlacementField As CurrencySymbolPlacement
        
        Private symbolPlacementFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property balance() As Double
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property balanceSpecified() As Boolean
            Get
                Return Me.balanceFieldSpecified
            End Get
            Set
                Me.balanceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consolBalance() As Double
            Get
                Return Me.consolBalanceField
            End Get
            Set
                Me.consolBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consolBalanceSpecified() As Boolean
            Get
                Return Me.consolBalanceFieldSpecified
            End Get
            Set
                Me.consolBalanceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property depositBalance() As Double
            Get
                Return Me.depositBalanceField
            End Get
            Set
                Me.depositBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property depositBalanceSpecified() As Boolean
            Get
                Return Me.depositBalanceFieldSpecified
            End Get
            Set
                Me.depositBalanceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consolDepositBalance() As Double
            Get
                Return Me.consolDepositBalanceField
            End Get
            Set
                Me.consolDepositBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consolDepositBalanceSpecified() As Boolean
            Get
                Return Me.consolDepositBalanceFieldSpecified
            End Get
            Set
                Me.consolDepositBalanceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property overdueBalance() As Double
            Get
                Return Me.overdueBalanceField
            End Get
            Set
                Me.overdueBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property overdueBalanceSpecified() As Boolean
            Get
                Return Me.overdueBalanceFieldSpecified
            End Get
            Set
                Me.overdueBalanceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consolOverdueBalance() As Double
            Get
                Return Me.consolOverdueBalanceField
            End Get
            Set
                Me.consolOverdueBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consolOverdueBalanceSpecified() As Boolean
            Get
                Return Me.consolOverdueBalanceFieldSpecified
            End Get
            Set
                Me.consolOverdueBalanceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unbilledOrders() As Double
            Get
                Return Me.unbilledOrdersField
            End Get
            Set
                Me.unbilledOrdersField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unbilledOrdersSpecified() As Boolean
            Get
                Return Me.unbilledOrdersFieldSpecified
            End Get
            Set
                Me.unbilledOrdersFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consolUnbilledOrders() As Double
            Get
                Return Me.consolUnbilledOrdersField
            End Get
            Set
                Me.consolUnbilledOrdersField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consolUnbilledOrdersSpecified() As Boolean
            Get
                Return Me.consolUnbilledOrdersFieldSpecified
            End Get
            Set
                Me.consolUnbilledOrdersFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property overrideCurrencyFormat() As Boolean
            Get
                Return Me.overrideCurrencyFormatField
            End Get
            Set
                Me.overrideCurrencyFormatField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property overrideCurrencyFormatSpecified() As Boolean
            Get
                Return Me.overrideCurrencyFormatFieldSpecified
            End Get
            Set
                Me.overrideCurrencyFormatFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property displaySymbol() As String
            Get
                Return Me.displaySymbolField
            End Get
            Set
                Me.displaySymbolField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property symbolPlacement() As CurrencySymbolPlacement
            Get
                Return Me.symbolPlacementField
            End Get
            Set
                Me.symbolPlacementField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property symbolPlacementSpecified() As Boolean
            Get
                Return Me.symbolPlacementFieldSpecified
            End Get
            Set
                Me.symbolPlacementFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerCreditCardsList
        
        Private creditCardsField() As CustomerCreditCards
        
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute("creditCards")>  _
        Public Property creditCards() As CustomerCreditCards()
            Get
                Return Me.creditCardsField
            End Get
            Set
                Me.creditCardsField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(),  _
         Global.System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerCreditCards
        
        Private internalIdField As String
        
        Private ccNumberField As String
        
        Private ccExpireDateField As Date
        
        Private ccExpireDateFieldSpecified As Boolean
        
        Private ccNameField As String
        
        Private paymentMethodField As RecordRef
        
        Private cardStateField As RecordRef
        
        Private stateFromField As Date
        
        Private stateFromFieldSpecified As Boolean
        
        Private debitcardIssueNoField As String
        
        Private ccMemoField As String
        
        Private validfromField As Date
        
        Private validfromFieldSpecified As Boolean
        
        Private ccDefaultField As Boolean
        
        Private ccDefaultFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ccNumber() As String
            Get
                Return Me.ccNumberField
            End Get
            Set
                Me.ccNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ccExpireDate() As Date
            Get
                Return Me.ccExpireDateField
            End Get
            Set
                Me.ccExpireDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ccExpireDateSpecified() As Boolean
            Get
                Return Me.ccExpireDateFieldSpecified
            End Get
            Set
                Me.ccExpireDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ccName() As String
            Get
                Return Me.ccNameField
            End Get
            Set
                Me.ccNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property paymentMethod() As RecordRef
            Get
                Return Me.paymentMethodField
            End Get
            Set
                Me.paymentMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cardState() As RecordRef
            Get
                Return Me.cardStateField
            End Get
            Set
                Me.cardStateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property stateFrom() As Date
            Get
                Return Me.stateFromField
            End Get
            Set
                Me.stateFromField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property stateFromSpecified() As Boolean
            Get
                Return Me.stateFromFieldSpecified
            End Get
            Set
                Me.stateFromFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property debitcardIssueNo() As String
            Get
                Return Me.debitcardIssueNoField
            End Get
            Set
                Me.debitcardIssueNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ccMemo() As String
            Get
                Return Me.ccMemoField
            End Get
            Set
                Me.ccMemoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property validfrom() As Date
            Get
                Return Me.validfromField
            End Get
            Set
                Me.validfromField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property validfromSpecified() As Boolean
            Get
                Return Me.validfromFieldSpecified
            End Get
            Set
                Me.validfromFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ccDefault() As Boolean
            Get
                Return Me.ccDefaultField
            End Get
            Set
                Me.ccDefaultField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ccDefaultSpecified() As Boolean
            Get
                Return Me.ccDefaultFieldSpecified
            End Get
            Set
                Me.ccDefaultFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerPartnersList
        
        Private partnersField() As Partners
        
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute("partners")>  _
        Public Property partners() As Partners()
            Get
                Return Me.partnersField
            End Get
            Set
                Me.partnersField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(),  _
         Global.System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerGroupPricingList
        
        Private groupPricingField() As CustomerGroupPricing
        
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute("groupPricing")>  _
        Public Property groupPricing() As CustomerGroupPricing()
            Get
                Return Me.groupPricingField
            End Get
            Set
                Me.groupPricingField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(),  _
         Global.System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerGroupPricing
        
        Private groupField As RecordRef
        
        Private levelField As RecordRef
        
        '''<remarks/>
        Public Property group() As RecordRef
            Get
                Return Me.groupField
            End Get
            Set
                Me.groupField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property level() As RecordRef
            Get
                Return Me.levelField
            End Get
            Set
                Me.levelField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerItemPricingList
        
        Private itemPricingField() As CustomerItemPricing
        
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute("itemPricing")>  _
        Public Property itemPricing() As CustomerItemPricing()
            Get
                Return Me.itemPricingField
            End Get
            Set
                Me.itemPricingField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(),  _
         Global.System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerItemPricing
        
        Private itemField As RecordRef
        
        Private levelField As RecordRef
        
        Private currencyField As RecordRef
        
        Private priceField As Double
        
        Private priceFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property level() As RecordRef
            Get
                Return Me.levelField
            End Get
            Set
                Me.levelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property price() As Double
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property priceSpecified() As Boolean
            Get
                Return Me.priceFieldSpecified
            End Get
            Set
                Me.priceFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerTaxRegistrationList
        
        Private customerTaxRegistrationField() As CustomerTaxRegistration
        
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlElementAttribute("customerTaxRegistration")>  _
        Public Property customerTaxRegistration() As CustomerTaxRegistration()
            Get
                Return Me.customerTaxRegistrationField
            End Get
            Set
                Me.customerTaxRegistrationField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlAttributeAttribute(),  _
         Global.System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerTaxRegistration
        
        Private nexusCountryField As Country
        
        Private nexusCountryFieldSpecified As Boolean
        
        Private nexusField As RecordRef
        
        Private addressField As RecordRef
        
        Private taxRegistrationNumberField As String
        
        Private idField As Long
        
        Private idFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property nexusCountry() As Country
            Get
                Return Me.nexusCountryField
            End Get
            Set
                Me.nexusCountryField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nexusCountrySpecified() As Boolean
            Get
                Return Me.nexusCountryFieldSpecified
            End Get
            Set
                Me.nexusCountryFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property nexus() As RecordRef
            Get
                Return Me.nexusField
            End Get
            Set
                Me.nexusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property address() As RecordRef
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRegistrationNumber() As String
            Get
                Return Me.taxRegistrationNumberField
            End Get
            Set
                Me.taxRegistrationNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
