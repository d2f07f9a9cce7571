' Defines XML-serializable data holders for the sublists of an invoice: item-cost and expense-cost
' rows, plus list wrappers that carry arrays of expense-cost, time and ship-group rows. None of
' the classes has behaviour of its own; an XmlSerializer reads and writes them, guided only by the
' attributes on each type and property. Each value-type property that may be missing from a
' message is paired with a Boolean ...Specified property. The serializer checks that flag before
' writing the value and sets it when the value is read, so a caller must set both for a value to
' be sent. Each list wrapper also carries a replaceAll XML attribute that defaults to true and is
' written only when false. Option Strict Off permits implicit narrowing conversions in this file,
' and Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' One item-cost row of an invoice. XmlType places the type in the sales transactions namespace
    ''' named in the attribute, so its child elements are qualified by that namespace.
    ''' DebuggerStepThrough makes the debugger step over these accessors. Serializable allows
    ''' runtime serialization of the object graph, which also reaches the CustomFieldRef and
    ''' RecordRef members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InvoiceItemCost
        
        ''' <summary>
        ''' Backing store for apply. It reads False both when the XML said false and when the
        ''' element was missing, and only applyFieldSpecified tells the two apart.
        ''' </summary>
        Private applyField As Boolean
        
        ''' <summary>
        ''' Presence flag for applyField. The serializer finds it through the public applySpecified
        ''' property by naming convention, not through this field.
        ''' </summary>
        Private applyFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Long can never be Nothing, so a zero here is ambiguous unless docFieldSpecified is
        ''' checked.
        ''' </summary>
        Private docField As Long
        
        Private docFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' String members such as this one need no presence flag. The serializer omits the element
        ''' when the field is Nothing and leaves the field Nothing when the element is absent.
        ''' </summary>
        Private taxDetailsReferenceField As String
        
        ''' <summary>
        ''' Holds Date.MinValue until it is assigned, and it is written only when
        ''' billedDateFieldSpecified is True.
        ''' </summary>
        Private billedDateField As Date
        
        Private billedDateFieldSpecified As Boolean
        
        Private itemDispField As String
        
        Private memoField As String
        
        Private jobDispField As String
        
        Private departmentField As String
        
        Private classField As String
        
        Private locationField As String
        
        Private unitDispField As String
        
        ''' <summary>
        ''' Nothing means the options element is left out entirely, while an empty array still
        ''' produces an empty options wrapper element.
        ''' </summary>
        Private optionsField() As CustomFieldRef
        
        ''' <summary>
        ''' Counts, quantities and serial numbers in this class are held as strings, so their text
        ''' passes through unchanged and no numeric parsing or range check happens on this side.
        ''' </summary>
        Private itemCostCountField As String
        
        Private quantityField As String
        
        Private serialNumbersField As String
        
        ''' <summary>
        ''' Cost is a Double and therefore needs costFieldSpecified to signal that it is present.
        ''' </summary>
        Private costField As Double
        
        Private costFieldSpecified As Boolean
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Private taxAmountField As Double
        
        Private taxAmountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference to another record. When it is Nothing, no revRecSchedule element is written.
        ''' </summary>
        Private revRecScheduleField As RecordRef
        
        Private revRecStartDateField As Date
        
        Private revRecStartDateFieldSpecified As Boolean
        
        Private revRecEndDateField As Date
        
        Private revRecEndDateFieldSpecified As Boolean
        
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        Private tax1AmtField As Double
        
        Private tax1AmtFieldSpecified As Boolean
        
        Private taxCodeField As RecordRef
        
        Private taxRate1Field As Double
        
        Private taxRate1FieldSpecified As Boolean
        
        Private taxRate2Field As Double
        
        Private taxRate2FieldSpecified As Boolean
        
        ''' <summary>
        ''' On deserialization the serializer assigns this property from the apply element and also
        ''' sets applySpecified to True.
        ''' </summary>
        Public Property apply() As Boolean
            Get
                Return Me.applyField
            End Get
            Set
                Me.applyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag from becoming an element of its own, but the serializer still
        ''' reads it to decide whether apply is written. For example, apply = True with
        ''' applySpecified left False sends no apply element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applySpecified() As Boolean
            Get
                Return Me.applyFieldSpecified
            End Get
            Set
                Me.applyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as the doc element only when docSpecified is True, because the Long default of 0
        ''' would otherwise always be sent.
        ''' </summary>
        Public Property doc() As Long
            Get
                Return Me.docField
            End Get
            Set
                Me.docField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True alongside doc, or the number is silently dropped from the outgoing
        ''' XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property docSpecified() As Boolean
            Get
                Return Me.docFieldSpecified
            End Get
            Set
                Me.docFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading &lt;line&gt;3&lt;/line&gt; gives line = 3 and lineSpecified = True. A message
        ''' without a line element gives 0 and False, so callers should test lineSpecified before
        ''' trusting a zero.
        ''' </summary>
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flag for line that the serializer both reads and sets, and that is never emitted itself.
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
        
        ''' <summary>
        ''' A plain string reference, sent whenever it is not Nothing. No validation of its content
        ''' happens here.
        ''' </summary>
        Public Property taxDetailsReference() As String
            Get
                Return Me.taxDetailsReferenceField
            End Get
            Set
                Me.taxDetailsReferenceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an XML dateTime, and sent only when billedDateSpecified is True.
        ''' </summary>
        Public Property billedDate() As Date
            Get
                Return Me.billedDateField
            End Get
            Set
                Me.billedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving this False keeps the Date.MinValue default of billedDate out of the message.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property billedDateSpecified() As Boolean
            Get
                Return Me.billedDateFieldSpecified
            End Get
            Set
                Me.billedDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Display text for the item. It is stored and sent as given, with no lookup or check in
        ''' this class.
        ''' </summary>
        Public Property itemDisp() As String
            Get
                Return Me.itemDispField
            End Get
            Set
                Me.itemDispField = value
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
        
        Public Property jobDisp() As String
            Get
                Return Me.jobDispField
            End Get
            Set
                Me.jobDispField = value
            End Set
        End Property
        
        Public Property department() As String
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Class. The element name comes from the
        ''' property name, so it is written as class.
        ''' </summary>
        Public Property [class]() As String
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        Public Property unitDisp() As String
            Get
                Return Me.unitDispField
            End Get
            Set
                Me.unitDispField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem makes this a wrapper element named options whose children are customField
        ''' elements in the core platform namespace, not this type's namespace. IsNullable false
        ''' means Nothing entries in the array are skipped instead of being written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property options() As CustomFieldRef()
            Get
                Return Me.optionsField
            End Get
            Set
                Me.optionsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A text value, so any string, including an empty one, is sent as is when it is not
        ''' Nothing.
        ''' </summary>
        Public Property itemCostCount() As String
            Get
                Return Me.itemCostCountField
            End Get
            Set
                Me.itemCostCountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Quantity is kept as text. Arithmetic on it requires the caller to parse it first.
        ''' </summary>
        Public Property quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        Public Property serialNumbers() As String
            Get
                Return Me.serialNumbersField
            End Get
            Set
                Me.serialNumbersField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when costSpecified is True. A cost of 0 with the flag set is a real zero, not
        ''' an absent value.
        ''' </summary>
        Public Property cost() As Double
            Get
                Return Me.costField
            End Get
            Set
                Me.costField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flag for cost. It is excluded from XML by XmlIgnore and consulted by the serializer
        ''' through its name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property costSpecified() As Boolean
            Get
                Return Me.costFieldSpecified
            End Get
            Set
                Me.costFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No arithmetic links amount, taxAmount, grossAmt and tax1Amt in this class. Each is
        ''' stored and sent exactly as set, under its own flag.
        ''' </summary>
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set to True together with amount, or the amount is omitted on write.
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
        
        ''' <summary>
        ''' Independent of amount. Nothing recomputes it when amount changes.
        ''' </summary>
        Public Property taxAmount() As Double
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxAmountSpecified() As Boolean
            Get
                Return Me.taxAmountFieldSpecified
            End Get
            Set
                Me.taxAmountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted from the XML when Nothing, so no presence flag is paired with it.
        ''' </summary>
        Public Property revRecSchedule() As RecordRef
            Get
                Return Me.revRecScheduleField
            End Get
            Set
                Me.revRecScheduleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The start and end dates are independent, and nothing here checks that the end date
        ''' follows the start date.
        ''' </summary>
        Public Property revRecStartDate() As Date
            Get
                Return Me.revRecStartDateField
            End Get
            Set
                Me.revRecStartDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Without this flag set, revRecStartDate is not written, whatever its value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecStartDateSpecified() As Boolean
            Get
                Return Me.revRecStartDateFieldSpecified
            End Get
            Set
                Me.revRecStartDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an XML dateTime when revRecEndDateSpecified is True.
        ''' </summary>
        Public Property revRecEndDate() As Date
            Get
                Return Me.revRecEndDateField
            End Get
            Set
                Me.revRecEndDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecEndDateSpecified() As Boolean
            Get
                Return Me.revRecEndDateFieldSpecified
            End Get
            Set
                Me.revRecEndDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A gross figure kept separately from amount and taxAmount. No total is derived here.
        ''' </summary>
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set
                Me.grossAmtField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grossAmtSpecified() As Boolean
            Get
                Return Me.grossAmtFieldSpecified
            End Get
            Set
                Me.grossAmtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Its flag must be set or the value is dropped on write.
        ''' </summary>
        Public Property tax1Amt() As Double
            Get
                Return Me.tax1AmtField
            End Get
            Set
                Me.tax1AmtField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax1AmtSpecified() As Boolean
            Get
                Return Me.tax1AmtFieldSpecified
            End Get
            Set
                Me.tax1AmtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A record reference like revRecSchedule, left out of the output when Nothing.
        ''' </summary>
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Double rate with its own flag. A rate of 0 is sent only if taxRate1Specified is True.
        ''' </summary>
        Public Property taxRate1() As Double
            Get
                Return Me.taxRate1Field
            End Get
            Set
                Me.taxRate1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate1Specified() As Boolean
            Get
                Return Me.taxRate1FieldSpecified
            End Get
            Set
                Me.taxRate1FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of taxRate1. Setting one rate does not set the other or either flag.
        ''' </summary>
        Public Property taxRate2() As Double
            Get
                Return Me.taxRate2Field
            End Get
            Set
                Me.taxRate2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate2Specified() As Boolean
            Get
                Return Me.taxRate2FieldSpecified
            End Get
            Set
                Me.taxRate2FieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper that carries the expense-cost rows of an invoice together with the replaceAll
    ''' attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InvoiceExpCostList
        
        ''' <summary>
        ''' Nothing and an empty array both produce no expCost elements on write.
        ''' </summary>
        Private expCostField() As InvoiceExpCost
        
        ''' <summary>
        ''' Initialised to True so that an object built in code, or read from XML without the
        ''' attribute, matches the DefaultValue declared on replaceAll.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' XmlElement on an array makes each row a repeated expCost element directly inside the
        ''' list element, with no extra wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("expCost")>  _
        Public Property expCost() As InvoiceExpCost()
            Get
                Return Me.expCostField
            End Get
            Set
                Me.expCostField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As an XML attribute with DefaultValue(true), it is written only when False. For example,
        ''' replaceAll = True produces no attribute, and replaceAll = False produces
        ''' replaceAll="false".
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
    ''' Expense-cost row that shares most members with InvoiceItemCost. Instead of item, unit,
    ''' options, counts, quantity, serial numbers and cost, it carries employee, category, original
    ''' amount and taxable display values. The two classes share no base type, so a change to a
    ''' common member must be repeated in both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InvoiceExpCost
        
        ''' <summary>
        ''' Backing store for apply. It is paired with applyFieldSpecified, as in InvoiceItemCost.
        ''' </summary>
        Private applyField As Boolean
        
        Private applyFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Long that is 0 until assigned, and sent only under docFieldSpecified.
        ''' </summary>
        Private docField As Long
        
        Private docFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        Private taxDetailsReferenceField As String
        
        ''' <summary>
        ''' Date.MinValue until assigned. Its flag decides whether it appears in the XML.
        ''' </summary>
        Private billedDateField As Date
        
        Private billedDateFieldSpecified As Boolean
        
        Private jobDispField As String
        
        ''' <summary>
        ''' Display text, omitted when Nothing, so it needs no flag.
        ''' </summary>
        Private employeeDispField As String
        
        Private categoryDispField As String
        
        Private memoField As String
        
        Private departmentField As String
        
        Private classField As String
        
        Private locationField As String
        
        ''' <summary>
        ''' Kept apart from amountField. Nothing here relates the original amount to the current
        ''' one.
        ''' </summary>
        Private originalAmountField As Double
        
        Private originalAmountFieldSpecified As Boolean
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Private taxAmountField As Double
        
        Private taxAmountFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string, so it is present or absent depending only on whether it is Nothing.
        ''' </summary>
        Private taxableDispField As String
        
        Private revRecScheduleField As RecordRef
        
        Private revRecStartDateField As Date
        
        Private revRecStartDateFieldSpecified As Boolean
        
        Private revRecEndDateField As Date
        
        Private revRecEndDateFieldSpecified As Boolean
        
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        Private tax1AmtField As Double
        
        Private tax1AmtFieldSpecified As Boolean
        
        Private taxCodeField As RecordRef
        
        Private taxRate1Field As Double
        
        Private taxRate1FieldSpecified As Boolean
        
        Private taxRate2Field As Double
        
        Private taxRate2FieldSpecified As Boolean
        
        ''' <summary>
        ''' The serializer sets applySpecified when it reads this element, so the flag reflects
        ''' whether the message carried it.
        ''' </summary>
        Public Property apply() As Boolean
            Get
                Return Me.applyField
            End Get
            Set
                Me.applyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for apply to be written, even when apply is False, to send an explicit
        ''' false.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applySpecified() As Boolean
            Get
                Return Me.applyFieldSpecified
            End Get
            Set
                Me.applyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with docSpecified. A zero with the flag set is sent as 0.
        ''' </summary>
        Public Property doc() As Long
            Get
                Return Me.docField
            End Get
            Set
                Me.docField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property docSpecified() As Boolean
            Get
                Return Me.docFieldSpecified
            End Get
            Set
                Me.docFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Before using this value from a response, check lineSpecified to tell a real 0 from a
        ''' missing element.
        ''' </summary>
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent whenever it is not Nothing. An empty string is still written as an empty element.
        ''' </summary>
        Public Property taxDetailsReference() As String
            Get
                Return Me.taxDetailsReferenceField
            End Get
            Set
                Me.taxDetailsReferenceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an XML dateTime only when billedDateSpecified is True.
        ''' </summary>
        Public Property billedDate() As Date
            Get
                Return Me.billedDateField
            End Get
            Set
                Me.billedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property billedDateSpecified() As Boolean
            Get
                Return Me.billedDateFieldSpecified
            End Get
            Set
                Me.billedDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Display text for the job, held and sent exactly as given.
        ''' </summary>
        Public Property jobDisp() As String
            Get
                Return Me.jobDispField
            End Get
            Set
                Me.jobDispField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Present only on expense rows, not on item-cost rows.
        ''' </summary>
        Public Property employeeDisp() As String
            Get
                Return Me.employeeDispField
            End Get
            Set
                Me.employeeDispField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Present only on expense rows. Its text is neither parsed nor validated here.
        ''' </summary>
        Public Property categoryDisp() As String
            Get
                Return Me.categoryDispField
            End Get
            Set
                Me.categoryDispField = value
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
        
        Public Property department() As String
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the keyword Class, and the XML element is named class.
        ''' </summary>
        Public Property [class]() As String
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
            End Set
        End Property
        
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double with its own presence flag. The original figure is not recalculated from amount.
        ''' </summary>
        Public Property originalAmount() As Double
            Get
                Return Me.originalAmountField
            End Get
            Set
                Me.originalAmountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving this False omits originalAmount even if a value was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property originalAmountSpecified() As Boolean
            Get
                Return Me.originalAmountFieldSpecified
            End Get
            Set
                Me.originalAmountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set amountSpecified as well, or the amount is dropped from the outgoing message.
        ''' </summary>
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        Public Property taxAmount() As Double
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxAmountSpecified() As Boolean
            Get
                Return Me.taxAmountFieldSpecified
            End Get
            Set
                Me.taxAmountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A display string, so Nothing means the element is left out.
        ''' </summary>
        Public Property taxableDisp() As String
            Get
                Return Me.taxableDispField
            End Get
            Set
                Me.taxableDispField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted when Nothing. The referenced record is not loaded or checked here.
        ''' </summary>
        Public Property revRecSchedule() As RecordRef
            Get
                Return Me.revRecScheduleField
            End Get
            Set
                Me.revRecScheduleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not compared with revRecEndDate in this class.
        ''' </summary>
        Public Property revRecStartDate() As Date
            Get
                Return Me.revRecStartDateField
            End Get
            Set
                Me.revRecStartDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecStartDateSpecified() As Boolean
            Get
                Return Me.revRecStartDateFieldSpecified
            End Get
            Set
                Me.revRecStartDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when revRecEndDateSpecified is True.
        ''' </summary>
        Public Property revRecEndDate() As Date
            Get
                Return Me.revRecEndDateField
            End Get
            Set
                Me.revRecEndDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecEndDateSpecified() As Boolean
            Get
                Return Me.revRecEndDateFieldSpecified
            End Get
            Set
                Me.revRecEndDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and sent as given, and never computed from amount plus tax.
        ''' </summary>
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set
                Me.grossAmtField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grossAmtSpecified() As Boolean
            Get
                Return Me.grossAmtFieldSpecified
            End Get
            Set
                Me.grossAmtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Its flag must accompany it, as with every Double in this class.
        ''' </summary>
        Public Property tax1Amt() As Double
            Get
                Return Me.tax1AmtField
            End Get
            Set
                Me.tax1AmtField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax1AmtSpecified() As Boolean
            Get
                Return Me.tax1AmtFieldSpecified
            End Get
            Set
                Me.tax1AmtFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted when Nothing, like the other RecordRef members.
        ''' </summary>
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A zero rate is written only when taxRate1Specified is True.
        ''' </summary>
        Public Property taxRate1() As Double
            Get
                Return Me.taxRate1Field
            End Get
            Set
                Me.taxRate1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate1Specified() As Boolean
            Get
                Return Me.taxRate1FieldSpecified
            End Get
            Set
                Me.taxRate1FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has its own flag, independent of taxRate1.
        ''' </summary>
        Public Property taxRate2() As Double
            Get
                Return Me.taxRate2Field
            End Get
            Set
                Me.taxRate2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Excluded from XML by XmlIgnore and consulted by the serializer to decide whether
        ''' taxRate2 is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate2Specified() As Boolean
            Get
                Return Me.taxRate2FieldSpecified
            End Get
            Set
                Me.taxRate2FieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper for the time rows of an invoice, built on the same pattern as InvoiceExpCostList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InvoiceTimeList
        
        ''' <summary>
        ''' Array of InvoiceTime rows. Nothing writes no time elements.
        ''' </summary>
        Private timeField() As InvoiceTime
        
        ''' <summary>
        ''' Starts True so that an absent attribute reads back as True, matching the declared
        ''' default.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' Each array entry becomes a repeated time element directly under the list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("time")>  _
        Public Property time() As InvoiceTime()
            Get
                Return Me.timeField
            End Get
            Set
                Me.timeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when False, because the value True equals the DefaultValue and is therefore
        ''' skipped.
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
    ''' Wrapper for the ship-group rows of an invoice, holding TransactionShipGroup entries and the
    ''' same replaceAll attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InvoiceShipGroupList
        
        ''' <summary>
        ''' Nothing and an empty array both leave the list element with no shipGroup children.
        ''' </summary>
        Private shipGroupField() As TransactionShipGroup
        
        ''' <summary>
        ''' Defaults to True, in step with the DefaultValue attribute on replaceAll.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' Each entry is serialized as a shipGroup element with no surrounding wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("shipGroup")>  _
        Public Property shipGroup() As TransactionShipGroup()
            Get
                Return Me.shipGroupField
            End Get
            Set
                Me.shipGroupField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only replaceAll="false" ever appears in the XML. When the attribute is absent on read,
        ''' the field keeps its initial value of True.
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
    
End Namespace
