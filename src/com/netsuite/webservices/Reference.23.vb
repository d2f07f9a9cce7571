' Defines serializable data holders for an employee record's sublists: list wrappers that carry an
' array of row objects plus a replaceAll flag, and row classes whose properties only read and
' write private backing fields. XmlSerializer drives the whole data path. It maps each wrapper's
' array to repeated child elements, writes replaceAll as an attribute, and turns each row property
' into a child element named after that property. Value-typed row members are paired with
' XmlIgnore'd Specified flags that decide whether the member is written at all, so callers must
' set a value and its flag together. Reference members such as strings and RecordRef links are
' written only when not Nothing, and every class is Partial, so more members can be added to it
' elsewhere.
Option Strict Off
Option Explicit On


Namespace com.netsuite.webservices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeSubscriptionsList
        Inherits Object
        
        ''' <summary>
        ''' Holds the subscription rows in order. Nothing and an empty array both produce no
        ''' subscriptions elements when serialized, so the list element then carries at most the
        ''' replaceAll attribute.
        ''' </summary>
        Private subscriptionsField() As EmployeeSubscriptions
        
        ''' <summary>
        ''' Starts True so that an object built in code and one read from XML with no replaceAll
        ''' attribute agree with the DefaultValue(True) on the property. XmlSerializer assigns only
        ''' the attributes it finds, so a missing attribute leaves this initializer in place.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' XmlElement on an array flattens it: each row becomes its own subscriptions element
        ''' directly inside the list element, with no wrapping array element. Two rows give two
        ''' sibling subscriptions elements, and reading collects every such sibling back into one
        ''' array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("subscriptions")>  _
        Public Property subscriptions() As EmployeeSubscriptions()
            Get
                ' Returns the stored array itself, not a copy, so changing an element through the
                ' result changes this list.
                Return Me.subscriptionsField
            End Get
            Set
                ' Stores whatever array reference is given, including Nothing, with no check on
                ' length or on null entries.
                Me.subscriptionsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an attribute on the list element. Because of DefaultValue(True),
        ''' XmlSerializer leaves the attribute out when the value is True and writes
        ''' replaceAll="false" only when it is False. The initializer and the DefaultValue must
        ''' match: if the field started False while the default stayed True, setting True would
        ''' write nothing, and reading that XML back would yield False.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeSubscriptions
        Inherits Object
        
        ''' <summary>
        ''' Kept as free text with no parsing or range check, and written as a subscribed element
        ''' only when not Nothing.
        ''' </summary>
        Private subscribedField As String
        
        ''' <summary>
        ''' Also plain text, left out of the output when Nothing.
        ''' </summary>
        Private subscriptionField As String
        
        ''' <summary>
        ''' A Date cannot be Nothing, so an unset value reads as the type's default of midnight on 1
        ''' January of year 1. The paired Specified flag, not this value, decides whether the date
        ''' is sent.
        ''' </summary>
        Private lastModifiedDateField As Date
        
        ''' <summary>
        ''' XmlSerializer writes lastModifiedDate only while this is True, and sets it True when it
        ''' reads a lastModifiedDate element. After deserialization it therefore tells a date that
        ''' was present apart from one left at its default.
        ''' </summary>
        Private lastModifiedDateFieldSpecified As Boolean
        
        Public Property subscribed() As String
            Get
                Return Me.subscribedField
            End Get
            Set
                Me.subscribedField = value
            End Set
        End Property
        
        Public Property subscription() As String
            Get
                Return Me.subscriptionField
            End Get
            Set
                Me.subscriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written in xs:dateTime form, since no DataType is given on the property.
        ''' </summary>
        Public Property lastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                ' Assigns only the date and leaves lastModifiedDateSpecified as it was, so a
                ' caller that sets a date without also setting the flag to True sends nothing.
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this switch itself out of the XML; it only steers whether
        ''' lastModifiedDate is serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeRatesList
        Inherits Object
        
        ''' <summary>
        ''' Holds the rate rows. Each row is serialized as a separate employeeRates element under
        ''' the list element, and a Nothing array writes none.
        ''' </summary>
        Private employeeRatesField() As EmployeeRates
        
        ''' <summary>
        ''' Defaults to True to match DefaultValue(True) on replaceAll, so a round trip through XML
        ''' keeps the value.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("employeeRates")>  _
        Public Property employeeRates() As EmployeeRates()
            Get
                ' Hands out the live array, so edits to its elements are seen by this object and
                ' by any later serialization.
                Return Me.employeeRatesField
            End Get
            Set
                Me.employeeRatesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only a False value reaches the XML, as replaceAll="false". True is omitted on writing
        ''' and restored from the field initializer on reading.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeRates
        Inherits Object
        
        ''' <summary>
        ''' Link to a currency record. When Nothing, no entityCurrency element is written, so this
        ''' member needs no separate Specified flag.
        ''' </summary>
        Private entityCurrencyField As RecordRef
        
        ''' <summary>
        ''' A Double defaults to 0, which cannot be told apart from an explicit zero rate without
        ''' rateFieldSpecified.
        ''' </summary>
        Private rateField As Double
        
        ''' <summary>
        ''' Backing store for rateSpecified. It starts False, so a new row sends no rate until a
        ''' caller opts in.
        ''' </summary>
        Private rateFieldSpecified As Boolean
        
        Public Property entityCurrency() As RecordRef
            Get
                Return Me.entityCurrencyField
            End Get
            Set
                Me.entityCurrencyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: rate = 12.5 with rateSpecified False writes no rate element, and setting
        ''' rateSpecified True writes rate as 12.5. With the flag True, rate = 0 sends an explicit
        ''' 0.
        ''' </summary>
        Public Property rate() As Double
            Get
                Return Me.rateField
            End Get
            Set
                ' Does not touch rateFieldSpecified, so the flag must be set separately.
                Me.rateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Excluded from the XML by XmlIgnore. XmlSerializer finds this flag by the name rate plus
        ''' Specified, so renaming either property breaks the pairing, and rate would then always be
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rateSpecified() As Boolean
            Get
                Return Me.rateFieldSpecified
            End Get
            Set
                Me.rateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeAddressbookList
        Inherits Object
        
        ''' <summary>
        ''' Address book rows in the order they will be written. Each row maps to one addressbook
        ''' element in sequence, so the order survives serialization.
        ''' </summary>
        Private addressbookField() As EmployeeAddressbook
        
        ''' <summary>
        ''' True by default, matching the DefaultValue on replaceAll.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' The element name addressbook is fixed by this string. Renaming the property leaves the
        ''' XML unchanged, while changing the string alters it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("addressbook")>  _
        Public Property addressbook() As EmployeeAddressbook()
            Get
                Return Me.addressbookField
            End Get
            Set
                Me.addressbookField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An attribute rather than an element, so it sits on the list element itself and not on
        ''' any single row.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeAddressbook
        Inherits Object
        
        ''' <summary>
        ''' For a Boolean, False is both the default and a real value. defaultShippingFieldSpecified
        ''' is what lets a row leave the setting unsent instead of sending False.
        ''' </summary>
        Private defaultShippingField As Boolean
        
        ''' <summary>
        ''' Starts False. While it stays False, defaultShipping is omitted even if it is set to
        ''' True.
        ''' </summary>
        Private defaultShippingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same pairing as defaultShipping: the value and its flag are independent fields and must
        ''' be set together.
        ''' </summary>
        Private defaultBillingField As Boolean
        
        Private defaultBillingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Label text, omitted when Nothing.
        ''' </summary>
        Private labelField As String
        
        ''' <summary>
        ''' Nested Address object, serialized as a child addressbookAddress element that holds that
        ''' type's own members. Nothing leaves it out.
        ''' </summary>
        Private addressbookAddressField As Address
        
        ''' <summary>
        ''' Serialized as a child element named internalId, not as an XML attribute, because no
        ''' XmlAttribute is applied to its property.
        ''' </summary>
        Private internalIdField As String
        
        Public Property defaultShipping() As Boolean
            Get
                Return Me.defaultShippingField
            End Get
            Set
                ' Writes only the value. Pair it with defaultShippingSpecified = True for the
                ' value to be sent.
                Me.defaultShippingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property defaultShippingSpecified() As Boolean
            Get
                Return Me.defaultShippingFieldSpecified
            End Get
            Set
                Me.defaultShippingFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: defaultBilling = False with defaultBillingSpecified True writes defaultBilling
        ''' as false. With the flag False, nothing about billing is written.
        ''' </summary>
        Public Property defaultBilling() As Boolean
            Get
                Return Me.defaultBillingField
            End Get
            Set
                Me.defaultBillingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property defaultBillingSpecified() As Boolean
            Get
                Return Me.defaultBillingFieldSpecified
            End Get
            Set
                Me.defaultBillingFieldSpecified = value
            End Set
        End Property
        
        Public Property label() As String
            Get
                Return Me.labelField
            End Get
            Set
                Me.labelField = value
            End Set
        End Property
        
        Public Property addressbookAddress() As Address
            Get
                Return Me.addressbookAddressField
            End Get
            Set
                Me.addressbookAddressField = value
            End Set
        End Property
        
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeRolesList
        Inherits Object
        
        ''' <summary>
        ''' Role rows, written as repeated roles elements. The element name is plural, although each
        ''' element holds a single row.
        ''' </summary>
        Private rolesField() As EmployeeRoles
        
        ''' <summary>
        ''' Initialized True, in step with DefaultValue(True) on replaceAll.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("roles")>  _
        Public Property roles() As EmployeeRoles()
            Get
                ' Returns the same array instance each time, so replacing an entry in it takes
                ' effect without calling the setter.
                Return Me.rolesField
            End Get
            Set
                Me.rolesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Round trip: False is written and read back as False. True is dropped on writing and
        ''' comes back as True only because the field starts True.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeRoles
        Inherits Object
        
        ''' <summary>
        ''' Each role row carries just one RecordRef. A row whose selectedRole is Nothing serializes
        ''' as an empty roles element.
        ''' </summary>
        Private selectedRoleField As RecordRef
        
        Public Property selectedRole() As RecordRef
            Get
                Return Me.selectedRoleField
            End Get
            Set
                Me.selectedRoleField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeHrEducationList
        Inherits Object
        
        ''' <summary>
        ''' Education rows, one employeeHrEducation element each. A Nothing array means no rows are
        ''' sent.
        ''' </summary>
        Private employeeHrEducationField() As EmployeeHrEducation
        
        ''' <summary>
        ''' Defaults to True, to match DefaultValue(True).
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("employeeHrEducation")>  _
        Public Property employeeHrEducation() As EmployeeHrEducation()
            Get
                Return Me.employeeHrEducationField
            End Get
            Set
                Me.employeeHrEducationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Attribute on the list element, omitted whenever it is True.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeHrEducation
        Inherits Object
        
        ''' <summary>
        ''' Link to the education entry, left out when Nothing.
        ''' </summary>
        Private educationField As RecordRef
        
        ''' <summary>
        ''' The degree as free text, with no validation.
        ''' </summary>
        Private degreeField As String
        
        ''' <summary>
        ''' Date of the degree. Its default is the minimum Date, so degreeDateFieldSpecified must be
        ''' True before any date is sent.
        ''' </summary>
        Private degreeDateField As Date
        
        Private degreeDateFieldSpecified As Boolean
        
        Public Property education() As RecordRef
            Get
                Return Me.educationField
            End Get
            Set
                Me.educationField = value
            End Set
        End Property
        
        Public Property degree() As String
            Get
                Return Me.degreeField
            End Get
            Set
                Me.degreeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: degreeDate set to a real date but degreeDateSpecified left False writes no
        ''' degreeDate element. The row then carries only education and degree, each only if it is
        ''' not Nothing.
        ''' </summary>
        Public Property degreeDate() As Date
            Get
                Return Me.degreeDateField
            End Get
            Set
                Me.degreeDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore'd switch that XmlSerializer reads to decide on degreeDate. On reading, it is
        ''' set True only when the element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property degreeDateSpecified() As Boolean
            Get
                Return Me.degreeDateFieldSpecified
            End Get
            Set
                Me.degreeDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeAccruedTimeList
        Inherits Object
        
        ''' <summary>
        ''' Accrued-time rows, written as repeated employeeAccruedTime elements.
        ''' </summary>
        Private employeeAccruedTimeField() As EmployeeAccruedTime
        
        ''' <summary>
        ''' True, to stay consistent with the DefaultValue(True) on replaceAll.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("employeeAccruedTime")>  _
        Public Property employeeAccruedTime() As EmployeeAccruedTime()
            Get
                Return Me.employeeAccruedTimeField
            End Get
            Set
                Me.employeeAccruedTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer compares this value against True and omits the attribute when they match.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeAccruedTime
        Inherits Object
        
        ''' <summary>
        ''' Payroll item link. It is the only reference-typed member of the row, so it alone has no
        ''' Specified flag.
        ''' </summary>
        Private payrollItemField As RecordRef
        
        ''' <summary>
        ''' Each value field below is paired with its own Specified flag. The pairs are independent,
        ''' so any subset of them can be sent.
        ''' </summary>
        Private accruedHoursField As Double
        
        ''' <summary>
        ''' Example: accruedHours = 40 and accruedHoursSpecified True, with every other flag False,
        ''' writes payrollItem (if set) and accruedHours 40, and nothing else.
        ''' </summary>
        Private accruedHoursFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as a Double with no bounds, so negative or NaN values are kept as given.
        ''' </summary>
        Private accrualRateField As Double
        
        Private accrualRateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Separate from accrualRate. The two are stored and flagged independently, and the class
        ''' does not relate them.
        ''' </summary>
        Private monetaryRateField As Double
        
        Private monetaryRateFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Boolean switch whose False setting is sent only when its flag is True.
        ''' </summary>
        Private resetAccruedHoursAtYearEndField As Boolean
        
        Private resetAccruedHoursAtYearEndFieldSpecified As Boolean
        
        ''' <summary>
        ''' Its value is written only when accrualMethodSpecified is True; the flag, not the value,
        ''' decides.
        ''' </summary>
        Private accrualMethodField As EmployeeAccruedTimeAccrualMethod
        
        Private accrualMethodFieldSpecified As Boolean
        
        ''' <summary>
        ''' No check ties this to accruedHours, so a maximum below the current hours is kept as set.
        ''' </summary>
        Private maximumAccruedHoursField As Double
        
        Private maximumAccruedHoursFieldSpecified As Boolean
        
        ''' <summary>
        ''' inactive False and inactive unsent are different wire states, chosen by
        ''' inactiveFieldSpecified.
        ''' </summary>
        Private inactiveField As Boolean
        
        Private inactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' effectiveDate and expirationDate are never compared here, so an expiration before the
        ''' effective date is stored unchanged.
        ''' </summary>
        Private effectiveDateField As Date
        
        Private effectiveDateFieldSpecified As Boolean
        
        Private expirationDateField As Date
        
        Private expirationDateFieldSpecified As Boolean
        
        Public Property payrollItem() As RecordRef
            Get
                Return Me.payrollItemField
            End Get
            Set
                Me.payrollItemField = value
            End Set
        End Property
        
        Public Property accruedHours() As Double
            Get
                Return Me.accruedHoursField
            End Get
            Set
                ' Sets only the hours and leaves accruedHoursSpecified untouched.
                Me.accruedHoursField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore'd. XmlSerializer links it to accruedHours by name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property accruedHoursSpecified() As Boolean
            Get
                Return Me.accruedHoursFieldSpecified
            End Get
            Set
                Me.accruedHoursFieldSpecified = value
            End Set
        End Property
        
        Public Property accrualRate() As Double
            Get
                Return Me.accrualRateField
            End Get
            Set
                Me.accrualRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property accrualRateSpecified() As Boolean
            Get
                Return Me.accrualRateFieldSpecified
            End Get
            Set
                Me.accrualRateFieldSpecified = value
            End Set
        End Property
        
        Public Property monetaryRate() As Double
            Get
                Return Me.monetaryRateField
            End Get
            Set
                Me.monetaryRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property monetaryRateSpecified() As Boolean
            Get
                Return Me.monetaryRateFieldSpecified
            End Get
            Set
                Me.monetaryRateFieldSpecified = value
            End Set
        End Property
        
        Public Property resetAccruedHoursAtYearEnd() As Boolean
            Get
                Return Me.resetAccruedHoursAtYearEndField
            End Get
            Set
                Me.resetAccruedHoursAtYearEndField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resetAccruedHoursAtYearEndSpecified() As Boolean
            Get
                Return Me.resetAccruedHoursAtYearEndFieldSpecified
            End Get
            Set
                Me.resetAccruedHoursAtYearEndFieldSpecified = value
            End Set
        End Property
        
        Public Property accrualMethod() As EmployeeAccruedTimeAccrualMethod
            Get
                Return Me.accrualMethodField
            End Get
            Set
                Me.accrualMethodField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property accrualMethodSpecified() As Boolean
            Get
                Return Me.accrualMethodFieldSpecified
            End Get
            Set
                Me.accrualMethodFieldSpecified = value
            End Set
        End Property
        
        Public Property maximumAccruedHours() As Double
            Get
                Return Me.maximumAccruedHoursField
            End Get
            Set
                Me.maximumAccruedHoursField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property maximumAccruedHoursSpecified() As Boolean
            Get
                Return Me.maximumAccruedHoursFieldSpecified
            End Get
            Set
                Me.maximumAccruedHoursFieldSpecified = value
            End Set
        End Property
        
        Public Property inactive() As Boolean
            Get
                Return Me.inactiveField
            End Get
            Set
                Me.inactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property inactiveSpecified() As Boolean
            Get
                Return Me.inactiveFieldSpecified
            End Get
            Set
                Me.inactiveFieldSpecified = value
            End Set
        End Property
        
        Public Property effectiveDate() As Date
            Get
                Return Me.effectiveDateField
            End Get
            Set
                Me.effectiveDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property effectiveDateSpecified() As Boolean
            Get
                Return Me.effectiveDateFieldSpecified
            End Get
            Set
                Me.effectiveDateFieldSpecified = value
            End Set
        End Property
        
        Public Property expirationDate() As Date
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last flag of the row. Like the others it defaults to False, so a freshly built row
        ''' sends only payrollItem, and only if that is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expirationDateSpecified() As Boolean
            Get
                Return Me.expirationDateFieldSpecified
            End Get
            Set
                Me.expirationDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeDirectDepositList
        Inherits Object
        
        ''' <summary>
        ''' Direct deposit rows, each written as an employeeDirectDeposit element, with content set
        ''' by the row type's own members.
        ''' </summary>
        Private employeeDirectDepositField() As EmployeeDirectDeposit
        
        ''' <summary>
        ''' Starts True, in step with DefaultValue(True).
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("employeeDirectDeposit")>  _
        Public Property employeeDirectDeposit() As EmployeeDirectDeposit()
            Get
                Return Me.employeeDirectDepositField
            End Get
            Set
                Me.employeeDirectDepositField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeCurrencyList
        Inherits Object
        
        ''' <summary>
        ''' Currency rows, written as repeated employeeCurrency elements.
        ''' </summary>
        Private employeeCurrencyField() As EmployeeCurrency
        
        ''' <summary>
        ''' True by default, so an absent replaceAll attribute and a freshly built list hold the
        ''' same value.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("employeeCurrency")>  _
        Public Property employeeCurrency() As EmployeeCurrency()
            Get
                Return Me.employeeCurrencyField
            End Get
            Set
                Me.employeeCurrencyField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeCurrency
        Inherits Object
        
        ''' <summary>
        ''' A row holding one currency RecordRef. When it is Nothing, an empty employeeCurrency
        ''' element is written.
        ''' </summary>
        Private currencyField As RecordRef
        
        Public Property currency() As RecordRef
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeCompanyContributionList
        Inherits Object
        
        ''' <summary>
        ''' Contribution rows, one employeeCompanyContribution element each.
        ''' </summary>
        Private employeeCompanyContributionField() As EmployeeCompanyContribution
        
        ''' <summary>
        ''' Defaults to True, matching the declared default of replaceAll.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("employeeCompanyContribution")>  _
        Public Property employeeCompanyContribution() As EmployeeCompanyContribution()
            Get
                Return Me.employeeCompanyContributionField
            End Get
            Set
                Me.employeeCompanyContributionField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeCompanyContribution
        Inherits Object
        
        ''' <summary>
        ''' Payroll item link for this contribution, omitted when Nothing.
        ''' </summary>
        Private payrollItemField As RecordRef
        
        ''' <summary>
        ''' The rate is text here, unlike the Double rate on EmployeeRates. No numeric parsing or
        ''' range check happens, and whatever string is set is written.
        ''' </summary>
        Private rateField As String
        
        ''' <summary>
        ''' To send an explicit limit of 0, limitFieldSpecified must be True; otherwise the default
        ''' 0 is never written.
        ''' </summary>
        Private limitField As Double
        
        Private limitFieldSpecified As Boolean
        
        Private inactiveField As Boolean
        
        Private inactiveFieldSpecified As Boolean
        
        ''' <summary>
        ''' Effective and expiration dates each carry their own flag, so either can be sent without
        ''' the other.
        ''' </summary>
        Private effectiveDateField As Date
        
        Private effectiveDateFieldSpecified As Boolean
        
        Private expirationDateField As Date
        
        Private expirationDateFieldSpecified As Boolean
        
        Public Property payrollItem() As RecordRef
            Get
                Return Me.payrollItemField
            End Get
            Set
                Me.payrollItemField = value
            End Set
        End Property
        
        Public Property rate() As String
            Get
                Return Me.rateField
            End Get
            Set
                Me.rateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: limit = 500 with limitSpecified True writes limit 500. Clearing the flag drops
        ''' the element, while the field still holds 500.
        ''' </summary>
        Public Property limit() As Double
            Get
                Return Me.limitField
            End Get
            Set
                Me.limitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property limitSpecified() As Boolean
            Get
                Return Me.limitFieldSpecified
            End Get
            Set
                Me.limitFieldSpecified = value
            End Set
        End Property
        
        Public Property inactive() As Boolean
            Get
                Return Me.inactiveField
            End Get
            Set
                Me.inactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property inactiveSpecified() As Boolean
            Get
                Return Me.inactiveFieldSpecified
            End Get
            Set
                Me.inactiveFieldSpecified = value
            End Set
        End Property
        
        Public Property effectiveDate() As Date
            Get
                Return Me.effectiveDateField
            End Get
            Set
                Me.effectiveDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property effectiveDateSpecified() As Boolean
            Get
                Return Me.effectiveDateFieldSpecified
            End Get
            Set
                Me.effectiveDateFieldSpecified = value
            End Set
        End Property
        
        Public Property expirationDate() As Date
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expirationDateSpecified() As Boolean
            Get
                Return Me.expirationDateFieldSpecified
            End Get
            Set
                Me.expirationDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeEarningList
        Inherits Object
        
        ''' <summary>
        ''' Earning rows, written as repeated employeeEarning elements.
        ''' </summary>
        Private employeeEarningField() As EmployeeEarning
        
        ''' <summary>
        ''' Initialized True, in line with DefaultValue(True) on replaceAll.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        <System.Xml.Serialization.XmlElementAttribute("employeeEarning")>  _
        Public Property employeeEarning() As EmployeeEarning()
            Get
                Return Me.employeeEarningField
            End Get
            Set
                Me.employeeEarningField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeEarning
        Inherits Object
        
        ''' <summary>
        ''' Payroll item link for this earning, left out when Nothing.
        ''' </summary>
        Private payrollItemField As RecordRef
        
        ''' <summary>
        ''' payRate is text, like the contribution rate, and is written exactly as set.
        ''' </summary>
        Private payRateField As String
        
        ''' <summary>
        ''' primaryEarning and defaultEarning are separate flags, and no code here checks them
        ''' across the rows of a list.
        ''' </summary>
        Private primaryEarningField As Boolean
        
        Private primaryEarningFieldSpecified As Boolean
        
        ''' <summary>
        ''' Default hours as a Double, sent only when defaultHoursSpecified is True.
        ''' </summary>
        Private defaultHoursField As Double
        
        Private defaultHoursFieldSpecified As Boolean
        
        Private inactiveField As Boolean
        
        Private inactiveFieldSpecified As Boolean
        
        Private defaultEarningField As Boolean
        
        Private defaultEarningFieldSpecified As Boolean
        
        Private effectiveDateField As Date
        
        Private effectiveDateFieldSpecified As Boolean
        
        Private expirationDateField As Date
        
        Private expirationDateFieldSpecified As Boolean
        
        Public Property payrollItem() As RecordRef
            Get
                Return Me.payrollItemField
            End Get
            Set
                Me.payrollItemField = value
            End Set
        End Property
        
        Public Property payRate() As String
            Get
                Return Me.payRateField
            End Get
            Set
                Me.payRateField = value
            End Set
        End Property
        
        Public Property primaryEarning() As Boolean
            Get
                Return Me.primaryEarningField
            End Get
            Set
                Me.primaryEarningField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property primaryEarningSpecified() As Boolean
            Get
                Return Me.primaryEarningFieldSpecified
            End Get
            Set
                Me.primaryEarningFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: defaultHours = 8 with defaultHoursSpecified True writes defaultHours 8. Reading
        ''' XML without a defaultHours element leaves 0 and the flag False.
        ''' </summary>
        Public Property defaultHours() As Double
            Get
                Return Me.defaultHoursField
            End Get
            Set
                Me.defaultHoursField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property defaultHoursSpecified() As Boolean
            Get
                Return Me.defaultHoursFieldSpecified
            End Get
            Set
                Me.defaultHoursFieldSpecified = value
            End Set
        End Property
        
        Public Property inactive() As Boolean
            Get
                Return Me.inactiveField
            End Get
            Set
                Me.inactiveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property inactiveSpecified() As Boolean
            Get
                Return Me.inactiveFieldSpecified
            End Get
            Set
                Me.inactiveFieldSpecified = value
            End Set
        End Property
        
        Public Property defaultEarning() As Boolean
            Get
                Return Me.defaultEarningField
            End Get
            Set
                Me.defaultEarningField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property defaultEarningSpecified() As Boolean
            Get
                Return Me.defaultEarningFieldSpecified
            End Get
            Set
                Me.defaultEarningFieldSpecified = value
            End Set
        End Property
        
        Public Property effectiveDate() As Date
            Get
                Return Me.effectiveDateField
            End Get
            Set
                Me.effectiveDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property effectiveDateSpecified() As Boolean
            Get
                Return Me.effectiveDateFieldSpecified
            End Get
            Set
                Me.effectiveDateFieldSpecified = value
            End Set
        End Property
        
        Public Property expirationDate() As Date
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property expirationDateSpecified() As Boolean
            Get
                Return Me.expirationDateFieldSpecified
            End Get
            Set
                Me.expirationDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:employees_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class EmployeeEmergencyContactList
        Inherits Object
        
        ''' <summary>
        ''' Emergency contact rows, each written as an employeeEmergencyContact element. The array
        ''' is held as given.
        ''' </summary>
        Private employeeEmergencyContactField() As EmployeeEmergencyContact
        
        ''' <summary>
        ''' True by default, the same value that DefaultValue(True) on replaceAll assumes.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        ''' <summary>
        ''' The element name comes from this attribute string, not from the property name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("employeeEmergencyContact")>  _
        Public Property employeeEmergencyContact() As EmployeeEmergencyContact()
            Get
                Return Me.employeeEmergencyContactField
            End Get
            Set
                Me.employeeEmergencyContactField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only replaceAll="false" appears in the XML; True is implied when the attribute is
        ''' absent.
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
