' Defines plain data classes that XmlSerializer maps to and from elements in the accounting lists
' namespace, with no behaviour beyond storing values. The list classes each pair an array of row
' objects with a replaceAll XML attribute. The row classes hold references, strings and
' value-typed numbers or flags. Each Double or Boolean member has a companion Specified flag that
' decides whether it is written at all. Serialization follows the attributes here: element names,
' attribute versus element, and defaults that cause a value to be left out.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ItemVendorList
        
        ''' <summary>
        ''' Holds the vendor rows. Because the property puts XmlElement("itemVendor") on an array,
        ''' each entry becomes its own itemVendor element directly under the list element, with no
        ''' wrapper element. A Nothing array writes no itemVendor elements.
        ''' </summary>
        Private itemVendorField() As ItemVendor
        
        ''' <summary>
        ''' Starts as True to match DefaultValue(True) on replaceAll. XmlSerializer leaves out an
        ''' attribute whose value equals its DefaultValue, so a new list is written with no
        ''' replaceAll attribute. Only an explicit False appears in the XML.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("itemVendor")>  _
        Public Property itemVendor() As ItemVendor()
            Get
                Return Me.itemVendorField
            End Get
            Set
                ' Stores the caller's array reference, not a copy. Later changes the caller makes
                ' to that array's elements show up when this object is serialized.
                Me.itemVendorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                ' Setting False is the only way the attribute reaches the output. Reading a
                ' document that lacks the attribute leaves the field at its True initializer.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ItemVendor
        
        ''' <summary>
        ''' Reference-typed members such as this one, the two strings and the other RecordRef fields
        ''' have no Specified partner. Nothing means the element is omitted, and any other value is
        ''' written.
        ''' </summary>
        Private vendorField As RecordRef
        
        Private vendorCodeField As String
        
        Private vendorCurrencyNameField As String
        
        Private vendorCurrencyField As RecordRef
        
        ''' <summary>
        ''' A Double can never be Nothing, so an unset price and a real price of 0 look the same.
        ''' The paired purchasePriceFieldSpecified flag is what tells XmlSerializer whether to write
        ''' it.
        ''' </summary>
        Private purchasePriceField As Double
        
        ''' <summary>
        ''' For example, setting purchasePrice to 12.5 while this stays False sends no purchasePrice
        ''' element at all, so both must be set. On deserialization XmlSerializer sets the flag True
        ''' when the element was present.
        ''' </summary>
        Private purchasePriceFieldSpecified As Boolean
        
        ''' <summary>
        ''' False is both the default and a meaningful answer here. preferredVendorFieldSpecified is
        ''' what separates "not sent" from "sent as False".
        ''' </summary>
        Private preferredVendorField As Boolean
        
        Private preferredVendorFieldSpecified As Boolean
        
        Private scheduleField As RecordRef
        
        Private subsidiaryField As RecordRef
        
        '''<remarks/>
        Public Property vendor() As RecordRef
            Get
                Return Me.vendorField
            End Get
            Set
                Me.vendorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vendorCode() As String
            Get
                Return Me.vendorCodeField
            End Get
            Set
                Me.vendorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vendorCurrencyName() As String
            Get
                Return Me.vendorCurrencyNameField
            End Get
            Set
                Me.vendorCurrencyNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vendorCurrency() As RecordRef
            Get
                Return Me.vendorCurrencyField
            End Get
            Set
                Me.vendorCurrencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property purchasePrice() As Double
            Get
                Return Me.purchasePriceField
            End Get
            Set
                ' Assigning a price leaves purchasePriceSpecified unchanged, so callers must set
                ' that flag themselves.
                Me.purchasePriceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property purchasePriceSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself. XmlSerializer still reads it
                ' because its name is the member name followed by Specified.
                Return Me.purchasePriceFieldSpecified
            End Get
            Set
                Me.purchasePriceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property preferredVendor() As Boolean
            Get
                Return Me.preferredVendorField
            End Get
            Set
                ' As with the price, this assignment does not raise preferredVendorSpecified. A
                ' True left unflagged is dropped from the output.
                Me.preferredVendorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property preferredVendorSpecified() As Boolean
            Get
                Return Me.preferredVendorFieldSpecified
            End Get
            Set
                Me.preferredVendorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property schedule() As RecordRef
            Get
                Return Me.scheduleField
            End Get
            Set
                ' Schedule and subsidiary are written only when they are not Nothing, like the
                ' vendor reference.
                Me.scheduleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PricingMatrix
        
        ''' <summary>
        ''' Serialized the same way as the vendor list: each Pricing entry becomes a repeated
        ''' pricing element under the matrix element, and a Nothing array writes none.
        ''' </summary>
        Private pricingField() As Pricing
        
        ''' <summary>
        ''' Unlike the other lists here, this defaults to False, matching DefaultValue(false). A new
        ''' matrix therefore omits the attribute, and only an explicit True is written.
        ''' </summary>
        Private replaceAllField As Boolean = false
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("pricing")>  _
        Public Property pricing() As Pricing()
            Get
                Return Me.pricingField
            End Get
            Set
                Me.pricingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                ' Reading a document without replaceAll leaves the False initializer in place.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class Price
        
        ''' <summary>
        ''' Price holds two optional Doubles. Each is written only when its own Specified flag is
        ''' True, so either can be sent without the other.
        ''' </summary>
        Private valueField As Double
        
        Private valueFieldSpecified As Boolean
        
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property value() As Double
            Get
                Return Me.valueField
            End Get
            Set
                ' Inside this setter, value names the implicit setter parameter rather than the
                ' value property. The line stores the incoming Double in the field and does not
                ' call the property getter.
                Me.valueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property valueSpecified() As Boolean
            Get
                Return Me.valueFieldSpecified
            End Get
            Set
                ' Must be True for the value element to be written, even when the amount is
                ' non-zero.
                Me.valueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
                ' A quantity of 0 is written only if quantitySpecified is True. Otherwise the
                ' element is left out, just as if no quantity were set.
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantitySpecified() As Boolean
            Get
                Return Me.quantityFieldSpecified
            End Get
            Set
                Me.quantityFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class LotNumberedAssemblyItemBillOfMaterialsList
        
        ''' <summary>
        ''' Each bill of materials entry is written as its own
        ''' lotNumberedAssemblyItemBillOfMaterials element, with no wrapper around the array.
        ''' </summary>
        Private lotNumberedAssemblyItemBillOfMaterialsField() As LotNumberedAssemblyItemBillOfMaterials
        
        ''' <summary>
        ''' True by default like DefaultValue(true), so the attribute is emitted only when set to
        ''' False.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lotNumberedAssemblyItemBillOfMaterials")>  _
        Public Property lotNumberedAssemblyItemBillOfMaterials() As LotNumberedAssemblyItemBillOfMaterials()
            Get
                Return Me.lotNumberedAssemblyItemBillOfMaterialsField
            End Get
            Set
                Me.lotNumberedAssemblyItemBillOfMaterialsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ItemAccountingBookDetailList
        
        ''' <summary>
        ''' Each accounting book detail becomes its own itemAccountingBookDetail element. A Nothing
        ''' array writes none.
        ''' </summary>
        Private itemAccountingBookDetailField() As ItemAccountingBookDetail
        
        ''' <summary>
        ''' Matches DefaultValue(true), so only False is written as an attribute.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("itemAccountingBookDetail")>  _
        Public Property itemAccountingBookDetail() As ItemAccountingBookDetail()
            Get
                Return Me.itemAccountingBookDetailField
            End Get
            Set
                Me.itemAccountingBookDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ItemAccountingBookDetail
        
        ''' <summary>
        ''' The RecordRef members of this class carry no Specified flag. Any that are Nothing are
        ''' simply omitted from the element.
        ''' </summary>
        Private accountingBookField As RecordRef
        
        Private createRevenuePlansOnField As RecordRef
        
        Private revenueRecognitionRuleField As RecordRef
        
        Private revRecForecastRuleField As RecordRef
        
        Private revRecScheduleField As RecordRef
        
        ''' <summary>
        ''' Paired with sameAsPrimaryRevRecFieldSpecified. Without that flag, False here would not
        ''' be written and could not be told apart from "not sent".
        ''' </summary>
        Private sameAsPrimaryRevRecField As Boolean
        
        Private sameAsPrimaryRevRecFieldSpecified As Boolean
        
        Private amortizationTemplateField As RecordRef
        
        ''' <summary>
        ''' Works the same way as sameAsPrimaryRevRec, through its own Specified field. The two
        ''' Boolean members are flagged independently.
        ''' </summary>
        Private sameAsPrimaryAmortizationField As Boolean
        
        Private sameAsPrimaryAmortizationFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property accountingBook() As RecordRef
            Get
                Return Me.accountingBookField
            End Get
            Set
                Me.accountingBookField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property createRevenuePlansOn() As RecordRef
            Get
                Return Me.createRevenuePlansOnField
            End Get
            Set
                Me.createRevenuePlansOnField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revenueRecognitionRule() As RecordRef
            Get
                Return Me.revenueRecognitionRuleField
            End Get
            Set
                Me.revenueRecognitionRuleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecForecastRule() As RecordRef
            Get
                Return Me.revRecForecastRuleField
            End Get
            Set
                Me.revRecForecastRuleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecSchedule() As RecordRef
            Get
                Return Me.revRecScheduleField
            End Get
            Set
                Me.revRecScheduleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sameAsPrimaryRevRec() As Boolean
            Get
                Return Me.sameAsPrimaryRevRecField
            End Get
            Set
                ' Does not set sameAsPrimaryRevRecSpecified. A caller sending this Boolean must
                ' also set that flag to True.
                Me.sameAsPrimaryRevRecField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sameAsPrimaryRevRecSpecified() As Boolean
            Get
                Return Me.sameAsPrimaryRevRecFieldSpecified
            End Get
            Set
                ' XmlSerializer sets this True while reading when the sameAsPrimaryRevRec element
                ' is present. Code can check it to tell a received False from an absent one.
                Me.sameAsPrimaryRevRecFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizationTemplate() As RecordRef
            Get
                Return Me.amortizationTemplateField
            End Get
            Set
                Me.amortizationTemplateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sameAsPrimaryAmortization() As Boolean
            Get
                Return Me.sameAsPrimaryAmortizationField
            End Get
            Set
                ' As with sameAsPrimaryRevRec, the value is written only if
                ' sameAsPrimaryAmortizationSpecified is also True.
                Me.sameAsPrimaryAmortizationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sameAsPrimaryAmortizationSpecified() As Boolean
            Get
                Return Me.sameAsPrimaryAmortizationFieldSpecified
            End Get
            Set
                Me.sameAsPrimaryAmortizationFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class LotNumberedInventoryItemLocationsList
        
        ''' <summary>
        ''' The XML element name here is locations, not the class name. Each entry is written as a
        ''' repeated locations element.
        ''' </summary>
        Private locationsField() As LotNumberedInventoryItemLocations
        
        ''' <summary>
        ''' Starts as True to match DefaultValue(true), so the replaceAll attribute appears only
        ''' when this is False.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("locations")>  _
        Public Property locations() As LotNumberedInventoryItemLocations()
            Get
                Return Me.locationsField
            End Get
            Set
                Me.locationsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                ' Setting False is the only change that makes replaceAll appear for this list.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
End Namespace
