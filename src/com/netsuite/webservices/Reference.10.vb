' Declares XML-serializable data classes for tax types, tax groups, sales tax items, bins, contact
' roles and item hierarchy-version rows. XmlSerializer turns them into and reads them back from
' elements in the urn:accounting_2021_1 lists namespace. Every property reads or writes its
' private backing field directly, with no checks, so out-of-range or inconsistent values pass
' through unchanged. Record-derived classes carry internalId and externalId as XML attributes and
' hold their child rows through list wrapper classes. Each of those wrappers has a replaceAll
' attribute that defaults to true. An optional value-type member is sent only after the caller
' sets its paired xxxSpecified flag to True.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' Wraps the repeated hierarchy-version rows of a serialized inventory item. The same attribute
    ''' set recurs on every class in this file: DebuggerStepThrough makes the debugger step over
    ''' these trivial accessors, and XmlType places the type, and by default its member elements, in
    ''' the accounting lists namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class SerializedInventoryItemHierarchyVersionsList
        
        ''' <summary>
        ''' When writing, a null array produces no row elements at all. Each entry becomes one child
        ''' element.
        ''' </summary>
        Private serializedInventoryItemHierarchyVersionsField() As SerializedInventoryItemHierarchyVersions
        
        ''' <summary>
        ''' Initialised to true to match DefaultValue(true) on the property. XmlSerializer omits the
        ''' attribute while the value equals that default, so on reading, a missing attribute must
        ''' also leave true. That only works because the field starts as true rather than Boolean's
        ''' default False. Example: False is written as replaceAll="false", and True writes nothing.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' XmlElementAttribute on an array flattens it. An array of three entries becomes three
        ''' consecutive serializedInventoryItemHierarchyVersions elements directly inside the list
        ''' element, with no extra wrapper element around them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("serializedInventoryItemHierarchyVersions")>  _
        Public Property serializedInventoryItemHierarchyVersions() As SerializedInventoryItemHierarchyVersions()
            Get
                Return Me.serializedInventoryItemHierarchyVersionsField
            End Get
            Set
                Me.serializedInventoryItemHierarchyVersionsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as an attribute on the list element, not as a child element. The initializer and
        ''' DefaultValue must change together: if only one changed, an omitted attribute would be
        ''' read back as a different value than was written.
        ''' </summary>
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
    
    ''' <summary>
    ''' One hierarchy-version row, made of a version reference, a node reference, an inclusion flag
    ''' and an optional date range. The two RecordRef members are left out of the XML when null,
    ''' while the Boolean and Date members are sent only according to their Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class SerializedInventoryItemHierarchyVersions
        
        ''' <summary>
        ''' Boolean has no null state, so on its own this field cannot tell "send false" apart from
        ''' "send nothing"; the flag below makes that distinction.
        ''' </summary>
        Private isIncludedField As Boolean
        
        ''' <summary>
        ''' Example: with isIncluded False and this flag False, no isIncluded element is written.
        ''' With the flag True, the output is &lt;isIncluded&gt;false&lt;/isIncluded&gt;. When
        ''' reading, XmlSerializer sets the flag to True whenever the element is present.
        ''' </summary>
        Private isIncludedFieldSpecified As Boolean
        
        Private hierarchyVersionField As RecordRef
        
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        Private endDateField As Date
        
        Private endDateFieldSpecified As Boolean
        
        Private hierarchyNodeField As RecordRef
        
        Public Property isIncluded() As Boolean
            Get
                Return Me.isIncludedField
            End Get
            Set
                Me.isIncludedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still recognises the
        ''' xxxSpecified naming pattern and consults this property before it writes isIncluded.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isIncludedSpecified() As Boolean
            Get
                Return Me.isIncludedFieldSpecified
            End Get
            Set
                Me.isIncludedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null leaves the hierarchyVersion element out. Reference-type members need no Specified
        ''' flag, because XmlSerializer writes nothing for a null reference.
        ''' </summary>
        Public Property hierarchyVersion() As RecordRef
            Get
                Return Me.hierarchyVersionField
            End Get
            Set
                Me.hierarchyVersionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as xs:dateTime, which is XmlSerializer's mapping for Date when no DataType is
        ''' given. The time of day and the value's Kind therefore appear in the written text, not
        ''' just the calendar day.
        ''' </summary>
        Public Property startDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set together with startDate. Assigning only the date is silent: the date is
        ''' simply not sent. This flag is independent of endDateSpecified, so a row can carry a
        ''' range with only one bound.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property startDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set
                Me.startDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here requires endDate to follow startDate; a reversed range is passed through as
        ''' given.
        ''' </summary>
        Public Property endDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as startDateSpecified: the value is written only when this is True, and the
        ''' flag is set to True when an incoming endDate element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property endDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set
                Me.endDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null omits hierarchyNode, so a row may name a version without a node, or the other way
        ''' round.
        ''' </summary>
        Public Property hierarchyNode() As RecordRef
            Get
                Return Me.hierarchyNodeField
            End Get
            Set
                Me.hierarchyNodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Tax type record made of scalar settings plus two child lists of per-nexus rows. It derives
    ''' from Record, so an instance can be supplied wherever the code expects a Record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TaxType
        Inherits Record
        
        ''' <summary>
        ''' String members need no Specified flag: null omits the element, while an empty string is
        ''' still written, as an empty element.
        ''' </summary>
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' doesNotAddToTotal, postToItemCost, taxInNetAmount, reverseCharge and isInactive all
        ''' follow the Boolean-plus-Specified pattern. Each one is sent only after its own flag is
        ''' set.
        ''' </summary>
        Private doesNotAddToTotalField As Boolean
        
        Private doesNotAddToTotalFieldSpecified As Boolean
        
        Private postToItemCostField As Boolean
        
        Private postToItemCostFieldSpecified As Boolean
        
        Private taxInNetAmountField As Boolean
        
        Private taxInNetAmountFieldSpecified As Boolean
        
        Private reverseChargeField As Boolean
        
        Private reverseChargeFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holding the rows through a wrapper class rather than a bare array lets the replaceAll
        ''' attribute travel with them. A null wrapper omits the whole nexusAccountsList element.
        ''' </summary>
        Private nexusAccountsListField As TaxTypeNexusAccountsList
        
        ''' <summary>
        ''' Independent of nexusAccountsList; either list, both or neither may be present in one
        ''' TaxType.
        ''' </summary>
        Private nexusesTaxListField As TaxTypeNexusesTaxList
        
        ''' <summary>
        ''' Country is an enum, which is a value type, so like the Booleans it relies on
        ''' countrySpecified. An unassigned field holds the enum's zero value, and that value would
        ''' be sent if the flag were set without assigning a country.
        ''' </summary>
        Private countryField As Country
        
        Private countryFieldSpecified As Boolean
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        
        Public Property doesNotAddToTotal() As Boolean
            Get
                Return Me.doesNotAddToTotalField
            End Get
            Set
                Me.doesNotAddToTotalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property doesNotAddToTotalSpecified() As Boolean
            Get
                Return Me.doesNotAddToTotalFieldSpecified
            End Get
            Set
                Me.doesNotAddToTotalFieldSpecified = value
            End Set
        End Property
        
        Public Property postToItemCost() As Boolean
            Get
                Return Me.postToItemCostField
            End Get
            Set
                Me.postToItemCostField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property postToItemCostSpecified() As Boolean
            Get
                Return Me.postToItemCostFieldSpecified
            End Get
            Set
                Me.postToItemCostFieldSpecified = value
            End Set
        End Property
        
        Public Property taxInNetAmount() As Boolean
            Get
                Return Me.taxInNetAmountField
            End Get
            Set
                Me.taxInNetAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxInNetAmountSpecified() As Boolean
            Get
                Return Me.taxInNetAmountFieldSpecified
            End Get
            Set
                Me.taxInNetAmountFieldSpecified = value
            End Set
        End Property
        
        Public Property reverseCharge() As Boolean
            Get
                Return Me.reverseChargeField
            End Get
            Set
                Me.reverseChargeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reverseChargeSpecified() As Boolean
            Get
                Return Me.reverseChargeFieldSpecified
            End Get
            Set
                Me.reverseChargeFieldSpecified = value
            End Set
        End Property
        
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        Public Property nexusAccountsList() As TaxTypeNexusAccountsList
            Get
                Return Me.nexusAccountsListField
            End Get
            Set
                Me.nexusAccountsListField = value
            End Set
        End Property
        
        Public Property nexusesTaxList() As TaxTypeNexusesTaxList
            Get
                Return Me.nexusesTaxListField
            End Get
            Set
                Me.nexusesTaxListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer writes the enum member's name, or its XmlEnum text if one is defined, as
        ''' the element's content. Reading an unknown name raises an error instead of falling back
        ''' to a default.
        ''' </summary>
        Public Property country() As Country
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When False, country is neither written nor considered, whatever value the field holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property countrySpecified() As Boolean
            Get
                Return Me.countryFieldSpecified
            End Get
            Set
                Me.countryFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute puts the id on the record's own start tag, for example internalId="12",
        ''' rather than in a child element. Null leaves the attribute out.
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
        
        ''' <summary>
        ''' Also sent as an attribute. Neither id is parsed or range-checked here, since both are
        ''' plain strings.
        ''' </summary>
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
    ''' Uses the same list shape as the hierarchy-version wrapper: rows are flattened into repeated
    ''' taxTypeNexusAccounts elements, and replaceAll defaults to true.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TaxTypeNexusAccountsList
        
        Private taxTypeNexusAccountsField() As TaxTypeNexusAccounts
        
        ''' <summary>
        ''' Starts as true to agree with DefaultValue(true). Setting it to False is the only way the
        ''' replaceAll attribute appears in output for this list.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("taxTypeNexusAccounts")>  _
        Public Property taxTypeNexusAccounts() As TaxTypeNexusAccounts()
            Get
                Return Me.taxTypeNexusAccountsField
            End Get
            Set
                Me.taxTypeNexusAccountsField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' One mapping from a nexus to a payables account and a receivables account. All three members
    ''' are references, so any member left null is simply absent from the row's XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TaxTypeNexusAccounts
        
        Private nexusField As RecordRef
        
        Private payablesAccountField As RecordRef
        
        Private receivablesAccountField As RecordRef
        
        ''' <summary>
        ''' Nothing here requires nexus to be set, or the same nexus to appear only once across
        ''' rows. Duplicate rows are serialized as given.
        ''' </summary>
        Public Property nexus() As RecordRef
            Get
                Return Me.nexusField
            End Get
            Set
                Me.nexusField = value
            End Set
        End Property
        
        Public Property payablesAccount() As RecordRef
            Get
                Return Me.payablesAccountField
            End Get
            Set
                Me.payablesAccountField = value
            End Set
        End Property
        
        Public Property receivablesAccount() As RecordRef
            Get
                Return Me.receivablesAccountField
            End Get
            Set
                Me.receivablesAccountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Each row is written under the element name nexusesTax, taken from the XmlElementAttribute
    ''' below, not from the TaxTypeNexusesTax class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TaxTypeNexusesTaxList
        
        Private nexusesTaxField() As TaxTypeNexusesTax
        
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' Renaming this attribute's element name changes what the XML looks like. Data whose rows
        ''' are still named otherwise would then no longer map onto this array when read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("nexusesTax")>  _
        Public Property nexusesTax() As TaxTypeNexusesTax()
            Get
                Return Me.nexusesTaxField
            End Get
            Set
                Me.nexusesTaxField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Per-nexus tax row made of a nexus reference, free-text description, and sale and purchase
    ''' tax account references. Every member is a reference or a string, so this class has no
    ''' Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TaxTypeNexusesTax
        
        Private nexusField As RecordRef
        
        Private descriptionField As String
        
        ''' <summary>
        ''' saleTaxAcct and purchTaxAcct are separate references, and nothing checks whether they
        ''' point to the same account.
        ''' </summary>
        Private saleTaxAcctField As RecordRef
        
        Private purchTaxAcctField As RecordRef
        
        Public Property nexus() As RecordRef
            Get
                Return Me.nexusField
            End Get
            Set
                Me.nexusField = value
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
        
        Public Property saleTaxAcct() As RecordRef
            Get
                Return Me.saleTaxAcctField
            End Get
            Set
                Me.saleTaxAcctField = value
            End Set
        End Property
        
        Public Property purchTaxAcct() As RecordRef
            Get
                Return Me.purchTaxAcctField
            End Get
            Set
                Me.purchTaxAcctField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Tax group record. It can name tax items through the two fixed taxitem/unitprice slots or
    ''' through taxItemList rows. Nothing here keeps those two forms consistent with each other or
    ''' with rate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TaxGroup
        Inherits Record
        
        Private itemIdField As String
        
        Private descriptionField As String
        
        Private stateField As String
        
        ''' <summary>
        ''' Stored as a plain RecordRef array, but serialized differently from the flattened list
        ''' wrappers; see the XmlArrayItem on subsidiaryList.
        ''' </summary>
        Private subsidiaryListField() As RecordRef
        
        Private taxitem1Field As RecordRef
        
        ''' <summary>
        ''' Kept as a string, so the text goes out exactly as set, with no numeric formatting or
        ''' parsing on this side. The same applies to unitprice2.
        ''' </summary>
        Private unitprice1Field As String
        
        Private taxitem2Field As RecordRef
        
        Private unitprice2Field As String
        
        Private piggybackField As Boolean
        
        Private piggybackFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Double here, while SalesTaxItem keeps rate as a string. XmlSerializer writes Doubles
        ''' in culture-independent xs:double form, so 8.25 goes out as 8.25 whatever the machine's
        ''' decimal separator is, and only when rateSpecified is True.
        ''' </summary>
        Private rateField As Double
        
        Private rateFieldSpecified As Boolean
        
        Private taxTypeField As RecordRef
        
        Private includeChildrenField As Boolean
        
        Private includeChildrenFieldSpecified As Boolean
        
        Private countyField As String
        
        Private cityField As String
        
        Private zipField As String
        
        Private nexusCountryField As RecordRef
        
        Private isDefaultField As Boolean
        
        Private isDefaultFieldSpecified As Boolean
        
        ''' <summary>
        ''' A null list wrapper omits taxItemList entirely. A wrapper holding a null array is still
        ''' written as an element, carrying only its replaceAll attribute when that is False.
        ''' </summary>
        Private taxItemListField As TaxGroupTaxItemList
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Public Property itemId() As String
            Get
                Return Me.itemIdField
            End Get
            Set
                Me.itemIdField = value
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
        
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the flattened lists, XmlArrayItem produces a wrapper: a subsidiaryList element in
        ''' this class's namespace, containing one recordRef element per entry in the core
        ''' namespace. IsNullable false means entries are never written as nil-marked elements, and
        ''' a null array omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property subsidiaryList() As RecordRef()
            Get
                Return Me.subsidiaryListField
            End Get
            Set
                Me.subsidiaryListField = value
            End Set
        End Property
        
        Public Property taxitem1() As RecordRef
            Get
                Return Me.taxitem1Field
            End Get
            Set
                Me.taxitem1Field = value
            End Set
        End Property
        
        Public Property unitprice1() As String
            Get
                Return Me.unitprice1Field
            End Get
            Set
                Me.unitprice1Field = value
            End Set
        End Property
        
        Public Property taxitem2() As RecordRef
            Get
                Return Me.taxitem2Field
            End Get
            Set
                Me.taxitem2Field = value
            End Set
        End Property
        
        Public Property unitprice2() As String
            Get
                Return Me.unitprice2Field
            End Get
            Set
                Me.unitprice2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' piggyback is sent only with piggybackSpecified True. Its value has no effect on the two
        ''' taxitem slots in this class.
        ''' </summary>
        Public Property piggyback() As Boolean
            Get
                Return Me.piggybackField
            End Get
            Set
                Me.piggybackField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property piggybackSpecified() As Boolean
            Get
                Return Me.piggybackFieldSpecified
            End Get
            Set
                Me.piggybackFieldSpecified = value
            End Set
        End Property
        
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: rate = 7.5 with rateSpecified False sends no rate. After setting rateSpecified
        ''' True, the output is &lt;rate&gt;7.5&lt;/rate&gt;.
        ''' </summary>
        Public Property rate() As Double
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rateSpecified() As Boolean
            Get
                Return Me.rateFieldSpecified
            End Get
            Set
                Me.rateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A reference, unlike TaxGroupTaxItem.taxType, which is plain text. The same concept
        ''' therefore has two different XML shapes in this file.
        ''' </summary>
        Public Property taxType() As RecordRef
            Get
                Return Me.taxTypeField
            End Get
            Set
                Me.taxTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' includeChildren travels only under includeChildrenSpecified. Nothing here relates it to
        ''' subsidiaryList.
        ''' </summary>
        Public Property includeChildren() As Boolean
            Get
                Return Me.includeChildrenField
            End Get
            Set
                Me.includeChildrenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeChildrenSpecified() As Boolean
            Get
                Return Me.includeChildrenFieldSpecified
            End Get
            Set
                Me.includeChildrenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' county, city, zip and state are free strings with no format check. An empty string is
        ''' still sent as an empty element.
        ''' </summary>
        Public Property county() As String
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property
        
        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
        
        Public Property nexusCountry() As RecordRef
            Get
                Return Me.nexusCountryField
            End Get
            Set
                Me.nexusCountryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' isDefault is only a flag on this object; nothing here stops several groups from all
        ''' having it set.
        ''' </summary>
        Public Property isDefault() As Boolean
            Get
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isDefaultSpecified() As Boolean
            Get
                Return Me.isDefaultFieldSpecified
            End Get
            Set
                Me.isDefaultFieldSpecified = value
            End Set
        End Property
        
        Public Property taxItemList() As TaxGroupTaxItemList
            Get
                Return Me.taxItemListField
            End Get
            Set
                Me.taxItemListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Identifies the group by attribute on its start tag. Null omits it, so a new group can be
        ''' serialized without any id.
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
    ''' Flattened list of tax group rows, each written as a taxItem element, with the usual
    ''' replaceAll attribute that is omitted while it is true.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TaxGroupTaxItemList
        
        Private taxItemField() As TaxGroupTaxItem
        
        ''' <summary>
        ''' Must stay in step with DefaultValue(true) on replaceAll, for the same round-trip reason
        ''' as in the other list wrappers.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("taxItem")>  _
        Public Property taxItem() As TaxGroupTaxItem()
            Get
                Return Me.taxItemField
            End Get
            Set
                Me.taxItemField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' One row of a tax group. taxName references the item, while rate and basis are optional
    ''' Doubles and taxType is plain text sent as element content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TaxGroupTaxItem
        
        Private taxNameField As RecordRef
        
        ''' <summary>
        ''' Sent only when rateSpecified is True. No range check exists, so negative or very large
        ''' rates pass through unchanged.
        ''' </summary>
        Private rateField As Double
        
        Private rateFieldSpecified As Boolean
        
        ''' <summary>
        ''' basis is independent of rate. Either can be sent without the other, because each has its
        ''' own Specified flag.
        ''' </summary>
        Private basisField As Double
        
        Private basisFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string, not a RecordRef, so it is written as simple text with no internalId or type
        ''' attributes.
        ''' </summary>
        Private taxTypeField As String
        
        Public Property taxName() As RecordRef
            Get
                Return Me.taxNameField
            End Get
            Set
                Me.taxNameField = value
            End Set
        End Property
        
        Public Property rate() As Double
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rateSpecified() As Boolean
            Get
                Return Me.rateFieldSpecified
            End Get
            Set
                Me.rateFieldSpecified = value
            End Set
        End Property
        
        Public Property basis() As Double
            Get
                Return Me.basisField
            End Get
            Set
                Me.basisField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property basisSpecified() As Boolean
            Get
                Return Me.basisFieldSpecified
            End Get
            Set
                Me.basisFieldSpecified = value
            End Set
        End Property
        
        Public Property taxType() As String
            Get
                Return Me.taxTypeField
            End Get
            Set
                Me.taxTypeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Sales tax item record, the largest class here. It holds item identity, tax accounts, an
    ''' optional validity range, subsidiary scope, location fields, many optional Boolean settings
    ''' each behind its own Specified flag, and custom fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class SalesTaxItem
        Inherits Record
        
        Private itemIdField As String
        
        Private displayNameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' A string rather than a number, so whatever text the caller sets is sent verbatim, and a
        ''' response value is kept unparsed. Any numeric interpretation is left to calling code.
        ''' </summary>
        Private rateField As String
        
        Private taxTypeField As RecordRef
        
        Private taxAgencyField As RecordRef
        
        Private purchaseAccountField As RecordRef
        
        Private saleAccountField As RecordRef
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' effectiveFrom and validUntil each have their own Specified flag, and neither is checked
        ''' against the other. Either bound can be sent alone.
        ''' </summary>
        Private effectiveFromField As Date
        
        Private effectiveFromFieldSpecified As Boolean
        
        Private validUntilField As Date
        
        Private validUntilFieldSpecified As Boolean
        
        ''' <summary>
        ''' Serialized through the XmlArrayItem wrapper on subsidiaryList: a subsidiaryList element
        ''' holding recordRef children in the core namespace.
        ''' </summary>
        Private subsidiaryListField() As RecordRef
        
        Private includeChildrenField As Boolean
        
        Private includeChildrenFieldSpecified As Boolean
        
        ''' <summary>
        ''' eccode, reverseCharge, service, exempt, isDefault, excludeFromTaxReports and export all
        ''' follow the same Boolean-plus-Specified pattern, and each one is sent only when its own
        ''' flag is True.
        ''' </summary>
        Private eccodeField As Boolean
        
        Private eccodeFieldSpecified As Boolean
        
        Private reverseChargeField As Boolean
        
        Private reverseChargeFieldSpecified As Boolean
        
        Private parentField As RecordRef
        
        Private serviceField As Boolean
        
        Private serviceFieldSpecified As Boolean
        
        Private exemptField As Boolean
        
        Private exemptFieldSpecified As Boolean
        
        Private isDefaultField As Boolean
        
        Private isDefaultFieldSpecified As Boolean
        
        Private excludeFromTaxReportsField As Boolean
        
        Private excludeFromTaxReportsFieldSpecified As Boolean
        
        ''' <summary>
        ''' An enum, so like the Booleans it relies on availableSpecified. An unassigned value is
        ''' the enum's zero value.
        ''' </summary>
        Private availableField As SalesTaxItemAvailable
        
        Private availableFieldSpecified As Boolean
        
        Private exportField As Boolean
        
        Private exportFieldSpecified As Boolean
        
        Private taxAccountField As RecordRef
        
        Private countyField As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private zipField As String
        
        Private nexusCountryField As RecordRef
        
        Private nameField As String
        
        ''' <summary>
        ''' Custom field values, sent under a customFieldList wrapper element with one customField
        ''' element per entry in the core namespace.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Public Property itemId() As String
            Get
                Return Me.itemIdField
            End Get
            Set
                Me.itemIdField = value
            End Set
        End Property
        
        Public Property displayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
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
        
        ''' <summary>
        ''' Example: setting rate to a text value sends that exact text in the rate element. There
        ''' is no Specified flag because a string can already be null.
        ''' </summary>
        Public Property rate() As String
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        Public Property taxType() As RecordRef
            Get
                Return Me.taxTypeField
            End Get
            Set
                Me.taxTypeField = value
            End Set
        End Property
        
        Public Property taxAgency() As RecordRef
            Get
                Return Me.taxAgencyField
            End Get
            Set
                Me.taxAgencyField = value
            End Set
        End Property
        
        Public Property purchaseAccount() As RecordRef
            Get
                Return Me.purchaseAccountField
            End Get
            Set
                Me.purchaseAccountField = value
            End Set
        End Property
        
        Public Property saleAccount() As RecordRef
            Get
                Return Me.saleAccountField
            End Get
            Set
                Me.saleAccountField = value
            End Set
        End Property
        
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as xs:dateTime, so the value's time of day and Kind are part of what is sent.
        ''' </summary>
        Public Property effectiveFrom() As Date
            Get
                Return Me.effectiveFromField
            End Get
            Set
                Me.effectiveFromField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property effectiveFromSpecified() As Boolean
            Get
                Return Me.effectiveFromFieldSpecified
            End Get
            Set
                Me.effectiveFromFieldSpecified = value
            End Set
        End Property
        
        Public Property validUntil() As Date
            Get
                Return Me.validUntilField
            End Get
            Set
                Me.validUntilField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property validUntilSpecified() As Boolean
            Get
                Return Me.validUntilFieldSpecified
            End Get
            Set
                Me.validUntilFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The array is not copied. The caller's array is stored and serialized as it stands when
        ''' serialization runs, so later changes to it are included.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("recordRef", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property subsidiaryList() As RecordRef()
            Get
                Return Me.subsidiaryListField
            End Get
            Set
                Me.subsidiaryListField = value
            End Set
        End Property
        
        Public Property includeChildren() As Boolean
            Get
                Return Me.includeChildrenField
            End Get
            Set
                Me.includeChildrenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeChildrenSpecified() As Boolean
            Get
                Return Me.includeChildrenFieldSpecified
            End Get
            Set
                Me.includeChildrenFieldSpecified = value
            End Set
        End Property
        
        Public Property eccode() As Boolean
            Get
                Return Me.eccodeField
            End Get
            Set
                Me.eccodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eccodeSpecified() As Boolean
            Get
                Return Me.eccodeFieldSpecified
            End Get
            Set
                Me.eccodeFieldSpecified = value
            End Set
        End Property
        
        Public Property reverseCharge() As Boolean
            Get
                Return Me.reverseChargeField
            End Get
            Set
                Me.reverseChargeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reverseChargeSpecified() As Boolean
            Get
                Return Me.reverseChargeFieldSpecified
            End Get
            Set
                Me.reverseChargeFieldSpecified = value
            End Set
        End Property
        
        Public Property parent() As RecordRef
            Get
                Return Me.parentField
            End Get
            Set
                Me.parentField = value
            End Set
        End Property
        
        Public Property service() As Boolean
            Get
                Return Me.serviceField
            End Get
            Set
                Me.serviceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property serviceSpecified() As Boolean
            Get
                Return Me.serviceFieldSpecified
            End Get
            Set
                Me.serviceFieldSpecified = value
            End Set
        End Property
        
        Public Property exempt() As Boolean
            Get
                Return Me.exemptField
            End Get
            Set
                Me.exemptField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property exemptSpecified() As Boolean
            Get
                Return Me.exemptFieldSpecified
            End Get
            Set
                Me.exemptFieldSpecified = value
            End Set
        End Property
        
        Public Property isDefault() As Boolean
            Get
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isDefaultSpecified() As Boolean
            Get
                Return Me.isDefaultFieldSpecified
            End Get
            Set
                Me.isDefaultFieldSpecified = value
            End Set
        End Property
        
        Public Property excludeFromTaxReports() As Boolean
            Get
                Return Me.excludeFromTaxReportsField
            End Get
            Set
                Me.excludeFromTaxReportsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property excludeFromTaxReportsSpecified() As Boolean
            Get
                Return Me.excludeFromTaxReportsFieldSpecified
            End Get
            Set
                Me.excludeFromTaxReportsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while availableSpecified is True. When read, an unrecognised enum name
        ''' causes a deserialization error.
        ''' </summary>
        Public Property available() As SalesTaxItemAvailable
            Get
                Return Me.availableField
            End Get
            Set
                Me.availableField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property availableSpecified() As Boolean
            Get
                Return Me.availableFieldSpecified
            End Get
            Set
                Me.availableFieldSpecified = value
            End Set
        End Property
        
        Public Property export() As Boolean
            Get
                Return Me.exportField
            End Get
            Set
                Me.exportField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property exportSpecified() As Boolean
            Get
                Return Me.exportFieldSpecified
            End Get
            Set
                Me.exportFieldSpecified = value
            End Set
        End Property
        
        Public Property taxAccount() As RecordRef
            Get
                Return Me.taxAccountField
            End Get
            Set
                Me.taxAccountField = value
            End Set
        End Property
        
        Public Property county() As String
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property
        
        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
        
        Public Property nexusCountry() As RecordRef
            Get
                Return Me.nexusCountryField
            End Get
            Set
                Me.nexusCountryField = value
            End Set
        End Property
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A null array omits customFieldList entirely. An empty array writes an empty wrapper
        ''' element.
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
        ''' The ids are attributes on the record's start tag. Both are strings and neither is
        ''' validated here.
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
    ''' Bin record made of a bin number, a location reference, a memo, an inactive flag and custom
    ''' fields. It follows the same rules as the other records: null members are left out, and value
    ''' types are sent only through their Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class Bin
        Inherits Record
        
        Private binNumberField As String
        
        ''' <summary>
        ''' A null location omits the element. Nothing here requires a bin to have a location.
        ''' </summary>
        Private locationField As RecordRef
        
        Private memoField As String
        
        ''' <summary>
        ''' isInactive is sent only once isInactiveSpecified is True, so a Bin built only to change
        ''' its memo leaves the inactive state out of the request.
        ''' </summary>
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        Private customFieldListField() As CustomFieldRef
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Public Property binNumber() As String
            Get
                Return Me.binNumberField
            End Get
            Set
                Me.binNumberField = value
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
        
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper shape as SalesTaxItem.customFieldList: customField items in the
        ''' core namespace inside a customFieldList element.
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
    ''' Smallest record here, holding only a name, a description, an inactive flag and the two id
    ''' attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ContactRole
        Inherits Record
        
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Without isInactiveSpecified set to True this value is not written, so False here does
        ''' not by itself send "active".
        ''' </summary>
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        Private internalIdField As String
        
        Private externalIdField As String
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attribute on the contactRole start tag, and omitted when null.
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
        
        ''' <summary>
        ''' externalId is independent of internalId, so either, both or neither may be present.
        ''' </summary>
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
    
End Namespace
