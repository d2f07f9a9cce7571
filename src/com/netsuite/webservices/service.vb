' Declares XML-serializable data holders for fulfillment packages and items: four list classes and
' two package record classes. The list classes each pair an array of records with a replaceAll
' flag. The package records carry shipping details as plain stored fields. None of the classes
' does any work itself; XmlSerializer reads and writes them, turning each property into an element
' or attribute in the transactions namespace named on each class. Value-typed members are paired
' with a Specified flag that the serializer checks, so a caller must set both the value and its
' flag for it to be written. Strings and arrays are left out simply by leaving them Nothing.
Namespace com.netsuite.webservices

    ''' <summary>
    ''' Wraps an ItemFulfillmentPackage array together with the replaceAll flag. The same two-member
    ''' shape repeats in the Ups, Usps, FedEx and item list classes below, so a change to how one
    ''' list serializes usually needs making in all five.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillmentPackageList

        ''' <summary>
        ''' Holds Nothing until assigned, and the serializer writes no package elements while it is
        ''' Nothing. On reading, it is filled from the package elements found under the list's
        ''' element.
        ''' </summary>
        Private packageField() As ItemFulfillmentPackage

        ''' <summary>
        ''' Starts True, so both a fresh instance and one read from XML without a replaceAll
        ''' attribute report True. This initializer must stay equal to the DefaultValue(True) on the
        ''' property, or an omitted attribute would read back differently from what was written.
        ''' </summary>
        Private replaceAllField As Boolean = True

        ''' <summary>
        ''' XmlElement on an array property, rather than XmlArray, makes each entry a sibling
        ''' package element directly under the list's element, with no wrapper. Renaming "package"
        ''' here changes the element name that is read and written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("package")>  _
        Public Property [package]() As ItemFulfillmentPackage()
            Get
                ' Returns the stored array itself, not a copy, so changes made to its entries
                ' through the returned reference change this list.
                Return Me.packageField
            End Get
            Set
                ' Stores the caller's array reference as is, with no null or length check. Nothing
                ' and a zero-length array are both accepted, and both produce no package elements.
                Me.packageField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an XML attribute. Because of DefaultValue(True), the serializer leaves it out
        ''' whenever it is True, so setting False is the only way replaceAll="false" appears in the
        ''' output.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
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
    ''' Same shape as ItemFulfillmentPackageList, but the entries are ItemFulfillmentPackageUps
    ''' records, each written as a repeated packageUps element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillmentPackageUpsList

        ''' <summary>
        ''' Shared with callers by reference through packageUps; Nothing and an empty array both
        ''' write no packageUps elements.
        ''' </summary>
        Private packageUpsField() As ItemFulfillmentPackageUps

        ''' <summary>
        ''' Example: a list read from XML that holds only packageUps elements has replaceAll True,
        ''' and writing it back emits no replaceAll attribute at all.
        ''' </summary>
        Private replaceAllField As Boolean = True

        ''' <summary>
        ''' The element name given here, not the property name, controls each array entry's tag. The
        ''' two happen to match, but only this string matters to the serializer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("packageUps")>  _
        Public Property packageUps() As ItemFulfillmentPackageUps()
            Get
                Return Me.packageUpsField
            End Get
            Set
                Me.packageUpsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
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
    ''' One package record for ItemFulfillmentPackageUpsList. Each Double, Long, Boolean or typed
    ''' member has a Specified companion, and the strings have none. Properties only store and
    ''' return values: no range checks, unit conversions or cross-field rules are applied, so for
    ''' example useCodUps and codAmountUps are set independently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillmentPackageUps

        ''' <summary>
        ''' A Double has no empty state, so whether this weight is sent depends only on
        ''' packageWeightUpsFieldSpecified, not on the value being zero.
        ''' </summary>
        Private packageWeightUpsField As Double

        ''' <summary>
        ''' Read by the serializer through packageWeightUpsSpecified. False, the default, omits
        ''' packageWeightUps; deserializing sets it True when that element is present.
        ''' </summary>
        Private packageWeightUpsFieldSpecified As Boolean

        ''' <summary>
        ''' Strings need no Specified flag: Nothing leaves the element out, while an empty string
        ''' still writes an empty element.
        ''' </summary>
        Private packageDescrUpsField As String

        Private packageTrackingNumberUpsField As String

        ''' <summary>
        ''' Paired with packagingUpsFieldSpecified. A value assigned here without setting that flag
        ''' is dropped on output, whatever the value is.
        ''' </summary>
        Private packagingUpsField As ItemFulfillmentPackageUpsPackagingUps

        Private packagingUpsFieldSpecified As Boolean

        ''' <summary>
        ''' A False here and an absent element can be told apart only through
        ''' useInsuredValueUpsFieldSpecified. With the flag set, False is written explicitly.
        ''' </summary>
        Private useInsuredValueUpsField As Boolean

        Private useInsuredValueUpsFieldSpecified As Boolean

        ''' <summary>
        ''' Kept apart from useInsuredValueUpsField. This class does not make one depend on the
        ''' other, so an insured value can be sent with the Boolean left unflagged.
        ''' </summary>
        Private insuredValueUpsField As Double

        Private insuredValueUpsFieldSpecified As Boolean

        Private reference1UpsField As String

        Private reference2UpsField As String

        ''' <summary>
        ''' Length, width and height each have their own flag, so a record can carry one dimension
        ''' without the others.
        ''' </summary>
        Private packageLengthUpsField As Long

        Private packageLengthUpsFieldSpecified As Boolean

        Private packageWidthUpsField As Long

        Private packageWidthUpsFieldSpecified As Boolean

        Private packageHeightUpsField As Long

        Private packageHeightUpsFieldSpecified As Boolean

        Private additionalHandlingUpsField As Boolean

        Private additionalHandlingUpsFieldSpecified As Boolean

        ''' <summary>
        ''' Only stored here; setting this does not flag or require codAmountUpsField or
        ''' codMethodUpsField.
        ''' </summary>
        Private useCodUpsField As Boolean

        Private useCodUpsFieldSpecified As Boolean

        ''' <summary>
        ''' Example: codAmountUps = 25.0 with codAmountUpsSpecified False writes nothing for it.
        ''' Only after the flag is set True does a codAmountUps element holding 25 appear.
        ''' </summary>
        Private codAmountUpsField As Double

        Private codAmountUpsFieldSpecified As Boolean

        Private codMethodUpsField As ItemFulfillmentPackageUpsCodMethodUps

        Private codMethodUpsFieldSpecified As Boolean

        Private deliveryConfUpsField As ItemFulfillmentPackageUpsDeliveryConfUps

        Private deliveryConfUpsFieldSpecified As Boolean

        ''' <summary>
        ''' There is no XmlElement attribute, so the element name is the property name. Renaming
        ''' this property changes the XML it reads and writes.
        ''' </summary>
        Public Property packageWeightUps() As Double
            Get
                Return Me.packageWeightUpsField
            End Get
            Set
                Me.packageWeightUpsField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore stops this flag from becoming its own element. The serializer still finds it
        ''' through the name-plus-Specified pattern and uses it to decide whether packageWeightUps
        ''' is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packageWeightUpsSpecified() As Boolean
            Get
                Return Me.packageWeightUpsFieldSpecified
            End Get
            Set
                ' Assigning packageWeightUps does not set this flag. Callers must set both, or the
                ' weight is silently left out.
                Me.packageWeightUpsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written whenever it is not Nothing; the string is stored exactly as given.
        ''' </summary>
        Public Property packageDescrUps() As String
            Get
                Return Me.packageDescrUpsField
            End Get
            Set
                Me.packageDescrUpsField = value
            End Set
        End Property

        ''' <summary>
        ''' No trimming or format check is made, so whatever text is assigned is what gets
        ''' serialized.
        ''' </summary>
        Public Property packageTrackingNumberUps() As String
            Get
                Return Me.packageTrackingNumberUpsField
            End Get
            Set
                Me.packageTrackingNumberUpsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written through its type's own XML mapping, and only when packagingUpsSpecified is True.
        ''' </summary>
        Public Property packagingUps() As ItemFulfillmentPackageUpsPackagingUps
            Get
                Return Me.packagingUpsField
            End Get
            Set
                Me.packagingUpsField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: a fresh instance has packagingUps at its type's default value and this flag
        ''' False, so no packagingUps element appears until the flag is set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packagingUpsSpecified() As Boolean
            Get
                Return Me.packagingUpsFieldSpecified
            End Get
            Set
                Me.packagingUpsFieldSpecified = value
            End Set
        End Property

        Public Property useInsuredValueUps() As Boolean
            Get
                Return Me.useInsuredValueUpsField
            End Get
            Set
                Me.useInsuredValueUpsField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this True while useInsuredValueUps is False writes an explicit false element,
        ''' which is not the same as sending nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property useInsuredValueUpsSpecified() As Boolean
            Get
                Return Me.useInsuredValueUpsFieldSpecified
            End Get
            Set
                Me.useInsuredValueUpsFieldSpecified = value
            End Set
        End Property

        Public Property insuredValueUps() As Double
            Get
                Return Me.insuredValueUpsField
            End Get
            Set
                Me.insuredValueUpsField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set alongside insuredValueUps. Setting only the flag writes 0, because that is
        ''' the field's starting value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property insuredValueUpsSpecified() As Boolean
            Get
                Return Me.insuredValueUpsFieldSpecified
            End Get
            Set
                Me.insuredValueUpsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' reference1Ups and reference2Ups are separate, unvalidated strings; each is omitted only
        ''' when it is Nothing.
        ''' </summary>
        Public Property reference1Ups() As String
            Get
                Return Me.reference1UpsField
            End Get
            Set
                Me.reference1UpsField = value
            End Set
        End Property

        Public Property reference2Ups() As String
            Get
                Return Me.reference2UpsField
            End Get
            Set
                Me.reference2UpsField = value
            End Set
        End Property

        ''' <summary>
        ''' The type is Long, so fractional dimensions cannot be held. Assigning a Double from
        ''' Visual Basic rounds it under implicit conversion, or fails to compile with Option Strict
        ''' On.
        ''' </summary>
        Public Property packageLengthUps() As Long
            Get
                Return Me.packageLengthUpsField
            End Get
            Set
                Me.packageLengthUpsField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting only this flag writes the current length: 0 if none was assigned, since Long
        ''' starts at zero.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packageLengthUpsSpecified() As Boolean
            Get
                Return Me.packageLengthUpsFieldSpecified
            End Get
            Set
                Me.packageLengthUpsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of length and height; no check ties the three dimensions together or rejects
        ''' zero or negative sizes.
        ''' </summary>
        Public Property packageWidthUps() As Long
            Get
                Return Me.packageWidthUpsField
            End Get
            Set
                Me.packageWidthUpsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packageWidthUpsSpecified() As Boolean
            Get
                Return Me.packageWidthUpsFieldSpecified
            End Get
            Set
                Me.packageWidthUpsFieldSpecified = value
            End Set
        End Property

        Public Property packageHeightUps() As Long
            Get
                Return Me.packageHeightUpsField
            End Get
            Set
                Me.packageHeightUpsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packageHeightUpsSpecified() As Boolean
            Get
                Return Me.packageHeightUpsFieldSpecified
            End Get
            Set
                Me.packageHeightUpsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The Boolean and its flag work as a pair. True with the flag False sends nothing.
        ''' </summary>
        Public Property additionalHandlingUps() As Boolean
            Get
                Return Me.additionalHandlingUpsField
            End Get
            Set
                Me.additionalHandlingUpsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property additionalHandlingUpsSpecified() As Boolean
            Get
                Return Me.additionalHandlingUpsFieldSpecified
            End Get
            Set
                Me.additionalHandlingUpsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' useCodUps, codAmountUps and codMethodUps each have their own Specified flag. Nothing
        ''' here keeps them consistent, so setting useCodUps True does not flag codAmountUps or
        ''' codMethodUps.
        ''' </summary>
        Public Property useCodUps() As Boolean
            Get
                Return Me.useCodUpsField
            End Get
            Set
                Me.useCodUpsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property useCodUpsSpecified() As Boolean
            Get
                Return Me.useCodUpsFieldSpecified
            End Get
            Set
                Me.useCodUpsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as binary floating point, so an amount such as 19.99 is not held exactly;
        ''' negative or zero values are accepted as given.
        ''' </summary>
        Public Property codAmountUps() As Double
            Get
                Return Me.codAmountUpsField
            End Get
            Set
                Me.codAmountUpsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codAmountUpsSpecified() As Boolean
            Get
                Return Me.codAmountUpsFieldSpecified
            End Get
            Set
                Me.codAmountUpsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Only emitted when codMethodUpsSpecified is True, regardless of useCodUps.
        ''' </summary>
        Public Property codMethodUps() As ItemFulfillmentPackageUpsCodMethodUps
            Get
                Return Me.codMethodUpsField
            End Get
            Set
                Me.codMethodUpsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codMethodUpsSpecified() As Boolean
            Get
                Return Me.codMethodUpsFieldSpecified
            End Get
            Set
                Me.codMethodUpsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Paired with deliveryConfUpsSpecified in the same way as the other typed members.
        ''' </summary>
        Public Property deliveryConfUps() As ItemFulfillmentPackageUpsDeliveryConfUps
            Get
                Return Me.deliveryConfUpsField
            End Get
            Set
                Me.deliveryConfUpsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property deliveryConfUpsSpecified() As Boolean
            Get
                Return Me.deliveryConfUpsFieldSpecified
            End Get
            Set
                Me.deliveryConfUpsFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same shape as ItemFulfillmentPackageList, with ItemFulfillmentPackageUsps entries written as
    ''' repeated packageUsps elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillmentPackageUspsList

        ''' <summary>
        ''' Returned and stored by reference through packageUsps; Nothing and an empty array both
        ''' write no elements.
        ''' </summary>
        Private packageUspsField() As ItemFulfillmentPackageUsps

        ''' <summary>
        ''' Defaults to True, matching the DefaultValue on replaceAll, so only False is ever written
        ''' as an attribute.
        ''' </summary>
        Private replaceAllField As Boolean = True

        ''' <summary>
        ''' Fixes the repeated element name to packageUsps, with no wrapper element around the
        ''' entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("packageUsps")>  _
        Public Property packageUsps() As ItemFulfillmentPackageUsps()
            Get
                Return Me.packageUspsField
            End Get
            Set
                Me.packageUspsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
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
    ''' Same shape again, holding ItemFulfillmentPackageFedEx records written as repeated
    ''' packageFedEx elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillmentPackageFedExList

        ''' <summary>
        ''' Nothing until assigned; entries are shared with callers, not copied.
        ''' </summary>
        Private packageFedExField() As ItemFulfillmentPackageFedEx

        Private replaceAllField As Boolean = True

        ''' <summary>
        ''' Each array entry becomes a packageFedEx element placed directly inside the list's
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("packageFedEx")>  _
        Public Property packageFedEx() As ItemFulfillmentPackageFedEx()
            Get
                Return Me.packageFedExField
            End Get
            Set
                Me.packageFedExField = value
            End Set
        End Property

        ''' <summary>
        ''' The attribute is written only when False, because True equals the declared default.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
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
    ''' Package record for ItemFulfillmentPackageFedExList, following the same value-plus-Specified
    ''' pattern as the Ups record but with more members. It has a single reference string, alcohol,
    ''' lithium and priority-alert settings, and a freight-type and signature group. As with the Ups
    ''' record, no member validates or depends on another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillmentPackageFedEx

        ''' <summary>
        ''' Paired with packageWeightFedExFieldSpecified; an unflagged weight is left out even when
        ''' it is nonzero.
        ''' </summary>
        Private packageWeightFedExField As Double

        Private packageWeightFedExFieldSpecified As Boolean

        ''' <summary>
        ''' Held separately from the package weight. No check keeps dry ice weight at or below
        ''' packageWeightFedExField.
        ''' </summary>
        Private dryIceWeightFedExField As Double

        Private dryIceWeightFedExFieldSpecified As Boolean

        ''' <summary>
        ''' A plain string with no Specified pair; Nothing omits it.
        ''' </summary>
        Private packageTrackingNumberFedExField As String

        Private packagingFedExField As ItemFulfillmentPackageFedExPackagingFedEx

        Private packagingFedExFieldSpecified As Boolean

        ''' <summary>
        ''' A second typed member with its own flag, independent of packagingFedExField.
        ''' </summary>
        Private admPackageTypeFedExField As ItemFulfillmentPackageFedExAdmPackageTypeFedEx

        Private admPackageTypeFedExFieldSpecified As Boolean

        Private isNonStandardContainerFedExField As Boolean

        Private isNonStandardContainerFedExFieldSpecified As Boolean

        ''' <summary>
        ''' isAlcoholFedExField and alcoholRecipientTypeFedExField are not linked. A recipient type
        ''' can be flagged while the alcohol Boolean is unset, and the reverse.
        ''' </summary>
        Private isAlcoholFedExField As Boolean

        Private isAlcoholFedExFieldSpecified As Boolean

        Private alcoholRecipientTypeFedExField As AlcoholRecipientType

        Private alcoholRecipientTypeFedExFieldSpecified As Boolean

        ''' <summary>
        ''' Like the other Booleans, an explicit False is written only when its flag is True.
        ''' </summary>
        Private isNonHazLithiumFedExField As Boolean

        Private isNonHazLithiumFedExFieldSpecified As Boolean

        ''' <summary>
        ''' The insured value and useInsuredValueFedExField each have their own flag and are not
        ''' tied together.
        ''' </summary>
        Private insuredValueFedExField As Double

        Private insuredValueFedExFieldSpecified As Boolean

        Private useInsuredValueFedExField As Boolean

        Private useInsuredValueFedExFieldSpecified As Boolean

        ''' <summary>
        ''' The only reference string on this record; the Ups record has reference1Ups and
        ''' reference2Ups.
        ''' </summary>
        Private reference1FedExField As String

        Private priorityAlertTypeFedExField As ItemFulfillmentPackageFedExPriorityAlertTypeFedEx

        Private priorityAlertTypeFedExFieldSpecified As Boolean

        ''' <summary>
        ''' Free text stored beside the typed priorityAlertTypeFedExField. It has no flag, so it is
        ''' written whenever it is not Nothing, even if the alert type is unflagged.
        ''' </summary>
        Private priorityAlertContentFedExField As String

        ''' <summary>
        ''' Long dimensions, each with its own flag, as in the Ups record.
        ''' </summary>
        Private packageLengthFedExField As Long

        Private packageLengthFedExFieldSpecified As Boolean

        Private packageWidthFedExField As Long

        Private packageWidthFedExFieldSpecified As Boolean

        Private packageHeightFedExField As Long

        Private packageHeightFedExFieldSpecified As Boolean

        ''' <summary>
        ''' These four members and their four flags are independent, so setting one does not flag
        ''' the others.
        ''' </summary>
        Private useCodFedExField As Boolean

        Private useCodFedExFieldSpecified As Boolean

        Private codAmountFedExField As Double

        Private codAmountFedExFieldSpecified As Boolean

        Private codMethodFedExField As ItemFulfillmentPackageFedExCodMethodFedEx

        Private codMethodFedExFieldSpecified As Boolean

        Private codFreightTypeFedExField As ItemFulfillmentPackageFedExCodFreightTypeFedEx

        Private codFreightTypeFedExFieldSpecified As Boolean

        Private deliveryConfFedExField As ItemFulfillmentPackageFedExDeliveryConfFedEx

        Private deliveryConfFedExFieldSpecified As Boolean

        ''' <summary>
        ''' Typed member paired with signatureOptionsFedExFieldSpecified; signatureReleaseFedExField
        ''' below is a string with no flag.
        ''' </summary>
        Private signatureOptionsFedExField As ItemFulfillmentPackageFedExSignatureOptionsFedEx

        Private signatureOptionsFedExFieldSpecified As Boolean

        Private signatureReleaseFedExField As String

        ''' <summary>
        ''' An unvalidated string written whenever it is not Nothing.
        ''' </summary>
        Private authorizationNumberFedExField As String

        ''' <summary>
        ''' The element name comes from this property name, since no XmlElement attribute overrides
        ''' it.
        ''' </summary>
        Public Property packageWeightFedEx() As Double
            Get
                Return Me.packageWeightFedExField
            End Get
            Set
                Me.packageWeightFedExField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element but read by the serializer by name; False omits packageWeightFedEx
        ''' on output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packageWeightFedExSpecified() As Boolean
            Get
                Return Me.packageWeightFedExFieldSpecified
            End Get
            Set
                Me.packageWeightFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Example: setting dryIceWeightFedEx = 3.0 and dryIceWeightFedExSpecified = True writes a
        ''' dryIceWeightFedEx element with 3. Leaving the flag False writes nothing.
        ''' </summary>
        Public Property dryIceWeightFedEx() As Double
            Get
                Return Me.dryIceWeightFedExField
            End Get
            Set
                Me.dryIceWeightFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dryIceWeightFedExSpecified() As Boolean
            Get
                Return Me.dryIceWeightFedExFieldSpecified
            End Get
            Set
                Me.dryIceWeightFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' No Specified pair is needed, because Nothing already means absent for a string.
        ''' </summary>
        Public Property packageTrackingNumberFedEx() As String
            Get
                Return Me.packageTrackingNumberFedExField
            End Get
            Set
                Me.packageTrackingNumberFedExField = value
            End Set
        End Property

        ''' <summary>
        ''' Sent only when packagingFedExSpecified is True.
        ''' </summary>
        Public Property packagingFedEx() As ItemFulfillmentPackageFedExPackagingFedEx
            Get
                Return Me.packagingFedExField
            End Get
            Set
                Me.packagingFedExField = value
            End Set
        End Property

        ''' <summary>
        ''' Set True by the serializer when a packagingFedEx element is read, so callers can tell a
        ''' parsed default from a missing element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packagingFedExSpecified() As Boolean
            Get
                Return Me.packagingFedExFieldSpecified
            End Get
            Set
                Me.packagingFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Works the same way as packagingFedEx, with its own flag in admPackageTypeFedExSpecified.
        ''' </summary>
        Public Property admPackageTypeFedEx() As ItemFulfillmentPackageFedExAdmPackageTypeFedEx
            Get
                Return Me.admPackageTypeFedExField
            End Get
            Set
                Me.admPackageTypeFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property admPackageTypeFedExSpecified() As Boolean
            Get
                Return Me.admPackageTypeFedExFieldSpecified
            End Get
            Set
                Me.admPackageTypeFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an explicit true or false only while isNonStandardContainerFedExSpecified is
        ''' True.
        ''' </summary>
        Public Property isNonStandardContainerFedEx() As Boolean
            Get
                Return Me.isNonStandardContainerFedExField
            End Get
            Set
                Me.isNonStandardContainerFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isNonStandardContainerFedExSpecified() As Boolean
            Get
                Return Me.isNonStandardContainerFedExFieldSpecified
            End Get
            Set
                Me.isNonStandardContainerFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this does not touch alcoholRecipientTypeFedEx or its flag.
        ''' </summary>
        Public Property isAlcoholFedEx() As Boolean
            Get
                Return Me.isAlcoholFedExField
            End Get
            Set
                Me.isAlcoholFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isAlcoholFedExSpecified() As Boolean
            Get
                Return Me.isAlcoholFedExFieldSpecified
            End Get
            Set
                Me.isAlcoholFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Emitted only when alcoholRecipientTypeFedExSpecified is True, whatever isAlcoholFedEx
        ''' holds.
        ''' </summary>
        Public Property alcoholRecipientTypeFedEx() As AlcoholRecipientType
            Get
                Return Me.alcoholRecipientTypeFedExField
            End Get
            Set
                Me.alcoholRecipientTypeFedExField = value
            End Set
        End Property

        ''' <summary>
        ''' False by default, so a fresh record sends no recipient type.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alcoholRecipientTypeFedExSpecified() As Boolean
            Get
                Return Me.alcoholRecipientTypeFedExFieldSpecified
            End Get
            Set
                Me.alcoholRecipientTypeFedExFieldSpecified = value
            End Set
        End Property

        Public Property isNonHazLithiumFedEx() As Boolean
            Get
                Return Me.isNonHazLithiumFedExField
            End Get
            Set
                Me.isNonHazLithiumFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isNonHazLithiumFedExSpecified() As Boolean
            Get
                Return Me.isNonHazLithiumFedExFieldSpecified
            End Get
            Set
                Me.isNonHazLithiumFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Setting only the flag sends 0, the field's starting value.
        ''' </summary>
        Public Property insuredValueFedEx() As Double
            Get
                Return Me.insuredValueFedExField
            End Get
            Set
                Me.insuredValueFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property insuredValueFedExSpecified() As Boolean
            Get
                Return Me.insuredValueFedExFieldSpecified
            End Get
            Set
                Me.insuredValueFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of insuredValueFedEx; each is emitted according to its own flag.
        ''' </summary>
        Public Property useInsuredValueFedEx() As Boolean
            Get
                Return Me.useInsuredValueFedExField
            End Get
            Set
                Me.useInsuredValueFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property useInsuredValueFedExSpecified() As Boolean
            Get
                Return Me.useInsuredValueFedExFieldSpecified
            End Get
            Set
                Me.useInsuredValueFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Omitted when Nothing; an empty string writes an empty element.
        ''' </summary>
        Public Property reference1FedEx() As String
            Get
                Return Me.reference1FedExField
            End Get
            Set
                Me.reference1FedExField = value
            End Set
        End Property

        ''' <summary>
        ''' Needs priorityAlertTypeFedExSpecified True to be written.
        ''' </summary>
        Public Property priorityAlertTypeFedEx() As ItemFulfillmentPackageFedExPriorityAlertTypeFedEx
            Get
                Return Me.priorityAlertTypeFedExField
            End Get
            Set
                Me.priorityAlertTypeFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property priorityAlertTypeFedExSpecified() As Boolean
            Get
                Return Me.priorityAlertTypeFedExFieldSpecified
            End Get
            Set
                Me.priorityAlertTypeFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sent whenever it is not Nothing, with no dependence on the alert type's flag.
        ''' </summary>
        Public Property priorityAlertContentFedEx() As String
            Get
                Return Me.priorityAlertContentFedExField
            End Get
            Set
                Me.priorityAlertContentFedExField = value
            End Set
        End Property

        ''' <summary>
        ''' Truncation is impossible here because only whole numbers can be stored; callers
        ''' converting from Double choose the rounding.
        ''' </summary>
        Public Property packageLengthFedEx() As Long
            Get
                Return Me.packageLengthFedExField
            End Get
            Set
                Me.packageLengthFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packageLengthFedExSpecified() As Boolean
            Get
                Return Me.packageLengthFedExFieldSpecified
            End Get
            Set
                Me.packageLengthFedExFieldSpecified = value
            End Set
        End Property

        Public Property packageWidthFedEx() As Long
            Get
                Return Me.packageWidthFedExField
            End Get
            Set
                Me.packageWidthFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packageWidthFedExSpecified() As Boolean
            Get
                Return Me.packageWidthFedExFieldSpecified
            End Get
            Set
                Me.packageWidthFedExFieldSpecified = value
            End Set
        End Property

        Public Property packageHeightFedEx() As Long
            Get
                Return Me.packageHeightFedExField
            End Get
            Set
                Me.packageHeightFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property packageHeightFedExSpecified() As Boolean
            Get
                Return Me.packageHeightFedExFieldSpecified
            End Get
            Set
                Me.packageHeightFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Turning this on flags none of codAmountFedEx, codMethodFedEx or codFreightTypeFedEx.
        ''' </summary>
        Public Property useCodFedEx() As Boolean
            Get
                Return Me.useCodFedExField
            End Get
            Set
                Me.useCodFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property useCodFedExSpecified() As Boolean
            Get
                Return Me.useCodFedExFieldSpecified
            End Get
            Set
                Me.useCodFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A Double amount stored as given, with no sign or range check.
        ''' </summary>
        Public Property codAmountFedEx() As Double
            Get
                Return Me.codAmountFedExField
            End Get
            Set
                Me.codAmountFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codAmountFedExSpecified() As Boolean
            Get
                Return Me.codAmountFedExFieldSpecified
            End Get
            Set
                Me.codAmountFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when codMethodFedExSpecified is True.
        ''' </summary>
        Public Property codMethodFedEx() As ItemFulfillmentPackageFedExCodMethodFedEx
            Get
                Return Me.codMethodFedExField
            End Get
            Set
                Me.codMethodFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codMethodFedExSpecified() As Boolean
            Get
                Return Me.codMethodFedExFieldSpecified
            End Get
            Set
                Me.codMethodFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when codFreightTypeFedExSpecified is True; it is not tied to useCodFedEx.
        ''' </summary>
        Public Property codFreightTypeFedEx() As ItemFulfillmentPackageFedExCodFreightTypeFedEx
            Get
                Return Me.codFreightTypeFedExField
            End Get
            Set
                Me.codFreightTypeFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codFreightTypeFedExSpecified() As Boolean
            Get
                Return Me.codFreightTypeFedExFieldSpecified
            End Get
            Set
                Me.codFreightTypeFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Paired with deliveryConfFedExSpecified, which starts False.
        ''' </summary>
        Public Property deliveryConfFedEx() As ItemFulfillmentPackageFedExDeliveryConfFedEx
            Get
                Return Me.deliveryConfFedExField
            End Get
            Set
                Me.deliveryConfFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property deliveryConfFedExSpecified() As Boolean
            Get
                Return Me.deliveryConfFedExFieldSpecified
            End Get
            Set
                Me.deliveryConfFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sent only with signatureOptionsFedExSpecified True; signatureReleaseFedEx is serialized
        ''' separately.
        ''' </summary>
        Public Property signatureOptionsFedEx() As ItemFulfillmentPackageFedExSignatureOptionsFedEx
            Get
                Return Me.signatureOptionsFedExField
            End Get
            Set
                Me.signatureOptionsFedExField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property signatureOptionsFedExSpecified() As Boolean
            Get
                Return Me.signatureOptionsFedExFieldSpecified
            End Get
            Set
                Me.signatureOptionsFedExFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A plain string that is written whenever it is not Nothing, independent of
        ''' signatureOptionsFedEx.
        ''' </summary>
        Public Property signatureReleaseFedEx() As String
            Get
                Return Me.signatureReleaseFedExField
            End Get
            Set
                Me.signatureReleaseFedExField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored and returned unchanged; Nothing is the only way to leave it out of the XML.
        ''' </summary>
        Public Property authorizationNumberFedEx() As String
            Get
                Return Me.authorizationNumberFedExField
            End Get
            Set
                Me.authorizationNumberFedExField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The last list class, holding ItemFulfillmentItem records written as repeated item elements,
    ''' with the same replaceAll handling as the package lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class ItemFulfillmentItemList

        ''' <summary>
        ''' Shared by reference through the item property; Nothing and an empty array both write no
        ''' item elements.
        ''' </summary>
        Private itemField() As ItemFulfillmentItem

        ''' <summary>
        ''' Must stay True to match DefaultValue(True); otherwise a list read without the attribute
        ''' would differ from one that omitted it when written.
        ''' </summary>
        Private replaceAllField As Boolean = True

        ''' <summary>
        ''' Each array entry becomes an item element with no wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("item")>  _
        Public Property item() As ItemFulfillmentItem()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' Output carries replaceAll only when it is False, because True equals the declared
        ''' default and is skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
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
