' Defines plain data classes that describe searches for a web service and hold no logic beyond
' storing values. Each *Search class pairs a basic-criteria object for its own record type with
' optional join criteria typed as other records' basic-criteria classes. Each *SearchAdvanced
' class wraps one such Search as criteria, a matching Row object as columns, and two string
' attributes that name a saved search. The *SearchBasic classes hold one filter object per
' searchable field. XmlSerializer reads and writes the public properties, so a property left as
' Nothing is absent from the XML, and properties may be set in any order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:supplychain_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ManufacturingOperationTaskSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Own-record criteria for the operation-task search. It is written as an element named
        ''' basic in the supplychain namespace from this class's XmlType, while the filter elements
        ''' inside it take the common namespace declared on ManufacturingOperationTaskSearchBasic.
        ''' </summary>
        Private basicField As ManufacturingOperationTaskSearchBasic
        
        ''' <summary>
        ''' Has the same type as basicField, so only the element name predecessorJoin separates the
        ''' two in the XML. One instance may be assigned to both properties, and it is then written
        ''' twice, once under each name.
        ''' </summary>
        Private predecessorJoinField As ManufacturingOperationTaskSearchBasic
        
        ''' <summary>
        ''' Join criteria typed as the employee basic-search class. It is Nothing until set, and
        ''' while it is Nothing, XmlSerializer writes no userJoin element.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' The work-order join is typed as the general transaction basic search, so whatever
        ''' TransactionSearchBasic filters are set here are sent under the workOrderJoin element.
        ''' </summary>
        Private workOrderJoinField As TransactionSearchBasic
        
        ''' <summary>
        ''' Custom joins are kept as an array and, because of the XmlElement attribute on the
        ''' property, serialized without a wrapper. For example, two entries produce two sibling
        ''' customSearchJoin elements directly under the search element, and Nothing or a
        ''' zero-length array produces none.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As ManufacturingOperationTaskSearchBasic
            Get
                ' Returns the stored reference unchanged. A caller that reads basic and then edits
                ' that object's filters changes what this search will send, with no further
                ' assignment needed.
                Return Me.basicField
            End Get
            Set
                ' No validation or null check happens here. Assigning Nothing clears the criteria,
                ' and the basic element disappears from the next serialization.
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property predecessorJoin() As ManufacturingOperationTaskSearchBasic
            Get
                ' Hands back the join object itself, not a snapshot, so it stays shared with
                ' whoever assigned it.
                Return Me.predecessorJoinField
            End Get
            Set
                Me.predecessorJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Returns Nothing if no employee join was ever assigned; callers that chain into
                ' this property must allow for that.
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property workOrderJoin() As TransactionSearchBasic
            Get
                ' Plain read of the backing field with no side effects, so reading it repeatedly
                ' is harmless.
                Return Me.workOrderJoinField
            End Get
            Set
                Me.workOrderJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the same array instance that was assigned. Arrays are reference types,
                ' so changing its elements after assignment shows up both here and in the
                ' serialized output.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Stores the caller's array as-is: no copy is made, and entries that are Nothing
                ' are not filtered out.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:supplychain_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ManufacturingRoutingSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for the advanced routing search: a whole ManufacturingRoutingSearch, joins
        ''' included, nested under the criteria element in the supplychain namespace.
        ''' </summary>
        Private criteriaField As ManufacturingRoutingSearch
        
        ''' <summary>
        ''' Typed as the matching Row class and written as the columns element only when set.
        ''' Criteria and columns are independent, so either can be sent without the other.
        ''' </summary>
        Private columnsField As ManufacturingRoutingSearchRow
        
        ''' <summary>
        ''' The XmlAttribute on the property makes this an attribute of the enclosing element rather
        ''' than a child element. A Nothing value leaves the attribute out entirely.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Second saved-search identifier, also sent as an attribute. Nothing here stops both
        ''' identifiers, or neither, from being set; whichever are non-Nothing are written.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As ManufacturingRoutingSearch
            Get
                ' Returning the nested search object lets callers fill its basic and join criteria
                ' in place after attaching it.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As ManufacturingRoutingSearchRow
            Get
                ' Nothing until assigned, in which case the advanced request carries no columns
                ' element.
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Read back exactly as set, including an empty string, which differs from Nothing
                ' because an empty string is still written as an empty attribute.
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:supplychain_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ManufacturingRoutingSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Routing-level filters. The joins declared below add criteria on related record types and
        ''' are serialized next to this one inside the same search element.
        ''' </summary>
        Private basicField As ManufacturingRoutingSearchBasic
        
        ''' <summary>
        ''' Item join typed as the general item basic search, shared with the cost-template and
        ''' supply-plan searches in this file.
        ''' </summary>
        Private itemJoinField As ItemSearchBasic
        
        ''' <summary>
        ''' Location join; ItemSupplyPlanSearch uses the same LocationSearchBasic type for its
        ''' location join.
        ''' </summary>
        Private locationJoinField As LocationSearchBasic
        
        ''' <summary>
        ''' Typed as ManufacturingCostTemplateSearchBasic, which is defined in this file and also
        ''' serves as the basic criteria of ManufacturingCostTemplateSearch. Editing that class
        ''' changes both payloads.
        ''' </summary>
        Private manufacturingCostTemplateJoinField As ManufacturingCostTemplateSearchBasic
        
        ''' <summary>
        ''' The work-center join is typed as EntityGroupSearchBasic rather than a
        ''' manufacturing-specific class, so group-search filters are what go here.
        ''' </summary>
        Private manufacturingWorkCenterJoinField As EntityGroupSearchBasic
        
        ''' <summary>
        ''' Employee join, with the same type and element name as on the other searches in this
        ''' file.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' Follows the same unwrapped repeated-element layout as customSearchJoin on
        ''' ManufacturingOperationTaskSearch.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As ManufacturingRoutingSearchBasic
            Get
                ' The getter only reads the field; assigning a new object through the setter
                ' replaces the criteria wholesale rather than merging with them.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemJoin() As ItemSearchBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property locationJoin() As LocationSearchBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property manufacturingCostTemplateJoin() As ManufacturingCostTemplateSearchBasic
            Get
                ' Returns the cost-template join object shared with the caller, not a copy of it.
                Return Me.manufacturingCostTemplateJoinField
            End Get
            Set
                Me.manufacturingCostTemplateJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property manufacturingWorkCenterJoin() As EntityGroupSearchBasic
            Get
                ' Returns the EntityGroupSearchBasic instance last assigned, or Nothing.
                Return Me.manufacturingWorkCenterJoinField
            End Get
            Set
                Me.manufacturingWorkCenterJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Gives back the live array, so resizing means assigning a new array through the
                ' setter; arrays cannot grow in place.
                Return Me.customSearchJoinField
            End Get
            Set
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
    Partial Public Class ManufacturingRoutingSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Flag filter for automatic lag calculation. Unset filters are written as no element, so
        ''' only the fields a caller assigns end up in the request.
        ''' </summary>
        Private autoCalculateLagField As SearchBooleanField
        
        ''' <summary>
        ''' Reference fields such as bill of materials, item, location and subsidiary all use the
        ''' multi-select filter class.
        ''' </summary>
        Private billOfMaterialsField As SearchMultiSelectField
        
        ''' <summary>
        ''' externalId and externalIdString are separate fields with different filter classes.
        ''' Setting both sends both elements, and the class does not reconcile them.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        ''' <summary>
        ''' internalId (multi-select) and internalIdNumber (long) are likewise independent of each
        ''' other.
        ''' </summary>
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Boolean filter; like every field in this class it starts as Nothing rather than false.
        ''' </summary>
        Private isDefaultField As SearchBooleanField
        
        Private isInactiveField As SearchBooleanField
        
        Private itemField As SearchMultiSelectField
        
        ''' <summary>
        ''' The three lag fields each use a different filter class: a double for the amount, an enum
        ''' multi-select for the type and a string for the units.
        ''' </summary>
        Private lagAmountField As SearchDoubleField
        
        Private lagTypeField As SearchEnumMultiSelectField
        
        Private lagUnitsField As SearchStringField
        
        Private locationField As SearchMultiSelectField
        
        Private manufacturingCostTemplateField As SearchMultiSelectField
        
        ''' <summary>
        ''' Holds a multi-select filter here, whereas ManufacturingRoutingSearch reaches work
        ''' centers through an EntityGroupSearchBasic join. The two are serialized at different
        ''' nesting levels.
        ''' </summary>
        Private manufacturingWorkCenterField As SearchMultiSelectField
        
        Private memoField As SearchStringField
        
        Private nameField As SearchStringField
        
        Private operationNameField As SearchStringField
        
        ''' <summary>
        ''' Numeric filters for yield, run rate and setup time all use SearchDoubleField; sequence
        ''' below uses SearchLongField.
        ''' </summary>
        Private operationYieldField As SearchDoubleField
        
        Private runRateField As SearchDoubleField
        
        ''' <summary>
        ''' Long filter for the operation sequence number.
        ''' </summary>
        Private sequenceField As SearchLongField
        
        Private setupTimeField As SearchDoubleField
        
        Private subsidiaryField As SearchMultiSelectField
        
        ''' <summary>
        ''' Custom-field filters are wrapped: one customFieldList element whose items are named
        ''' customField in the core namespace. For example, three entries yield one customFieldList
        ''' with three customField children. IsNullable false means Nothing entries are skipped
        ''' rather than written as nil elements.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property autoCalculateLag() As SearchBooleanField
            Get
                ' Accessors in this class only move references in and out of the backing fields;
                ' they never create a default filter.
                Return Me.autoCalculateLagField
            End Get
            Set
                Me.autoCalculateLagField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billOfMaterials() As SearchMultiSelectField
            Get
                ' Returns Nothing until a bill-of-materials filter is assigned.
                Return Me.billOfMaterialsField
            End Get
            Set
                Me.billOfMaterialsField = value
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
        Public Property isDefault() As SearchBooleanField
            Get
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isInactive() As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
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
        Public Property lagAmount() As SearchDoubleField
            Get
                ' The double-typed lag filter is returned as stored; any numeric comparison it
                ' carries lives inside SearchDoubleField.
                Return Me.lagAmountField
            End Get
            Set
                Me.lagAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lagType() As SearchEnumMultiSelectField
            Get
                ' Enum multi-select filter as assigned, or Nothing.
                Return Me.lagTypeField
            End Get
            Set
                Me.lagTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lagUnits() As SearchStringField
            Get
                Return Me.lagUnitsField
            End Get
            Set
                Me.lagUnitsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As SearchMultiSelectField
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property manufacturingCostTemplate() As SearchMultiSelectField
            Get
                Return Me.manufacturingCostTemplateField
            End Get
            Set
                Me.manufacturingCostTemplateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property manufacturingWorkCenter() As SearchMultiSelectField
            Get
                Return Me.manufacturingWorkCenterField
            End Get
            Set
                Me.manufacturingWorkCenterField = value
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
        Public Property name() As SearchStringField
            Get
                ' Name and operationName are separate string filters, written as two different
                ' elements.
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property operationName() As SearchStringField
            Get
                Return Me.operationNameField
            End Get
            Set
                Me.operationNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property operationYield() As SearchDoubleField
            Get
                Return Me.operationYieldField
            End Get
            Set
                Me.operationYieldField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property runRate() As SearchDoubleField
            Get
                Return Me.runRateField
            End Get
            Set
                Me.runRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sequence() As SearchLongField
            Get
                ' Reads the long filter for sequence; Nothing means the sequence element is
                ' omitted.
                Return Me.sequenceField
            End Get
            Set
                Me.sequenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property setupTime() As SearchDoubleField
            Get
                Return Me.setupTimeField
            End Get
            Set
                Me.setupTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", Namespace:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Returns the custom-field array itself, so callers editing entries affect this
                ' object directly.
                Return Me.customFieldListField
            End Get
            Set
                ' Assigning a zero-length array still writes an empty customFieldList wrapper,
                ' while Nothing writes nothing; the two are not equivalent in the XML.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class ManufacturingCostTemplateSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Cost-template filters form a subset of the routing basic fields. The class is separate,
        ''' so editing one class leaves the other's XML unchanged.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        ''' <summary>
        ''' Inactive-flag filter, serialized only when set.
        ''' </summary>
        Private isInactiveField As SearchBooleanField
        
        ''' <summary>
        ''' Multi-select item filter, independent of any itemJoin on
        ''' ManufacturingCostTemplateSearch.
        ''' </summary>
        Private itemField As SearchMultiSelectField
        
        Private memoField As SearchStringField
        
        Private nameField As SearchStringField
        
        Private subsidiaryField As SearchMultiSelectField
        
        ''' <summary>
        ''' Uses the same wrapped customFieldList layout, with core-namespace customField items, as
        ''' ManufacturingRoutingSearchBasic.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                ' Returns the stored multi-select filter or Nothing.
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
        Public Property isInactive() As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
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
        Public Property memo() As SearchStringField
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As SearchStringField
            Get
                ' Name filter; string comparisons are carried by the SearchStringField instance,
                ' not by this class.
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", Namespace:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Live array reference; entries set to Nothing are dropped at serialization
                ' because of IsNullable false.
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:supplychain_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ManufacturingCostTemplateSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' The criteria object is the ManufacturingCostTemplateSearch declared further down, so
        ''' filters set there travel inside this advanced request.
        ''' </summary>
        Private criteriaField As ManufacturingCostTemplateSearch
        
        ''' <summary>
        ''' Column choice for the advanced cost-template search; if it is left unset, no columns
        ''' element is emitted.
        ''' </summary>
        Private columnsField As ManufacturingCostTemplateSearchRow
        
        ''' <summary>
        ''' The saved-search id is written as an attribute of the element.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Script-id attribute; it is independent of savedSearchId, and both may be sent together.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As ManufacturingCostTemplateSearch
            Get
                ' Returns the nested search so its basic and join parts can be filled in after
                ' attachment.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As ManufacturingCostTemplateSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Read back as set; a Nothing value means the attribute is absent.
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:supplychain_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ManufacturingCostTemplateSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Own-record criteria, typed as the cost-template basic class that
        ''' ManufacturingRoutingSearch also uses for its cost-template join.
        ''' </summary>
        Private basicField As ManufacturingCostTemplateSearchBasic
        
        ''' <summary>
        ''' Item join of the general item basic type.
        ''' </summary>
        Private itemJoinField As ItemSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' Custom joins repeat as unwrapped customSearchJoin elements, as on the other
        ''' manufacturing searches.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As ManufacturingCostTemplateSearchBasic
            Get
                ' Plain getter; the caller and this object share the returned instance.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemJoin() As ItemSearchBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Returns the same array that was assigned, with no copying.
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:filecabinet_2021_1.documents.webservices.netsuite.com")>  _
    Partial Public Class FolderSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' The Folder advanced search follows the same shape as the manufacturing ones but lives in
        ''' the filecabinet namespace, so its criteria and columns elements are qualified by that
        ''' namespace.
        ''' </summary>
        Private criteriaField As FolderSearch
        
        ''' <summary>
        ''' Folder row type for columns, written only when assigned.
        ''' </summary>
        Private columnsField As FolderSearchRow
        
        ''' <summary>
        ''' Saved-search id is sent as an attribute, and Nothing omits it.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As FolderSearch
            Get
                ' Returns the FolderSearch criteria object without copying it.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As FolderSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Attribute value exactly as assigned.
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:filecabinet_2021_1.documents.webservices.netsuite.com")>  _
    Partial Public Class FolderSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' FolderSearch has no customSearchJoin member, so folder searches sent through this class
        ''' carry only basic, file and employee criteria.
        ''' </summary>
        Private basicField As FolderSearchBasic
        
        ''' <summary>
        ''' File join typed as FileSearchBasic; that basic class is referenced here but declared
        ''' elsewhere.
        ''' </summary>
        Private fileJoinField As FileSearchBasic
        
        ''' <summary>
        ''' Employee join, the same type used on every Search class in this file.
        ''' </summary>
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As FolderSearchBasic
            Get
                ' Returns folder basic criteria or Nothing.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property fileJoin() As FileSearchBasic
            Get
                ' The file join is returned by reference, so edits made through it apply to this
                ' search.
                Return Me.fileJoinField
            End Get
            Set
                Me.fileJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class FolderSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' FolderSearchBasic has no customFieldList, unlike the other basic classes in this file,
        ''' so folder searches here cannot carry custom-field filters through this class.
        ''' </summary>
        Private classField As SearchMultiSelectField
        
        Private departmentField As SearchMultiSelectField
        
        Private descriptionField As SearchStringField
        
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private groupField As SearchMultiSelectField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private isInactiveField As SearchBooleanField
        
        Private isTopLevelField As SearchBooleanField
        
        ''' <summary>
        ''' Date filter for last modification; SearchDateField also appears on
        ''' ItemSupplyPlanSearchBasic.
        ''' </summary>
        Private lastModifiedDateField As SearchDateField
        
        Private locationField As SearchMultiSelectField
        
        Private nameField As SearchStringField
        
        ''' <summary>
        ''' Long filters cover counts and sizes (numFiles, size), as well as internalIdNumber.
        ''' </summary>
        Private numFilesField As SearchLongField
        
        Private ownerField As SearchMultiSelectField
        
        Private parentField As SearchMultiSelectField
        
        Private predecessorField As SearchMultiSelectField
        
        ''' <summary>
        ''' Boolean filter backing the bracketed property [private].
        ''' </summary>
        Private privateField As SearchBooleanField
        
        Private sizeField As SearchLongField
        
        Private subsidiaryField As SearchMultiSelectField
        
        '''<remarks/>
        Public Property [class]() As SearchMultiSelectField
            Get
                ' Property [class] is bracket-escaped because Class is a VB keyword. XmlSerializer
                ' takes the element name from the property name, so the element is written as
                ' class.
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As SearchMultiSelectField
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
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
        Public Property group() As SearchMultiSelectField
            Get
                ' Multi-select filter for group, returned as stored.
                Return Me.groupField
            End Get
            Set
                Me.groupField = value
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
        Public Property isInactive() As SearchBooleanField
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isTopLevel() As SearchBooleanField
            Get
                ' Top-level flag filter; Nothing means no isTopLevel element.
                Return Me.isTopLevelField
            End Get
            Set
                Me.isTopLevelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastModifiedDate() As SearchDateField
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As SearchMultiSelectField
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As SearchStringField
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property numFiles() As SearchLongField
            Get
                Return Me.numFilesField
            End Get
            Set
                Me.numFilesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property owner() As SearchMultiSelectField
            Get
                Return Me.ownerField
            End Get
            Set
                Me.ownerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parent() As SearchMultiSelectField
            Get
                ' Parent and predecessor are separate multi-select filters and are serialized as
                ' two distinct elements.
                Return Me.parentField
            End Get
            Set
                Me.parentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property predecessor() As SearchMultiSelectField
            Get
                Return Me.predecessorField
            End Get
            Set
                Me.predecessorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [private]() As SearchBooleanField
            Get
                ' Brackets escape the Private keyword; on the wire the element is named private.
                Return Me.privateField
            End Get
            Set
                Me.privateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property size() As SearchLongField
            Get
                Return Me.sizeField
            End Get
            Set
                Me.sizeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As SearchMultiSelectField
            Get
                ' Last field accessor of this class, with the same read-only behaviour as the
                ' rest.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:filecabinet_2021_1.documents.webservices.netsuite.com")>  _
    Partial Public Class FileSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' The File advanced search mirrors FolderSearchAdvanced, with the FileSearch criteria and
        ''' FileSearchRow columns types swapped in.
        ''' </summary>
        Private criteriaField As FileSearch
        
        Private columnsField As FileSearchRow
        
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Script-id attribute, independent of savedSearchId.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As FileSearch
            Get
                ' Returns the FileSearch criteria object by reference.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As FileSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns the script id as stored; empty and Nothing serialize differently.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:filecabinet_2021_1.documents.webservices.netsuite.com")>  _
    Partial Public Class FileSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' FileSearch, like FolderSearch, has no customSearchJoin member.
        ''' </summary>
        Private basicField As FileSearchBasic
        
        ''' <summary>
        ''' The shopper join is typed as the customer basic search, so customer filters set here are
        ''' sent under shopperJoin.
        ''' </summary>
        Private shopperJoinField As CustomerSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        '''<remarks/>
        Public Property basic() As FileSearchBasic
            Get
                ' Returns the FileSearchBasic criteria or Nothing.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shopperJoin() As CustomerSearchBasic
            Get
                Return Me.shopperJoinField
            End Get
            Set
                Me.shopperJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                ' Employee join returned as stored.
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:demandplanning_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class ItemSupplyPlanSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' Criteria for the supply-plan advanced search, in the demandplanning namespace declared
        ''' on this class.
        ''' </summary>
        Private criteriaField As ItemSupplyPlanSearch
        
        ''' <summary>
        ''' Supply-plan row type for columns, written only when assigned.
        ''' </summary>
        Private columnsField As ItemSupplyPlanSearchRow
        
        ''' <summary>
        ''' Attribute-mapped saved-search id.
        ''' </summary>
        Private savedSearchIdField As String
        
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As ItemSupplyPlanSearch
            Get
                ' Returns the nested ItemSupplyPlanSearch so callers can fill it in place.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As ItemSupplyPlanSearchRow
            Get
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Attribute value as set, or Nothing.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:demandplanning_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class ItemSupplyPlanSearch
        Inherits SearchRecord
        
        ''' <summary>
        ''' Supply-plan basic criteria. Its filters are qualified by the common namespace, while the
        ''' basic element itself takes demandplanning.
        ''' </summary>
        Private basicField As ItemSupplyPlanSearchBasic
        
        ''' <summary>
        ''' Item join shared in type with the routing and cost-template searches.
        ''' </summary>
        Private itemJoinField As ItemSearchBasic
        
        ''' <summary>
        ''' Location join, the same LocationSearchBasic type as on ManufacturingRoutingSearch.
        ''' </summary>
        Private locationJoinField As LocationSearchBasic
        
        Private userJoinField As EmployeeSearchBasic
        
        ''' <summary>
        ''' Unwrapped repeated customSearchJoin elements; Nothing sends none.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchJoin
        
        '''<remarks/>
        Public Property basic() As ItemSupplyPlanSearchBasic
            Get
                ' Returns the stored basic criteria without copying.
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemJoin() As ItemSearchBasic
            Get
                Return Me.itemJoinField
            End Get
            Set
                Me.itemJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property locationJoin() As LocationSearchBasic
            Get
                Return Me.locationJoinField
            End Get
            Set
                Me.locationJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userJoin() As EmployeeSearchBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchJoin()
            Get
                ' Live array; changing its entries changes the next serialized request.
                Return Me.customSearchJoinField
            End Get
            Set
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
    Partial Public Class ItemSupplyPlanSearchBasic
        Inherits SearchRecordBasic
        
        ''' <summary>
        ''' Supply-plan filters. The date fields (lastModifiedDate, orderDate, receiptDate) share
        ''' SearchDateField, and quantity uses SearchDoubleField.
        ''' </summary>
        Private externalIdField As SearchMultiSelectField
        
        Private externalIdStringField As SearchStringField
        
        Private internalIdField As SearchMultiSelectField
        
        Private internalIdNumberField As SearchLongField
        
        Private itemField As SearchMultiSelectField
        
        Private lastModifiedDateField As SearchDateField
        
        Private locationField As SearchMultiSelectField
        
        Private memoField As SearchStringField
        
        ''' <summary>
        ''' Boolean filter for whether an order was created; unset means omitted, not false.
        ''' </summary>
        Private orderCreatedField As SearchBooleanField
        
        Private orderDateField As SearchDateField
        
        ''' <summary>
        ''' Order type is a multi-select filter, like units and subsidiary below.
        ''' </summary>
        Private orderTypeField As SearchMultiSelectField
        
        ''' <summary>
        ''' Double filter for quantity.
        ''' </summary>
        Private quantityField As SearchDoubleField
        
        Private receiptDateField As SearchDateField
        
        Private subsidiaryField As SearchMultiSelectField
        
        Private unitsField As SearchMultiSelectField
        
        ''' <summary>
        ''' Wrapped customFieldList of core-namespace customField items, with Nothing entries
        ''' skipped.
        ''' </summary>
        Private customFieldListField() As SearchCustomField
        
        '''<remarks/>
        Public Property externalId() As SearchMultiSelectField
            Get
                ' Returns the external-id filter or Nothing.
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
        Public Property item() As SearchMultiSelectField
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastModifiedDate() As SearchDateField
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As SearchMultiSelectField
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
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
        Public Property orderCreated() As SearchBooleanField
            Get
                Return Me.orderCreatedField
            End Get
            Set
                Me.orderCreatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property orderDate() As SearchDateField
            Get
                ' Order-date filter returned by reference.
                Return Me.orderDateField
            End Get
            Set
                Me.orderDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property orderType() As SearchMultiSelectField
            Get
                Return Me.orderTypeField
            End Get
            Set
                Me.orderTypeField = value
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
        Public Property receiptDate() As SearchDateField
            Get
                ' Receipt-date filter, separate from orderDate and serialized as its own element.
                Return Me.receiptDateField
            End Get
            Set
                Me.receiptDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subsidiary() As SearchMultiSelectField
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property units() As SearchMultiSelectField
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", Namespace:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchCustomField()
            Get
                ' Same array instance that was assigned.
                Return Me.customFieldListField
            End Get
            Set
                ' Replaces the whole array; no merge with a previous list occurs.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:demandplanning_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class ItemDemandPlanSearchAdvanced
        Inherits SearchRecord
        
        ''' <summary>
        ''' The demand-plan advanced search has the same four-member shape as the other Advanced
        ''' classes, in the demandplanning namespace.
        ''' </summary>
        Private criteriaField As ItemDemandPlanSearch
        
        ''' <summary>
        ''' Demand-plan row type for columns; Nothing omits the element.
        ''' </summary>
        Private columnsField As ItemDemandPlanSearchRow
        
        ''' <summary>
        ''' Saved-search id, written as an attribute.
        ''' </summary>
        Private savedSearchIdField As String
        
        ''' <summary>
        ''' Saved-search script id, also an attribute and independent of savedSearchId.
        ''' </summary>
        Private savedSearchScriptIdField As String
        
        '''<remarks/>
        Public Property criteria() As ItemDemandPlanSearch
            Get
                ' Returns the ItemDemandPlanSearch criteria object by reference.
                Return Me.criteriaField
            End Get
            Set
                Me.criteriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property columns() As ItemDemandPlanSearchRow
            Get
                ' Columns object as assigned, or Nothing.
                Return Me.columnsField
            End Get
            Set
                Me.columnsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchId() As String
            Get
                ' Returns the id as stored; no trimming or validation is applied.
                Return Me.savedSearchIdField
            End Get
            Set
                Me.savedSearchIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property savedSearchScriptId() As String
            Get
                ' Returns the script id exactly as assigned.
                Return Me.savedSearchScriptIdField
            End Get
            Set
                ' Plain store; the attribute appears on the next serialization whenever the value
                ' is not Nothing.
                Me.savedSearchScriptIdField = value
            End Set
        End Property
    End Class
    
End Namespace
