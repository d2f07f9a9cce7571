' Defines the data shapes that XmlSerializer turns into and out of SOAP XML for the web service:
' an inventory adjustment with its item lines, a merchandise hierarchy node with its version
' entries, and two stored payment token records. Each record class holds a nested list wrapper,
' and each wrapper holds an array of line or entry objects, so data flows from the record through
' the wrapper to the per-line classes. Value-type members that may be absent come in pairs with a
' Specified flag that XmlSerializer reads when writing and sets when reading. No member has logic
' beyond storing a field, so the callers decide which members to fill in before serialization.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class InventoryAdjustment
        Inherits Record
        
        ''' <summary>
        ''' Unset reference members stay Nothing, and XmlSerializer writes no element for a Nothing
        ''' reference on a member without IsNullable, so an empty RecordRef simply drops out of the
        ''' request.
        ''' </summary>
        Private postingPeriodField As RecordRef
        
        ''' <summary>
        ''' A Date is a value type and cannot be Nothing, so an unset value reads as 01/01/0001
        ''' 00:00:00; only tranDateFieldSpecified says whether it goes on the wire.
        ''' </summary>
        Private tranDateField As Date
        
        ''' <summary>
        ''' XmlSerializer pairs this flag with tranDate by the name pattern member plus Specified.
        ''' While it is False the element is omitted on write, and on read it becomes True only when
        ''' the element is present.
        ''' </summary>
        Private tranDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Follows the same pairing as tranDateField: a read-back record missing createdDate has
        ''' this at 01/01/0001 and its flag at False, which tells it apart from a real date.
        ''' </summary>
        Private createdDateField As Date
        
        ''' <summary>
        ''' Both flag and date must be set for createdDate to be serialized. Setting only the date
        ''' leaves this False and the element is silently left out.
        ''' </summary>
        Private createdDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Strings are reference types, so Nothing means omitted. An empty string is still written,
        ''' as an empty element.
        ''' </summary>
        Private tranIdField As String
        
        ''' <summary>
        ''' Paired with lastModifiedDateFieldSpecified in the same way as the other Date fields of
        ''' this class.
        ''' </summary>
        Private lastModifiedDateField As Date
        
        ''' <summary>
        ''' Starts False like every Boolean field, so a new object never sends lastModifiedDate
        ''' until a caller sets this.
        ''' </summary>
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each RecordRef field is an independent reference, and none of the setters here checks
        ''' that the referenced records agree with one another.
        ''' </summary>
        Private subsidiaryField As RecordRef
        
        Private accountField As RecordRef
        
        Private customFormField As RecordRef
        
        ''' <summary>
        ''' A Double defaults to 0, and that cannot be told apart from a real zero. The paired flag
        ''' is what marks 0 as a value that was actually sent.
        ''' </summary>
        Private estimatedTotalValueField As Double
        
        ''' <summary>
        ''' With estimatedTotalValue = 0 and this flag True the element is written as 0. With the
        ''' flag False, no element is written whatever the value.
        ''' </summary>
        Private estimatedTotalValueFieldSpecified As Boolean
        
        Private customerField As RecordRef
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        ''' <summary>
        ''' Header-level reference kept apart from locationField. The two are serialized as separate
        ''' elements, and nothing here keeps them equal.
        ''' </summary>
        Private adjLocationField As RecordRef
        
        Private locationField As RecordRef
        
        Private memoField As String
        
        ''' <summary>
        ''' Holds the adjustment's lines through a wrapper object, so the XML has one inventoryList
        ''' element around repeated inventory elements. When Nothing, the whole list element is
        ''' omitted.
        ''' </summary>
        Private inventoryListField As InventoryAdjustmentInventoryList
        
        ''' <summary>
        ''' Another nested list object; like every reference member, it is left out of the XML when
        ''' Nothing.
        ''' </summary>
        Private accountingBookDetailListField As AccountingBookDetailList
        
        ''' <summary>
        ''' A bare array. Through the attribute on customFieldList it is written as one
        ''' customFieldList element with a customField child per entry. When Nothing, no wrapper is
        ''' written.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' Serialized as an XML attribute of the record element rather than a child element. A
        ''' Nothing string produces no attribute.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' Also an attribute. It sits beside internalId on the same element, and the two are set
        ''' independently.
        ''' </summary>
        Private externalIdField As String
        
        '''<remarks/>
        Public Property postingPeriod() As RecordRef
            Get
                Return Me.postingPeriodField
            End Get
            Set
                Me.postingPeriodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranDate() As Date
            Get
                Return Me.tranDateField
            End Get
            Set
                ' The setter only stores the date and leaves tranDateSpecified alone. A caller
                ' that sets tranDate = some date must also set tranDateSpecified = True, or the
                ' date is dropped on write.
                Me.tranDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tranDateSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself. It acts only as a signal that
                ' XmlSerializer consults for tranDate.
                Return Me.tranDateFieldSpecified
            End Get
            Set
                ' Setting this True while tranDate is still unset sends the default date
                ' 01/01/0001, because the flag alone decides that the element is written.
                Me.tranDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property createdDateSpecified() As Boolean
            Get
                Return Me.createdDateFieldSpecified
            End Get
            Set
                Me.createdDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                ' Stored as given, with no trimming or length check.
                Me.tranIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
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
        
        '''<remarks/>
        Public Property account() As RecordRef
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set
                Me.customFormField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property estimatedTotalValue() As Double
            Get
                Return Me.estimatedTotalValueField
            End Get
            Set
                ' Setting 125.5 here without estimatedTotalValueSpecified = True serializes
                ' nothing. Set both to send the value.
                Me.estimatedTotalValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property estimatedTotalValueSpecified() As Boolean
            Get
                Return Me.estimatedTotalValueFieldSpecified
            End Get
            Set
                ' Clearing this to False after a value was set suppresses the element on the next
                ' write but keeps the stored number in memory.
                Me.estimatedTotalValueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customer() As RecordRef
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [class]() As RecordRef
            Get
                ' Escaped with brackets because class is a reserved word in Visual Basic.
                ' XmlSerializer still uses the member name class as the element name.
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property adjLocation() As RecordRef
            Get
                Return Me.adjLocationField
            End Get
            Set
                Me.adjLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryList() As InventoryAdjustmentInventoryList
            Get
                Return Me.inventoryListField
            End Get
            Set
                ' Replaces the whole wrapper reference. The replaceAll setting of the new wrapper
                ' then travels with it.
                Me.inventoryListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountingBookDetailList() As AccountingBookDetailList
            Get
                Return Me.accountingBookDetailListField
            End Get
            Set
                Me.accountingBookDetailListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", Namespace:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' Returns the stored array itself, so changes to its elements through the returned
                ' reference show up in this object.
                Return Me.customFieldListField
            End Get
            Set
                ' IsNullable false on the item attribute means no entry of this array is ever
                ' written as an xsi:nil customField element.
                Me.customFieldListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                ' Read from the XML attribute of the same name when deserializing. It stays
                ' Nothing if the attribute is absent.
                Return Me.internalIdField
            End Get
            Set
                ' Stored without validation. Whatever string is set here becomes the attribute
                ' value on write.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class InventoryAdjustmentInventoryList
        
        ''' <summary>
        ''' XmlElement with the name inventory makes the array flat: each entry becomes a sibling
        ''' inventory element directly under inventoryList, with no extra wrapper level.
        ''' </summary>
        Private inventoryField() As InventoryAdjustmentInventory
        
        ''' <summary>
        ''' Starts True to match DefaultValue(true) on replaceAll. A wrapper built in code and never
        ''' touched therefore carries True, the same value a reader gets when the attribute is
        ''' missing.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("inventory")>  _
        Public Property inventory() As InventoryAdjustmentInventory()
            Get
                ' Nothing and an empty array differ here: Nothing writes no inventory elements,
                ' and so does a zero-length array, so the two are indistinguishable in the XML.
                Return Me.inventoryField
            End Get
            Set
                ' The array is kept by reference, so resizing it means assigning a new array
                ' through this setter.
                Me.inventoryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Written as an attribute on the inventoryList element rather than as a child
                ' element.
                Return Me.replaceAllField
            End Get
            Set
                ' Because DefaultValue is true, XmlSerializer writes replaceAll="false" only when
                ' this is False, and omits the attribute when it is True. When reading, an absent
                ' attribute leaves the initializer value True.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:inventory_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class InventoryAdjustmentInventory
        
        ''' <summary>
        ''' Per-line reference, Nothing when unset, and omitted from the line element in that case.
        ''' </summary>
        Private itemField As RecordRef
        
        ''' <summary>
        ''' A Long line number. It defaults to 0 and is sent only when lineFieldSpecified is True,
        ''' so 0 is never sent by accident.
        ''' </summary>
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested object for the line's detail. It is serialized as a child element and omitted
        ''' when Nothing.
        ''' </summary>
        Private inventoryDetailField As InventoryDetail
        
        Private descriptionField As String
        
        Private departmentField As RecordRef
        
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        Private unitsField As RecordRef
        
        ''' <summary>
        ''' Each Double on a line pairs with its own flag, so any mix of the quantity and cost
        ''' members can be sent with the rest left out.
        ''' </summary>
        Private quantityOnHandField As Double
        
        ''' <summary>
        ''' False by default. A freshly built line sends no quantityOnHand even though the field
        ''' reads 0.
        ''' </summary>
        Private quantityOnHandFieldSpecified As Boolean
        
        Private currentValueField As Double
        
        Private currentValueFieldSpecified As Boolean
        
        ''' <summary>
        ''' May hold a negative number. The Double type and the setter put no sign or range limit on
        ''' it.
        ''' </summary>
        Private adjustQtyByField As Double
        
        ''' <summary>
        ''' For a line with adjustQtyBy = -3 and this flag True, the element is written with -3.
        ''' With the flag False it is absent, whatever the value.
        ''' </summary>
        Private adjustQtyByFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain text, not a list type. Any separator format inside it is up to the caller, since
        ''' this class only stores the string.
        ''' </summary>
        Private binNumbersField As String
        
        ''' <summary>
        ''' Also a single string rather than an array, stored and serialized unchanged.
        ''' </summary>
        Private serialNumbersField As String
        
        ''' <summary>
        ''' Kept separate from adjustQtyBy with its own flag. Both can be sent on one line, and this
        ''' class does not reconcile them.
        ''' </summary>
        Private newQuantityField As Double
        
        ''' <summary>
        ''' Must be True for newQuantity to appear in the XML. Setting newQuantity alone leaves it
        ''' out.
        ''' </summary>
        Private newQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Serialized only when unitCostFieldSpecified is True. The default 0 is otherwise never
        ''' written.
        ''' </summary>
        Private unitCostField As Double
        
        Private unitCostFieldSpecified As Boolean
        
        ''' <summary>
        ''' Its flag works on its own, apart from unitCost's, so either cost can be present without
        ''' the other.
        ''' </summary>
        Private foreignCurrencyUnitCostField As Double
        
        Private foreignCurrencyUnitCostFieldSpecified As Boolean
        
        Private memoField As String
        
        ''' <summary>
        ''' A string, unlike the RecordRef members, so it is written as element text and not as a
        ''' reference structure.
        ''' </summary>
        Private currencyField As String
        
        ''' <summary>
        ''' Has the same 01/01/0001 default as every unset Date here, and is meaningful only
        ''' alongside expirationDateFieldSpecified.
        ''' </summary>
        Private expirationDateField As Date
        
        ''' <summary>
        ''' Set True together with expirationDate to send it. Read back as False when the line had
        ''' no expirationDate element.
        ''' </summary>
        Private expirationDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Double with its own flag. A rate of 0 is written only if the flag is True.
        ''' </summary>
        Private exchangeRateField As Double
        
        ''' <summary>
        ''' Keeps an unset exchangeRate of 0 out of the XML while this stays False.
        ''' </summary>
        Private exchangeRateFieldSpecified As Boolean
        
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
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                ' The setter stores the number only. Remember to set lineSpecified = True as well,
                ' or the line number is not sent.
                Me.lineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                ' XmlIgnore keeps this flag out of the XML. It only governs whether line is
                ' emitted.
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryDetail() As InventoryDetail
            Get
                Return Me.inventoryDetailField
            End Get
            Set
                Me.inventoryDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property units() As RecordRef
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityOnHand() As Double
            Get
                Return Me.quantityOnHandField
            End Get
            Set
                Me.quantityOnHandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property quantityOnHandSpecified() As Boolean
            Get
                Return Me.quantityOnHandFieldSpecified
            End Get
            Set
                Me.quantityOnHandFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currentValue() As Double
            Get
                Return Me.currentValueField
            End Get
            Set
                Me.currentValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property currentValueSpecified() As Boolean
            Get
                Return Me.currentValueFieldSpecified
            End Get
            Set
                Me.currentValueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property adjustQtyBy() As Double
            Get
                Return Me.adjustQtyByField
            End Get
            Set
                ' Negative and positive values pass through unchanged. The flag
                ' adjustQtyBySpecified, not the value, decides whether anything is written.
                Me.adjustQtyByField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property adjustQtyBySpecified() As Boolean
            Get
                Return Me.adjustQtyByFieldSpecified
            End Get
            Set
                Me.adjustQtyByFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property binNumbers() As String
            Get
                Return Me.binNumbersField
            End Get
            Set
                Me.binNumbersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property serialNumbers() As String
            Get
                Return Me.serialNumbersField
            End Get
            Set
                Me.serialNumbersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property newQuantity() As Double
            Get
                Return Me.newQuantityField
            End Get
            Set
                Me.newQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property newQuantitySpecified() As Boolean
            Get
                Return Me.newQuantityFieldSpecified
            End Get
            Set
                Me.newQuantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unitCost() As Double
            Get
                Return Me.unitCostField
            End Get
            Set
                Me.unitCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unitCostSpecified() As Boolean
            Get
                Return Me.unitCostFieldSpecified
            End Get
            Set
                Me.unitCostFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property foreignCurrencyUnitCost() As Double
            Get
                Return Me.foreignCurrencyUnitCostField
            End Get
            Set
                Me.foreignCurrencyUnitCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property foreignCurrencyUnitCostSpecified() As Boolean
            Get
                Return Me.foreignCurrencyUnitCostFieldSpecified
            End Get
            Set
                Me.foreignCurrencyUnitCostFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expirationDate() As Date
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expirationDateSpecified() As Boolean
            Get
                Return Me.expirationDateFieldSpecified
            End Get
            Set
                Me.expirationDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property exchangeRate() As Double
            Get
                Return Me.exchangeRateField
            End Get
            Set
                Me.exchangeRateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property exchangeRateSpecified() As Boolean
            Get
                Return Me.exchangeRateFieldSpecified
            End Get
            Set
                Me.exchangeRateFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class MerchandiseHierarchyNode
        Inherits Record
        
        ''' <summary>
        ''' Child element text of the node record. Nothing omits it, while an empty string is
        ''' written as an empty element.
        ''' </summary>
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Wrapper holding the node's version entries. It mirrors the inventoryList layout of an
        ''' adjustment but has a different replaceAll default.
        ''' </summary>
        Private hierarchyVersionsListField As MerchandiseHierarchyNodeHierarchyVersionsList
        
        ''' <summary>
        ''' Serialized as an attribute of the node element. It defaults to Nothing and is then not
        ''' written.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property hierarchyVersionsList() As MerchandiseHierarchyNodeHierarchyVersionsList
            Get
                Return Me.hierarchyVersionsListField
            End Get
            Set
                Me.hierarchyVersionsListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class MerchandiseHierarchyNodeHierarchyVersionsList
        
        ''' <summary>
        ''' Flat array. Each entry becomes a merchandiseHierarchyNodeHierarchyVersions element
        ''' directly inside the list wrapper.
        ''' </summary>
        Private merchandiseHierarchyNodeHierarchyVersionsField() As MerchandiseHierarchyNodeHierarchyVersions
        
        ''' <summary>
        ''' Defaults to False, the opposite of the inventory list wrapper, and matches the
        ''' DefaultValue(false) on replaceAll below.
        ''' </summary>
        Private replaceAllField As Boolean = false
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("merchandiseHierarchyNodeHierarchyVersions")>  _
        Public Property merchandiseHierarchyNodeHierarchyVersions() As MerchandiseHierarchyNodeHierarchyVersions()
            Get
                ' Returns the stored array reference, so edits to its elements are visible through
                ' this object.
                Return Me.merchandiseHierarchyNodeHierarchyVersionsField
            End Get
            Set
                ' Replacing the array changes which entries are written. A zero-length array
                ' writes no entry elements, just as Nothing does.
                Me.merchandiseHierarchyNodeHierarchyVersionsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Read from the replaceAll attribute. When the attribute is missing it keeps the
                ' False initializer.
                Return Me.replaceAllField
            End Get
            Set
                ' With DefaultValue false, XmlSerializer writes replaceAll="true" only when this
                ' is True, and omits the attribute when it is False, the reverse of the inventory
                ' list wrapper.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class MerchandiseHierarchyNodeHierarchyVersions
        
        ''' <summary>
        ''' A Boolean that is paired with a flag, so False can be sent explicitly. With the flag
        ''' unset, no isIncluded element is written at all.
        ''' </summary>
        Private isIncludedField As Boolean
        
        ''' <summary>
        ''' Setting isIncluded = False alone writes nothing. Set this True to send an explicit
        ''' false.
        ''' </summary>
        Private isIncludedFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference to the version this entry belongs to. It is omitted when Nothing.
        ''' </summary>
        Private hierarchyVersionField As RecordRef
        
        ''' <summary>
        ''' Paired with startDateFieldSpecified. An unset start reads as 01/01/0001 and stays off
        ''' the wire.
        ''' </summary>
        Private startDateField As Date
        
        ''' <summary>
        ''' XmlSerializer sets this True on read only when a startDate element was present.
        ''' </summary>
        Private startDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Independent of startDateField. Nothing here checks that endDate falls after startDate.
        ''' </summary>
        Private endDateField As Date
        
        ''' <summary>
        ''' Left False, it omits endDate, so an entry can carry a start with no end.
        ''' </summary>
        Private endDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like parentNodeField, a plain reference that is Nothing when unset and then omitted.
        ''' </summary>
        Private hierarchyLevelField As RecordRef
        
        ''' <summary>
        ''' Holds only a reference, not a nested node object, so the node tree is not built in
        ''' memory by these classes.
        ''' </summary>
        Private parentNodeField As RecordRef
        
        '''<remarks/>
        Public Property isIncluded() As Boolean
            Get
                Return Me.isIncludedField
            End Get
            Set
                Me.isIncludedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isIncludedSpecified() As Boolean
            Get
                Return Me.isIncludedFieldSpecified
            End Get
            Set
                Me.isIncludedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property hierarchyVersion() As RecordRef
            Get
                Return Me.hierarchyVersionField
            End Get
            Set
                Me.hierarchyVersionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property startDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set
                Me.startDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property endDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property endDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set
                Me.endDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property hierarchyLevel() As RecordRef
            Get
                Return Me.hierarchyLevelField
            End Get
            Set
                Me.hierarchyLevelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentNode() As RecordRef
            Get
                Return Me.parentNodeField
            End Get
            Set
                Me.parentNodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PaymentCardToken
        Inherits Record
        
        ''' <summary>
        ''' Reference to the owning record. Nothing omits the element.
        ''' </summary>
        Private entityField As RecordRef
        
        ''' <summary>
        ''' Stored and sent as given. This class does not derive it from any other field.
        ''' </summary>
        Private maskField As String
        
        Private paymentMethodField As RecordRef
        
        Private memoField As String
        
        ''' <summary>
        ''' An enum field. Unset, it holds the enum's zero value, and it is written only when
        ''' stateFieldSpecified is True.
        ''' </summary>
        Private stateField As PaymentInstrumentState
        
        ''' <summary>
        ''' Keeps the zero default of state out of the XML until a caller marks it as specified.
        ''' </summary>
        Private stateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like the other flagged Booleans, False is sent only when isInactiveFieldSpecified is
        ''' True.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' False by default, so a new token sends no isInactive element.
        ''' </summary>
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paired with preserveOnFileFieldSpecified and follows the same rule as isInactive.
        ''' </summary>
        Private preserveOnFileField As Boolean
        
        Private preserveOnFileFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paired with isDefaultFieldSpecified. Setting isDefault = True without the flag sends
        ''' nothing.
        ''' </summary>
        Private isDefaultField As Boolean
        
        Private isDefaultFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain string stored as given and written as element text when not Nothing.
        ''' </summary>
        Private tokenField As String
        
        ''' <summary>
        ''' Unset, it reads 01/01/0001, and it is written only with
        ''' tokenExpirationDateFieldSpecified True.
        ''' </summary>
        Private tokenExpirationDateField As Date
        
        Private tokenExpirationDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum value that defaults to its zero value. Sent only when tokenFamilyFieldSpecified is
        ''' True.
        ''' </summary>
        Private tokenFamilyField As TokenFamily
        
        Private tokenFamilyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain string. Nothing omits the element.
        ''' </summary>
        Private tokenNamespaceField As String
        
        ''' <summary>
        ''' Kept as a string, so leading zeros survive a round trip.
        ''' </summary>
        Private cardIssuerIdNumberField As String
        
        ''' <summary>
        ''' Enum paired with cardBrandFieldSpecified. Its zero default is never sent unless the flag
        ''' is set.
        ''' </summary>
        Private cardBrandField As PaymentCardBrand
        
        Private cardBrandFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum paired with cardTypeFieldSpecified, set independently of cardBrand.
        ''' </summary>
        Private cardTypeField As PaymentCardType
        
        Private cardTypeFieldSpecified As Boolean
        
        Private cardNameOnCardField As String
        
        ''' <summary>
        ''' A string, so its length and characters are not constrained by the type or the setter.
        ''' </summary>
        Private cardLastFourDigitsField As String
        
        ''' <summary>
        ''' Unset, it reads 01/01/0001 like the other Dates, and it is serialized only with its flag
        ''' True.
        ''' </summary>
        Private cardExpirationDateField As Date
        
        Private cardExpirationDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written as an attribute of the token element, and omitted when Nothing.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property entity() As RecordRef
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property mask() As String
            Get
                Return Me.maskField
            End Get
            Set
                Me.maskField = value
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
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As PaymentInstrumentState
            Get
                Return Me.stateField
            End Get
            Set
                ' Stores the enum value only. Set stateSpecified = True as well for it to be
                ' serialized.
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property stateSpecified() As Boolean
            Get
                Return Me.stateFieldSpecified
            End Get
            Set
                ' XmlIgnore keeps this out of the XML. XmlSerializer sets it True on read when a
                ' state element is present.
                Me.stateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property preserveOnFile() As Boolean
            Get
                Return Me.preserveOnFileField
            End Get
            Set
                Me.preserveOnFileField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property preserveOnFileSpecified() As Boolean
            Get
                Return Me.preserveOnFileFieldSpecified
            End Get
            Set
                Me.preserveOnFileFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isDefault() As Boolean
            Get
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isDefaultSpecified() As Boolean
            Get
                Return Me.isDefaultFieldSpecified
            End Get
            Set
                Me.isDefaultFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tokenExpirationDate() As Date
            Get
                Return Me.tokenExpirationDateField
            End Get
            Set
                Me.tokenExpirationDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tokenExpirationDateSpecified() As Boolean
            Get
                Return Me.tokenExpirationDateFieldSpecified
            End Get
            Set
                Me.tokenExpirationDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tokenFamily() As TokenFamily
            Get
                Return Me.tokenFamilyField
            End Get
            Set
                Me.tokenFamilyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tokenFamilySpecified() As Boolean
            Get
                Return Me.tokenFamilyFieldSpecified
            End Get
            Set
                Me.tokenFamilyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tokenNamespace() As String
            Get
                Return Me.tokenNamespaceField
            End Get
            Set
                Me.tokenNamespaceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cardIssuerIdNumber() As String
            Get
                Return Me.cardIssuerIdNumberField
            End Get
            Set
                Me.cardIssuerIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cardBrand() As PaymentCardBrand
            Get
                Return Me.cardBrandField
            End Get
            Set
                Me.cardBrandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cardBrandSpecified() As Boolean
            Get
                Return Me.cardBrandFieldSpecified
            End Get
            Set
                Me.cardBrandFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cardType() As PaymentCardType
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cardTypeSpecified() As Boolean
            Get
                Return Me.cardTypeFieldSpecified
            End Get
            Set
                Me.cardTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cardNameOnCard() As String
            Get
                Return Me.cardNameOnCardField
            End Get
            Set
                Me.cardNameOnCardField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cardLastFourDigits() As String
            Get
                Return Me.cardLastFourDigitsField
            End Get
            Set
                ' Stores the string as given, with no check of length or characters.
                Me.cardLastFourDigitsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cardExpirationDate() As Date
            Get
                Return Me.cardExpirationDateField
            End Get
            Set
                Me.cardExpirationDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cardExpirationDateSpecified() As Boolean
            Get
                Return Me.cardExpirationDateFieldSpecified
            End Get
            Set
                Me.cardExpirationDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class GeneralToken
        Inherits Record
        
        ''' <summary>
        ''' Same role and wire behaviour as the entity member of PaymentCardToken. The two token
        ''' classes share no base type besides Record.
        ''' </summary>
        Private entityField As RecordRef
        
        Private maskField As String
        
        ''' <summary>
        ''' Array written inside one supportedOperationsList element, with one
        ''' GeneralTokenSupportedOperationsList child per entry as set on the property.
        ''' </summary>
        Private supportedOperationsListField() As PaymentInstrumentSupportedOperation
        
        Private paymentMethodField As RecordRef
        
        Private memoField As String
        
        ''' <summary>
        ''' Enum with the same zero default and Specified pairing as in PaymentCardToken.
        ''' </summary>
        Private stateField As PaymentInstrumentState
        
        Private stateFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        Private preserveOnFileField As Boolean
        
        Private preserveOnFileFieldSpecified As Boolean
        
        Private isDefaultField As Boolean
        
        Private isDefaultFieldSpecified As Boolean
        
        Private tokenField As String
        
        Private tokenExpirationDateField As Date
        
        Private tokenExpirationDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum field whose zero default stays off the wire until tokenFamilyFieldSpecified is
        ''' True.
        ''' </summary>
        Private tokenFamilyField As TokenFamily
        
        Private tokenFamilyFieldSpecified As Boolean
        
        Private tokenNamespaceField As String
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property entity() As RecordRef
            Get
                Return Me.entityField
            End Get
            Set
                Me.entityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property mask() As String
            Get
                Return Me.maskField
            End Get
            Set
                Me.maskField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("GeneralTokenSupportedOperationsList", IsNullable:=false)>  _
        Public Property supportedOperationsList() As PaymentInstrumentSupportedOperation()
            Get
                ' Returns the stored array itself, so edits to its entries through the returned
                ' reference change this token's data.
                Return Me.supportedOperationsListField
            End Get
            Set
                ' IsNullable false on the item attribute means no entry is ever written as an
                ' xsi:nil element. Nothing for the whole array omits the wrapper.
                Me.supportedOperationsListField = value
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
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As PaymentInstrumentState
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property stateSpecified() As Boolean
            Get
                Return Me.stateFieldSpecified
            End Get
            Set
                Me.stateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property preserveOnFile() As Boolean
            Get
                Return Me.preserveOnFileField
            End Get
            Set
                Me.preserveOnFileField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property preserveOnFileSpecified() As Boolean
            Get
                Return Me.preserveOnFileFieldSpecified
            End Get
            Set
                Me.preserveOnFileFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isDefault() As Boolean
            Get
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isDefaultSpecified() As Boolean
            Get
                Return Me.isDefaultFieldSpecified
            End Get
            Set
                Me.isDefaultFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                ' Stored as given, like the token member of PaymentCardToken.
                Me.tokenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tokenExpirationDate() As Date
            Get
                Return Me.tokenExpirationDateField
            End Get
            Set
                Me.tokenExpirationDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tokenExpirationDateSpecified() As Boolean
            Get
                Return Me.tokenExpirationDateFieldSpecified
            End Get
            Set
                Me.tokenExpirationDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tokenFamily() As TokenFamily
            Get
                Return Me.tokenFamilyField
            End Get
            Set
                Me.tokenFamilyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tokenFamilySpecified() As Boolean
            Get
                Return Me.tokenFamilyFieldSpecified
            End Get
            Set
                Me.tokenFamilyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tokenNamespace() As String
            Get
                Return Me.tokenNamespaceField
            End Get
            Set
                Me.tokenNamespaceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                ' Becomes the internalId attribute of the token element. A Nothing value writes no
                ' attribute.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                ' Written as an attribute alongside internalId, and set independently of it.
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
End Namespace
