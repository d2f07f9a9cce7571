' Plain data classes that XmlSerializer turns to and from XML elements in the accounting lists
' namespace named on each type. The file holds several records deriving from Record, the Term
' record with payment and installment settings, and three list wrappers that hold arrays of row
' objects. No class contains logic: every property reads or writes its backing field directly, so
' all behaviour comes from the serialization attributes. Each value-type property is paired with
' an XmlIgnore'd Specified flag that decides whether its element is written. Each list wrapper
' carries a replaceAll attribute that defaults to True. Before serializing, callers must set both
' a value and its flag, in either order. Option Strict Off allows implicit narrowing conversions
' and late binding in this file.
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
    ''' Wrapper for a repeated list of InventoryItemHierarchyVersions rows. Its XML shape is zero or
    ''' more sibling row elements plus a replaceAll attribute on the wrapper element.
    ''' DebuggerStepThrough makes the debugger step over these accessors, so breakpoints belong in
    ''' the calling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class InventoryItemHierarchyVersionsList
        
        ''' <summary>
        ''' Nothing and an empty array both produce no child elements when written, so the XML alone
        ''' cannot show which of the two the sender held.
        ''' </summary>
        Private inventoryItemHierarchyVersionsField() As InventoryItemHierarchyVersions
        
        ''' <summary>
        ''' Starts as True so that a new wrapper reports True even before replaceAll is assigned. It
        ''' must stay in step with DefaultValue(true) on the property. If this initializer were
        ''' False, a value of True would be left out on write, and a reader would then fall back to
        ''' False, so the value would not round-trip.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' With no array container attribute, each item becomes a direct child named
        ''' inventoryItemHierarchyVersions. For example, a two-item array writes two sibling
        ''' elements of that name inside the list element, with no extra wrapper level between them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("inventoryItemHierarchyVersions")>  _
        Public Property inventoryItemHierarchyVersions() As InventoryItemHierarchyVersions()
            Get
                Return Me.inventoryItemHierarchyVersionsField
            End Get
            Set
                Me.inventoryItemHierarchyVersionsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because DefaultValue is true, XmlSerializer leaves the attribute out when the value is
        ''' True and writes replaceAll="false" only when it is False. A reader that finds no
        ''' attribute keeps the field initializer's True.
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
    ''' A record with a name, a description, an inactive flag and two identifiers. The string
    ''' members need no flag, because a value of Nothing is simply not written. The Boolean member
    ''' needs isInactiveSpecified, because False is both its default and a real value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class LeadSource
        Inherits Record
        
        ''' <summary>
        ''' An element in the type's namespace. It is omitted when Nothing. Any text set here,
        ''' including markup characters, is escaped by the XML writer rather than checked.
        ''' </summary>
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Written only while isInactiveSpecified is True. For example, if isInactive is set to
        ''' True and the flag is left False, the XML has no isInactive element at all.
        ''' </summary>
        Private isInactiveField As Boolean
        
        ''' <summary>
        ''' Backing field for the flag. It starts False, so a new LeadSource writes no isInactive
        ''' element until the flag is set.
        ''' </summary>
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
        
        ''' <summary>
        ''' XmlIgnore stops this flag from becoming an element of its own. XmlSerializer finds it by
        ''' the member-name-plus-Specified convention and checks it before writing isInactive. When
        ''' reading XML that contains isInactive, XmlSerializer sets this flag to True.
        ''' </summary>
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
        ''' internalId and externalId are attributes of the record element rather than child
        ''' elements, and a value of Nothing leaves the attribute out. Under XmlSerializer defaults
        ''' these attributes carry no namespace prefix, unlike the element members.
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
        ''' Independent of internalId. The class does not require either identifier and does not
        ''' check the two against each other.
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
    ''' Wrapper for PaymentMethodVisuals rows with the same shape as the other list wrappers here:
    ''' flat repeated child elements and a replaceAll attribute that defaults to True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PaymentMethodVisualsList
        
        ''' <summary>
        ''' Each array slot is written as one paymentMethodVisuals element in array order. When
        ''' writing, a Nothing slot produces no element, so the count read back can be lower than
        ''' the array length.
        ''' </summary>
        Private paymentMethodVisualsField() As PaymentMethodVisuals
        
        ''' <summary>
        ''' Same defaulting rule as the other replaceAll fields. Keep this initializer and the
        ''' DefaultValue below equal, so that an omitted attribute reads back as the value that was
        ''' written.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("paymentMethodVisuals")>  _
        Public Property paymentMethodVisuals() As PaymentMethodVisuals()
            Get
                Return Me.paymentMethodVisualsField
            End Get
            Set
                Me.paymentMethodVisualsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only False appears in the XML. True is implied by the attribute being absent.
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
    ''' A row type with two string members and no Specified flags. Each member is omitted when
    ''' Nothing and written as element text otherwise.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class PaymentMethodVisuals
        
        Private flagsField As String
        
        Private locationField As String
        
        ''' <summary>
        ''' No parsing or validation happens here. Whatever text is assigned is written as the
        ''' element content unchanged, apart from XML escaping.
        ''' </summary>
        Public Property flags() As String
            Get
                Return Me.flagsField
            End Get
            Set
                Me.flagsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and written independently of flags. No relation between the two strings is
        ''' enforced.
        ''' </summary>
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same members and XML shape as LeadSource. The two differ only in the type name XmlSerializer
    ''' records for each, so changes to one do not carry over to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class NoteType
        Inherits Record
        
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Subject to the same rule as every paired Boolean: the value travels only when
        ''' isInactiveSpecified is True.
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
        
        ''' <summary>
        ''' When deserializing, this flag becomes True only if an isInactive element was present. A
        ''' False here together with isInactive False therefore means the element was missing, not
        ''' that the record is known to be active.
        ''' </summary>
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
        ''' Attribute on the record element. It is omitted when Nothing and taken as raw text when
        ''' present.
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
    ''' A record with payment-timing numbers, discount percentages, flags, recurrence settings and a
    ''' nested TermPercentagesList. All fifteen value-type members have their own Specified flags.
    ''' name, percentagesList and the two identifiers are reference types and are omitted when
    ''' Nothing. No member reads or checks another, so combinations such as dateDriven against the
    ''' date-driven discount fields are not validated here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class Term
        Inherits Record
        
        Private nameField As String
        
        ''' <summary>
        ''' A Boolean paired with dateDrivenSpecified. A value of False reaches the XML only when
        ''' that flag is set.
        ''' </summary>
        Private dateDrivenField As Boolean
        
        Private dateDrivenFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long maps to xs:long, a 64-bit integer, and no range check exists. For example,
        ''' daysUntilNetDue = 30 with daysUntilNetDueSpecified = True writes an element containing
        ''' 30. Negative or very large numbers are written exactly as given.
        ''' </summary>
        Private daysUntilNetDueField As Long
        
        Private daysUntilNetDueFieldSpecified As Boolean
        
        ''' <summary>
        ''' Double is written with XmlConvert's invariant format regardless of the thread culture,
        ''' so 2.5 is always written as 2.5 and never 2,5. NaN and infinities are written as NaN and
        ''' INF rather than rejected.
        ''' </summary>
        Private discountPercentField As Double
        
        Private discountPercentFieldSpecified As Boolean
        
        ''' <summary>
        ''' Another 64-bit day count. Without daysUntilExpirySpecified it stays out of the XML even
        ''' when it is non-zero.
        ''' </summary>
        Private daysUntilExpiryField As Long
        
        Private daysUntilExpiryFieldSpecified As Boolean
        
        ''' <summary>
        ''' No check limits this to the days of a calendar month. A value such as 40 is written as
        ''' given.
        ''' </summary>
        Private dayOfMonthNetDueField As Long
        
        Private dayOfMonthNetDueFieldSpecified As Boolean
        
        Private dueNextMonthIfWithinDaysField As Long
        
        Private dueNextMonthIfWithinDaysFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept separate from discountPercent. Each of the two has its own flag, and setting one
        ''' does not affect the other.
        ''' </summary>
        Private discountPercentDateDrivenField As Double
        
        Private discountPercentDateDrivenFieldSpecified As Boolean
        
        Private dayDiscountExpiresField As Long
        
        Private dayDiscountExpiresFieldSpecified As Boolean
        
        Private preferredField As Boolean
        
        Private preferredFieldSpecified As Boolean
        
        Private isInactiveField As Boolean
        
        Private isInactiveFieldSpecified As Boolean
        
        Private installmentField As Boolean
        
        Private installmentFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum-typed value. Until something is assigned it holds the enum's zero value, which is
        ''' why recurrenceFrequencySpecified must accompany it. XmlSerializer writes the member's
        ''' XML name and throws when reading text that matches no member.
        ''' </summary>
        Private recurrenceFrequencyField As TermRecurrenceFrequency
        
        Private recurrenceFrequencyFieldSpecified As Boolean
        
        Private recurrenceCountField As Long
        
        Private recurrenceCountFieldSpecified As Boolean
        
        Private repeatEveryField As Long
        
        Private repeatEveryFieldSpecified As Boolean
        
        Private splitEvenlyField As Boolean
        
        Private splitEvenlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' A reference to a nested list, so it has no Specified flag. Nothing omits the whole
        ''' percentagesList element. An instance with no rows still writes the element, bearing only
        ''' a replaceAll="false" attribute when that is set.
        ''' </summary>
        Private percentagesListField As TermPercentagesList
        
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
        
        Public Property dateDriven() As Boolean
            Get
                Return Me.dateDrivenField
            End Get
            Set
                Me.dateDrivenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Specified property in Term follows one contract: it is ignored as an element, it is
        ''' consulted before its partner is written, and the reader sets it to True. If a value is
        ''' changed without its flag, the change never reaches the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dateDrivenSpecified() As Boolean
            Get
                Return Me.dateDrivenFieldSpecified
            End Get
            Set
                Me.dateDrivenFieldSpecified = value
            End Set
        End Property
        
        Public Property daysUntilNetDue() As Long
            Get
                Return Me.daysUntilNetDueField
            End Get
            Set
                Me.daysUntilNetDueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading XML that lacks daysUntilNetDue leaves this flag False and the value 0. Check the
        ''' flag before trusting a 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property daysUntilNetDueSpecified() As Boolean
            Get
                Return Me.daysUntilNetDueFieldSpecified
            End Get
            Set
                Me.daysUntilNetDueFieldSpecified = value
            End Set
        End Property
        
        Public Property discountPercent() As Double
            Get
                Return Me.discountPercentField
            End Get
            Set
                Me.discountPercentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' discountPercent = 0 with this flag True writes an explicit 0 element. That differs from
        ''' leaving the flag False, which writes nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property discountPercentSpecified() As Boolean
            Get
                Return Me.discountPercentFieldSpecified
            End Get
            Set
                Me.discountPercentFieldSpecified = value
            End Set
        End Property
        
        Public Property daysUntilExpiry() As Long
            Get
                Return Me.daysUntilExpiryField
            End Get
            Set
                Me.daysUntilExpiryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property daysUntilExpirySpecified() As Boolean
            Get
                Return Me.daysUntilExpiryFieldSpecified
            End Get
            Set
                Me.daysUntilExpiryFieldSpecified = value
            End Set
        End Property
        
        Public Property dayOfMonthNetDue() As Long
            Get
                Return Me.dayOfMonthNetDueField
            End Get
            Set
                Me.dayOfMonthNetDueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dayOfMonthNetDueSpecified() As Boolean
            Get
                Return Me.dayOfMonthNetDueFieldSpecified
            End Get
            Set
                Me.dayOfMonthNetDueFieldSpecified = value
            End Set
        End Property
        
        Public Property dueNextMonthIfWithinDays() As Long
            Get
                Return Me.dueNextMonthIfWithinDaysField
            End Get
            Set
                Me.dueNextMonthIfWithinDaysField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The flag and the dueNextMonthIfWithinDays value are separate fields, so clearing the
        ''' flag leaves the old number in place, unsent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dueNextMonthIfWithinDaysSpecified() As Boolean
            Get
                Return Me.dueNextMonthIfWithinDaysFieldSpecified
            End Get
            Set
                Me.dueNextMonthIfWithinDaysFieldSpecified = value
            End Set
        End Property
        
        Public Property discountPercentDateDriven() As Double
            Get
                Return Me.discountPercentDateDrivenField
            End Get
            Set
                Me.discountPercentDateDrivenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property discountPercentDateDrivenSpecified() As Boolean
            Get
                Return Me.discountPercentDateDrivenFieldSpecified
            End Get
            Set
                Me.discountPercentDateDrivenFieldSpecified = value
            End Set
        End Property
        
        Public Property dayDiscountExpires() As Long
            Get
                Return Me.dayDiscountExpiresField
            End Get
            Set
                Me.dayDiscountExpiresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dayDiscountExpiresSpecified() As Boolean
            Get
                Return Me.dayDiscountExpiresFieldSpecified
            End Get
            Set
                Me.dayDiscountExpiresFieldSpecified = value
            End Set
        End Property
        
        Public Property preferred() As Boolean
            Get
                Return Me.preferredField
            End Get
            Set
                Me.preferredField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flag for preferred. With it False, both True and False values of preferred are left out
        ''' of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property preferredSpecified() As Boolean
            Get
                Return Me.preferredFieldSpecified
            End Get
            Set
                Me.preferredFieldSpecified = value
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
        
        Public Property installment() As Boolean
            Get
                Return Me.installmentField
            End Get
            Set
                Me.installmentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property installmentSpecified() As Boolean
            Get
                Return Me.installmentFieldSpecified
            End Get
            Set
                Me.installmentFieldSpecified = value
            End Set
        End Property
        
        Public Property recurrenceFrequency() As TermRecurrenceFrequency
            Get
                Return Me.recurrenceFrequencyField
            End Get
            Set
                Me.recurrenceFrequencyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' While this is False, recurrenceFrequency is not written, even when the enum holds a
        ''' non-zero member.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property recurrenceFrequencySpecified() As Boolean
            Get
                Return Me.recurrenceFrequencyFieldSpecified
            End Get
            Set
                Me.recurrenceFrequencyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No check ties recurrenceCount to recurrenceFrequency or repeatEvery. Each is written or
        ''' omitted on its own flag.
        ''' </summary>
        Public Property recurrenceCount() As Long
            Get
                Return Me.recurrenceCountField
            End Get
            Set
                Me.recurrenceCountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property recurrenceCountSpecified() As Boolean
            Get
                Return Me.recurrenceCountFieldSpecified
            End Get
            Set
                Me.recurrenceCountFieldSpecified = value
            End Set
        End Property
        
        Public Property repeatEvery() As Long
            Get
                Return Me.repeatEveryField
            End Get
            Set
                Me.repeatEveryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property repeatEverySpecified() As Boolean
            Get
                Return Me.repeatEveryFieldSpecified
            End Get
            Set
                Me.repeatEveryFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean that is written only with splitEvenlySpecified True. Nothing here compares it
        ''' with the percentages held in percentagesList.
        ''' </summary>
        Public Property splitEvenly() As Boolean
            Get
                Return Me.splitEvenlyField
            End Get
            Set
                Me.splitEvenlyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property splitEvenlySpecified() As Boolean
            Get
                Return Me.splitEvenlyFieldSpecified
            End Get
            Set
                Me.splitEvenlyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored wrapper itself. Changes made through the returned object are seen by
        ''' this Term without the property being assigned again.
        ''' </summary>
        Public Property percentagesList() As TermPercentagesList
            Get
                Return Me.percentagesListField
            End Get
            Set
                Me.percentagesListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Attribute on the Term element, written after nothing else in particular and omitted when
        ''' Nothing.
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
    ''' Nested list used by Term.percentagesList. It follows the same replaceAll convention, and
    ''' each TermPercentages row becomes a termPercentages child element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TermPercentagesList
        
        Private termPercentagesField() As TermPercentages
        
        ''' <summary>
        ''' Initialized True to match DefaultValue(true) below. An omitted attribute therefore reads
        ''' back as True.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' A flat repeated element. For example, three rows write three termPercentages siblings
        ''' directly inside percentagesList.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("termPercentages")>  _
        Public Property termPercentages() As TermPercentages()
            Get
                Return Me.termPercentagesField
            End Get
            Set
                Me.termPercentagesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The attribute is written only when the value is False. True is implied when the
        ''' attribute is absent.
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
    ''' A row holding a single Double. With percentageSpecified False the row is written as an empty
    ''' termPercentages element, which still counts as a row in the list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class TermPercentages
        
        ''' <summary>
        ''' Written in invariant XML number format. No range check exists, so values above 100 or
        ''' below 0 are written as given.
        ''' </summary>
        Private percentageField As Double
        
        Private percentageFieldSpecified As Boolean
        
        Public Property percentage() As Double
            Get
                Return Me.percentageField
            End Get
            Set
                Me.percentageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The reader sets this to True only for rows that contain a percentage element. Rows
        ''' without one keep percentage at 0 with this flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property percentageSpecified() As Boolean
            Get
                Return Me.percentageFieldSpecified
            End Get
            Set
                Me.percentageFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as LeadSource but without description: a name, an inactive flag with its
    ''' Specified partner, and the two identifier attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class WinLossReason
        Inherits Record
        
        Private nameField As String
        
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
        
        ''' <summary>
        ''' Travels only with isInactiveSpecified True. The default False on its own is never
        ''' written.
        ''' </summary>
        Public Property isInactive() As Boolean
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this out of the XML. It only gates isInactive and is set to True by the
        ''' reader when that element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isInactiveSpecified() As Boolean
            Get
                Return Me.isInactiveFieldSpecified
            End Get
            Set
                Me.isInactiveFieldSpecified = value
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
        
        ''' <summary>
        ''' Omitted when Nothing. There is no link to internalId inside this class.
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
    ''' Like LeadSource, with an extra isSalesRep Boolean that has its own Specified flag, so there
    ''' are two independent flag pairs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class SalesRole
        Inherits Record
        
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Written only when isSalesRepSpecified is True, whatever the stored Boolean is.
        ''' </summary>
        Private isSalesRepField As Boolean
        
        Private isSalesRepFieldSpecified As Boolean
        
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
        
        Public Property isSalesRep() As Boolean
            Get
                Return Me.isSalesRepField
            End Get
            Set
                Me.isSalesRepField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting isSalesRep alone is not enough to send it. This flag must also be set to True,
        ''' and the order of the two assignments does not matter.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isSalesRepSpecified() As Boolean
            Get
                Return Me.isSalesRepFieldSpecified
            End Get
            Set
                Me.isSalesRepFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gated independently of isSalesRep. One of the two Booleans can be written while the
        ''' other is left out.
        ''' </summary>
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
    ''' The smallest record shape in the file: a name, an inactive flag with its Specified partner,
    ''' and the two identifier attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class CustomerCategory
        Inherits Record
        
        Private nameField As String
        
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
        
        ''' <summary>
        ''' Paired with isInactiveSpecified. If only the value is set, no element is produced.
        ''' </summary>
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
        ''' Attribute on the CustomerCategory element. It is omitted when Nothing and not validated.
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
    ''' Adds a private Boolean to the name, inactive and identifier members. Both Booleans carry
    ''' Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Class ContactCategory
        Inherits Record
        
        Private nameField As String
        
        ''' <summary>
        ''' The VB keyword Private is not an issue for the field name, because privateField is an
        ''' ordinary identifier.
        ''' </summary>
        Private privateField As Boolean
        
        Private privateFieldSpecified As Boolean
        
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
        
        ''' <summary>
        ''' The brackets let the VB keyword Private serve as a property name. XmlSerializer uses the
        ''' bare name private for the element and matches privateSpecified by that same bare name.
        ''' </summary>
        Public Property [private]() As Boolean
            Get
                Return Me.privateField
            End Get
            Set
                Me.privateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates the private element. If this is left False, the Boolean is not written, whether it
        ''' is True or False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property privateSpecified() As Boolean
            Get
                Return Me.privateFieldSpecified
            End Get
            Set
                Me.privateFieldSpecified = value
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
        ''' The identifiers are attributes, as in every record class here. A value of Nothing omits
        ''' them, so a new instance writes neither.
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
    
End Namespace
