' Defines plain data classes that the .NET XmlSerializer maps to and from XML in the employees
' transactions namespace, covering paycheck summaries and disbursements, timesheets with their
' weekly time grids, and paycheck journals with their line lists. None of the classes has any
' logic: each property reads or writes one private backing field. Value-typed members (Double,
' Date, Boolean, Long) come paired with an XmlIgnore'd "Specified" flag, because these types
' cannot be Nothing. The serializer writes such an element only when its flag is True, and sets
' the flag when it reads the element. Each repeating section is wrapped in a list class whose
' replaceAll attribute defaults to True. Records hold RecordRef links, CustomFieldRef arrays and
' internalId/externalId attributes.
Namespace com.netsuite.webservices

    ''' <summary>
    ''' Wrapper for a repeating group of PaycheckPaySummary entries plus a replaceAll flag. It
    ''' follows the same list shape as every other *List class in this namespace, so a change to how
    ''' lists serialize has to be repeated in each of them. GeneratedCode and DebuggerStepThrough
    ''' mark these accessors so the debugger steps over them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckPaySummaryList

        ''' <summary>
        ''' Holds the entries as a plain array. Nothing and a zero-length array both produce no
        ''' paycheckPaySummary elements, so the XML cannot tell them apart.
        ''' </summary>
        Private paycheckPaySummaryField() As PaycheckPaySummary

        ''' <summary>
        ''' Starts as True to match the DefaultValue(true) declared on replaceAll. A freshly
        ''' constructed list, or one read from XML that lacks the attribute, therefore reports True.
        ''' </summary>
        Private replaceAllField As Boolean = true

        ''' <summary>
        ''' Because XmlElement is used instead of XmlArray, the entries are written as repeated
        ''' paycheckPaySummary elements directly inside the list element, with no extra wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("paycheckPaySummary")>  _
        Public Property paycheckPaySummary() As PaycheckPaySummary()
            Get
                Return Me.paycheckPaySummaryField
            End Get
            Set
                ' Stores the caller's array reference as is. Later changes the caller makes to
                ' that array show through this property.
                Me.paycheckPaySummaryField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer omits an attribute whose value equals its DefaultValue. For example,
        ''' replaceAll = True writes no attribute, while replaceAll = False writes
        ''' replaceAll="false". Changing either the initializer or this default alone would make
        ''' them disagree, and an omitted attribute would then read back differently from what was
        ''' written.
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
    ''' List wrapper for PaycheckPayDisburse entries, with the same repeated-element layout and
    ''' replaceAll default as the summary list above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckPayDisburseList

        ''' <summary>
        ''' Array of disbursements written as flat paycheckPayDisburse elements. A Nothing array
        ''' emits no entries.
        ''' </summary>
        Private paycheckPayDisburseField() As PaycheckPayDisburse

        ''' <summary>
        ''' The True initializer pairs with DefaultValue(true) on replaceAll, so the attribute only
        ''' appears in XML when it is set to False.
        ''' </summary>
        Private replaceAllField As Boolean = true

        ''' <summary>
        ''' XmlElement flattens the array into sibling elements named paycheckPayDisburse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("paycheckPayDisburse")>  _
        Public Property paycheckPayDisburse() As PaycheckPayDisburse()
            Get
                Return Me.paycheckPayDisburseField
            End Get
            Set
                Me.paycheckPayDisburseField = value
            End Set
        End Property

        ''' <summary>
        ''' Same default-value handling as the other list classes: only a False value is written
        ''' out.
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
    ''' One disbursement line carrying three text fields, a status name and an amount. Its
    ''' bankAccountDecrypt property is an ordinary string with no special handling in this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckPayDisburse

        ''' <summary>
        ''' String members are reference types, so leaving them Nothing makes the serializer skip
        ''' their elements. No Specified flag is needed for them.
        ''' </summary>
        Private methodField As String

        Private bankNameField As String

        Private bankAccountDecryptField As String

        Private statusNameField As String

        ''' <summary>
        ''' A Double cannot be Nothing, so its default 0 cannot by itself mean "not set". The
        ''' amountFieldSpecified flag below does that job.
        ''' </summary>
        Private amountField As Double

        ''' <summary>
        ''' Backs amountSpecified. It starts False, so amount stays out of the XML until a caller
        ''' sets it True or the serializer reads an amount element.
        ''' </summary>
        Private amountFieldSpecified As Boolean

        Public Property method() As String
            Get
                Return Me.methodField
            End Get
            Set
                Me.methodField = value
            End Set
        End Property

        Public Property bankName() As String
            Get
                Return Me.bankNameField
            End Get
            Set
                Me.bankNameField = value
            End Set
        End Property

        Public Property bankAccountDecrypt() As String
            Get
                Return Me.bankAccountDecryptField
            End Get
            Set
                Me.bankAccountDecryptField = value
            End Set
        End Property

        Public Property statusName() As String
            Get
                Return Me.statusNameField
            End Get
            Set
                Me.statusNameField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting only this property is not enough to send it. For example, amount = 125.5 with
        ''' amountSpecified still False writes no amount element at all.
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
        ''' XmlIgnore keeps this flag itself out of the XML. The serializer only consults it to
        ''' decide whether to write amount, and sets it to True when an amount element is read.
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
    End Class

    ''' <summary>
    ''' Timesheet record deriving from Record. It links to an employee, form, approval status and
    ''' subsidiary through RecordRef values, spans a start and end date, and nests a
    ''' TimeSheetTimeGridList holding weekly rows. Its own identity is carried in the internalId and
    ''' externalId XML attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeSheet
        Inherits Record

        ''' <summary>
        ''' RecordRef members are references, so any left as Nothing are simply omitted when
        ''' serialized.
        ''' </summary>
        Private customFormField As RecordRef

        Private employeeField As RecordRef

        ''' <summary>
        ''' A Date defaults to its minimum value when unset, so the paired startDateFieldSpecified
        ''' flag decides whether the date is emitted.
        ''' </summary>
        Private startDateField As Date

        ''' <summary>
        ''' Starts False. Assigning startDate without also setting startDateSpecified = True sends
        ''' no startDate element.
        ''' </summary>
        Private startDateFieldSpecified As Boolean

        Private endDateField As Date

        Private endDateFieldSpecified As Boolean

        Private totalHoursField As Duration

        Private approvalStatusField As RecordRef

        Private subsidiaryField As RecordRef

        Private timeGridListField As TimeSheetTimeGridList

        Private customFieldListField() As CustomFieldRef

        Private internalIdField As String

        Private externalIdField As String

        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set
                Me.customFormField = value
            End Set
        End Property

        Public Property employee() As RecordRef
            Get
                Return Me.employeeField
            End Get
            Set
                Me.employeeField = value
            End Set
        End Property

        ''' <summary>
        ''' The class stores this date exactly as given; it does not check it against endDate.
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
        ''' For example, startDate = some date with startDateSpecified = True writes a startDate
        ''' element. If the flag is False, the element is omitted even though startDate still holds
        ''' the assigned date in memory.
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
        ''' Independent of startDate: the class does not enforce any relationship between the two
        ''' dates, nor that both are set together.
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
        ''' Must be set True for endDate to be serialized, and is set True by the serializer when an
        ''' endDate element is read.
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
        ''' Unlike the date members, totalHours has no Specified companion. Whether it is written
        ''' depends only on the value held here.
        ''' </summary>
        Public Property totalHours() As Duration
            Get
                Return Me.totalHoursField
            End Get
            Set
                Me.totalHoursField = value
            End Set
        End Property

        Public Property approvalStatus() As RecordRef
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property

        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property

        ''' <summary>
        ''' The nested list wrapper, not a bare array. Its own replaceAll attribute travels with the
        ''' rows it contains.
        ''' </summary>
        Public Property timeGridList() As TimeSheetTimeGridList
            Get
                Return Me.timeGridListField
            End Get
            Set
                Me.timeGridListField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArrayItem makes this a customFieldList wrapper element whose children are customField
        ''' elements in the core platform namespace. IsNullable:=false means Nothing entries are not
        ''' written as xsi:nil elements.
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
        ''' XmlAttribute puts this value on the timesheet element itself instead of in a child
        ''' element. A Nothing value omits the attribute.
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
        ''' Also written as an attribute. It is stored separately from internalId, and this class
        ''' does not tie the two together.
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
    ''' List wrapper for TimeSheetTimeGrid rows, structured like the other *List classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeSheetTimeGridList

        ''' <summary>
        ''' Each row is written as a flat timeSheetTimeGrid element. An empty or Nothing array
        ''' yields none.
        ''' </summary>
        Private timeSheetTimeGridField() As TimeSheetTimeGrid

        ''' <summary>
        ''' The True initializer must match DefaultValue(true) on replaceAll, so that an omitted
        ''' attribute reads back as True.
        ''' </summary>
        Private replaceAllField As Boolean = true

        ''' <summary>
        ''' XmlElement places the rows directly under the list element, without an intermediate
        ''' array wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("timeSheetTimeGrid")>  _
        Public Property timeSheetTimeGrid() As TimeSheetTimeGrid()
            Get
                Return Me.timeSheetTimeGridField
            End Get
            Set
                Me.timeSheetTimeGridField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when False, because True equals the declared default and is skipped.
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
    ''' One weekly row holding a separate TimeEntry slot for each day from Sunday through Saturday.
    ''' The days are fixed named properties rather than an array, so each day is addressed by name
    ''' and not by index.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeSheetTimeGrid

        ''' <summary>
        ''' Each slot holds a reference that may stay Nothing. An unset day produces no element for
        ''' that day.
        ''' </summary>
        Private sundayField As TimeEntry

        Private mondayField As TimeEntry

        Private tuesdayField As TimeEntry

        Private wednesdayField As TimeEntry

        Private thursdayField As TimeEntry

        Private fridayField As TimeEntry

        Private saturdayField As TimeEntry

        ''' <summary>
        ''' The days are independent: setting sunday has no effect on the other six slots, and
        ''' nothing here totals their hours.
        ''' </summary>
        Public Property sunday() As TimeEntry
            Get
                Return Me.sundayField
            End Get
            Set
                Me.sundayField = value
            End Set
        End Property

        Public Property monday() As TimeEntry
            Get
                Return Me.mondayField
            End Get
            Set
                Me.mondayField = value
            End Set
        End Property

        Public Property tuesday() As TimeEntry
            Get
                Return Me.tuesdayField
            End Get
            Set
                Me.tuesdayField = value
            End Set
        End Property

        Public Property wednesday() As TimeEntry
            Get
                Return Me.wednesdayField
            End Get
            Set
                Me.wednesdayField = value
            End Set
        End Property

        Public Property thursday() As TimeEntry
            Get
                Return Me.thursdayField
            End Get
            Set
                Me.thursdayField = value
            End Set
        End Property

        Public Property friday() As TimeEntry
            Get
                Return Me.fridayField
            End Get
            Set
                Me.fridayField = value
            End Set
        End Property

        Public Property saturday() As TimeEntry
            Get
                Return Me.saturdayField
            End Get
            Set
                Me.saturdayField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Time entry deriving from Record, used both as a day cell inside TimeSheetTimeGrid and as a
    ''' record with its own internalId and externalId. It carries hours, billing data (customer,
    ''' item, rate, price), accounting dimensions (department, class, location, subsidiary) and
    ''' custom fields. Every value-typed member has a Specified flag that controls whether it is
    ''' sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class TimeEntry
        Inherits Record

        ''' <summary>
        ''' hours has no Specified flag, so whether it is written depends only on the value held
        ''' here.
        ''' </summary>
        Private hoursField As Duration

        ''' <summary>
        ''' The created and last-modified dates each pair a Date with a flag, because an unset Date
        ''' is its minimum value, not Nothing.
        ''' </summary>
        Private createdDateField As Date

        ''' <summary>
        ''' Starts False. The serializer sets it True when a createdDate element is read, so a
        ''' caller can check it to learn whether the date was actually received.
        ''' </summary>
        Private createdDateFieldSpecified As Boolean

        Private lastModifiedDateField As Date

        Private lastModifiedDateFieldSpecified As Boolean

        Private customerField As RecordRef

        Private caseTaskEventField As RecordRef

        Private itemField As RecordRef

        ''' <summary>
        ''' The Boolean cannot express "unset" on its own. For example, isBillable = False with
        ''' isBillableFieldSpecified False writes nothing, so sending an explicit false requires
        ''' setting the flag too.
        ''' </summary>
        Private isBillableField As Boolean

        ''' <summary>
        ''' Backs isBillableSpecified and starts False.
        ''' </summary>
        Private isBillableFieldSpecified As Boolean

        Private payrollItemField As RecordRef

        ''' <summary>
        ''' Same Boolean plus flag pattern as isBillable: the flag decides whether paidExternally
        ''' appears in the XML.
        ''' </summary>
        Private paidExternallyField As Boolean

        Private paidExternallyFieldSpecified As Boolean

        Private priceField As RecordRef

        ''' <summary>
        ''' The rate is a Double with a companion flag, so 0 is only sent when rateSpecified is
        ''' True.
        ''' </summary>
        Private rateField As Double

        Private rateFieldSpecified As Boolean

        ''' <summary>
        ''' Also paired with a flag. Setting overrideRate = True without overrideRateSpecified =
        ''' True sends nothing.
        ''' </summary>
        Private overrideRateField As Boolean

        Private overrideRateFieldSpecified As Boolean

        Private memoField As String

        Private departmentField As RecordRef

        Private classField As RecordRef

        Private locationField As RecordRef

        ''' <summary>
        ''' Unlike the RecordRef dimensions around it, billingClass is held as a plain string.
        ''' </summary>
        Private billingClassField As String

        Private subsidiaryField As RecordRef

        Private approvalStatusField As RecordRef

        ''' <summary>
        ''' timeType has its own Specified flag, so it is only written once timeTypeSpecified is
        ''' True.
        ''' </summary>
        Private timeTypeField As TimeBillTimeType

        Private timeTypeFieldSpecified As Boolean

        Private customFieldListField() As CustomFieldRef

        Private internalIdField As String

        Private externalIdField As String

        Public Property hours() As Duration
            Get
                Return Me.hoursField
            End Get
            Set
                Me.hoursField = value
            End Set
        End Property

        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property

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

        Public Property customer() As RecordRef
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property

        Public Property caseTaskEvent() As RecordRef
            Get
                Return Me.caseTaskEventField
            End Get
            Set
                Me.caseTaskEventField = value
            End Set
        End Property

        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' Reading this property returns False both when the value was false and when it was never
        ''' sent. Check isBillableSpecified to tell these cases apart.
        ''' </summary>
        Public Property isBillable() As Boolean
            Get
                Return Me.isBillableField
            End Get
            Set
                Me.isBillableField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself. It only gates the isBillable element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isBillableSpecified() As Boolean
            Get
                Return Me.isBillableFieldSpecified
            End Get
            Set
                Me.isBillableFieldSpecified = value
            End Set
        End Property

        Public Property payrollItem() As RecordRef
            Get
                Return Me.payrollItemField
            End Get
            Set
                Me.payrollItemField = value
            End Set
        End Property

        Public Property paidExternally() As Boolean
            Get
                Return Me.paidExternallyField
            End Get
            Set
                Me.paidExternallyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property paidExternallySpecified() As Boolean
            Get
                Return Me.paidExternallyFieldSpecified
            End Get
            Set
                Me.paidExternallyFieldSpecified = value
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
        ''' The assigned rate is stored unchanged. This class does not check it against price or
        ''' overrideRate.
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

        Public Property overrideRate() As Boolean
            Get
                Return Me.overrideRateField
            End Get
            Set
                Me.overrideRateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property overrideRateSpecified() As Boolean
            Get
                Return Me.overrideRateFieldSpecified
            End Get
            Set
                Me.overrideRateFieldSpecified = value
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

        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property

        ''' <summary>
        ''' The square brackets escape the reserved word Class. The serializer uses the property
        ''' name, so the element is named class.
        ''' </summary>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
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

        Public Property billingClass() As String
            Get
                Return Me.billingClassField
            End Get
            Set
                Me.billingClassField = value
            End Set
        End Property

        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property

        Public Property approvalStatus() As RecordRef
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property

        Public Property timeType() As TimeBillTimeType
            Get
                Return Me.timeTypeField
            End Get
            Set
                Me.timeTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set True for timeType to be written. It is set True when a timeType element is
        ''' read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property timeTypeSpecified() As Boolean
            Get
                Return Me.timeTypeFieldSpecified
            End Get
            Set
                Me.timeTypeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a customFieldList wrapper with customField children in the core platform
        ''' namespace. Nothing entries are skipped rather than written as nil.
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
        ''' An XML attribute on the time entry element, omitted when Nothing.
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
    ''' Paycheck journal record deriving from Record. It carries header data (subsidiary, currency,
    ''' exchange rate, dates, employee, posting period, account, dimensions) and five separate line
    ''' lists for company contributions, deductions, employee taxes, company taxes and earnings.
    ''' Each list is its own wrapper class with a replaceAll attribute, so each section can be sent
    ''' or omitted on its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckJournal
        Inherits Record

        Private subsidiaryField As RecordRef

        Private currencyField As RecordRef

        ''' <summary>
        ''' A Double with a Specified flag, so 0 is only sent once exchangeRateSpecified is True.
        ''' The class does not relate it to the currency reference.
        ''' </summary>
        Private exchangeRateField As Double

        Private exchangeRateFieldSpecified As Boolean

        ''' <summary>
        ''' The created and last-modified dates follow the same Date plus flag pattern used for
        ''' tranDate.
        ''' </summary>
        Private createdDateField As Date

        Private createdDateFieldSpecified As Boolean

        Private lastModifiedDateField As Date

        Private lastModifiedDateFieldSpecified As Boolean

        Private customFormField As RecordRef

        ''' <summary>
        ''' tranId is a plain string with no format check, and it is omitted when Nothing.
        ''' </summary>
        Private tranIdField As String

        Private employeeField As RecordRef

        ''' <summary>
        ''' tranDate needs tranDateSpecified = True to be written. An unset Date would otherwise
        ''' look like a real minimum date.
        ''' </summary>
        Private tranDateField As Date

        Private tranDateFieldSpecified As Boolean

        Private postingPeriodField As RecordRef

        Private accountField As RecordRef

        Private departmentField As RecordRef

        Private classField As RecordRef

        Private locationField As RecordRef

        ''' <summary>
        ''' Each line section is its own wrapper object. Leaving one Nothing omits that whole
        ''' section, while the others are written independently.
        ''' </summary>
        Private companyContributionListField As PaycheckJournalCompanyContributionList

        Private deductionListField As PaycheckJournalDeductionList

        Private employeeTaxListField As PaycheckJournalEmployeeTaxList

        Private companyTaxListField As PaycheckJournalCompanyTaxList

        Private earningListField As PaycheckJournalEarningList

        Private customFieldListField() As CustomFieldRef

        Private internalIdField As String

        Private externalIdField As String

        Public Property subsidiary() As RecordRef
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property

        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property

        ''' <summary>
        ''' For example, exchangeRate = 1.25 with exchangeRateSpecified False sends no exchangeRate
        ''' element.
        ''' </summary>
        Public Property exchangeRate() As Double
            Get
                Return Me.exchangeRateField
            End Get
            Set
                Me.exchangeRateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property exchangeRateSpecified() As Boolean
            Get
                Return Me.exchangeRateFieldSpecified
            End Get
            Set
                Me.exchangeRateFieldSpecified = value
            End Set
        End Property

        Public Property createdDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property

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

        Public Property customForm() As RecordRef
            Get
                Return Me.customFormField
            End Get
            Set
                Me.customFormField = value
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

        Public Property employee() As RecordRef
            Get
                Return Me.employeeField
            End Get
            Set
                Me.employeeField = value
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
        ''' The serializer consults this flag to decide whether to write tranDate, and sets it to
        ''' True when a tranDate element is read.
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

        Public Property postingPeriod() As RecordRef
            Get
                Return Me.postingPeriodField
            End Get
            Set
                Me.postingPeriodField = value
            End Set
        End Property

        Public Property account() As RecordRef
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property

        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property

        ''' <summary>
        ''' Bracketed because Class is a reserved word. The element name is still class.
        ''' </summary>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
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
        ''' This list and the four after it hold different line types, but each list's replaceAll is
        ''' set and written independently.
        ''' </summary>
        Public Property companyContributionList() As PaycheckJournalCompanyContributionList
            Get
                Return Me.companyContributionListField
            End Get
            Set
                Me.companyContributionListField = value
            End Set
        End Property

        Public Property deductionList() As PaycheckJournalDeductionList
            Get
                Return Me.deductionListField
            End Get
            Set
                Me.deductionListField = value
            End Set
        End Property

        Public Property employeeTaxList() As PaycheckJournalEmployeeTaxList
            Get
                Return Me.employeeTaxListField
            End Get
            Set
                Me.employeeTaxListField = value
            End Set
        End Property

        Public Property companyTaxList() As PaycheckJournalCompanyTaxList
            Get
                Return Me.companyTaxListField
            End Get
            Set
                Me.companyTaxListField = value
            End Set
        End Property

        Public Property earningList() As PaycheckJournalEarningList
            Get
                Return Me.earningListField
            End Get
            Set
                Me.earningListField = value
            End Set
        End Property

        ''' <summary>
        ''' Custom fields for the journal header, written as customFieldList with customField
        ''' children in the core platform namespace.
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
        ''' Serialized as an attribute on the journal element, and omitted when Nothing.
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
    ''' List wrapper for company contribution lines, with the repeated-element layout and replaceAll
    ''' default shared by the other lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckJournalCompanyContributionList

        ''' <summary>
        ''' Entries are written as flat paycheckJournalCompanyContribution elements. A Nothing array
        ''' emits none.
        ''' </summary>
        Private paycheckJournalCompanyContributionField() As PaycheckJournalCompanyContribution

        ''' <summary>
        ''' The True initializer matches DefaultValue(true) below, so the attribute only appears in
        ''' XML when set to False.
        ''' </summary>
        Private replaceAllField As Boolean = true

        <System.Xml.Serialization.XmlElementAttribute("paycheckJournalCompanyContribution")>  _
        Public Property paycheckJournalCompanyContribution() As PaycheckJournalCompanyContribution()
            Get
                Return Me.paycheckJournalCompanyContributionField
            End Get
            Set
                Me.paycheckJournalCompanyContributionField = value
            End Set
        End Property

        ''' <summary>
        ''' As with every replaceAll here, True is skipped on output and an absent attribute reads
        ''' back as True.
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
    ''' One company contribution line: a numeric id, a payroll item reference, an amount, three
    ''' dimension references and custom fields. The deduction and tax line classes below have the
    ''' same members but no shared base, so a change to one must be made to each separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckJournalCompanyContribution

        ''' <summary>
        ''' A Long id cannot be Nothing, so idFieldSpecified decides whether it is sent. Without the
        ''' flag, an id of 0 is omitted.
        ''' </summary>
        Private idField As Long

        ''' <summary>
        ''' Starts False. For example, id = 42 with the flag still False sends no id element.
        ''' </summary>
        Private idFieldSpecified As Boolean

        Private payrollItemField As RecordRef

        ''' <summary>
        ''' amount pairs with amountFieldSpecified the same way id does: only a flagged amount is
        ''' serialized.
        ''' </summary>
        Private amountField As Double

        Private amountFieldSpecified As Boolean

        Private departmentField As RecordRef

        Private classField As RecordRef

        Private locationField As RecordRef

        Private customFieldListField() As CustomFieldRef

        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer sets it True when it
        ''' reads an id element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property

        Public Property payrollItem() As RecordRef
            Get
                Return Me.payrollItemField
            End Get
            Set
                Me.payrollItemField = value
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property

        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property

        ''' <summary>
        ''' Bracketed because Class is a reserved word. It serializes as an element named class.
        ''' </summary>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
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
        ''' The line's own custom fields, written under a customFieldList wrapper with customField
        ''' items in the core platform namespace.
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
    End Class

    ''' <summary>
    ''' List wrapper for deduction lines, matching the other *List classes in layout and replaceAll
    ''' default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckJournalDeductionList

        ''' <summary>
        ''' Written as repeated paycheckJournalDeduction elements. An empty or Nothing array yields
        ''' no entries.
        ''' </summary>
        Private paycheckJournalDeductionField() As PaycheckJournalDeduction

        ''' <summary>
        ''' True by default to match the DefaultValue on replaceAll. Changing one without the other
        ''' would make an omitted attribute read back differently from what was written.
        ''' </summary>
        Private replaceAllField As Boolean = true

        <System.Xml.Serialization.XmlElementAttribute("paycheckJournalDeduction")>  _
        Public Property paycheckJournalDeduction() As PaycheckJournalDeduction()
            Get
                Return Me.paycheckJournalDeductionField
            End Get
            Set
                Me.paycheckJournalDeductionField = value
            End Set
        End Property

        ''' <summary>
        ''' Only replaceAll = False is written out. True is dropped because it equals the declared
        ''' default.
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
    ''' A deduction line with the same members as the company contribution line. Values are stored
    ''' as given, and nothing here checks the sign or size of the amount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckJournalDeduction

        ''' <summary>
        ''' The id needs idSpecified = True to be serialized, because a Long defaults to 0 rather
        ''' than Nothing.
        ''' </summary>
        Private idField As Long

        Private idFieldSpecified As Boolean

        Private payrollItemField As RecordRef

        ''' <summary>
        ''' The amount is sent only when amountSpecified is True. For example, an amount of 0 with
        ''' the flag set is written as an explicit 0.
        ''' </summary>
        Private amountField As Double

        Private amountFieldSpecified As Boolean

        Private departmentField As RecordRef

        Private classField As RecordRef

        Private locationField As RecordRef

        Private customFieldListField() As CustomFieldRef

        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Set by the serializer when an id element is read, so a caller can tell a received 0 from
        ''' an absent id.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property

        Public Property payrollItem() As RecordRef
            Get
                Return Me.payrollItemField
            End Get
            Set
                Me.payrollItemField = value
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property

        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property

        ''' <summary>
        ''' Escaped with brackets because Class is a keyword. The element name stays class.
        ''' </summary>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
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
        ''' Custom fields for the deduction line, under the same wrapper and core namespace used
        ''' throughout this file.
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
    End Class

    ''' <summary>
    ''' List wrapper for employee tax lines, laid out like the other journal line lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckJournalEmployeeTaxList

        ''' <summary>
        ''' Serialized as flat paycheckJournalEmployeeTax elements without an extra array wrapper.
        ''' </summary>
        Private paycheckJournalEmployeeTaxField() As PaycheckJournalEmployeeTax

        ''' <summary>
        ''' True by default, matching DefaultValue(true), so only a False replaceAll is ever
        ''' written.
        ''' </summary>
        Private replaceAllField As Boolean = true

        <System.Xml.Serialization.XmlElementAttribute("paycheckJournalEmployeeTax")>  _
        Public Property paycheckJournalEmployeeTax() As PaycheckJournalEmployeeTax()
            Get
                Return Me.paycheckJournalEmployeeTaxField
            End Get
            Set
                Me.paycheckJournalEmployeeTaxField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer skips this attribute whenever it equals True.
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
    ''' An employee tax line with the same shape as the deduction and contribution lines. Each
    ''' value-typed member relies on its Specified flag to be sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class PaycheckJournalEmployeeTax

        ''' <summary>
        ''' A Long id, emitted only when idFieldSpecified is True.
        ''' </summary>
        Private idField As Long

        Private idFieldSpecified As Boolean

        Private payrollItemField As RecordRef

        ''' <summary>
        ''' The amount is emitted only when amountFieldSpecified is True, so an unflagged amount is
        ''' dropped even if it is nonzero.
        ''' </summary>
        Private amountField As Double

        Private amountFieldSpecified As Boolean

        Private departmentField As RecordRef

        Private classField As RecordRef

        Private locationField As RecordRef

        Private customFieldListField() As CustomFieldRef

        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore'd gate for id. It is set True by the serializer on reading an id element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property

        Public Property payrollItem() As RecordRef
            Get
                Return Me.payrollItemField
            End Get
            Set
                Me.payrollItemField = value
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
        ''' Gate for amount. For example, amount = 310.0 with this flag False sends no amount
        ''' element.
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

        Public Property department() As RecordRef
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property

        ''' <summary>
        ''' Bracketed reserved word. It serializes as an element named class like the other
        ''' dimension references.
        ''' </summary>
        Public Property [class]() As RecordRef
            Get
                Return Me.classField
            End Get
            Set
                Me.classField = value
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
        ''' Custom fields for the employee tax line, written as customFieldList with customField
        ''' items in the core platform namespace. Nothing entries are skipped.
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
    End Class

End Namespace
