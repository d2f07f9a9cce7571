' Holds the XML-serializable request classes for an inbound shipment search and the typed filter
' objects they are built from. A caller fills an InboundShipmentSearchAdvanced with criteria,
' optional columns, or a saved-search reference. The criteria hold an InboundShipmentSearchBasic
' plus optional join filters over related records, and each basic class holds one filter object
' per searchable field. Each filter pairs its values with an operator, which is written as an XML
' attribute. Every value-type member has a companion Specified flag that XmlSerializer checks
' before writing it. No accessor checks anything: each one stores or returns its backing field
' unchanged, so completeness and consistency of a filter are never checked in these classes.
Option Strict On
Option Explicit On

Imports System

Namespace com.netsuite.webservices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class InboundShipmentSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Filter half of the request: the InboundShipmentSearch whose basic and join filters
        ''' decide which records match. When it is Nothing, XmlSerializer writes no criteria
        ''' element, and nothing here requires it to be set.
        ''' </summary>
        Private criteriaField As InboundShipmentSearch
        
        ''' <summary>
        ''' Result-column selection typed as InboundShipmentSearchRow. Like criteria, it is omitted
        ''' from the XML when Nothing, and it is independent of criteria, so either, both or neither
        ''' may be sent.
        ''' </summary>
        Private columnsField As InboundShipmentSearchRow
        
        ''' <summary>
        ''' Written as an XML attribute on the search element, not as a child element, and a Nothing
        ''' value writes no attribute. Nothing here stops it from travelling together with
        ''' savedSearchScriptId or with criteria.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' A second, separate attribute for naming a saved search. Neither setter clears the other,
        ''' so a request can carry both attributes at once if a caller sets both.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As InboundShipmentSearch
            Get
                ' Returns the stored object itself, not a copy, so changes made to it after
                ' reading still alter this request.
                Return Me.criteriaField
            End Get
            Set
                ' Stores the reference as given. Assigning Nothing is accepted and simply removes
                ' the criteria element from later serialization.
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As InboundShipmentSearchRow
            Get
                ' Same live-reference behavior as criteria: the returned row object is the one
                ' this request will serialize.
                Return Me.columnsField
            End Get
            Set
                ' Accepts Nothing without complaint, which drops the columns element from the
                ' output.
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' May return Nothing, which is also the state after construction because no
                ' initializer is present.
                Return Me.savedSearchIdField
            End Get
            Set
                ' No trimming or format check happens here, so the string is written into the
                ' attribute exactly as given.
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns whatever was last assigned, with no fallback to savedSearchId when this
                ' one is Nothing.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Plain assignment; setting this does not reset savedSearchId or criteria.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:purchases_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class InboundShipmentSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Filters on the shipment record's own fields. Each join property below is a separate
        ''' filter set over a related record. A search may set basic alone, joins alone, or both,
        ''' and any member left Nothing is omitted from the XML.
        ''' </summary>
        Private basicField As InboundShipmentSearchBasic
        
        ''' <summary>
        ''' Typed as InventoryDetailSearchBasic, whose status filter takes record references, unlike
        ''' the enum-style status filter in InboundShipmentSearchBasic.
        ''' </summary>
        Private inventoryDetailJoinField As InventoryDetailSearchBasic
        
        ''' <summary>
        ''' Join filter typed as ItemSearchBasic. It is held and serialized exactly like the other
        ''' joins, and it is left out entirely when Nothing.
        ''' </summary>
        Private itemJoinField As ItemSearchBasic
        
        ''' <summary>
        ''' itemReceiptJoin and purchaseOrderJoin share the TransactionSearchBasic type, so only the
        ''' property, and thus the XML element name, tells which related record a filter targets.
        ''' </summary>
        Private itemReceiptJoinField As TransactionSearchBasic
        
        ''' <summary>
        ''' Because the setters keep references, assigning one TransactionSearchBasic instance to
        ''' both this and itemReceiptJoin makes later edits show up in both joins.
        ''' </summary>
        Private purchaseOrderJoinField As TransactionSearchBasic
        
        ''' <summary>
        ''' Join filter typed as VendorSearchBasic. Like every join here it starts as Nothing and
        ''' adds no condition until assigned.
        ''' </summary>
        Private vendorJoinField As VendorSearchBasic
        
        ''' <summary>
        ''' The XmlElementAttribute on its property writes each entry as a repeated customSearchJoin
        ''' element with no wrapper element. An empty or Nothing array therefore writes nothing at
        ''' all.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As InboundShipmentSearchBasic
            Get
                ' Returns the live basic filter object, so callers can fill its fields after
                ' attaching it to the criteria.
                Return Me.basicField
            End Get
            Set
                ' Replacing basic discards the previous filter object's conditions from this
                ' search, because only the new reference is serialized.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryDetailJoin() As InventoryDetailSearchBasic
            Get
                ' Same live-reference pattern as the other join getters: no copy is made.
                Return Me.inventoryDetailJoinField
            End Get
            Set
                Me.inventoryDetailJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemJoin() As ItemSearchBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                ' Stores the join; nothing checks that it is compatible with the other filters
                ' already set.
                Me.itemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemReceiptJoin() As TransactionSearchBasic
            Get
                Return Me.itemReceiptJoinField
            End Get
            Set
                ' No guard against reusing the object assigned to purchaseOrderJoin; see the
                ' sharing note on that field.
                Me.itemReceiptJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property purchaseOrderJoin() As TransactionSearchBasic
            Get
                Return Me.purchaseOrderJoinField
            End Get
            Set
                Me.purchaseOrderJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vendorJoin() As VendorSearchBasic
            Get
                Return Me.vendorJoinField
            End Get
            Set
                Me.vendorJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Hands back the live array. Replacing an entry changes this search, but growing
                ' it needs a new array passed to the setter, because arrays have a fixed length.
                Return Me.customSearchJoinField
            End Get
            Set
                ' The array is stored by reference, so later edits to the caller's array also
                ' change what this search serializes.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class InboundShipmentSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Filters on the shipment's own fields. Every member is a reference to a filter object, so
        ''' a Nothing member adds no condition and writes no element. Dates use SearchDateField,
        ''' free text uses SearchStringField, numbers use SearchDoubleField or SearchLongField, and
        ''' references use SearchMultiSelectField.
        ''' </summary>
        Private actualDeliveryDateField As SearchDateField
        
        ''' <summary>
        ''' Separate object from actualDeliveryDate; each date filter carries its own operator and
        ''' values.
        ''' </summary>
        Private actualShippingDateField As SearchDateField
        
        ''' <summary>
        ''' Text filter typed as SearchStringField. It is omitted from the XML unless a filter
        ''' object is assigned.
        ''' </summary>
        Private billOfLadingField As SearchStringField
        
        Private createdDateField As SearchDateField
        
        ''' <summary>
        ''' Matches by the RecordRef entries in the filter's searchValue array, combined according
        ''' to that filter's operator attribute.
        ''' </summary>
        Private currencyField As SearchMultiSelectField
        
        Private descriptionField As SearchStringField
        
        Private expectedDeliveryDateField As SearchDateField
        
        ''' <summary>
        ''' A SearchDoubleField, so its number reaches the XML only when searchValueSpecified is
        ''' True on that object.
        ''' </summary>
        Private expectedRateField As SearchDoubleField
        
        Private expectedShippingDateField As SearchDateField
        
        ''' <summary>
        ''' Reference-list filter, not a text filter, even though its name could suggest a string.
        ''' Matching uses the RecordRef entries of a SearchMultiSelectField.
        ''' </summary>
        Private externalDocumentNumberField As SearchMultiSelectField
        
        ''' <summary>
        ''' externalId and externalIdString are separate filters of different types. Setting one
        ''' leaves the other Nothing, and both may be sent together.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private incotermField As SearchMultiSelectField
        
        ''' <summary>
        ''' internalId lists record references, while internalIdNumber below uses a SearchLongField
        ''' of 64-bit numbers. They are independent members.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' Numeric counterpart to internalId. For example, searchValue = 100 with
        ''' searchValueSpecified True sends 100, but with the flag left False no value is sent.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        Private itemField As SearchMultiSelectField
        
        ''' <summary>
        ''' Date filter typed as SearchDateField. Like every member here it stays Nothing until
        ''' assigned, and it is then omitted from the XML.
        ''' </summary>
        Private itemEffectiveDateField As SearchDateField
        
        ''' <summary>
        ''' SearchDoubleField filter. An exchange rate of 0 can still be sent as a value when
        ''' searchValueSpecified is True.
        ''' </summary>
        Private itemExchangeRateField As SearchDoubleField
        
        ''' <summary>
        ''' Typed SearchEnumMultiSelectField rather than SearchMultiSelectField, so it does not take
        ''' the RecordRef lists used by the neighboring reference filters.
        ''' </summary>
        Private landedCostAllocationMethodField As SearchEnumMultiSelectField
        
        ''' <summary>
        ''' Numeric filter whose value and operator each depend on their own Specified flags inside
        ''' the SearchDoubleField.
        ''' </summary>
        Private landedCostAmountField As SearchDoubleField
        
        Private landedCostCostCategoryField As SearchMultiSelectField
        
        Private landedCostCurrencyField As SearchMultiSelectField
        
        ''' <summary>
        ''' Date filter independent of itemEffectiveDate. Setting one does not constrain the other.
        ''' </summary>
        Private landedCostEffectiveDateField As SearchDateField
        
        Private landedCostExchangeRateField As SearchDoubleField
        
        Private memoField As SearchStringField
        
        ''' <summary>
        ''' poAmount and poRate are separate SearchDoubleField objects. Nothing here relates or
        ''' cross-checks their values.
        ''' </summary>
        Private poAmountField As SearchDoubleField
        
        Private poRateField As SearchDoubleField
        
        ''' <summary>
        ''' Filters on the shipment itself by listed references. It is distinct from
        ''' purchaseOrderJoin in InboundShipmentSearch, which filters on fields of the related
        ''' transaction.
        ''' </summary>
        Private purchaseOrderField As SearchMultiSelectField
        
        ''' <summary>
        ''' The four quantity filters are independent SearchDoubleField objects. Nothing keeps them
        ''' consistent, for example quantityExpected minus quantityReceived against
        ''' quantityRemaining.
        ''' </summary>
        Private quantityBilledField As SearchDoubleField
        
        Private quantityExpectedField As SearchDoubleField
        
        Private quantityReceivedField As SearchDoubleField
        
        Private quantityRemainingField As SearchDoubleField
        
        ''' <summary>
        ''' Reference-list filter; an empty searchValue array sends the operator, if specified, with
        ''' no searchValue elements.
        ''' </summary>
        Private receivingLocationField As SearchMultiSelectField
        
        Private shipmentBaseCurrencyField As SearchMultiSelectField
        
        Private shipmentNumberField As SearchMultiSelectField
        
        ''' <summary>
        ''' Enum-style multi-select, unlike the reference-valued status filter of
        ''' InventoryDetailSearchBasic. The two are different types and cannot be swapped.
        ''' </summary>
        Private statusField As SearchEnumMultiSelectField
        
        Private totalUnitCostField As SearchDoubleField
        
        Private unitField As SearchMultiSelectField
        
        Private unitLandedCostField As SearchDoubleField
        
        Private vendorField As SearchMultiSelectField
        
        Private vesselNumberField As SearchStringField
        
        ''' <summary>
        ''' Custom-field filters. The list is written as a customFieldList wrapper whose items are
        ''' customField elements in the core namespace. IsNullable False means a Nothing entry
        ''' produces no element.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property actualDeliveryDate() As SearchDateField
            Get
                ' Each getter in this class returns the stored filter reference, or Nothing when
                ' unset, with no lazy creation.
                Return Me.actualDeliveryDateField
            End Get
            Set
                ' Assigning Nothing here is the way to remove a condition from the search.
                Me.actualDeliveryDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property actualShippingDate() As SearchDateField
            Get
                Return Me.actualShippingDateField
            End Get
            Set
                Me.actualShippingDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billOfLading() As SearchStringField
            Get
                Return Me.billOfLadingField
            End Get
            Set
                Me.billOfLadingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property createdDate() As SearchDateField
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As SearchMultiSelectField
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As SearchStringField
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expectedDeliveryDate() As SearchDateField
            Get
                Return Me.expectedDeliveryDateField
            End Get
            Set
                Me.expectedDeliveryDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expectedRate() As SearchDoubleField
            Get
                Return Me.expectedRateField
            End Get
            Set
                Me.expectedRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expectedShippingDate() As SearchDateField
            Get
                Return Me.expectedShippingDateField
            End Get
            Set
                Me.expectedShippingDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalDocumentNumber() As SearchMultiSelectField
            Get
                Return Me.externalDocumentNumberField
            End Get
            Set
                Me.externalDocumentNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property incoterm() As SearchMultiSelectField
            Get
                Return Me.incotermField
            End Get
            Set
                Me.incotermField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property item() As SearchMultiSelectField
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemEffectiveDate() As SearchDateField
            Get
                Return Me.itemEffectiveDateField
            End Get
            Set
                Me.itemEffectiveDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemExchangeRate() As SearchDoubleField
            Get
                Return Me.itemExchangeRateField
            End Get
            Set
                Me.itemExchangeRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property landedCostAllocationMethod() As SearchEnumMultiSelectField
            Get
                Return Me.landedCostAllocationMethodField
            End Get
            Set
                Me.landedCostAllocationMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property landedCostAmount() As SearchDoubleField
            Get
                Return Me.landedCostAmountField
            End Get
            Set
                Me.landedCostAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property landedCostCostCategory() As SearchMultiSelectField
            Get
                Return Me.landedCostCostCategoryField
            End Get
            Set
                Me.landedCostCostCategoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property landedCostCurrency() As SearchMultiSelectField
            Get
                Return Me.landedCostCurrencyField
            End Get
            Set
                Me.landedCostCurrencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property landedCostEffectiveDate() As SearchDateField
            Get
                Return Me.landedCostEffectiveDateField
            End Get
            Set
                Me.landedCostEffectiveDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property landedCostExchangeRate() As SearchDoubleField
            Get
                Return Me.landedCostExchangeRateField
            End Get
            Set
                Me.landedCostExchangeRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As SearchStringField
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property poAmount() As SearchDoubleField
            Get
                Return Me.poAmountField
            End Get
            Set
                Me.poAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property poRate() As SearchDoubleField
            Get
                Return Me.poRateField
            End Get
            Set
                Me.poRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property purchaseOrder() As SearchMultiSelectField
            Get
                Return Me.purchaseOrderField
            End Get
            Set
                Me.purchaseOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityBilled() As SearchDoubleField
            Get
                Return Me.quantityBilledField
            End Get
            Set
                Me.quantityBilledField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityExpected() As SearchDoubleField
            Get
                Return Me.quantityExpectedField
            End Get
            Set
                Me.quantityExpectedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityReceived() As SearchDoubleField
            Get
                Return Me.quantityReceivedField
            End Get
            Set
                Me.quantityReceivedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantityRemaining() As SearchDoubleField
            Get
                Return Me.quantityRemainingField
            End Get
            Set
                Me.quantityRemainingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property receivingLocation() As SearchMultiSelectField
            Get
                Return Me.receivingLocationField
            End Get
            Set
                Me.receivingLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipmentBaseCurrency() As SearchMultiSelectField
            Get
                Return Me.shipmentBaseCurrencyField
            End Get
            Set
                Me.shipmentBaseCurrencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipmentNumber() As SearchMultiSelectField
            Get
                Return Me.shipmentNumberField
            End Get
            Set
                Me.shipmentNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As SearchEnumMultiSelectField
            Get
                ' Returns the enum-style filter; reading it never creates one, so callers must
                ' assign a new filter before setting values.
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property totalUnitCost() As SearchDoubleField
            Get
                Return Me.totalUnitCostField
            End Get
            Set
                Me.totalUnitCostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unit() As SearchMultiSelectField
            Get
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unitLandedCost() As SearchDoubleField
            Get
                Return Me.unitLandedCostField
            End Get
            Set
                Me.unitLandedCostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vendor() As SearchMultiSelectField
            Get
                Return Me.vendorField
            End Get
            Set
                Me.vendorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vesselNumber() As SearchStringField
            Get
                Return Me.vesselNumberField
            End Get
            Set
                Me.vesselNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Returns the live array; entries must be concrete SearchCustomField subclasses
                ' because the base class is MustInherit.
                Return Me.customFieldListField
            End Get
            Set
                ' Stored as given. A Nothing array omits the wrapper element, and an empty array
                ' is written as an empty wrapper element.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SearchMultiSelectField
        
        ''' <summary>
        ''' The XmlElementAttribute writes each entry as its own searchValue element with no
        ''' wrapper. Three references become three sibling searchValue elements, and Nothing or an
        ''' empty array writes none.
        ''' </summary>
        Private searchValueField() As RecordRef
        
        ''' <summary>
        ''' Written as an XML attribute. Because the enum is a value type it always holds some
        ''' value, so XmlSerializer writes it only when operatorSpecified is True.
        ''' </summary>
        Private operatorField As SearchMultiSelectFieldOperator
        
        ''' <summary>
        ''' XmlSerializer's Specified convention: the flag itself is never written (XmlIgnore), but
        ''' it decides whether operator is written, and reading sets it to True when the attribute
        ''' was present.
        ''' </summary>
        Private operatorFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("searchValue")>  _
        Public Property searchValue() As RecordRef()
            Get
                ' Returns the stored array by reference, so edits to it change what is serialized.
                Return Me.searchValueField
            End Get
            Set
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchMultiSelectFieldOperator
            Get
                ' Returns the stored enum even when operatorSpecified is False, so check the flag
                ' to learn whether parsed XML actually carried an operator.
                Return Me.operatorField
            End Get
            Set
                ' Does not touch operatorSpecified. Both must be set for the operator to reach the
                ' XML.
                Me.operatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                ' Setting False suppresses the attribute without resetting operator, so a later
                ' True sends the old operator again.
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SearchDoubleField
        
        ''' <summary>
        ''' First operand. A Double defaults to 0, so searchValueSpecified separates "no value" from
        ''' an explicit 0.0. With the flag False no searchValue element is written; with it True, a
        ''' searchValue of 0 is written.
        ''' </summary>
        Private searchValueField As Double
        
        Private searchValueFieldSpecified As Boolean
        
        ''' <summary>
        ''' Second operand, gated by its own flag. Nothing checks that it is set only with an
        ''' operator that reads two values, or that it is larger than searchValue.
        ''' </summary>
        Private searchValue2Field As Double
        
        Private searchValue2FieldSpecified As Boolean
        
        ''' <summary>
        ''' Same gating as other operators here: invisible in the output until operatorSpecified is
        ''' True.
        ''' </summary>
        Private operatorField As SearchDoubleFieldOperator
        
        Private operatorFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property searchValue() As Double
            Get
                ' Returns the stored number even when searchValueSpecified is False, so read the
                ' flag first to know whether the value came from the XML.
                Return Me.searchValueField
            End Get
            Set
                ' Assigning a value does not mark it as specified; set searchValueSpecified as
                ' well.
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValueSpecified() As Boolean
            Get
                Return Me.searchValueFieldSpecified
            End Get
            Set
                ' Clearing the flag drops the value from output but keeps the number, which
                ' reappears if the flag is set again.
                Me.searchValueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property searchValue2() As Double
            Get
                Return Me.searchValue2Field
            End Get
            Set
                ' Independent of searchValue: setting only this operand, with its flag True, sends
                ' searchValue2 without searchValue.
                Me.searchValue2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValue2Specified() As Boolean
            Get
                Return Me.searchValue2FieldSpecified
            End Get
            Set
                ' Controls output of searchValue2 only; searchValueSpecified and operatorSpecified
                ' are separate flags.
                Me.searchValue2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchDoubleFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SearchLongField
        
        ''' <summary>
        ''' Same layout as SearchDoubleField, but with 64-bit Long operands. For example,
        ''' searchValue = 100 with its flag True and searchValue2 = 200 with its flag left False
        ''' writes only the 100.
        ''' </summary>
        Private searchValueField As Long
        
        Private searchValueFieldSpecified As Boolean
        
        ''' <summary>
        ''' Second Long operand with its own Specified flag. Its value is kept in memory but not
        ''' serialized while that flag is False.
        ''' </summary>
        Private searchValue2Field As Long
        
        Private searchValue2FieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses SearchLongFieldOperator, a different enum from the Double filter's operator, so
        ''' operators cannot be copied between the two types directly.
        ''' </summary>
        Private operatorField As SearchLongFieldOperator
        
        Private operatorFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property searchValue() As Long
            Get
                Return Me.searchValueField
            End Get
            Set
                ' Plain assignment. Like the Double version, it needs searchValueSpecified set
                ' before the value is serialized.
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValueSpecified() As Boolean
            Get
                Return Me.searchValueFieldSpecified
            End Get
            Set
                ' Reading XML that contains searchValue sets this True, so after parsing it tells
                ' whether a 0 was sent or absent.
                Me.searchValueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property searchValue2() As Long
            Get
                Return Me.searchValue2Field
            End Get
            Set
                ' No ordering check against searchValue is made here.
                Me.searchValue2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValue2Specified() As Boolean
            Get
                Return Me.searchValue2FieldSpecified
            End Get
            Set
                Me.searchValue2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchLongFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                ' Leaves operatorSpecified unchanged.
                Me.operatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchMultiSelectCustomField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchEnumMultiSelectCustomField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchDateCustomField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchDoubleCustomField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchLongCustomField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchStringCustomField)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchBooleanCustomField))>  _
    Partial Public MustInherit Class SearchCustomField
        
        ''' <summary>
        ''' Identifies which custom field a filter targets, by internalId, scriptId, or both, each
        ''' written as an attribute when not Nothing. The XmlInclude list on this MustInherit base
        ''' names seven subclasses, letting XmlSerializer handle them through
        ''' SearchCustomField-typed members using xsi:type.
        ''' </summary>
        Private internalIdField As String
        
        ''' <summary>
        ''' Independent of internalId. Neither setter clears the other, so both attributes are sent
        ''' when both are set.
        ''' </summary>
        Private scriptIdField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                ' No check that either identifier is present. A filter with both Nothing is
                ' serialized without identifying attributes.
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property scriptId() As String
            Get
                Return Me.scriptIdField
            End Get
            Set
                Me.scriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SearchMultiSelectCustomField
        Inherits SearchCustomField
        
        ''' <summary>
        ''' Like SearchMultiSelectField, but the entries are ListOrRecordRef instead of RecordRef.
        ''' It uses the same operator enum and the same repeated searchValue element layout.
        ''' </summary>
        Private searchValueField() As ListOrRecordRef
        
        Private operatorField As SearchMultiSelectFieldOperator
        
        ''' <summary>
        ''' Same Specified convention as the other operators: it must be True for the operator
        ''' attribute to appear.
        ''' </summary>
        Private operatorFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("searchValue")>  _
        Public Property searchValue() As ListOrRecordRef()
            Get
                ' Returns the live array, not a copy.
                Return Me.searchValueField
            End Get
            Set
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchMultiSelectFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SearchEnumMultiSelectCustomField
        Inherits SearchCustomField
        
        ''' <summary>
        ''' Values are plain strings, each written as its own searchValue element with no wrapper,
        ''' so two strings produce two sibling elements.
        ''' </summary>
        Private searchValueField() As String
        
        ''' <summary>
        ''' Uses SearchEnumMultiSelectFieldOperator, distinct from the reference multi-select
        ''' operator enum.
        ''' </summary>
        Private operatorField As SearchEnumMultiSelectFieldOperator
        
        Private operatorFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("searchValue")>  _
        Public Property searchValue() As String()
            Get
                Return Me.searchValueField
            End Get
            Set
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchEnumMultiSelectFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                ' Leaves operatorSpecified untouched; set it too.
                Me.operatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SearchDoubleCustomField
        Inherits SearchCustomField
        
        ''' <summary>
        ''' Same operand, flag and operator layout as SearchDoubleField, plus the field identity
        ''' inherited from SearchCustomField. Both classes use SearchDoubleFieldOperator.
        ''' </summary>
        Private searchValueField As Double
        
        Private searchValueFieldSpecified As Boolean
        
        ''' <summary>
        ''' Second operand, gated by searchValue2Specified, with no check against searchValue.
        ''' </summary>
        Private searchValue2Field As Double
        
        Private searchValue2FieldSpecified As Boolean
        
        Private operatorField As SearchDoubleFieldOperator
        
        Private operatorFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property searchValue() As Double
            Get
                Return Me.searchValueField
            End Get
            Set
                ' Assigning a value does not set searchValueSpecified; without that flag the
                ' number is dropped from the XML.
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValueSpecified() As Boolean
            Get
                Return Me.searchValueFieldSpecified
            End Get
            Set
                Me.searchValueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property searchValue2() As Double
            Get
                Return Me.searchValue2Field
            End Get
            Set
                Me.searchValue2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValue2Specified() As Boolean
            Get
                Return Me.searchValue2FieldSpecified
            End Get
            Set
                Me.searchValue2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchDoubleFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                ' Clearing this flag keeps the operator value but stops it from being written.
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SearchLongCustomField
        Inherits SearchCustomField
        
        ''' <summary>
        ''' Long-valued custom filter that mirrors SearchLongField field for field, with identity
        ''' attributes from the base class.
        ''' </summary>
        Private searchValueField As Long
        
        Private searchValueFieldSpecified As Boolean
        
        ''' <summary>
        ''' Second Long operand; with searchValue2Specified False it stays out of the XML whatever
        ''' it holds.
        ''' </summary>
        Private searchValue2Field As Long
        
        Private searchValue2FieldSpecified As Boolean
        
        Private operatorField As SearchLongFieldOperator
        
        Private operatorFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property searchValue() As Long
            Get
                Return Me.searchValueField
            End Get
            Set
                ' Needs searchValueSpecified set alongside it, because a Long default of 0 cannot
                ' signal absence.
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValueSpecified() As Boolean
            Get
                Return Me.searchValueFieldSpecified
            End Get
            Set
                Me.searchValueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property searchValue2() As Long
            Get
                Return Me.searchValue2Field
            End Get
            Set
                Me.searchValue2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValue2Specified() As Boolean
            Get
                Return Me.searchValue2FieldSpecified
            End Get
            Set
                Me.searchValue2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchLongFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                ' Does not set operatorSpecified.
                Me.operatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SearchStringCustomField
        Inherits SearchCustomField
        
        ''' <summary>
        ''' A string operand needs no Specified flag: a Nothing searchValue is simply omitted
        ''' because String is a reference type. The operator still needs operatorSpecified.
        ''' </summary>
        Private searchValueField As String
        
        ''' <summary>
        ''' Uses SearchStringFieldOperator and is gated by operatorSpecified, like the numeric
        ''' operators.
        ''' </summary>
        Private operatorField As SearchStringFieldOperator
        
        Private operatorFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property searchValue() As String
            Get
                Return Me.searchValueField
            End Get
            Set
                ' Stored as given, with no trimming or length check.
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [operator]() As SearchStringFieldOperator
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operatorSpecified() As Boolean
            Get
                Return Me.operatorFieldSpecified
            End Get
            Set
                Me.operatorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class SearchBooleanCustomField
        Inherits SearchCustomField
        
        ''' <summary>
        ''' There is no operator at all; the filter is just the Boolean and its flag. With
        ''' searchValue False and the flag False only the identity attributes are written, so
        ''' matching False requires setting the flag.
        ''' </summary>
        Private searchValueField As Boolean
        
        ''' <summary>
        ''' Set to True by XmlSerializer when a parsed filter contained searchValue, which separates
        ''' an explicit False from an absent value.
        ''' </summary>
        Private searchValueFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property searchValue() As Boolean
            Get
                Return Me.searchValueField
            End Get
            Set
                ' Does not set searchValueSpecified.
                Me.searchValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property searchValueSpecified() As Boolean
            Get
                Return Me.searchValueFieldSpecified
            End Get
            Set
                Me.searchValueFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class InventoryDetailSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Filters for the inventory detail join. Unlike InboundShipmentSearchBasic it has no
        ''' customFieldList, and every member stays Nothing, writing nothing, until assigned.
        ''' </summary>
        Private binNumberField As SearchMultiSelectField
        
        Private externalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' externalIdString and externalId are separate filter types over similarly named data;
        ''' either or both may be set.
        ''' </summary>
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        ''' <summary>
        ''' SearchLongField, so a numeric id only travels when searchValueSpecified is True on that
        ''' object.
        ''' </summary>
        Private internalIdNumberField As SearchLongField
        
        Private inventoryNumberField As SearchMultiSelectField
        
        ''' <summary>
        ''' Quantity is a SearchDoubleField. A quantity of 0 can still be sent, provided
        ''' searchValueSpecified is True.
        ''' </summary>
        Private quantityField As SearchDoubleField
        
        ''' <summary>
        ''' Reference-valued status filter, a SearchMultiSelectField, unlike the enum-style status
        ''' filter on the shipment basic search.
        ''' </summary>
        Private statusField As SearchMultiSelectField
        
        '''<remarks/>
        Public Property binNumber() As SearchMultiSelectField
            Get
                Return Me.binNumberField
            End Get
            Set
                Me.binNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property externalIdString() As SearchStringField
            Get
                Return Me.externalIdStringField
            End Get
            Set
                Me.externalIdStringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalId() As SearchMultiSelectField
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property internalIdNumber() As SearchLongField
            Get
                Return Me.internalIdNumberField
            End Get
            Set
                Me.internalIdNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inventoryNumber() As SearchMultiSelectField
            Get
                Return Me.inventoryNumberField
            End Get
            Set
                Me.inventoryNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As SearchDoubleField
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As SearchMultiSelectField
            Get
                ' Returns the stored filter, or Nothing if none was assigned.
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
End Namespace
