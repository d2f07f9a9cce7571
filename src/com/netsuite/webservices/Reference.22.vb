' Defines XML-serializable data holders for journal-entry records and for the line and
' accounting-book collections nested inside them, all mapped by XmlSerializer to the transactions
' namespace. Every property passes straight through to a private backing field with no validation
' or computation, so whatever a caller assigns is exactly what gets serialized. A top-level record
' holds header values and a lineList wrapper; the intercompany record also holds an
' accountingBookDetailList wrapper, and each wrapper pairs an item array with a replaceAll
' attribute. Each value-typed member is paired with a Specified flag that must be True for the
' value to be sent, while reference members are written only when non-null. internalId and
' externalId travel as attributes on the record element rather than as child elements.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' The XmlType namespace places this type's child elements in the transactions namespace, while
    ''' the Serializable attribute lets field-based runtime serialization copy every private field
    ''' below, including the Specified flags, independently of the XML mapping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class StatisticalJournalEntry
        Inherits Record
        
        ''' <summary>
        ''' A Date defaults to Date.MinValue (0001-01-01 00:00), so in memory an unset value cannot
        ''' be told apart from a real one; the companion flag below makes that distinction.
        ''' </summary>
        Private createdDateField As Date
        
        ''' <summary>
        ''' XmlSerializer writes createdDate only while this is True, and sets it to True when it
        ''' reads a createdDate element, so after deserialization it tells whether a value actually
        ''' arrived.
        ''' </summary>
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference-typed members such as this need no Specified flag, because XmlSerializer
        ''' leaves out the element entirely when the value is Nothing.
        ''' </summary>
        Private customFormField As RecordRef
        
        Private tranIdField As String
        
        Private parentExpenseAllocField As RecordRef
        
        ''' <summary>
        ''' A Boolean defaults to False, so approved=False with approvedSpecified=True sends an
        ''' explicit false, whereas approvedSpecified=False sends nothing; the two are distinct on
        ''' the wire.
        ''' </summary>
        Private approvedField As Boolean
        
        Private approvedFieldSpecified As Boolean
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private postingPeriodField As RecordRef
        
        Private reversalDateField As Date
        
        Private reversalDateFieldSpecified As Boolean
        
        Private memoField As String
        
        Private reversalDeferField As Boolean
        
        Private reversalDeferFieldSpecified As Boolean
        
        Private subsidiaryField As RecordRef
        
        Private unitsTypeField As RecordRef
        
        ''' <summary>
        ''' Held as a wrapper object rather than a bare array so that the replaceAll attribute can
        ''' travel beside the line items; Nothing omits the whole lineList element.
        ''' </summary>
        Private lineListField As StatisticalJournalEntryLineList
        
        ''' <summary>
        ''' Serialized through customFieldList as a wrapper element whose children are customField
        ''' elements in the core namespace, as set by the attribute on that property.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        ''' <summary>
        ''' Written as an XML attribute of the record element, not as a child element, because
        ''' internalId carries XmlAttribute; Nothing omits the attribute.
        ''' </summary>
        Private internalIdField As String
        
        Private externalIdField As String
        
        '''<remarks/>
        Public Property createdDate() As Date
            Get
                ' Returns the stored value whether or not createdDateSpecified is set, so code
                ' reading a deserialized record should check the flag before trusting a 0001-01-01
                ' value.
                Return Me.createdDateField
            End Get
            Set
                ' Assigning a date does not touch createdDateSpecified; assigning Now alone, for
                ' example, still produces no createdDate element until the flag is also set to
                ' True.
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property createdDateSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag itself out of the XML. The serializer pairs it with
                ' createdDate purely by the name prefix, so renaming either property breaks the
                ' pairing, and the date would then be written every time, even as 0001-01-01.
                Return Me.createdDateFieldSpecified
            End Get
            Set
                Me.createdDateFieldSpecified = value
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
        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set
                Me.customFormField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranId() As String
            Get
                ' A Nothing tranId is omitted, while an empty string is written as an empty
                ' element, so the two are not interchangeable when sending.
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentExpenseAlloc() As RecordRef
            Get
                Return Me.parentExpenseAllocField
            End Get
            Set
                Me.parentExpenseAllocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property approved() As Boolean
            Get
                Return Me.approvedField
            End Get
            Set
                Me.approvedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property approvedSpecified() As Boolean
            Get
                Return Me.approvedFieldSpecified
            End Get
            Set
                Me.approvedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranDate() As Date
            Get
                ' XmlSerializer writes Date values in xs:dateTime form that follows the value's
                ' Kind: Utc values get a Z suffix, Local values get an offset, and Unspecified
                ' values get neither.
                Return Me.tranDateField
            End Get
            Set
                Me.tranDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tranDateSpecified() As Boolean
            Get
                Return Me.tranDateFieldSpecified
            End Get
            Set
                ' Must be set to True alongside tranDate; for example, tranDate assigned with this
                ' left False means the request carries no tranDate element at all.
                Me.tranDateFieldSpecified = value
            End Set
        End Property
        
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
        Public Property reversalDate() As Date
            Get
                Return Me.reversalDateField
            End Get
            Set
                Me.reversalDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reversalDateSpecified() As Boolean
            Get
                Return Me.reversalDateFieldSpecified
            End Get
            Set
                Me.reversalDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As String
            Get
                ' The serializer escapes text when it writes, so characters such as < and & can be
                ' assigned here as plain text.
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property reversalDefer() As Boolean
            Get
                Return Me.reversalDeferField
            End Get
            Set
                ' Same pairing rule as approved: reversalDeferSpecified=False drops the element
                ' even when this value is True.
                Me.reversalDeferField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reversalDeferSpecified() As Boolean
            Get
                Return Me.reversalDeferFieldSpecified
            End Get
            Set
                Me.reversalDeferFieldSpecified = value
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
        Public Property unitsType() As RecordRef
            Get
                Return Me.unitsTypeField
            End Get
            Set
                Me.unitsTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lineList() As StatisticalJournalEntryLineList
            Get
                ' Returns the wrapper instance the record holds, so changes made to the returned
                ' object or its array change what this record will serialize.
                Return Me.lineListField
            End Get
            Set
                Me.lineListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' XmlArrayItem makes the serializer write a customFieldList wrapper element with
                ' one customField child per array entry. IsNullable:=False means a Nothing entry
                ' is not written as an xsi:nil element. A Nothing array omits the wrapper, while
                ' an empty array writes an empty customFieldList element.
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                ' Travels as an attribute on the record element; a value assigned here is written
                ' as given, and a Nothing value leaves the attribute out.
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
                ' Serialized the same way as internalId, as an attribute on the record element;
                ' the two are stored independently and nothing here links them.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class StatisticalJournalEntryLineList
        
        ''' <summary>
        ''' Items serialize as repeated statisticalJournalEntryLine elements directly inside
        ''' lineList, with no inner wrapper, because the property uses XmlElement instead of
        ''' XmlArray; Nothing or an empty array gives a lineList with no item children.
        ''' </summary>
        Private statisticalJournalEntryLineField() As StatisticalJournalEntryLine
        
        ''' <summary>
        ''' Initialized to True, so a new list, or one read from XML that lacks the attribute,
        ''' reports True. This initializer must match DefaultValue(true) on replaceAll, because the
        ''' serializer compares against that value when deciding whether to write the attribute.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("statisticalJournalEntryLine")>  _
        Public Property statisticalJournalEntryLine() As StatisticalJournalEntryLine()
            Get
                Return Me.statisticalJournalEntryLineField
            End Get
            Set
                Me.statisticalJournalEntryLineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Because of DefaultValue(true), the serializer writes replaceAll only when it is
                ' False. A list left at True produces a lineList element with no replaceAll
                ' attribute, while one set to False produces replaceAll="false".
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InterCompanyJournalEntry
        Inherits Record
        
        ''' <summary>
        ''' XmlSerializer ignores private fields, so the order of these fields has no effect on the
        ''' XML; the public properties below determine which elements are emitted.
        ''' </summary>
        Private postingPeriodField As RecordRef
        
        Private customFormField As RecordRef
        
        Private tranDateField As Date
        
        Private tranDateFieldSpecified As Boolean
        
        Private currencyField As RecordRef
        
        ''' <summary>
        ''' Double defaults to 0, so an unflagged rate and a real 0 rate look the same in memory;
        ''' exchangeRateFieldSpecified is what distinguishes them.
        ''' </summary>
        Private exchangeRateField As Double
        
        Private exchangeRateFieldSpecified As Boolean
        
        Private tranIdField As String
        
        Private reversalDateField As Date
        
        Private reversalDateFieldSpecified As Boolean
        
        Private reversalDeferField As Boolean
        
        Private reversalDeferFieldSpecified As Boolean
        
        Private parentExpenseAllocField As RecordRef
        
        ''' <summary>
        ''' Paired with isBookSpecificFieldSpecified like every other value-typed member here, so it
        ''' is sent only when that flag is True.
        ''' </summary>
        Private isBookSpecificField As Boolean
        
        Private isBookSpecificFieldSpecified As Boolean
        
        Private accountingBookField As RecordRef
        
        ''' <summary>
        ''' Typed as String, unlike the RecordRef links around it, so it carries plain text and is
        ''' omitted from the XML when Nothing.
        ''' </summary>
        Private reversalEntryField As String
        
        Private createdFromField As RecordRef
        
        Private departmentField As RecordRef
        
        ''' <summary>
        ''' The matching property has to be declared as [class] because class is a reserved word;
        ''' the brackets do not appear in the member name, so the element is still named class.
        ''' </summary>
        Private classField As RecordRef
        
        Private locationField As RecordRef
        
        Private subsidiaryField As RecordRef
        
        Private memoField As String
        
        Private toSubsidiaryField As RecordRef
        
        Private approvedField As Boolean
        
        Private approvedFieldSpecified As Boolean
        
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Wrapper for the line items; a Nothing value leaves out the lineList element, and an
        ''' instance with no lines still writes an empty lineList.
        ''' </summary>
        Private lineListField As InterCompanyJournalEntryLineList
        
        ''' <summary>
        ''' Second wrapper, independent of lineListField, with its own replaceAll flag; setting one
        ''' has no effect on the other.
        ''' </summary>
        Private accountingBookDetailListField As InterCompanyJournalEntryAccountingBookDetailList
        
        Private customFieldListField() As CustomFieldRef
        
        Private internalIdField As String
        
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
        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set
                Me.customFormField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tranDate() As Date
            Get
                Return Me.tranDateField
            End Get
            Set
                Me.tranDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tranDateSpecified() As Boolean
            Get
                Return Me.tranDateFieldSpecified
            End Get
            Set
                Me.tranDateFieldSpecified = value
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
        Public Property exchangeRate() As Double
            Get
                ' XmlSerializer writes Double values in invariant round-trip form, so 1.25 is
                ' written as 1.25 whatever the thread culture is, and no culture formatting is
                ' needed before assigning.
                Return Me.exchangeRateField
            End Get
            Set
                ' Setting a rate does not set exchangeRateSpecified; exchangeRate=1.1 with the
                ' flag still False, for example, sends no exchangeRate element.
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
        
        '''<remarks/>
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set
                Me.tranIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property reversalDate() As Date
            Get
                Return Me.reversalDateField
            End Get
            Set
                Me.reversalDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reversalDateSpecified() As Boolean
            Get
                Return Me.reversalDateFieldSpecified
            End Get
            Set
                Me.reversalDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property reversalDefer() As Boolean
            Get
                Return Me.reversalDeferField
            End Get
            Set
                Me.reversalDeferField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reversalDeferSpecified() As Boolean
            Get
                Return Me.reversalDeferFieldSpecified
            End Get
            Set
                Me.reversalDeferFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentExpenseAlloc() As RecordRef
            Get
                Return Me.parentExpenseAllocField
            End Get
            Set
                Me.parentExpenseAllocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isBookSpecific() As Boolean
            Get
                ' Returns False both when the value was never set and when false was explicitly
                ' received; only isBookSpecificSpecified tells those two cases apart.
                Return Me.isBookSpecificField
            End Get
            Set
                Me.isBookSpecificField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isBookSpecificSpecified() As Boolean
            Get
                Return Me.isBookSpecificFieldSpecified
            End Get
            Set
                Me.isBookSpecificFieldSpecified = value
            End Set
        End Property
        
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
        Public Property reversalEntry() As String
            Get
                Return Me.reversalEntryField
            End Get
            Set
                Me.reversalEntryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property createdFrom() As RecordRef
            Get
                Return Me.createdFromField
            End Get
            Set
                Me.createdFromField = value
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
                ' Element name on the wire is class; callers in Visual Basic must write the
                ' brackets, as in entry.[class] = someRef.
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
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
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
        Public Property toSubsidiary() As RecordRef
            Get
                ' Stored separately from subsidiary; nothing in this class compares or links the
                ' two references.
                Return Me.toSubsidiaryField
            End Get
            Set
                Me.toSubsidiaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property approved() As Boolean
            Get
                Return Me.approvedField
            End Get
            Set
                Me.approvedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property approvedSpecified() As Boolean
            Get
                Return Me.approvedFieldSpecified
            End Get
            Set
                Me.approvedFieldSpecified = value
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
        Public Property lineList() As InterCompanyJournalEntryLineList
            Get
                Return Me.lineListField
            End Get
            Set
                Me.lineListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountingBookDetailList() As InterCompanyJournalEntryAccountingBookDetailList
            Get
                ' Returns Nothing unless a wrapper was assigned or one was read from XML, so
                ' callers should check for Nothing before using its items.
                Return Me.accountingBookDetailListField
            End Get
            Set
                Me.accountingBookDetailListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' Same mapping as the statistical record's customFieldList: a wrapper element
                ' holding customField children in the core namespace.
                Return Me.customFieldListField
            End Get
            Set
                Me.customFieldListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                ' Written as an attribute of the record element, not as a child element, and
                ' omitted when Nothing.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InterCompanyJournalEntryLineList
        
        ''' <summary>
        ''' Written as repeated line elements inside lineList. The item element name line is
        ''' unrelated to the Long line member of InterCompanyJournalEntryLine, because the two sit
        ''' at different nesting levels in the XML.
        ''' </summary>
        Private lineField() As InterCompanyJournalEntryLine
        
        ''' <summary>
        ''' Must stay True by default to match DefaultValue(true) on replaceAll; if the two
        ''' disagreed, a value of True would be written or skipped inconsistently.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("line")>  _
        Public Property line() As InterCompanyJournalEntryLine()
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Only a False value is written, as replaceAll="false"; True is left out because
                ' it equals the declared default.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InterCompanyJournalEntryLine
        
        ''' <summary>
        ''' Per-line reference, stored separately from the header's subsidiary and toSubsidiary;
        ''' this class does not check them against each other.
        ''' </summary>
        Private lineSubsidiaryField As RecordRef
        
        Private accountField As RecordRef
        
        ''' <summary>
        ''' A Long paired with lineFieldSpecified; because 0 is a valid in-memory value, only the
        ''' flag shows whether a line number is being sent or was received.
        ''' </summary>
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' debit and credit each have their own flag, so a line can send either amount, both, or
        ''' neither; nothing in this class enforces which combination is used.
        ''' </summary>
        Private debitField As Double
        
        Private debitFieldSpecified As Boolean
        
        Private creditField As Double
        
        Private creditFieldSpecified As Boolean
        
        Private taxCodeField As RecordRef
        
        Private memoField As String
        
        ''' <summary>
        ''' Double defaulting to 0 and sent only when taxRate1FieldSpecified is True.
        ''' </summary>
        Private taxRate1Field As Double
        
        Private taxRate1FieldSpecified As Boolean
        
        Private entityField As RecordRef
        
        ''' <summary>
        ''' Stored independently of debit, credit and tax1Amt; this class derives none of them from
        ''' the others.
        ''' </summary>
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        Private scheduleField As RecordRef
        
        Private departmentField As RecordRef
        
        ''' <summary>
        ''' No check ties startDate to endDate, so an endDate earlier than startDate is stored and
        ''' serialized as given.
        ''' </summary>
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        Private classField As RecordRef
        
        Private endDateField As Date
        
        Private endDateFieldSpecified As Boolean
        
        Private locationField As RecordRef
        
        Private revenueRecognitionRuleField As RecordRef
        
        ''' <summary>
        ''' Boolean with its own Specified flag; eliminate=False with the flag False sends nothing,
        ''' while with the flag True it sends an explicit false.
        ''' </summary>
        Private eliminateField As Boolean
        
        Private eliminateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain text, not a number: the class does no parsing, and a Nothing value is omitted.
        ''' </summary>
        Private residualField As String
        
        Private amortizationSchedField As RecordRef
        
        Private scheduleNumField As RecordRef
        
        ''' <summary>
        ''' Has its own flag, amortizStartDateFieldSpecified, which is separate from
        ''' startDateFieldSpecified, so each date must be flagged on its own.
        ''' </summary>
        Private amortizStartDateField As Date
        
        Private amortizStartDateFieldSpecified As Boolean
        
        Private amortizationEndDateField As Date
        
        Private amortizationEndDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' String, like residualField, so its text is sent unchanged and is omitted when Nothing.
        ''' </summary>
        Private amortizationResidualField As String
        
        ''' <summary>
        ''' Sent only with tax1AmtFieldSpecified set to True; nothing here computes it from taxRate1
        ''' or the line amounts.
        ''' </summary>
        Private tax1AmtField As Double
        
        Private tax1AmtFieldSpecified As Boolean
        
        Private tax1AcctField As RecordRef
        
        ''' <summary>
        ''' Per-line custom fields, serialized under this line's element with the same
        ''' customFieldList wrapper mapping that the records use.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef
        
        '''<remarks/>
        Public Property lineSubsidiary() As RecordRef
            Get
                Return Me.lineSubsidiaryField
            End Get
            Set
                Me.lineSubsidiaryField = value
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
        Public Property line() As Long
            Get
                ' Returns 0 when no line number was set or received, so read lineSpecified first.
                Return Me.lineField
            End Get
            Set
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
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property debit() As Double
            Get
                Return Me.debitField
            End Get
            Set
                ' Does not set debitSpecified; debit=100 with the flag left False, for example,
                ' sends no debit element.
                Me.debitField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property debitSpecified() As Boolean
            Get
                Return Me.debitFieldSpecified
            End Get
            Set
                Me.debitFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property credit() As Double
            Get
                Return Me.creditField
            End Get
            Set
                ' Same rule as debit: creditSpecified must also be set to True for the value to
                ' reach the XML.
                Me.creditField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property creditSpecified() As Boolean
            Get
                Return Me.creditFieldSpecified
            End Get
            Set
                Me.creditFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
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
        Public Property taxRate1() As Double
            Get
                Return Me.taxRate1Field
            End Get
            Set
                ' Assigning a rate alone changes nothing on the wire until taxRate1Specified is
                ' set to True.
                Me.taxRate1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate1Specified() As Boolean
            Get
                Return Me.taxRate1FieldSpecified
            End Get
            Set
                Me.taxRate1FieldSpecified = value
            End Set
        End Property
        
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
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set
                ' Any relationship between grossAmt and the other amounts is for the caller to
                ' maintain, since this setter only stores the value.
                Me.grossAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grossAmtSpecified() As Boolean
            Get
                Return Me.grossAmtFieldSpecified
            End Get
            Set
                Me.grossAmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property schedule() As RecordRef
            Get
                Return Me.scheduleField
            End Get
            Set
                Me.scheduleField = value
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
        Public Property [class]() As RecordRef
            Get
                ' Accessed as [class] in Visual Basic code, and serialized under the element name
                ' class.
                Return Me.classField
            End Get
            Set
                Me.classField = value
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
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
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
        Public Property eliminate() As Boolean
            Get
                Return Me.eliminateField
            End Get
            Set
                ' Must be paired with eliminateSpecified=True; otherwise the value is dropped when
                ' serializing.
                Me.eliminateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eliminateSpecified() As Boolean
            Get
                Return Me.eliminateFieldSpecified
            End Get
            Set
                Me.eliminateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property residual() As String
            Get
                Return Me.residualField
            End Get
            Set
                Me.residualField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizationSched() As RecordRef
            Get
                Return Me.amortizationSchedField
            End Get
            Set
                Me.amortizationSchedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property scheduleNum() As RecordRef
            Get
                Return Me.scheduleNumField
            End Get
            Set
                Me.scheduleNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizStartDate() As Date
            Get
                Return Me.amortizStartDateField
            End Get
            Set
                ' Stored as given; its Kind (Utc, Local or Unspecified) decides how the timestamp
                ' suffix is written.
                Me.amortizStartDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amortizStartDateSpecified() As Boolean
            Get
                Return Me.amortizStartDateFieldSpecified
            End Get
            Set
                Me.amortizStartDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizationEndDate() As Date
            Get
                Return Me.amortizationEndDateField
            End Get
            Set
                Me.amortizationEndDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amortizationEndDateSpecified() As Boolean
            Get
                Return Me.amortizationEndDateFieldSpecified
            End Get
            Set
                Me.amortizationEndDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amortizationResidual() As String
            Get
                Return Me.amortizationResidualField
            End Get
            Set
                Me.amortizationResidualField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tax1Amt() As Double
            Get
                Return Me.tax1AmtField
            End Get
            Set
                ' tax1AmtSpecified must also be set to True, or the amount is left out of the line
                ' element.
                Me.tax1AmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax1AmtSpecified() As Boolean
            Get
                Return Me.tax1AmtFieldSpecified
            End Get
            Set
                Me.tax1AmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tax1Acct() As RecordRef
            Get
                Return Me.tax1AcctField
            End Get
            Set
                Me.tax1AcctField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' A Nothing array omits this line's customFieldList entirely, while an empty array
                ' writes an empty wrapper element.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InterCompanyJournalEntryAccountingBookDetailList
        
        ''' <summary>
        ''' Items serialize as repeated interCompanyJournalEntryAccountingBookDetail elements
        ''' directly inside the list element, with no inner wrapper, because the property uses
        ''' XmlElement.
        ''' </summary>
        Private interCompanyJournalEntryAccountingBookDetailField() As InterCompanyJournalEntryAccountingBookDetail
        
        ''' <summary>
        ''' Same default as the other list wrappers: True, mirrored by DefaultValue(true), so the
        ''' attribute is written only when it is False.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("interCompanyJournalEntryAccountingBookDetail")>  _
        Public Property interCompanyJournalEntryAccountingBookDetail() As InterCompanyJournalEntryAccountingBookDetail()
            Get
                Return Me.interCompanyJournalEntryAccountingBookDetailField
            End Get
            Set
                Me.interCompanyJournalEntryAccountingBookDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Returns True for a fresh list and for a deserialized list whose XML carried no
                ' replaceAll attribute.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class InterCompanyJournalEntryAccountingBookDetail
        
        ''' <summary>
        ''' Book reference for this detail entry, stored independently of the parent record's
        ''' accountingBook; the two are not linked in code.
        ''' </summary>
        Private accountingBookField As RecordRef
        
        Private currencyField As RecordRef
        
        Private subsidiaryField As RecordRef
        
        ''' <summary>
        ''' Separate from the header's exchangeRate on InterCompanyJournalEntry; each has its own
        ''' Specified flag, and neither is copied into the other.
        ''' </summary>
        Private exchangeRateField As Double
        
        Private exchangeRateFieldSpecified As Boolean
        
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
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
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
        Public Property exchangeRate() As Double
            Get
                ' Returns 0 when no rate was set or received; check exchangeRateSpecified to tell
                ' the two cases apart.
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
                ' XmlIgnore on this property keeps the flag itself out of the XML; the serializer
                ' matches it to exchangeRate by name, so renaming either property breaks the
                ' pairing.
                Me.exchangeRateFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
