' Defines XmlSerializer data objects for two journal-style transaction records and their nested
' collections. PeriodEndJournal and AdvInterCompanyJournalEntry each derive from Record and own a
' line-list wrapper that holds an array of line objects; the intercompany entry also owns a list
' of accounting-book detail rows. No class validates or computes anything. The serializer walks
' the graph top-down: it writes String and RecordRef members only when they are non-Nothing, and
' value-type members that have a Specified partner only when that flag is True. List wrappers
' write replaceAll only when it is False.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization


Namespace com.netsuite.webservices

    ''' <summary>
    ''' XmlType binds this class, and every other class below, to the general transactions
    ''' namespace, and the serializer qualifies their element names with it. DebuggerStepThrough
    ''' makes the debugger skip the trivial accessors.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PeriodEndJournal
        Inherits Record

        ''' <summary>
        ''' A Date can't be Nothing, so createdDate and lastModifiedDate have Specified partners. An
        ''' unset pair leaves Date.MinValue with the flag False, which tells a reader the element
        ''' was absent rather than holding that value.
        ''' </summary>
        Private createdDateField As Date

        Private createdDateFieldSpecified As Boolean

        Private lastModifiedDateField As Date

        Private lastModifiedDateFieldSpecified As Boolean

        ''' <summary>
        ''' String and RecordRef members need no Specified flag: Nothing omits the element, while an
        ''' empty string still writes an empty element. To clear a value, use Nothing, not "".
        ''' </summary>
        Private transactionNumberField As String

        ''' <summary>
        ''' XmlSerializer tracks no object identity, so a RecordRef is serialized inline wherever it
        ''' is referenced. Sharing one RecordRef between two fields writes it twice.
        ''' </summary>
        Private accountingBookField As RecordRef

        Private customFormField As RecordRef

        Private tranIdField As String

        ''' <summary>
        ''' The element name comes from the property, so it is trandate in lower case, unlike
        ''' tranDate on AdvInterCompanyJournalEntry. Code that copies between the two records must
        ''' map the names by hand.
        ''' </summary>
        Private trandateField As Date

        Private trandateFieldSpecified As Boolean

        Private postingPeriodField As RecordRef

        ''' <summary>
        ''' memo is written as text content, so the serializer escapes characters such as &lt; and
        ''' &amp; on output and restores them on input. No length limit is applied here.
        ''' </summary>
        Private memoField As String

        Private subsidiaryField As RecordRef

        Private sourceSubsidiaryField As RecordRef

        ''' <summary>
        ''' This backs the [class] property. The brackets only escape the Visual Basic keyword, so
        ''' the element is still written as class.
        ''' </summary>
        Private classField As RecordRef

        Private departmentField As RecordRef

        Private locationField As RecordRef

        Private mainAccountField As RecordRef

        ''' <summary>
        ''' currency is only a reference. creditTotal, debitTotal and the line amounts are plain
        ''' Doubles, and nothing here converts between currencies.
        ''' </summary>
        Private currencyField As RecordRef

        ''' <summary>
        ''' Setting creditTotal alone does not send it. With creditTotal = 250.5 and
        ''' creditTotalSpecified False, no element is written; with the flag True, the output is
        ''' &lt;creditTotal&gt;250.5&lt;/creditTotal&gt;. A genuine zero also needs the flag, since
        ''' 0 and absent look the same in the field.
        ''' </summary>
        Private creditTotalField As Double

        Private creditTotalFieldSpecified As Boolean

        ''' <summary>
        ''' This works like creditTotal: its setter does not raise debitTotalSpecified. Nothing in
        ''' the class checks debitTotal against creditTotal or against the lines.
        ''' </summary>
        Private debitTotalField As Double

        Private debitTotalFieldSpecified As Boolean

        ''' <summary>
        ''' This holds the wrapper object, not the lines themselves. A Nothing wrapper omits
        ''' lineList entirely, while a wrapper whose array is Nothing still writes an empty lineList
        ''' element.
        ''' </summary>
        Private lineListField As PeriodEndJournalLineList

        ''' <summary>
        ''' This is serialized as a customFieldList wrapper with one customField child per entry.
        ''' Each child is qualified by the core platform namespace named in XmlArrayItem, not by
        ''' this class's namespace, and a Nothing array leaves the wrapper out.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef

        ''' <summary>
        ''' internalId and externalId become attributes on the record element rather than child
        ''' elements, and a Nothing value drops the attribute.
        ''' </summary>
        Private internalIdField As String

        Private externalIdField As String

        '''<remarks/>
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set(ByVal value As Date)
                ' Assigning a date here leaves createdDateSpecified unchanged. Set both, or the
                ' value stays local and is not serialized.
                Me.createdDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property createdDateSpecified() As Boolean
            Get
                ' The getter only reports the flag and never looks at createdDate. A flag of True
                ' with an unset date therefore sends Date.MinValue.
                Return Me.createdDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.createdDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property lastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set(ByVal value As Date)
                Me.lastModifiedDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property transactionNumber() As String
            Get
                Return Me.transactionNumberField
            End Get
            Set(ByVal value As String)
                Me.transactionNumberField = value
            End Set
        End Property

        '''<remarks/>
        Public Property accountingBook() As RecordRef
            Get
                Return Me.accountingBookField
            End Get
            Set(ByVal value As RecordRef)
                Me.accountingBookField = value
            End Set
        End Property

        '''<remarks/>
        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set(ByVal value As RecordRef)
                Me.customFormField = value
            End Set
        End Property

        '''<remarks/>
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set(ByVal value As String)
                Me.tranIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property trandate() As Date
            Get
                Return Me.trandateField
            End Get
            Set(ByVal value As Date)
                Me.trandateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property trandateSpecified() As Boolean
            Get
                Return Me.trandateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.trandateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property postingPeriod() As RecordRef
            Get
                Return Me.postingPeriodField
            End Get
            Set(ByVal value As RecordRef)
                Me.postingPeriodField = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As String)
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set(ByVal value As RecordRef)
                Me.subsidiaryField = value
            End Set
        End Property

        '''<remarks/>
        Public Property sourceSubsidiary() As RecordRef
            Get
                Return Me.sourceSubsidiaryField
            End Get
            Set(ByVal value As RecordRef)
                Me.sourceSubsidiaryField = value
            End Set
        End Property

        '''<remarks/>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set(ByVal value As RecordRef)
                Me.classField = value
            End Set
        End Property

        '''<remarks/>
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set(ByVal value As RecordRef)
                Me.departmentField = value
            End Set
        End Property

        '''<remarks/>
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set(ByVal value As RecordRef)
                Me.locationField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mainAccount() As RecordRef
            Get
                Return Me.mainAccountField
            End Get
            Set(ByVal value As RecordRef)
                Me.mainAccountField = value
            End Set
        End Property

        '''<remarks/>
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As RecordRef)
                Me.currencyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property creditTotal() As Double
            Get
                Return Me.creditTotalField
            End Get
            Set(ByVal value As Double)
                ' Any Double is accepted, including negatives, NaN and infinities. The serializer
                ' writes these with the XML Schema spellings NaN, INF and -INF.
                Me.creditTotalField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property creditTotalSpecified() As Boolean
            Get
                Return Me.creditTotalFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.creditTotalFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property debitTotal() As Double
            Get
                Return Me.debitTotalField
            End Get
            Set(ByVal value As Double)
                Me.debitTotalField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property debitTotalSpecified() As Boolean
            Get
                Return Me.debitTotalFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Clearing this flag drops debitTotal from the next serialization without changing
                ' the stored number. Setting the flag again brings the value back.
                Me.debitTotalFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property lineList() As PeriodEndJournalLineList
            Get
                Return Me.lineListField
            End Get
            Set(ByVal value As PeriodEndJournalLineList)
                ' The caller's wrapper reference is stored as is, so later edits to that object
                ' show up when this journal is serialized.
                Me.lineListField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                Return Me.customFieldListField
            End Get
            Set(ByVal value As CustomFieldRef())
                ' The array reference is kept, not copied. Replacing an element in the caller's
                ' array afterwards changes what gets serialized.
                Me.customFieldListField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set(ByVal value As String)
                Me.internalIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set(ByVal value As String)
                Me.externalIdField = value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PeriodEndJournalLineList

        ''' <summary>
        ''' This wraps the period-end journal lines together with a replaceAll flag. Because of
        ''' XmlElement, each entry becomes its own periodEndJournalLine element directly under
        ''' lineList, with no inner array element.
        ''' </summary>
        Private periodEndJournalLineField() As PeriodEndJournalLine

        ''' <summary>
        ''' This is initialized True to agree with DefaultValue(True), and the serializer omits an
        ''' attribute that equals its declared default. As a result, replaceAll appears only when it
        ''' is False, as in &lt;lineList replaceAll="false"&gt;.
        ''' </summary>
        Private replaceAllField As Boolean = True

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("periodEndJournalLine")>  _
        Public Property periodEndJournalLine() As PeriodEndJournalLine()
            Get
                ' This returns the stored array itself, so a caller that changes an element also
                ' changes this list's content.
                Return Me.periodEndJournalLineField
            End Get
            Set(ByVal value As PeriodEndJournalLine())
                ' A zero-length array and Nothing both produce no periodEndJournalLine elements.
                Me.periodEndJournalLineField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set(ByVal value As Boolean)
                ' Setting True after False restores the default, so the attribute is again left
                ' out of the XML.
                Me.replaceAllField = value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PeriodEndJournalLine

        ''' <summary>
        ''' One line of a period-end journal holds an account reference, a memo and its own custom
        ''' fields. Its debit, credit and line number are each optional and paired with a Specified
        ''' flag.
        ''' </summary>
        Private accountField As RecordRef

        ''' <summary>
        ''' debit and credit are independent Double pairs. Nothing here stops a caller from flagging
        ''' both on one line or neither, and whatever combination is flagged is what gets sent.
        ''' </summary>
        Private debitField As Double

        Private debitFieldSpecified As Boolean

        ''' <summary>
        ''' For example, credit = 75 with creditSpecified True and debitSpecified False writes
        ''' &lt;credit&gt;75&lt;/credit&gt; and no debit element for this line.
        ''' </summary>
        Private creditField As Double

        Private creditFieldSpecified As Boolean

        Private memoField As String

        ''' <summary>
        ''' line is optional. After reading XML with no line element, it stays 0 with lineSpecified
        ''' False, so test the flag before trusting a 0.
        ''' </summary>
        Private lineField As Long

        Private lineFieldSpecified As Boolean

        ''' <summary>
        ''' This uses the same customFieldList layout as the journal header: a wrapper whose
        ''' customField children use the core platform namespace.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef

        '''<remarks/>
        Public Property account() As RecordRef
            Get
                Return Me.accountField
            End Get
            Set(ByVal value As RecordRef)
                Me.accountField = value
            End Set
        End Property

        '''<remarks/>
        Public Property debit() As Double
            Get
                Return Me.debitField
            End Get
            Set(ByVal value As Double)
                Me.debitField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property debitSpecified() As Boolean
            Get
                Return Me.debitFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' XmlIgnore keeps this flag out of the XML. The serializer consults it only to
                ' decide whether debit is written, and sets it True when a debit element is read.
                Me.debitFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property credit() As Double
            Get
                Return Me.creditField
            End Get
            Set(ByVal value As Double)
                Me.creditField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property creditSpecified() As Boolean
            Get
                Return Me.creditFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.creditFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As String)
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property line() As Long
            Get
                ' line is a Long, so it is written as xs:long. A value outside the Int64 range in
                ' incoming XML makes deserialization fail rather than wrap.
                Return Me.lineField
            End Get
            Set(ByVal value As Long)
                Me.lineField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.lineFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' This returns Nothing, not an empty array, when the line had no custom fields set
                ' or read, so check it before using Length.
                Return Me.customFieldListField
            End Get
            Set(ByVal value As CustomFieldRef())
                Me.customFieldListField = value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class AdvInterCompanyJournalEntry
        Inherits Record

        ''' <summary>
        ''' This is the header of an intercompany journal entry. Like PeriodEndJournal, it derives
        ''' from Record and keeps header fields, a line list and custom fields. It adds reversal,
        ''' approval and auto-balance values plus a separate accounting-book detail list.
        ''' </summary>
        Private postingPeriodField As RecordRef

        Private customFormField As RecordRef

        ''' <summary>
        ''' This is named tranDate, so the element is tranDate, and tranDateSpecified must be True
        ''' for it to be written.
        ''' </summary>
        Private tranDateField As Date

        Private tranDateFieldSpecified As Boolean

        ''' <summary>
        ''' The header currency and each line's lineFxRate are independent, and neither is derived
        ''' from the other in this class.
        ''' </summary>
        Private currencyField As RecordRef

        Private tranIdField As String

        ''' <summary>
        ''' reversalDate and reversalDefer are separate optional values, each with its own flag.
        ''' Sending one does not bring in the other, and the class applies no rule linking them.
        ''' </summary>
        Private reversalDateField As Date

        Private reversalDateFieldSpecified As Boolean

        ''' <summary>
        ''' For a Boolean, the Specified flag is the only way to send False. reversalDefer = False
        ''' with the flag True writes &lt;reversalDefer&gt;false&lt;/reversalDefer&gt;, while the
        ''' same value with the flag False writes nothing.
        ''' </summary>
        Private reversalDeferField As Boolean

        ''' <summary>
        ''' Reading from XML turns this flag True whenever a reversalDefer element was present, even
        ''' if its text was false.
        ''' </summary>
        Private reversalDeferFieldSpecified As Boolean

        ''' <summary>
        ''' parentExpenseAlloc and createdFrom are RecordRef values with no Specified flag, and
        ''' Nothing leaves them out.
        ''' </summary>
        Private parentExpenseAllocField As RecordRef

        ''' <summary>
        ''' isBookSpecific and accountingBook are stored independently, and setting accountingBook
        ''' does not flag isBookSpecific.
        ''' </summary>
        Private isBookSpecificField As Boolean

        Private isBookSpecificFieldSpecified As Boolean

        Private accountingBookField As RecordRef

        ''' <summary>
        ''' Unlike reversalDate, this is a String, so it has no Specified flag and is omitted only
        ''' when Nothing.
        ''' </summary>
        Private reversalEntryField As String

        Private createdFromField As RecordRef

        Private departmentField As RecordRef

        Private classField As RecordRef

        Private locationField As RecordRef

        Private subsidiaryField As RecordRef

        Private memoField As String

        ''' <summary>
        ''' approved has three states on the wire: absent when its flag is False, true, and false.
        ''' </summary>
        Private approvedField As Boolean

        Private approvedFieldSpecified As Boolean

        ''' <summary>
        ''' Reading XML that contains createdDate or lastModifiedDate sets their flags True. An
        ''' object that is read and then sent again therefore includes them unless the flags are
        ''' cleared first.
        ''' </summary>
        Private createdDateField As Date

        Private createdDateFieldSpecified As Boolean

        Private lastModifiedDateField As Date

        Private lastModifiedDateFieldSpecified As Boolean

        ''' <summary>
        ''' performAutoBalance only carries a value; no balancing happens in this class. It is sent
        ''' only when performAutoBalanceSpecified is True.
        ''' </summary>
        Private performAutoBalanceField As Boolean

        Private performAutoBalanceFieldSpecified As Boolean

        ''' <summary>
        ''' Lines and accounting-book details live in two separate wrapper objects, each with its
        ''' own replaceAll. Changing one collection does not affect how the other is written.
        ''' </summary>
        Private lineListField As AdvInterCompanyJournalEntryLineList

        ''' <summary>
        ''' Under this wrapper, each detail is written as an
        ''' interCompanyJournalEntryAccountingBookDetail element, a name that differs from the class
        ''' name.
        ''' </summary>
        Private accountingBookDetailListField As AdvInterCompanyJournalEntryAccountingBookDetailList

        Private customFieldListField() As CustomFieldRef

        ''' <summary>
        ''' internalId and externalId are attributes on the entry's own element, as on
        ''' PeriodEndJournal.
        ''' </summary>
        Private internalIdField As String

        Private externalIdField As String

        '''<remarks/>
        Public Property postingPeriod() As RecordRef
            Get
                Return Me.postingPeriodField
            End Get
            Set(ByVal value As RecordRef)
                Me.postingPeriodField = value
            End Set
        End Property

        '''<remarks/>
        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set(ByVal value As RecordRef)
                Me.customFormField = value
            End Set
        End Property

        '''<remarks/>
        Public Property tranDate() As Date
            Get
                Return Me.tranDateField
            End Get
            Set(ByVal value As Date)
                ' Assigning tranDate leaves tranDateSpecified as it was, so a date set without the
                ' flag is dropped on serialization.
                Me.tranDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tranDateSpecified() As Boolean
            Get
                Return Me.tranDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tranDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As RecordRef)
                Me.currencyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property tranId() As String
            Get
                Return Me.tranIdField
            End Get
            Set(ByVal value As String)
                Me.tranIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property reversalDate() As Date
            Get
                Return Me.reversalDateField
            End Get
            Set(ByVal value As Date)
                ' The stored Date keeps the Kind it was given, and the serializer writes that Kind
                ' into the xs:dateTime text. Utc gets a trailing Z, Local gets an offset, and
                ' Unspecified gets neither.
                Me.reversalDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reversalDateSpecified() As Boolean
            Get
                Return Me.reversalDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.reversalDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property reversalDefer() As Boolean
            Get
                Return Me.reversalDeferField
            End Get
            Set(ByVal value As Boolean)
                Me.reversalDeferField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property reversalDeferSpecified() As Boolean
            Get
                Return Me.reversalDeferFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.reversalDeferFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property parentExpenseAlloc() As RecordRef
            Get
                Return Me.parentExpenseAllocField
            End Get
            Set(ByVal value As RecordRef)
                Me.parentExpenseAllocField = value
            End Set
        End Property

        '''<remarks/>
        Public Property isBookSpecific() As Boolean
            Get
                Return Me.isBookSpecificField
            End Get
            Set(ByVal value As Boolean)
                Me.isBookSpecificField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isBookSpecificSpecified() As Boolean
            Get
                Return Me.isBookSpecificFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.isBookSpecificFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property accountingBook() As RecordRef
            Get
                Return Me.accountingBookField
            End Get
            Set(ByVal value As RecordRef)
                Me.accountingBookField = value
            End Set
        End Property

        '''<remarks/>
        Public Property reversalEntry() As String
            Get
                Return Me.reversalEntryField
            End Get
            Set(ByVal value As String)
                Me.reversalEntryField = value
            End Set
        End Property

        '''<remarks/>
        Public Property createdFrom() As RecordRef
            Get
                Return Me.createdFromField
            End Get
            Set(ByVal value As RecordRef)
                Me.createdFromField = value
            End Set
        End Property

        '''<remarks/>
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set(ByVal value As RecordRef)
                Me.departmentField = value
            End Set
        End Property

        '''<remarks/>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set(ByVal value As RecordRef)
                Me.classField = value
            End Set
        End Property

        '''<remarks/>
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set(ByVal value As RecordRef)
                Me.locationField = value
            End Set
        End Property

        '''<remarks/>
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set(ByVal value As RecordRef)
                Me.subsidiaryField = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As String)
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property approved() As Boolean
            Get
                Return Me.approvedField
            End Get
            Set(ByVal value As Boolean)
                Me.approvedField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property approvedSpecified() As Boolean
            Get
                Return Me.approvedFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.approvedFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set(ByVal value As Date)
                Me.createdDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property createdDateSpecified() As Boolean
            Get
                Return Me.createdDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.createdDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property lastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set(ByVal value As Date)
                Me.lastModifiedDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property performAutoBalance() As Boolean
            Get
                Return Me.performAutoBalanceField
            End Get
            Set(ByVal value As Boolean)
                Me.performAutoBalanceField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property performAutoBalanceSpecified() As Boolean
            Get
                Return Me.performAutoBalanceFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.performAutoBalanceFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property lineList() As AdvInterCompanyJournalEntryLineList
            Get
                Return Me.lineListField
            End Get
            Set(ByVal value As AdvInterCompanyJournalEntryLineList)
                ' The caller's wrapper reference is kept, and its replaceAll and line array are
                ' read at serialization time, not when this setter runs.
                Me.lineListField = value
            End Set
        End Property

        '''<remarks/>
        Public Property accountingBookDetailList() As AdvInterCompanyJournalEntryAccountingBookDetailList
            Get
                ' This may be Nothing, in which case accountingBookDetailList is omitted
                ' altogether. That differs from sending a wrapper with replaceAll False and no
                ' rows.
                Return Me.accountingBookDetailListField
            End Get
            Set(ByVal value As AdvInterCompanyJournalEntryAccountingBookDetailList)
                Me.accountingBookDetailListField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' Nothing here means no customFieldList element is written for the entry, while an
                ' empty array writes an empty customFieldList element.
                Return Me.customFieldListField
            End Get
            Set(ByVal value As CustomFieldRef())
                Me.customFieldListField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set(ByVal value As String)
                ' internalId is kept as a String, so no numeric format is enforced, and the value
                ' is written as given in the attribute.
                Me.internalIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property externalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set(ByVal value As String)
                Me.externalIdField = value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class AdvInterCompanyJournalEntryLineList

        ''' <summary>
        ''' XmlElement("line") writes each array entry as a repeated line element. line here is the
        ''' whole array, while line on AdvInterCompanyJournalEntryLine is a single Long.
        ''' </summary>
        Private lineField() As AdvInterCompanyJournalEntryLine

        ''' <summary>
        ''' This follows the same default rule as the other list wrappers: True is not written, and
        ''' False appears as replaceAll="false".
        ''' </summary>
        Private replaceAllField As Boolean = True

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("line")>  _
        Public Property line() As AdvInterCompanyJournalEntryLine()
            Get
                Return Me.lineField
            End Get
            Set(ByVal value As AdvInterCompanyJournalEntryLine())
                ' Nothing and an empty array both yield a lineList element with no line children,
                ' as long as the wrapper itself is set on the entry.
                Me.lineField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set(ByVal value As Boolean)
                Me.replaceAllField = value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class AdvInterCompanyJournalEntryLine

        ''' <summary>
        ''' One intercompany line holds an account, amounts, dimensions, references named
        ''' lineSubsidiary and dueToFromSubsidiary, tax and amortization values, and a per-line
        ''' exchange rate. Every Double, Long, Date and Boolean in this class has a Specified
        ''' partner.
        ''' </summary>
        Private lineSubsidiaryField As RecordRef

        Private accountField As RecordRef

        ''' <summary>
        ''' After reading XML that lacks a line element, line is 0 and lineSpecified False, so check
        ''' the flag before trusting 0.
        ''' </summary>
        Private lineField As Long

        Private lineFieldSpecified As Boolean

        ''' <summary>
        ''' The flag, not the value, decides what is written. With debit = 100 flagged True and
        ''' credit = 0 unflagged, only &lt;debit&gt;100&lt;/debit&gt; is written; flagging credit
        ''' too adds &lt;credit&gt;0&lt;/credit&gt;.
        ''' </summary>
        Private debitField As Double

        Private debitFieldSpecified As Boolean

        Private creditField As Double

        Private creditFieldSpecified As Boolean

        ''' <summary>
        ''' taxCode, taxRate1, tax1Amt and tax1Acct are stored separately, and the class computes
        ''' none of them from another. Each one sent must be set, and the Doubles must also be
        ''' flagged.
        ''' </summary>
        Private taxCodeField As RecordRef

        Private memoField As String

        Private taxRate1Field As Double

        Private taxRate1FieldSpecified As Boolean

        ''' <summary>
        ''' entity and dueToFromSubsidiary are plain RecordRef values, and Nothing omits them.
        ''' </summary>
        Private entityField As RecordRef

        Private dueToFromSubsidiaryField As RecordRef

        Private grossAmtField As Double

        Private grossAmtFieldSpecified As Boolean

        ''' <summary>
        ''' schedule, scheduleNum, amortizationSched and revenueRecognitionRule are separate
        ''' RecordRef members, and setting one does not fill any other.
        ''' </summary>
        Private scheduleField As RecordRef

        Private departmentField As RecordRef

        ''' <summary>
        ''' startDate/endDate and amortizStartDate/amortizationEndDate are four independent Date
        ''' pairs. No ordering between start and end is checked here.
        ''' </summary>
        Private startDateField As Date

        Private startDateFieldSpecified As Boolean

        Private classField As RecordRef

        Private endDateField As Date

        Private endDateFieldSpecified As Boolean

        Private locationField As RecordRef

        Private revenueRecognitionRuleField As RecordRef

        ''' <summary>
        ''' Sending eliminate = False needs eliminateSpecified True. Left unflagged, the element is
        ''' absent, and the receiver sees no value rather than false.
        ''' </summary>
        Private eliminateField As Boolean

        Private eliminateFieldSpecified As Boolean

        ''' <summary>
        ''' residual and amortizationResidual are Strings, not numbers, so the assigned text is
        ''' written verbatim with no formatting or parsing.
        ''' </summary>
        Private residualField As String

        Private amortizationSchedField As RecordRef

        ''' <summary>
        ''' scheduleNum is a RecordRef, like amortizationSched, not a number.
        ''' </summary>
        Private scheduleNumField As RecordRef

        Private amortizStartDateField As Date

        Private amortizStartDateFieldSpecified As Boolean

        Private amortizationEndDateField As Date

        Private amortizationEndDateFieldSpecified As Boolean

        Private amortizationResidualField As String

        Private tax1AmtField As Double

        Private tax1AmtFieldSpecified As Boolean

        ''' <summary>
        ''' tax1Acct is a RecordRef, so unlike tax1Amt it needs no flag.
        ''' </summary>
        Private tax1AcctField As RecordRef

        ''' <summary>
        ''' An unflagged lineFxRate is simply absent from the XML, and this class supplies no
        ''' default rate when it is left unset.
        ''' </summary>
        Private lineFxRateField As Double

        Private lineFxRateFieldSpecified As Boolean

        ''' <summary>
        ''' Per-line custom fields use the same customFieldList/customField layout in the core
        ''' platform namespace as the header.
        ''' </summary>
        Private customFieldListField() As CustomFieldRef

        '''<remarks/>
        Public Property lineSubsidiary() As RecordRef
            Get
                Return Me.lineSubsidiaryField
            End Get
            Set(ByVal value As RecordRef)
                Me.lineSubsidiaryField = value
            End Set
        End Property

        '''<remarks/>
        Public Property account() As RecordRef
            Get
                Return Me.accountField
            End Get
            Set(ByVal value As RecordRef)
                Me.accountField = value
            End Set
        End Property

        '''<remarks/>
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set(ByVal value As Long)
                Me.lineField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.lineFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property debit() As Double
            Get
                Return Me.debitField
            End Get
            Set(ByVal value As Double)
                Me.debitField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property debitSpecified() As Boolean
            Get
                Return Me.debitFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.debitFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property credit() As Double
            Get
                Return Me.creditField
            End Get
            Set(ByVal value As Double)
                Me.creditField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property creditSpecified() As Boolean
            Get
                Return Me.creditFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.creditFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set(ByVal value As RecordRef)
                Me.taxCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As String)
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property taxRate1() As Double
            Get
                Return Me.taxRate1Field
            End Get
            Set(ByVal value As Double)
                ' taxRate1 is a plain Double with no unit conversion; a value of 7.5 is sent as
                ' 7.5.
                Me.taxRate1Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate1Specified() As Boolean
            Get
                Return Me.taxRate1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.taxRate1FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property entity() As RecordRef
            Get
                Return Me.entityField
            End Get
            Set(ByVal value As RecordRef)
                Me.entityField = value
            End Set
        End Property

        '''<remarks/>
        Public Property dueToFromSubsidiary() As RecordRef
            Get
                Return Me.dueToFromSubsidiaryField
            End Get
            Set(ByVal value As RecordRef)
                Me.dueToFromSubsidiaryField = value
            End Set
        End Property

        '''<remarks/>
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set(ByVal value As Double)
                ' grossAmt is stored as given, and nothing here derives it from debit, credit or
                ' tax1Amt.
                Me.grossAmtField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grossAmtSpecified() As Boolean
            Get
                Return Me.grossAmtFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.grossAmtFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property schedule() As RecordRef
            Get
                Return Me.scheduleField
            End Get
            Set(ByVal value As RecordRef)
                Me.scheduleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set(ByVal value As RecordRef)
                Me.departmentField = value
            End Set
        End Property

        '''<remarks/>
        Public Property startDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set(ByVal value As Date)
                Me.startDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property startDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.startDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set(ByVal value As RecordRef)
                Me.classField = value
            End Set
        End Property

        '''<remarks/>
        Public Property endDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set(ByVal value As Date)
                Me.endDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property endDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.endDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property location() As RecordRef
            Get
                Return Me.locationField
            End Get
            Set(ByVal value As RecordRef)
                Me.locationField = value
            End Set
        End Property

        '''<remarks/>
        Public Property revenueRecognitionRule() As RecordRef
            Get
                Return Me.revenueRecognitionRuleField
            End Get
            Set(ByVal value As RecordRef)
                Me.revenueRecognitionRuleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property eliminate() As Boolean
            Get
                Return Me.eliminateField
            End Get
            Set(ByVal value As Boolean)
                Me.eliminateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eliminateSpecified() As Boolean
            Get
                Return Me.eliminateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.eliminateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property residual() As String
            Get
                Return Me.residualField
            End Get
            Set(ByVal value As String)
                Me.residualField = value
            End Set
        End Property

        '''<remarks/>
        Public Property amortizationSched() As RecordRef
            Get
                Return Me.amortizationSchedField
            End Get
            Set(ByVal value As RecordRef)
                Me.amortizationSchedField = value
            End Set
        End Property

        '''<remarks/>
        Public Property scheduleNum() As RecordRef
            Get
                Return Me.scheduleNumField
            End Get
            Set(ByVal value As RecordRef)
                Me.scheduleNumField = value
            End Set
        End Property

        '''<remarks/>
        Public Property amortizStartDate() As Date
            Get
                Return Me.amortizStartDateField
            End Get
            Set(ByVal value As Date)
                Me.amortizStartDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amortizStartDateSpecified() As Boolean
            Get
                Return Me.amortizStartDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.amortizStartDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property amortizationEndDate() As Date
            Get
                Return Me.amortizationEndDateField
            End Get
            Set(ByVal value As Date)
                Me.amortizationEndDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amortizationEndDateSpecified() As Boolean
            Get
                Return Me.amortizationEndDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.amortizationEndDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property amortizationResidual() As String
            Get
                Return Me.amortizationResidualField
            End Get
            Set(ByVal value As String)
                Me.amortizationResidualField = value
            End Set
        End Property

        '''<remarks/>
        Public Property tax1Amt() As Double
            Get
                Return Me.tax1AmtField
            End Get
            Set(ByVal value As Double)
                ' No rounding is done. A computed value such as 0.1 + 0.2 is written with full
                ' Double precision as 0.30000000000000004, not to two decimals.
                Me.tax1AmtField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax1AmtSpecified() As Boolean
            Get
                Return Me.tax1AmtFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tax1AmtFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property tax1Acct() As RecordRef
            Get
                Return Me.tax1AcctField
            End Get
            Set(ByVal value As RecordRef)
                Me.tax1AcctField = value
            End Set
        End Property

        '''<remarks/>
        Public Property lineFxRate() As Double
            Get
                Return Me.lineFxRateField
            End Get
            Set(ByVal value As Double)
                Me.lineFxRateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineFxRateSpecified() As Boolean
            Get
                Return Me.lineFxRateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.lineFxRateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>  _
        Public Property customFieldList() As CustomFieldRef()
            Get
                ' Custom fields attached to one intercompany line travel inside that line's
                ' element, separate from the header's customFieldList.
                Return Me.customFieldListField
            End Get
            Set(ByVal value As CustomFieldRef())
                Me.customFieldListField = value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class AdvInterCompanyJournalEntryAccountingBookDetailList

        ''' <summary>
        ''' This wraps the accounting-book detail rows of an intercompany entry. Because of
        ''' XmlElement, each row is written directly under the wrapper with no inner array element.
        ''' </summary>
        Private interCompanyJournalEntryAccountingBookDetailField() As AdvInterCompanyJournalEntryAccountingBookDetail

        ''' <summary>
        ''' This is True by default and omitted while True; set it False to have replaceAll="false"
        ''' written on this wrapper.
        ''' </summary>
        Private replaceAllField As Boolean = True

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("interCompanyJournalEntryAccountingBookDetail")>  _
        Public Property interCompanyJournalEntryAccountingBookDetail() As AdvInterCompanyJournalEntryAccountingBookDetail()
            Get
                Return Me.interCompanyJournalEntryAccountingBookDetailField
            End Get
            Set(ByVal value As AdvInterCompanyJournalEntryAccountingBookDetail())
                ' The array reference is stored directly, and entries are serialized in array
                ' order.
                Me.interCompanyJournalEntryAccountingBookDetailField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set(ByVal value As Boolean)
                Me.replaceAllField = value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:general_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class AdvInterCompanyJournalEntryAccountingBookDetail

        ''' <summary>
        ''' One accounting-book detail row holds three RecordRef values and an optional exchange
        ''' rate.
        ''' </summary>
        Private accountingBookField As RecordRef

        Private currencyField As RecordRef

        Private subsidiaryField As RecordRef

        ''' <summary>
        ''' exchangeRate defaults to 0 and is omitted unless exchangeRateSpecified is True.
        ''' exchangeRate = 1.25 with the flag True writes
        ''' &lt;exchangeRate&gt;1.25&lt;/exchangeRate&gt;; with the flag False, nothing is sent even
        ''' though the field holds 1.25.
        ''' </summary>
        Private exchangeRateField As Double

        Private exchangeRateFieldSpecified As Boolean

        '''<remarks/>
        Public Property accountingBook() As RecordRef
            Get
                Return Me.accountingBookField
            End Get
            Set(ByVal value As RecordRef)
                ' accountingBook, currency and subsidiary are kept by reference, and a Nothing
                ' value simply leaves its element out of the detail row.
                Me.accountingBookField = value
            End Set
        End Property

        '''<remarks/>
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As RecordRef)
                Me.currencyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set(ByVal value As RecordRef)
                Me.subsidiaryField = value
            End Set
        End Property

        '''<remarks/>
        Public Property exchangeRate() As Double
            Get
                Return Me.exchangeRateField
            End Get
            Set(ByVal value As Double)
                Me.exchangeRateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property exchangeRateSpecified() As Boolean
            Get
                Return Me.exchangeRateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' XmlIgnore keeps this flag out of the XML; it is consulted only to decide whether
                ' exchangeRate is emitted.
                Me.exchangeRateFieldSpecified = value
            End Set
        End Property

    End Class

End Namespace
