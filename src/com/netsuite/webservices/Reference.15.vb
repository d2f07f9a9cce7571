' Defines plain data classes that the XML serializer turns into and out of web service messages
' for cash sale lines (item costs, expense costs, time entries and ship groups) and for gift
' certificate redemptions. Each list class wraps an array of entry objects plus a replaceAll
' attribute. Each entry class is a flat set of properties over private fields, with no logic,
' validation or cross-field checks. Every Boolean, Long, Date and Double member has a companion
' Specified flag, because those types cannot be Nothing and the serializer needs another way to
' tell "not set" from a real False, 0 or minimum date. The classes share no state: an instance
' holds only what a caller or the deserializer put into it.
Namespace com.netsuite.webservices
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashSaleItemCost
        Inherits Object
        
        ''' <summary>
        ''' Each CashSaleItemCost is one item-cost line, and its members are written as child
        ''' elements in the sales transactions namespace named on the class. The fields are storage
        ''' only, so negative, zero or mutually inconsistent values pass through unchanged.
        ''' </summary>
        Private applyField As Boolean
        
        ''' <summary>
        ''' Starts False, so a new object sends no apply element even though applyField is also
        ''' False. The serializer writes apply only when this flag is True, and it sets the flag
        ''' True itself when an incoming message contains apply.
        ''' </summary>
        Private applyFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Long maps to a 64-bit XML integer. Its default of 0 is sent only when
        ''' docFieldSpecified is True, which is the only way a real 0 can be told apart from "not
        ''' supplied".
        ''' </summary>
        Private docField As Long
        
        Private docFieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses the same pairing as doc: lineField alone cannot show whether a line number was
        ''' supplied, so readers must also check lineFieldSpecified.
        ''' </summary>
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String needs no flag. Nothing leaves the element out, while an empty string still
        ''' writes an empty element, so "" and Nothing reach the service differently.
        ''' </summary>
        Private taxDetailsReferenceField As String
        
        ''' <summary>
        ''' Defaults to Date.MinValue and is written as xs:dateTime only when
        ''' billedDateFieldSpecified is True. The value's Kind decides whether the text carries a
        ''' local offset, a Z, or no zone at all.
        ''' </summary>
        Private billedDateField As Date
        
        Private billedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' itemDisp, jobDisp, department, class, location and unitDisp are all plain strings, so
        ''' they carry whatever text is set, with no lookup or format check.
        ''' </summary>
        Private itemDispField As String
        
        Private memoField As String
        
        Private jobDispField As String
        
        Private departmentField As String
        
        Private classField As String
        
        Private locationField As String
        
        Private unitDispField As String
        
        ''' <summary>
        ''' Stays Nothing until assigned. Nothing leaves the options wrapper element out entirely,
        ''' while a zero-length array writes an empty wrapper.
        ''' </summary>
        Private optionsField() As CustomFieldRef
        
        ''' <summary>
        ''' Held as a String rather than a number, so it has no Specified flag and its text is sent
        ''' exactly as given. For example, "3" and "3.0" arrive as different strings.
        ''' </summary>
        Private itemCostCountField As String
        
        ''' <summary>
        ''' quantity is text, unlike cost and amount. Nothing here converts it or checks that it
        ''' parses as a number.
        ''' </summary>
        Private quantityField As String
        
        Private serialNumbersField As String
        
        ''' <summary>
        ''' cost, amount and taxAmount are independent Doubles, and no code here derives one from
        ''' another. For example, amount = 10 and cost = 4 with a quantity of "2" are stored without
        ''' any check that they agree.
        ''' </summary>
        Private costField As Double
        
        ''' <summary>
        ''' As with every flag in this class, it must be set together with its value. Setting cost =
        ''' 4.0 while leaving this False sends no cost element at all.
        ''' </summary>
        Private costFieldSpecified As Boolean
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Private taxAmountField As Double
        
        Private taxAmountFieldSpecified As Boolean
        
        ''' <summary>
        ''' A reference type, so Nothing leaves the element out and no flag is kept. The setter
        ''' stores the given instance itself, not a copy.
        ''' </summary>
        Private revRecScheduleField As RecordRef
        
        ''' <summary>
        ''' The start and end dates are separate fields with separate flags. Nothing here checks
        ''' that the end falls after the start, or that the two are sent together.
        ''' </summary>
        Private revRecStartDateField As Date
        
        Private revRecStartDateFieldSpecified As Boolean
        
        Private revRecEndDateField As Date
        
        Private revRecEndDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' grossAmt is not computed from amount and tax1Amt. It holds only what a caller or the
        ''' deserializer stored.
        ''' </summary>
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        Private tax1AmtField As Double
        
        Private tax1AmtFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing here ties taxCode to taxRate1 or taxRate2; each one is sent or left out on its
        ''' own.
        ''' </summary>
        Private taxCodeField As RecordRef
        
        ''' <summary>
        ''' Holds the rate exactly as set. For example, 8.25 is written as "8.25", and no conversion
        ''' between percent and fraction happens here.
        ''' </summary>
        Private taxRate1Field As Double
        
        Private taxRate1FieldSpecified As Boolean
        
        ''' <summary>
        ''' taxRate2 has its own flag, so a line can send taxRate1 alone by leaving
        ''' taxRate2FieldSpecified False.
        ''' </summary>
        Private taxRate2Field As Double
        
        Private taxRate2FieldSpecified As Boolean
        
        '''<remarks/>
        Public Property apply() As Boolean
            Get
                ' Getters return the field directly. Reading a property before any assignment
                ' gives the type's default: False, 0, Date.MinValue or Nothing.
                Return Me.applyField
            End Get
            Set (ByVal value As Boolean)
                ' Setting apply does not touch applySpecified. A caller that sets apply = True but
                ' forgets applySpecified = True sends nothing for this element.
                Me.applyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applySpecified() As Boolean
            Get
                ' The serializer finds this flag by name (the property name plus "Specified"), and
                ' XmlIgnore keeps the flag itself out of the XML. Renaming either property breaks
                ' the pairing without raising any error.
                Return Me.applyFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Setting this True while apply is still False sends an explicit false, which the
                ' receiver sees differently from an absent element.
                Me.applyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property doc() As Long
            Get
                ' Returns 0 both when doc was never set and when it was set to 0; docSpecified is
                ' what separates the two cases.
                Return Me.docField
            End Get
            Set (ByVal value As Long)
                ' For example, doc = 0 with docSpecified True writes a doc element containing 0,
                ' while with docSpecified False no doc element appears.
                Me.docField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property docSpecified() As Boolean
            Get
                Return Me.docFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.docFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set (ByVal value As Long)
                ' No range check is made, so negative or zero line numbers are kept and sent as
                ' set.
                Me.lineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' After deserialization this is True only if the message carried a line element;
                ' otherwise lineField keeps its default of 0.
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxDetailsReference() As String
            Get
                Return Me.taxDetailsReferenceField
            End Get
            Set (ByVal value As String)
                ' Assigning Nothing removes the element from the next serialization; no flag is
                ' involved.
                Me.taxDetailsReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billedDate() As Date
            Get
                Return Me.billedDateField
            End Get
            Set (ByVal value As Date)
                ' The stored Date keeps its Kind, so a Local value and a Utc value with the same
                ' clock time produce different text in the XML.
                Me.billedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property billedDateSpecified() As Boolean
            Get
                Return Me.billedDateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' After reading a message, this is True only if billedDate was present. Otherwise
                ' billedDate stays Date.MinValue and should not be treated as a real date.
                Me.billedDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemDisp() As String
            Get
                Return Me.itemDispField
            End Get
            Set (ByVal value As String)
                ' Stored as given; the text is not matched against any item by this class.
                Me.itemDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set (ByVal value As String)
                ' memo has no length limit or trimming here; the whole string is written as
                ' element text, with XML escaping applied by the serializer.
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobDisp() As String
            Get
                Return Me.jobDispField
            End Get
            Set (ByVal value As String)
                Me.jobDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As String
            Get
                Return Me.departmentField
            End Get
            Set (ByVal value As String)
                Me.departmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [class]() As String
            Get
                ' The brackets are needed because Class is a Visual Basic keyword. The XML element
                ' is still named class, taken from the property name.
                Return Me.classField
            End Get
            Set (ByVal value As String)
                Me.classField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set (ByVal value As String)
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unitDisp() As String
            Get
                Return Me.unitDispField
            End Get
            Set (ByVal value As String)
                Me.unitDispField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property options() As CustomFieldRef()
            Get
                ' Each array entry is written as a customField element in the core platform
                ' namespace, inside an options wrapper. IsNullable False means entries are not
                ' written with xsi:nil.
                Return Me.optionsField
            End Get
            Set (ByVal value() As CustomFieldRef)
                ' Stores the caller's array reference, not a copy, so later changes to that
                ' array's entries show up here as well.
                Me.optionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemCostCount() As String
            Get
                Return Me.itemCostCountField
            End Get
            Set (ByVal value As String)
                Me.itemCostCountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set (ByVal value As String)
                ' An empty string writes an empty quantity element, which differs from leaving
                ' quantity as Nothing.
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property serialNumbers() As String
            Get
                Return Me.serialNumbersField
            End Get
            Set (ByVal value As String)
                ' serialNumbers is a single string. Any list held in this text is in the caller's
                ' own format; this class neither splits it nor checks it.
                Me.serialNumbersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cost() As Double
            Get
                Return Me.costField
            End Get
            Set (ByVal value As Double)
                ' Any Double is accepted, including negative values; only costSpecified decides
                ' whether the value is sent.
                Me.costField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property costSpecified() As Boolean
            Get
                Return Me.costFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' With cost = 0 and costSpecified True, an explicit 0 is sent; with the flag
                ' False, the element is left out.
                Me.costFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set (ByVal value As Double)
                ' amount is set independently of quantity and cost; changing either of those
                ' leaves this value as it was.
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Must be True for amount to be sent, even when amount holds a nonzero value.
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxAmount() As Double
            Get
                Return Me.taxAmountField
            End Get
            Set (ByVal value As Double)
                ' taxAmount is not derived from taxRate1 or amount; it holds only what was
                ' assigned.
                Me.taxAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxAmountSpecified() As Boolean
            Get
                Return Me.taxAmountFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.taxAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecSchedule() As RecordRef
            Get
                Return Me.revRecScheduleField
            End Get
            Set (ByVal value As RecordRef)
                ' Assigning Nothing removes the element from the next serialization; the start and
                ' end dates are not cleared along with it.
                Me.revRecScheduleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecStartDate() As Date
            Get
                Return Me.revRecStartDateField
            End Get
            Set (ByVal value As Date)
                Me.revRecStartDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecStartDateSpecified() As Boolean
            Get
                Return Me.revRecStartDateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Turning this flag on without setting revRecStartDate sends Date.MinValue as the
                ' start date.
                Me.revRecStartDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecEndDate() As Date
            Get
                Return Me.revRecEndDateField
            End Get
            Set (ByVal value As Date)
                ' Stored with its Kind unchanged, like the start date, so both dates should use
                ' the same Kind to keep their text comparable.
                Me.revRecEndDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecEndDateSpecified() As Boolean
            Get
                Return Me.revRecEndDateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Set by the deserializer only when an end date arrived; a False value means
                ' revRecEndDate is just the default.
                Me.revRecEndDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set (ByVal value As Double)
                ' Changing grossAmt does not update amount or tax1Amt, and setting those does not
                ' update this value.
                Me.grossAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grossAmtSpecified() As Boolean
            Get
                Return Me.grossAmtFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Left False, grossAmt is omitted even when it holds a value.
                Me.grossAmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tax1Amt() As Double
            Get
                Return Me.tax1AmtField
            End Get
            Set (ByVal value As Double)
                ' tax1Amt and taxAmount are separate members; nothing here keeps them equal.
                Me.tax1AmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax1AmtSpecified() As Boolean
            Get
                Return Me.tax1AmtFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.tax1AmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set (ByVal value As RecordRef)
                ' Setting taxCode to Nothing omits it, and no code here clears taxRate1 or
                ' taxRate2 when it changes.
                Me.taxCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRate1() As Double
            Get
                Return Me.taxRate1Field
            End Get
            Set (ByVal value As Double)
                ' Setting taxRate1 leaves taxRate1Specified as it was; both must be set for the
                ' rate to be sent.
                Me.taxRate1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate1Specified() As Boolean
            Get
                Return Me.taxRate1FieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' On input, a False flag here means no taxRate1 element was present, not that the
                ' rate was 0.
                Me.taxRate1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRate2() As Double
            Get
                Return Me.taxRate2Field
            End Get
            Set (ByVal value As Double)
                Me.taxRate2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate2Specified() As Boolean
            Get
                Return Me.taxRate2FieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' This is the last pair in the class. As with every pair, taxRate2 is written only
                ' when this flag is True.
                Me.taxRate2FieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GiftCertRedemptionList
        Inherits Object
        
        ''' <summary>
        ''' Holds the redemption entries. XmlElement("giftCertRedemption") writes each entry as a
        ''' repeated giftCertRedemption element directly inside the list, with no extra wrapper, and
        ''' Nothing writes none.
        ''' </summary>
        Private giftCertRedemptionField() As GiftCertRedemption
        
        ''' <summary>
        ''' Initialised to True to match the DefaultValue(True) on replaceAll, so a new list leaves
        ''' the replaceAll attribute out. When a message arrives without the attribute, the
        ''' constructor's True remains.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("giftCertRedemption")>  _
        Public Property giftCertRedemption() As GiftCertRedemption()
            Get
                Return Me.giftCertRedemptionField
            End Get
            Set (ByVal value() As GiftCertRedemption)
                ' Stores the given array reference as it is. A zero-length array and Nothing both
                ' produce no giftCertRedemption elements.
                Me.giftCertRedemptionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                ' Written as an XML attribute rather than an element, and only when it differs
                ' from the default. replaceAll = True produces no attribute text at all.
                Return Me.replaceAllField
            End Get
            Set (ByVal value As Boolean)
                ' Setting False makes the attribute appear as replaceAll="false"; this class does
                ' nothing else with the value.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class GiftCertRedemption
        Inherits Object
        
        ''' <summary>
        ''' One redemption entry, serialized in the common platform namespace. authCode is a
        ''' reference, so Nothing leaves it out and it has no flag.
        ''' </summary>
        Private authCodeField As RecordRef
        
        ''' <summary>
        ''' authCodeApplied, authCodeAmtRemaining and giftCertAvailable are separate Doubles;
        ''' nothing here keeps applied plus remaining equal to any total.
        ''' </summary>
        Private authCodeAppliedField As Double
        
        ''' <summary>
        ''' Starts False, so authCodeApplied is not sent until a caller sets this True.
        ''' </summary>
        Private authCodeAppliedFieldSpecified As Boolean
        
        Private authCodeAmtRemainingField As Double
        
        Private authCodeAmtRemainingFieldSpecified As Boolean
        
        Private giftCertAvailableField As Double
        
        Private giftCertAvailableFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property authCode() As RecordRef
            Get
                Return Me.authCodeField
            End Get
            Set (ByVal value As RecordRef)
                ' Stores the given instance without copying it; changes made to that object later
                ' are seen at serialization.
                Me.authCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property authCodeApplied() As Double
            Get
                Return Me.authCodeAppliedField
            End Get
            Set (ByVal value As Double)
                ' For example, authCodeApplied = 25 and authCodeAmtRemaining = 75 are stored as
                ' given, and neither setter updates the other.
                Me.authCodeAppliedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property authCodeAppliedSpecified() As Boolean
            Get
                Return Me.authCodeAppliedFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.authCodeAppliedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property authCodeAmtRemaining() As Double
            Get
                Return Me.authCodeAmtRemainingField
            End Get
            Set (ByVal value As Double)
                ' Negative values are accepted and sent as set; no bounds are checked.
                Me.authCodeAmtRemainingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property authCodeAmtRemainingSpecified() As Boolean
            Get
                Return Me.authCodeAmtRemainingFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Each amount is sent only when its own flag is True, so a message can carry
                ' authCodeApplied while leaving authCodeAmtRemaining out.
                Me.authCodeAmtRemainingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property giftCertAvailable() As Double
            Get
                Return Me.giftCertAvailableField
            End Get
            Set (ByVal value As Double)
                ' giftCertAvailable is not computed from the other two amounts.
                Me.giftCertAvailableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property giftCertAvailableSpecified() As Boolean
            Get
                Return Me.giftCertAvailableFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' After reading a message, a False flag here means giftCertAvailable was absent,
                ' not that the value is 0.
                Me.giftCertAvailableFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashSaleExpCostList
        Inherits Object
        
        ''' <summary>
        ''' Has the same shape as the gift certificate list but uses the sales namespace. Each
        ''' CashSaleExpCost is written as a repeated expCost element, with no wrapper.
        ''' </summary>
        Private expCostField() As CashSaleExpCost
        
        ''' <summary>
        ''' Matches DefaultValue(True), so only a False value is written as the replaceAll
        ''' attribute.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("expCost")>  _
        Public Property expCost() As CashSaleExpCost()
            Get
                Return Me.expCostField
            End Get
            Set (ByVal value() As CashSaleExpCost)
                ' Holds the caller's array itself, so replacing an entry in that array after
                ' assignment changes what will be serialized.
                Me.expCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set (ByVal value As Boolean)
                ' Has no effect on the expCost entries inside this object; it only controls the
                ' attribute that is written.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashSaleExpCost
        Inherits Object
        
        ''' <summary>
        ''' An expense-cost line. It shares many member names with the item-cost line, but adds
        ''' employeeDisp, categoryDisp, originalAmount and taxableDisp, and has no item, quantity,
        ''' cost or options members. Its element set comes from this class alone.
        ''' </summary>
        Private applyField As Boolean
        
        ''' <summary>
        ''' Like the other flags, this starts False, so apply is not sent until a caller or the
        ''' deserializer sets it.
        ''' </summary>
        Private applyFieldSpecified As Boolean
        
        Private docField As Long
        
        Private docFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' Sits right after line here, as in the item-cost class. In the time class it comes later,
        ''' so each class's member order should be kept as written.
        ''' </summary>
        Private taxDetailsReferenceField As String
        
        Private billedDateField As Date
        
        Private billedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' jobDisp, employeeDisp and categoryDisp are free text with no link between them and no
        ''' checks.
        ''' </summary>
        Private jobDispField As String
        
        Private employeeDispField As String
        
        Private categoryDispField As String
        
        Private memoField As String
        
        Private departmentField As String
        
        Private classField As String
        
        Private locationField As String
        
        ''' <summary>
        ''' originalAmount and amount are both stored as given; no code here computes one from the
        ''' other or compares them.
        ''' </summary>
        Private originalAmountField As Double
        
        ''' <summary>
        ''' Without this flag set True, originalAmount never reaches the XML.
        ''' </summary>
        Private originalAmountFieldSpecified As Boolean
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        Private taxAmountField As Double
        
        Private taxAmountFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String rather than a Boolean, so its text is passed through without interpretation and
        ''' has no Specified flag.
        ''' </summary>
        Private taxableDispField As String
        
        Private revRecScheduleField As RecordRef
        
        Private revRecStartDateField As Date
        
        Private revRecStartDateFieldSpecified As Boolean
        
        Private revRecEndDateField As Date
        
        Private revRecEndDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds only what was assigned; it is not recomputed when amount or tax1Amt change.
        ''' </summary>
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        Private tax1AmtField As Double
        
        Private tax1AmtFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored by reference; no code here clears taxRate1 or taxRate2 when it changes.
        ''' </summary>
        Private taxCodeField As RecordRef
        
        Private taxRate1Field As Double
        
        Private taxRate1FieldSpecified As Boolean
        
        Private taxRate2Field As Double
        
        Private taxRate2FieldSpecified As Boolean
        
        '''<remarks/>
        Public Property apply() As Boolean
            Get
                Return Me.applyField
            End Get
            Set (ByVal value As Boolean)
                Me.applyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applySpecified() As Boolean
            Get
                Return Me.applyFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' As in the item-cost line, this flag and apply are set separately. Deserializing
                ' a message that contains apply sets both.
                Me.applyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property doc() As Long
            Get
                Return Me.docField
            End Get
            Set (ByVal value As Long)
                ' A Long keeps values beyond the Integer range without overflow; 0 is still sent
                ' only when docSpecified is True.
                Me.docField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property docSpecified() As Boolean
            Get
                Return Me.docFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.docFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set (ByVal value As Long)
                Me.lineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' On input, a False flag means no line element arrived and lineField holds its
                ' default of 0.
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxDetailsReference() As String
            Get
                Return Me.taxDetailsReferenceField
            End Get
            Set (ByVal value As String)
                Me.taxDetailsReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billedDate() As Date
            Get
                Return Me.billedDateField
            End Get
            Set (ByVal value As Date)
                ' The stored Date's Kind is kept, which decides the zone text written for
                ' billedDate.
                Me.billedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property billedDateSpecified() As Boolean
            Get
                Return Me.billedDateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.billedDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobDisp() As String
            Get
                Return Me.jobDispField
            End Get
            Set (ByVal value As String)
                Me.jobDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property employeeDisp() As String
            Get
                Return Me.employeeDispField
            End Get
            Set (ByVal value As String)
                ' employeeDisp is free text here; nothing links it to jobDisp or checks either
                ' one.
                Me.employeeDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property categoryDisp() As String
            Get
                Return Me.categoryDispField
            End Get
            Set (ByVal value As String)
                ' Stored without any check against a category list.
                Me.categoryDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set (ByVal value As String)
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As String
            Get
                Return Me.departmentField
            End Get
            Set (ByVal value As String)
                Me.departmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [class]() As String
            Get
                Return Me.classField
            End Get
            Set (ByVal value As String)
                ' The brackets around class escape the keyword; the element is still named class.
                Me.classField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set (ByVal value As String)
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property originalAmount() As Double
            Get
                Return Me.originalAmountField
            End Get
            Set (ByVal value As Double)
                ' Setting originalAmount = 50 leaves amount unchanged, and each one reaches the
                ' XML only when its own flag is True.
                Me.originalAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property originalAmountSpecified() As Boolean
            Get
                Return Me.originalAmountFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.originalAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set (ByVal value As Double)
                ' amount is independent of originalAmount and taxAmount; for example, amount = 40
                ' with taxAmount = 3.2 is stored without any sum being formed.
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' With amount = 40 and this flag False, no amount element is sent.
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxAmount() As Double
            Get
                Return Me.taxAmountField
            End Get
            Set (ByVal value As Double)
                ' Negative values are accepted as set.
                Me.taxAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxAmountSpecified() As Boolean
            Get
                Return Me.taxAmountFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.taxAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxableDisp() As String
            Get
                Return Me.taxableDispField
            End Get
            Set (ByVal value As String)
                ' Assigning Nothing leaves taxableDisp out, while an empty string sends an empty
                ' element.
                Me.taxableDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecSchedule() As RecordRef
            Get
                Return Me.revRecScheduleField
            End Get
            Set (ByVal value As RecordRef)
                ' Nothing leaves the element out; the start and end dates keep their own values
                ' and flags.
                Me.revRecScheduleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecStartDate() As Date
            Get
                Return Me.revRecStartDateField
            End Get
            Set (ByVal value As Date)
                Me.revRecStartDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecStartDateSpecified() As Boolean
            Get
                Return Me.revRecStartDateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Turning this on without a start date sends Date.MinValue.
                Me.revRecStartDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecEndDate() As Date
            Get
                Return Me.revRecEndDateField
            End Get
            Set (ByVal value As Date)
                Me.revRecEndDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecEndDateSpecified() As Boolean
            Get
                Return Me.revRecEndDateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' The end date is sent only with this flag True, whatever the start date's flag
                ' says.
                Me.revRecEndDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set (ByVal value As Double)
                ' No link to amount is kept; grossAmt holds only what was set.
                Me.grossAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grossAmtSpecified() As Boolean
            Get
                Return Me.grossAmtFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.grossAmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tax1Amt() As Double
            Get
                Return Me.tax1AmtField
            End Get
            Set (ByVal value As Double)
                ' tax1Amt and taxAmount are not kept equal.
                Me.tax1AmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax1AmtSpecified() As Boolean
            Get
                Return Me.tax1AmtFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.tax1AmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set (ByVal value As RecordRef)
                Me.taxCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRate1() As Double
            Get
                Return Me.taxRate1Field
            End Get
            Set (ByVal value As Double)
                ' The rate is stored as given; no scaling is done here.
                Me.taxRate1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate1Specified() As Boolean
            Get
                Return Me.taxRate1FieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.taxRate1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRate2() As Double
            Get
                Return Me.taxRate2Field
            End Get
            Set (ByVal value As Double)
                Me.taxRate2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate2Specified() As Boolean
            Get
                Return Me.taxRate2FieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' This is the last flag in the class. As with each pair, serialization writes
                ' taxRate2 only when this is True.
                Me.taxRate2FieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashSaleTimeList
        Inherits Object
        
        ''' <summary>
        ''' Each CashSaleTime is written as a repeated time element with no wrapper. Nothing or an
        ''' empty array writes none.
        ''' </summary>
        Private timeField() As CashSaleTime
        
        ''' <summary>
        ''' True here matches DefaultValue(True), so only a False value is emitted as the replaceAll
        ''' attribute.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("time")>  _
        Public Property time() As CashSaleTime()
            Get
                Return Me.timeField
            End Get
            Set (ByVal value() As CashSaleTime)
                ' Stores the array reference without copying it; later edits to that array's
                ' entries are serialized.
                Me.timeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set (ByVal value As Boolean)
                ' Read back as True when an incoming message has no replaceAll attribute, because
                ' the initializer has already set it.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashSaleTime
        Inherits Object
        
        ''' <summary>
        ''' A time-entry line. Compared with the item-cost line it adds employeeDisp and rate, and
        ''' it places memo and taxDetailsReference later in its member order.
        ''' </summary>
        Private applyField As Boolean
        
        Private applyFieldSpecified As Boolean
        
        Private docField As Long
        
        Private docFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to Date.MinValue and is sent only when billedDateFieldSpecified is True.
        ''' </summary>
        Private billedDateField As Date
        
        Private billedDateFieldSpecified As Boolean
        
        Private employeeDispField As String
        
        Private itemDispField As String
        
        Private jobDispField As String
        
        Private departmentField As String
        
        Private classField As String
        
        Private locationField As String
        
        ''' <summary>
        ''' quantity is a string while rate and amount are Doubles, so no product of quantity and
        ''' rate is formed here; amount holds only what was set.
        ''' </summary>
        Private quantityField As String
        
        ''' <summary>
        ''' rate has its own flag, so rate = 0 is sent only when rateFieldSpecified is True.
        ''' </summary>
        Private rateField As Double
        
        Private rateFieldSpecified As Boolean
        
        Private unitDispField As String
        
        Private amountField As Double
        
        Private amountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Declared between amount and taxAmount, unlike its position in the other line classes.
        ''' </summary>
        Private memoField As String
        
        Private taxAmountField As Double
        
        Private taxAmountFieldSpecified As Boolean
        
        Private revRecScheduleField As RecordRef
        
        Private revRecStartDateField As Date
        
        Private revRecStartDateFieldSpecified As Boolean
        
        Private revRecEndDateField As Date
        
        Private revRecEndDateFieldSpecified As Boolean
        
        Private grossAmtField As Double
        
        Private grossAmtFieldSpecified As Boolean
        
        ''' <summary>
        ''' Declared after grossAmt here, unlike in the item-cost and expense-cost classes. Keep
        ''' this position when editing, since element order follows the declared member order.
        ''' </summary>
        Private taxDetailsReferenceField As String
        
        Private tax1AmtField As Double
        
        Private tax1AmtFieldSpecified As Boolean
        
        Private taxCodeField As RecordRef
        
        Private taxRate1Field As Double
        
        Private taxRate1FieldSpecified As Boolean
        
        Private taxRate2Field As Double
        
        Private taxRate2FieldSpecified As Boolean
        
        '''<remarks/>
        Public Property apply() As Boolean
            Get
                Return Me.applyField
            End Get
            Set (ByVal value As Boolean)
                Me.applyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applySpecified() As Boolean
            Get
                Return Me.applyFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Must be set True for apply to appear in the message, even when apply is True.
                Me.applyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property doc() As Long
            Get
                Return Me.docField
            End Get
            Set (ByVal value As Long)
                ' For example, doc = 1200 with docSpecified False is still dropped from the XML.
                Me.docField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property docSpecified() As Boolean
            Get
                Return Me.docFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.docFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set (ByVal value As Long)
                Me.lineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.lineFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billedDate() As Date
            Get
                Return Me.billedDateField
            End Get
            Set (ByVal value As Date)
                Me.billedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property billedDateSpecified() As Boolean
            Get
                Return Me.billedDateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.billedDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property employeeDisp() As String
            Get
                Return Me.employeeDispField
            End Get
            Set (ByVal value As String)
                ' Stored as given; nothing links employeeDisp to itemDisp or jobDisp.
                Me.employeeDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemDisp() As String
            Get
                Return Me.itemDispField
            End Get
            Set (ByVal value As String)
                Me.itemDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobDisp() As String
            Get
                Return Me.jobDispField
            End Get
            Set (ByVal value As String)
                Me.jobDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As String
            Get
                Return Me.departmentField
            End Get
            Set (ByVal value As String)
                Me.departmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [class]() As String
            Get
                Return Me.classField
            End Get
            Set (ByVal value As String)
                ' Escaped with brackets because Class is a keyword; the element is named class.
                Me.classField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set (ByVal value As String)
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set (ByVal value As String)
                ' Unlike rate, quantity has no flag: Nothing omits it and "" sends an empty
                ' element.
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property rate() As Double
            Get
                Return Me.rateField
            End Get
            Set (ByVal value As Double)
                ' For example, rate = 75.5, quantity "2" and amount = 151 are three independent
                ' values, and changing rate later leaves amount at 151.
                Me.rateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rateSpecified() As Boolean
            Get
                Return Me.rateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Left False, rate is omitted even when it holds a nonzero value.
                Me.rateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unitDisp() As String
            Get
                Return Me.unitDispField
            End Get
            Set (ByVal value As String)
                Me.unitDispField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amount() As Double
            Get
                Return Me.amountField
            End Get
            Set (ByVal value As Double)
                ' amount is not recalculated from rate or quantity.
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set (ByVal value As String)
                ' memo sits between amount and taxAmount in this class, so moving the property
                ' changes where memo appears among the elements.
                Me.memoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxAmount() As Double
            Get
                Return Me.taxAmountField
            End Get
            Set (ByVal value As Double)
                Me.taxAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxAmountSpecified() As Boolean
            Get
                Return Me.taxAmountFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.taxAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecSchedule() As RecordRef
            Get
                Return Me.revRecScheduleField
            End Get
            Set (ByVal value As RecordRef)
                ' Stored by reference; Nothing omits the element.
                Me.revRecScheduleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecStartDate() As Date
            Get
                Return Me.revRecStartDateField
            End Get
            Set (ByVal value As Date)
                Me.revRecStartDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecStartDateSpecified() As Boolean
            Get
                Return Me.revRecStartDateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Enabling this without a start date sends Date.MinValue.
                Me.revRecStartDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revRecEndDate() As Date
            Get
                Return Me.revRecEndDateField
            End Get
            Set (ByVal value As Date)
                Me.revRecEndDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property revRecEndDateSpecified() As Boolean
            Get
                Return Me.revRecEndDateFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' Independent of the start-date flag; either date can be sent alone.
                Me.revRecEndDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property grossAmt() As Double
            Get
                Return Me.grossAmtField
            End Get
            Set (ByVal value As Double)
                Me.grossAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grossAmtSpecified() As Boolean
            Get
                Return Me.grossAmtFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.grossAmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxDetailsReference() As String
            Get
                Return Me.taxDetailsReferenceField
            End Get
            Set (ByVal value As String)
                ' Nothing omits this element, with no flag involved.
                Me.taxDetailsReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tax1Amt() As Double
            Get
                Return Me.tax1AmtField
            End Get
            Set (ByVal value As Double)
                Me.tax1AmtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tax1AmtSpecified() As Boolean
            Get
                Return Me.tax1AmtFieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.tax1AmtFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxCode() As RecordRef
            Get
                Return Me.taxCodeField
            End Get
            Set (ByVal value As RecordRef)
                ' Changing taxCode does not reset taxRate1, taxRate2 or their flags.
                Me.taxCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRate1() As Double
            Get
                Return Me.taxRate1Field
            End Get
            Set (ByVal value As Double)
                Me.taxRate1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate1Specified() As Boolean
            Get
                Return Me.taxRate1FieldSpecified
            End Get
            Set (ByVal value As Boolean)
                Me.taxRate1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRate2() As Double
            Get
                Return Me.taxRate2Field
            End Get
            Set (ByVal value As Double)
                Me.taxRate2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxRate2Specified() As Boolean
            Get
                Return Me.taxRate2FieldSpecified
            End Get
            Set (ByVal value As Boolean)
                ' taxRate2 reaches the XML only while this flag is True.
                Me.taxRate2FieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class CashSaleShipGroupList
        Inherits Object
        
        ''' <summary>
        ''' Holds TransactionShipGroup entries, each written as a repeated shipGroup element in the
        ''' sales namespace, with no wrapper.
        ''' </summary>
        Private shipGroupField() As TransactionShipGroup
        
        ''' <summary>
        ''' Matches DefaultValue(True), so a new list omits the replaceAll attribute.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("shipGroup")>  _
        Public Property shipGroup() As TransactionShipGroup()
            Get
                Return Me.shipGroupField
            End Get
            Set (ByVal value() As TransactionShipGroup)
                ' Stores the caller's array without copying it. Nothing and a zero-length array
                ' both serialize with no shipGroup elements.
                Me.shipGroupField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set (ByVal value As Boolean)
                ' Setting False emits replaceAll="false"; True is treated as the default and left
                ' out.
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
End Namespace
