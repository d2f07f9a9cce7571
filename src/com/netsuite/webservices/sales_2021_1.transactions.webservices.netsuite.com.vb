Namespace com.netsuite.webservices
    
    ' Types that the generated proxy and the program name but no other file of this folder declares,
    ' written in the same generated form (schema namespace sales transactions).
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class SalesOrder
        Inherits Record
        
        ''' <summary>
        ''' SalesOrder follows the Customer pattern: each value-type member has a hidden Specified
        ''' partner, while reference-type members are omitted whenever they are Nothing.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' lastModifiedDateField starts at Date.MinValue like createdDateField, and only its
        ''' Specified flag shows whether a response actually carried it.
        ''' </summary>
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' entityField is a RecordRef, so an order with no entity assigned writes no entity element
        ''' at all.
        ''' </summary>
        Private entityField As RecordRef
        
        ''' <summary>
        ''' tranDateField and tranDateFieldSpecified form one more date-plus-flag pair, because the
        ''' date alone cannot say whether it was set.
        ''' </summary>
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' tranIdField is kept as a String, so the serializer writes it exactly as given, with no
        ''' numeric formatting or parsing.
        ''' </summary>
        Private tranIdField As String
        
        ''' <summary>
        ''' orderStatusField defaults to underlying value 0, which is _pendingApproval, so a new
        ''' order already holds that status in memory. orderStatusFieldSpecified decides whether it
        ''' is sent.
        ''' </summary>
        Private orderStatusField As SalesOrderOrderStatus
        
        Private orderStatusFieldSpecified As Boolean
        
        Private otherRefNumField As String
        
        Private memoField As String
        
        Private locationField As RecordRef
        
        Private shipDateField As Date
        
        Private shipDateFieldSpecified As Boolean
        
        Private shipMethodField As RecordRef
        
        ''' <summary>
        ''' shipAddressListField (a RecordRef) and shippingAddressField (an Address) are separate
        ''' members. Setting one neither clears nor fills the other, and when both are set both
        ''' elements are written.
        ''' </summary>
        Private shipAddressListField As RecordRef
        
        Private shippingAddressField As Address
        
        ''' <summary>
        ''' totalField is not derived from the item lines. Nothing in this class sums amounts, so it
        ''' holds only what was assigned or read.
        ''' </summary>
        Private totalField As Double
        
        Private totalFieldSpecified As Boolean
        
        ''' <summary>
        ''' statusField is a free String unrelated to orderStatusField. Neither property updates the
        ''' other, so the two can disagree.
        ''' </summary>
        Private statusField As String
        
        ''' <summary>
        ''' itemListField wraps the lines in a SalesOrderItemList object, whose own members decide
        ''' how the lines serialize.
        ''' </summary>
        Private itemListField As SalesOrderItemList
        
        ''' <summary>
        ''' customFieldListField uses the same array mapping as on Customer, set by the attribute on
        ''' customFieldList below.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        ''' <summary>
        ''' The properties are straight pass-throughs to their fields with no checks. Any value,
        ''' including a negative total or an empty tranId, is stored and written as given.
        ''' </summary>
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting createdDate does not change createdDateSpecified. To send a date, a caller
        ''' assigns both createdDate and createdDateSpecified = True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property createdDateSpecified() As Boolean
            Get
                Return Me.createdDateFieldSpecified
            End Get
            Set
                Me.createdDateFieldSpecified = value
            End Set
        End Property
        
        Public Property lastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        
        Public Property entity() As RecordRef
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' tranDate is written only while tranDateSpecified is True; otherwise the output has no
        ''' tranDate element.
        ''' </summary>
        Public Property tranDate() As Date
            Get
                Return Me.tranDateField
            End Get
            Set
                Me.tranDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tranDateSpecified() As Boolean
            Get
                Return Me.tranDateFieldSpecified
            End Get
            Set
                Me.tranDateFieldSpecified = value
            End Set
        End Property
        
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' orderStatus is written by enum member name, so value 1 goes out as the name
        ''' _pendingFulfillment, not as the digit 1.
        ''' </summary>
        Public Property orderStatus() As SalesOrderOrderStatus
            Get
                Return Me.orderStatusField
            End Get
            Set
                Me.orderStatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: orderStatus = _pendingFulfillment (value 1) with orderStatusSpecified left
        ''' False writes no orderStatus element. Setting the flag True writes it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property orderStatusSpecified() As Boolean
            Get
                Return Me.orderStatusFieldSpecified
            End Get
            Set
                Me.orderStatusFieldSpecified = value
            End Set
        End Property
        
        Public Property otherRefNum() As String
            Get
                Return Me.otherRefNumField
            End Get
            Set
                Me.otherRefNumField = value
            End Set
        End Property
        
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' shipDate has its own shipDateSpecified flag and is independent of tranDate and of each
        ''' line's expectedShipDate.
        ''' </summary>
        Public Property shipDate() As Date
            Get
                Return Me.shipDateField
            End Get
            Set
                Me.shipDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property shipDateSpecified() As Boolean
            Get
                Return Me.shipDateFieldSpecified
            End Get
            Set
                Me.shipDateFieldSpecified = value
            End Set
        End Property
        
        Public Property shipMethod() As RecordRef
            Get
                Return Me.shipMethodField
            End Get
            Set
                Me.shipMethodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' shipAddressList takes a RecordRef, while shippingAddress takes a full Address object;
        ''' both are stored by reference as assigned.
        ''' </summary>
        Public Property shipAddressList() As RecordRef
            Get
                Return Me.shipAddressListField
            End Get
            Set
                Me.shipAddressListField = value
            End Set
        End Property
        
        Public Property shippingAddress() As Address
            Get
                Return Me.shippingAddressField
            End Get
            Set
                Me.shippingAddressField = value
            End Set
        End Property
        
        Public Property total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: after a response containing a total of 150.75, total is 150.75 and
        ''' totalSpecified is True. If the response lacks a total, they stay at 0 and False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalSpecified() As Boolean
            Get
                Return Me.totalFieldSpecified
            End Get
            Set
                Me.totalFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' status has no Specified partner because it is a String, so Nothing is the only way for
        ''' it to be absent.
        ''' </summary>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property itemList() As SalesOrderItemList
            Get
                Return Me.itemListField
            End Get
            Set
                Me.itemListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Entries are named customField in the core platform namespace, and no nil elements are
        ''' produced for them.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' internalId and externalId below are XML attributes on the sales order element, not child
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SalesOrderItem has no base class and no id attributes, so everything it writes comes from
    ''' the members declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class SalesOrderItem
        
        ''' <summary>
        ''' itemField refers to the item as a RecordRef; Nothing omits it.
        ''' </summary>
        Private itemField As RecordRef
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' quantityField is a Double, so a quantity of 0 is sent only when quantityFieldSpecified
        ''' is True.
        ''' </summary>
        Private quantityField As Double
        
        Private quantityFieldSpecified As Boolean
        
        Private descriptionField As String
        
        ''' <summary>
        ''' priceField (RecordRef), rateField (String) and amountField (Double) are three
        ''' independent members; none is computed from the others.
        ''' </summary>
        Private priceField As RecordRef
        
        ''' <summary>
        ''' Because rateField is a String, the rate is written exactly as the caller formatted it,
        ''' so "10.00" stays "10.00". It has no Specified flag.
        ''' </summary>
        Private rateField As String
        
        ''' <summary>
        ''' amountField has no link to quantity or rate. For example, quantity = 2 with rate "10.00"
        ''' leaves amount at 0 and amountSpecified False unless the caller sets them.
        ''' </summary>
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        ''' <summary>
        ''' isClosedField defaults to False, so isClosedFieldSpecified is needed to send an explicit
        ''' false.
        ''' </summary>
        Private isClosedField As Boolean
        
        Private isClosedFieldSpecified As Boolean
        
        ''' <summary>
        ''' expectedShipDateField starts at Date.MinValue, like the order-level dates.
        ''' </summary>
        Private expectedShipDateField As Date
        
        Private expectedShipDateFieldSpecified As Boolean
        
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: line = 3 with lineSpecified = True writes a line element with text 3, while
        ''' line = 3 with the flag False writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' quantitySpecified gates quantity on write and is set True on read when the response
        ''' carries a quantity element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantitySpecified() As Boolean
            Get
                Return Me.quantityFieldSpecified
            End Get
            Set
                Me.quantityFieldSpecified = value
            End Set
        End Property
        
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property price() As RecordRef
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' rate has no Specified flag, so leaving it Nothing is the way to omit it.
        ''' </summary>
        Public Property rate() As String
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' amountSpecified must be set alongside amount, because the amount setter does not change
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        Public Property isClosed() As Boolean
            Get
                Return Me.isClosedField
            End Get
            Set
                Me.isClosedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: isClosed = True without isClosedSpecified = True writes nothing, so a closed
        ''' flag set that way never reaches the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isClosedSpecified() As Boolean
            Get
                Return Me.isClosedFieldSpecified
            End Get
            Set
                Me.isClosedFieldSpecified = value
            End Set
        End Property
        
        Public Property expectedShipDate() As Date
            Get
                Return Me.expectedShipDateField
            End Get
            Set
                Me.expectedShipDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' expectedShipDateSpecified pairs with expectedShipDate by name in the same way, so
        ''' renaming either breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expectedShipDateSpecified() As Boolean
            Get
                Return Me.expectedShipDateFieldSpecified
            End Get
            Set
                Me.expectedShipDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' ItemFulfillment holds a subset of the SalesOrder header members plus createdFrom, and
    ''' inherits Record like SalesOrder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillment
        Inherits Record
        
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private entityField As RecordRef
        
        ''' <summary>
        ''' createdFromField is a RecordRef like entityField. Nothing here links it to a SalesOrder
        ''' instance, so it holds only what is assigned or read.
        ''' </summary>
        Private createdFromField As RecordRef
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private tranIdField As String
        
        Private memoField As String
        
        ''' <summary>
        ''' itemListField uses ItemFulfillmentItemList, a different wrapper type from the sales
        ''' order's, so the two lists are not interchangeable in code.
        ''' </summary>
        Private itemListField As ItemFulfillmentItemList
        
        Private customFieldListField() As CustomFieldRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As on SalesOrder, the date setters leave their Specified flags alone, so both must be
        ''' set to send a date.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property createdDateSpecified() As Boolean
            Get
                Return Me.createdDateFieldSpecified
            End Get
            Set
                Me.createdDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' lastModifiedDate is read and written independently of createdDate; no code here compares
        ''' or orders the two.
        ''' </summary>
        Public Property lastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        
        Public Property entity() As RecordRef
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' createdFrom has no Specified flag, so Nothing omits it.
        ''' </summary>
        Public Property createdFrom() As RecordRef
            Get
                Return Me.createdFromField
            End Get
            Set
                Me.createdFromField = value
            End Set
        End Property
        
        Public Property tranDate() As Date
            Get
                Return Me.tranDateField
            End Get
            Set
                Me.tranDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This tranDateSpecified is separate from the one on SalesOrder. Copying tranDate between
        ''' the two objects without the flag drops the date on write.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tranDateSpecified() As Boolean
            Get
                Return Me.tranDateFieldSpecified
            End Get
            Set
                Me.tranDateFieldSpecified = value
            End Set
        End Property
        
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        Public Property itemList() As ItemFulfillmentItemList
            Get
                Return Me.itemListField
            End Get
            Set
                Me.itemListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The customField mapping matches SalesOrder and Customer, so custom field entries use one
        ''' shape across all three records.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' internalId is written as an attribute of the fulfillment element rather than as a child.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' TransactionSearch adds a single basic member to SearchRecord.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TransactionSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' basicField is Nothing until assigned, and while it is Nothing no basic element is
        ''' written, leaving only what SearchRecord contributes.
        ''' </summary>
        Private basicField As TransactionSearchBasic
        
        Public Property basic() As TransactionSearchBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SalesOrderOrderStatus has nine members valued 0 to 8 in declaration order. Serialization
    ''' uses the names, so those integers matter only to casts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum SalesOrderOrderStatus
        
        ''' <summary>
        ''' _pendingApproval is 0 and is therefore the value of any unassigned orderStatus, rather
        ''' than _undefined.
        ''' </summary>
        _pendingApproval
        
        _pendingFulfillment
        
        _cancelled
        
        _partiallyFulfilled
        
        _pendingBillingPartFulfilled
        
        _pendingBilling
        
        _fullyBilled
        
        _closed
        
        ''' <summary>
        ''' _undefined comes last with value 8 and is an ordinary member here, with no special
        ''' handling anywhere in this code.
        ''' </summary>
        _undefined
    End Enum
    
    ''' <summary>
    ''' InvoiceTime has no members, so it serializes as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InvoiceTime
    End Class
    
    ''' <summary>
    ''' ItemFulfillmentPackage and ItemFulfillmentPackageUsps have no members and no base class, so
    ''' content received for them is skipped on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillmentPackage
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillmentPackageUsps
    End Class
    
    ''' <summary>
    ''' TransactionShipGroup is empty in the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TransactionShipGroup
    End Class
    
    ''' <summary>
    ''' Each package enum from here down has exactly one member, valued 0, so an unassigned field of
    ''' any of them already holds that member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageFedExAdmPackageTypeFedEx
        
        _box
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageFedExCodFreightTypeFedEx
        
        ''' <summary>
        ''' _noneSelected appears in several of these enums, but each enum is a separate type, so
        ''' values cannot be assigned across them without a cast.
        ''' </summary>
        _noneSelected
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageFedExCodMethodFedEx
        
        ''' <summary>
        ''' _any is the only value of this COD method enum, so its field can never hold a different
        ''' named member.
        ''' </summary>
        _any
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageFedExDeliveryConfFedEx
        
        _signatureRequired
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageFedExPackagingFedEx
        
        _yourPackaging
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageFedExPriorityAlertTypeFedEx
        
        _noneSelected
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageFedExSignatureOptionsFedEx
        
        _serviceDefault
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageUpsCodMethodUps
        
        ''' <summary>
        ''' _cashiersCheckMoneyOrder is the single, zero-valued UPS COD method member.
        ''' </summary>
        _cashiersCheckMoneyOrder
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageUpsDeliveryConfUps
        
        _noneSelected
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Enum ItemFulfillmentPackageUpsPackagingUps
        
        ''' <summary>
        ''' _yourPackaging is the sole, zero-valued member of the UPS packaging enum, as it is of
        ''' the FedEx one above.
        ''' </summary>
        _yourPackaging
    End Enum
    
End Namespace
