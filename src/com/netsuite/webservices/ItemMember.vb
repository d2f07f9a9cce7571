' Holds one member line of an item group's member list: the referenced item and unit, quantities,
' yield, tax details, VSOE settings, effective and obsolete dates and revisions, a line number and
' a member key. Each property passes through to its field, with no checks or derived values. Each
' value-typed member (Doubles, Booleans, dates, the Long, and the itemSource, vsoeDeferral and
' vsoePermitDiscount types) has a Specified flag that XmlSerializer checks before writing it,
' while references and strings are skipped while Nothing.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' Has no base class; rows are carried inside ItemMemberList and serialized in the lists
    ''' namespace.
    ''' </summary>
    <Serializable(), _
     DebuggerStepThrough(), _
     GeneratedCode("System.Xml", "4.8.4084.0"), _
     DesignerCategory("code"), _
     XmlType(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Class ItemMember
        ''' <summary>
        ''' memberDescr is a string, so a value of Nothing alone keeps it out of the XML.
        ''' </summary>
        Private memberDescrField As String
        ''' <summary>
        ''' componentYield and bomQuantity are Doubles, and 0.0 is a valid value, so only their
        ''' flags show whether one was set.
        ''' </summary>
        Private componentYieldField As Double
        Private componentYieldFieldSpecified As Boolean
        Private bomQuantityField As Double
        Private bomQuantityFieldSpecified As Boolean
        ''' <summary>
        ''' itemSource is value-typed, so even its default value is not written unless
        ''' itemSourceFieldSpecified is set.
        ''' </summary>
        Private itemSourceField As ItemSource
        Private itemSourceFieldSpecified As Boolean
        ''' <summary>
        ''' For example, quantity = 2.5 with quantitySpecified True writes a quantity element of
        ''' 2.5; leaving the flag False writes none, even though the field still holds 2.5.
        ''' </summary>
        Private quantityField As Double
        Private quantityFieldSpecified As Boolean
        ''' <summary>
        ''' Unit reference for this line, omitted while Nothing.
        ''' </summary>
        Private memberUnitField As RecordRef
        ''' <summary>
        ''' vsoeDeferral, vsoePermitDiscount and vsoeDelivered each pair with their own flag;
        ''' setting one flag has no effect on the others.
        ''' </summary>
        Private vsoeDeferralField As VsoeDeferral
        Private vsoeDeferralFieldSpecified As Boolean
        Private vsoePermitDiscountField As VsoePermitDiscount
        Private vsoePermitDiscountFieldSpecified As Boolean
        Private vsoeDeliveredField As Boolean
        Private vsoeDeliveredFieldSpecified As Boolean
        ''' <summary>
        ''' taxSchedule is a reference, taxcode a plain string, and taxrate a Double with a flag;
        ''' the three are stored independently, and none is derived from another.
        ''' </summary>
        Private taxScheduleField As RecordRef
        Private taxcodeField As String
        ''' <summary>
        ''' Reference to the member item itself; a value of Nothing drops the element.
        ''' </summary>
        Private itemField As RecordRef
        Private taxrateField As Double
        Private taxrateFieldSpecified As Boolean
        ''' <summary>
        ''' effectiveDate and obsoleteDate need their flags, while effectiveRevision and
        ''' obsoleteRevision are references and need none; each of the four is set and sent on its
        ''' own.
        ''' </summary>
        Private effectiveDateField As Date
        Private effectiveDateFieldSpecified As Boolean
        Private obsoleteDateField As Date
        Private obsoleteDateFieldSpecified As Boolean
        Private effectiveRevisionField As RecordRef
        Private obsoleteRevisionField As RecordRef
        ''' <summary>
        ''' lineNumber is a Long with its own flag, so a value of 0 is sent only if
        ''' lineNumberSpecified is True.
        ''' </summary>
        Private lineNumberField As Long
        Private lineNumberFieldSpecified As Boolean
        Private memberKeyField As String
        Public Property memberDescr() As String
            Get
                Return Me.memberDescrField
            End Get
            Set(ByVal value As String)
                Me.memberDescrField = value
            End Set
        End Property
        Public Property componentYield() As Double
            Get
                Return Me.componentYieldField
            End Get
            Set(ByVal value As Double)
                Me.componentYieldField = value
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore stops the flag from being written; XmlSerializer sets it True when it reads a
        ''' componentYield element, so the flag survives a round trip.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property componentYieldSpecified() As Boolean
            Get
                Return Me.componentYieldFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.componentYieldFieldSpecified = value
            End Set
        End Property
        Public Property bomQuantity() As Double
            Get
                Return Me.bomQuantityField
            End Get
            Set(ByVal value As Double)
                Me.bomQuantityField = value
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property bomQuantitySpecified() As Boolean
            Get
                Return Me.bomQuantityFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.bomQuantityFieldSpecified = value
            End Set
        End Property
        Public Property itemSource() As ItemSource
            Get
                Return Me.itemSourceField
            End Get
            Set(ByVal value As ItemSource)
                Me.itemSourceField = value
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property itemSourceSpecified() As Boolean
            Get
                Return Me.itemSourceFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.itemSourceFieldSpecified = value
            End Set
        End Property
        Public Property quantity() As Double
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As Double)
                Me.quantityField = value
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property quantitySpecified() As Boolean
            Get
                Return Me.quantityFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.quantityFieldSpecified = value
            End Set
        End Property
        Public Property memberUnit() As RecordRef
            Get
                Return Me.memberUnitField
            End Get
            Set(ByVal value As RecordRef)
                Me.memberUnitField = value
            End Set
        End Property
        Public Property vsoeDeferral() As VsoeDeferral
            Get
                Return Me.vsoeDeferralField
            End Get
            Set(ByVal value As VsoeDeferral)
                Me.vsoeDeferralField = value
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property vsoeDeferralSpecified() As Boolean
            Get
                Return Me.vsoeDeferralFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.vsoeDeferralFieldSpecified = value
            End Set
        End Property
        Public Property vsoePermitDiscount() As VsoePermitDiscount
            Get
                Return Me.vsoePermitDiscountField
            End Get
            Set(ByVal value As VsoePermitDiscount)
                Me.vsoePermitDiscountField = value
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property vsoePermitDiscountSpecified() As Boolean
            Get
                Return Me.vsoePermitDiscountFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.vsoePermitDiscountFieldSpecified = value
            End Set
        End Property
        Public Property vsoeDelivered() As Boolean
            Get
                Return Me.vsoeDeliveredField
            End Get
            Set(ByVal value As Boolean)
                Me.vsoeDeliveredField = value
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property vsoeDeliveredSpecified() As Boolean
            Get
                Return Me.vsoeDeliveredFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.vsoeDeliveredFieldSpecified = value
            End Set
        End Property
        Public Property taxSchedule() As RecordRef
            Get
                Return Me.taxScheduleField
            End Get
            Set(ByVal value As RecordRef)
                Me.taxScheduleField = value
            End Set
        End Property
        Public Property taxcode() As String
            Get
                Return Me.taxcodeField
            End Get
            Set(ByVal value As String)
                Me.taxcodeField = value
            End Set
        End Property
        Public Property item() As RecordRef
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As RecordRef)
                Me.itemField = value
            End Set
        End Property
        Public Property taxrate() As Double
            Get
                Return Me.taxrateField
            End Get
            Set(ByVal value As Double)
                Me.taxrateField = value
            End Set
        End Property
        ''' <summary>
        ''' For example, taxrate = 0.08 with this left False sends no taxrate element.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property taxrateSpecified() As Boolean
            Get
                Return Me.taxrateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.taxrateFieldSpecified = value
            End Set
        End Property
        Public Property effectiveDate() As Date
            Get
                Return Me.effectiveDateField
            End Get
            Set(ByVal value As Date)
                Me.effectiveDateField = value
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property effectiveDateSpecified() As Boolean
            Get
                Return Me.effectiveDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.effectiveDateFieldSpecified = value
            End Set
        End Property
        Public Property obsoleteDate() As Date
            Get
                Return Me.obsoleteDateField
            End Get
            Set(ByVal value As Date)
                Me.obsoleteDateField = value
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property obsoleteDateSpecified() As Boolean
            Get
                Return Me.obsoleteDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.obsoleteDateFieldSpecified = value
            End Set
        End Property
        Public Property effectiveRevision() As RecordRef
            Get
                Return Me.effectiveRevisionField
            End Get
            Set(ByVal value As RecordRef)
                Me.effectiveRevisionField = value
            End Set
        End Property
        Public Property obsoleteRevision() As RecordRef
            Get
                Return Me.obsoleteRevisionField
            End Get
            Set(ByVal value As RecordRef)
                Me.obsoleteRevisionField = value
            End Set
        End Property
        Public Property lineNumber() As Long
            Get
                Return Me.lineNumberField
            End Get
            Set(ByVal value As Long)
                Me.lineNumberField = value
            End Set
        End Property
        ''' <summary>
        ''' Governs lineNumber the same way; on reading, it becomes True only when a lineNumber
        ''' element was present.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property lineNumberSpecified() As Boolean
            Get
                Return Me.lineNumberFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.lineNumberFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' String key of this member line, written only when it is not Nothing.
        ''' </summary>
        Public Property memberKey() As String
            Get
                Return Me.memberKeyField
            End Get
            Set(ByVal value As String)
                Me.memberKeyField = value
            End Set
        End Property
    End Class

End Namespace
