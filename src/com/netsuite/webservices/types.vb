Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' One row of a win/loss reason search. Every column is an array because XmlElementAttribute on
    ''' an array maps it to zero or more sibling elements of that name with no wrapper element. A
    ''' column the response leaves out gives a property of Nothing, so check for Nothing and for
    ''' Length = 0 before reading index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class WinLossReasonSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' The serializer writes members in the order they are declared here. Reordering the
        ''' properties changes the element order in anything this type serializes.
        ''' </summary>
        Private externalIdField() As SearchColumnSelectField

        ''' <summary>
        ''' No constructor is declared, so the row gets the implicit parameterless one, which leaves
        ''' every array field Nothing. XmlSerializer needs a public parameterless constructor to
        ''' create the row before it fills any column. Adding only a constructor with parameters
        ''' would stop rows of this type from being read.
        ''' </summary>
        Private internalIdField() As SearchColumnSelectField

        ''' <summary>
        ''' Whether the column came back at all is shown by this array being Nothing or not, before
        ''' any entry is looked at. The boolean entry type alone cannot tell an absent column apart.
        ''' </summary>
        Private isInactiveField() As SearchColumnBooleanField

        ''' <summary>
        ''' Field order has no effect on the XML, because the serializer reads and writes only
        ''' public members. Runtime serialization under SerializableAttribute records these private
        ''' fields by name, so renaming one changes what that kind of serialization stores.
        ''' </summary>
        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' The element name string, not the property name, decides what is matched in the XML, and
        ''' the match is case-sensitive. Renaming the property is harmless. Editing the string
        ''' breaks binding.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                ' This returns the stored array itself, not a copy. Changing an element through it
                ' changes this row.
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                ' This stores the caller's array reference as given. Later changes the caller
                ' makes to that array show up here. Nothing is written for this column while the
                ' value is Nothing.
                Me.externalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' No Namespace is given here, so the element takes the namespace from the class's
        ''' XmlTypeAttribute. An internalId element in any other namespace does not bind to this
        ''' column.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                ' As with externalId, the caller gets this row's own array. Assigning into index 0
                ' replaces the entry that the row will serialize next time.
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                ' The setter is what lets the serializer fill this column on read. An array cannot
                ' grow in place, so the serializer collects every internalId entry first and
                ' assigns the finished array here in one step.
                Me.internalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: XML with one isInactive element reads back with isInactive.Length = 1. XML with
        ''' no isInactive element reads back with isInactive = Nothing, and isInactive(0) then
        ''' throws NullReferenceException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                ' An assigned empty array writes no isInactive element. Serializing and reading
                ' back therefore turns Length 0 into Nothing, so a before-and-after comparison
                ' sees the two as different.
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' Repeated elements keep document order. Two name siblings give name.Length = 2, with
        ''' name(0) from the first element and name(1) from the second.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                ' The getter performs no check and never creates an array. It returns Nothing for
                ' as long as neither the serializer nor a caller has set this column.
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                ' The name entries are written last among this class's columns because this
                ' property is declared last. Any members that SearchRowBasic declares are written
                ' before externalId.
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a vendor category search. It has the same columns as the win/loss row, plus
    ''' isTaxAgency. The same array rules apply: a missing column is Nothing, and a present one may
    ''' hold more than one entry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class VendorCategorySearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' This class repeats the win/loss row's fields by name, but the two classes share only
        ''' SearchRowBasic as a type. Code that reads both needs a separate branch or a cast for
        ''' each class.
        ''' </summary>
        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        ''' <summary>
        ''' isInactive and isTaxAgency use the same boolean column type, so assigning one array to
        ''' both properties compiles. Both columns would then share that single array object, and an
        ''' edit through one would show in the other.
        ''' </summary>
        Private isInactiveField() As SearchColumnBooleanField

        ''' <summary>
        ''' Moving this field within the class changes nothing in the XML. Moving the isTaxAgency
        ''' property would change where its elements appear among the others.
        ''' </summary>
        Private isTaxAgencyField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' externalId is declared first, so externalId elements open this class's own output, after
        ''' anything written for SearchRowBasic.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' internalId elements are written after externalId and before isInactive, following
        ''' property declaration order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' This is a boolean column wrapped in an array like every other. A Nothing value means the
        ''' column was not returned, which is different from a False value, so do not treat it as
        ''' False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("isTaxAgency")>
        Public Property isTaxAgency() As SearchColumnBooleanField()
            Get
                ' The getter hands back the same array object on each call until the setter
                ' replaces it. Two reads compared with Is give True until then.
                Return Me.isTaxAgencyField
            End Get
            Set(value As SearchColumnBooleanField())
                ' After this setter runs, the next serialization writes isTaxAgency elements
                ' between isInactive and name, one element per array entry.
                Me.isTaxAgencyField = value
            End Set
        End Property

        ''' <summary>
        ''' Because name is the last property, its elements close this class's output, after every
        ''' isTaxAgency element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a payment terms search, and the widest row here. Each of the eighteen columns is
    ''' its own independent array. A row can carry any mix of them and leave the rest Nothing,
    ''' depending on which columns the search asked for.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class TermSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' The numeric columns below use two column types, long for the day and count columns and
        ''' double for the two percentages. Read each with its own field type.
        ''' </summary>
        Private dateDrivenField() As SearchColumnBooleanField

        ''' <summary>
        ''' dayDiscountExpiresField is one of seven long columns in this row. The others are
        ''' dayOfMonthNetDue, daysUntilExpiry, daysUntilNetDue, dueNextMonthIfWithinDays,
        ''' recurrenceCount and repeatEvery.
        ''' </summary>
        Private dayDiscountExpiresField() As SearchColumnLongField

        ''' <summary>
        ''' dayOfMonthNetDue and daysUntilNetDue are separate elements with separate arrays. A row
        ''' may carry either, both or neither, and nothing in this class links their values.
        ''' </summary>
        Private dayOfMonthNetDueField() As SearchColumnLongField

        ''' <summary>
        ''' daysUntilExpiry and dayDiscountExpires differ in more than word order. Each binds only
        ''' to its exact, case-sensitive element string, so copying one name into the other's
        ''' attribute would silently leave a column unfilled.
        ''' </summary>
        Private daysUntilExpiryField() As SearchColumnLongField

        Private daysUntilNetDueField() As SearchColumnLongField

        ''' <summary>
        ''' discountPercent and discountPercentDateDriven are separate columns with separate element
        ''' names. A value in one says nothing about the other, so read the one that matches the
        ''' row.
        ''' </summary>
        Private discountPercentField() As SearchColumnDoubleField

        ''' <summary>
        ''' Its element name begins with discountPercent, but the serializer matches whole names. A
        ''' discountPercentDateDriven element never fills discountPercent, and the reverse never
        ''' happens either.
        ''' </summary>
        Private discountPercentDateDrivenField() As SearchColumnDoubleField

        ''' <summary>
        ''' A missing dueNextMonthIfWithinDays element leaves this array Nothing. That is not the
        ''' same as an entry that holds zero, so code should not default a missing column to zero
        ''' without deciding to.
        ''' </summary>
        Private dueNextMonthIfWithinDaysField() As SearchColumnLongField

        ''' <summary>
        ''' externalId and internalId are select columns, not plain strings. Like the rest, they
        ''' arrive as arrays and have to be indexed before use.
        ''' </summary>
        Private externalIdField() As SearchColumnSelectField

        ''' <summary>
        ''' installment and splitEvenly are independent boolean columns. Nothing in this class sets
        ''' or clears either one from the other.
        ''' </summary>
        Private installmentField() As SearchColumnBooleanField

        ''' <summary>
        ''' internalId is declared after installment here. In this row's output, internalId elements
        ''' therefore come after installment elements, unlike the short rows, where internalId
        ''' directly follows externalId.
        ''' </summary>
        Private internalIdField() As SearchColumnSelectField

        ''' <summary>
        ''' isInactive uses the same boolean column type as dateDriven, installment, preferred and
        ''' splitEvenly, so one helper can read all five arrays.
        ''' </summary>
        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' preferred is declared between name and recurrenceCount, and its elements are written in
        ''' that position.
        ''' </summary>
        Private preferredField() As SearchColumnBooleanField

        ''' <summary>
        ''' recurrenceCount and repeatEvery are both long columns but are declared apart, with
        ''' recurrenceFrequency between them. Their elements are not adjacent in the output.
        ''' </summary>
        Private recurrenceCountField() As SearchColumnLongField

        ''' <summary>
        ''' recurrenceFrequency is a string column, whereas recurrenceCount and repeatEvery are long
        ''' columns. Compare it as text.
        ''' </summary>
        Private recurrenceFrequencyField() As SearchColumnStringField

        Private repeatEveryField() As SearchColumnLongField

        ''' <summary>
        ''' splitEvenlyField is the last of the eighteen fields. Like the others, it starts as
        ''' Nothing in a newly created row.
        ''' </summary>
        Private splitEvenlyField() As SearchColumnBooleanField

        ''' <summary>
        ''' dateDriven is the first property, so dateDriven elements open this row's own output,
        ''' after anything written for SearchRowBasic.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dateDriven")>
        Public Property dateDriven() As SearchColumnBooleanField()
            Get
                Return Me.dateDrivenField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.dateDrivenField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: XML with three dayDiscountExpires elements gives dayDiscountExpires.Length = 3,
        ''' with index 0 from the first of them in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dayDiscountExpires")>
        Public Property dayDiscountExpires() As SearchColumnLongField()
            Get
                Return Me.dayDiscountExpiresField
            End Get
            Set(value As SearchColumnLongField())
                Me.dayDiscountExpiresField = value
            End Set
        End Property

        ''' <summary>
        ''' The element string here must stay exactly dayOfMonthNetDue. A response spelling it
        ''' differently leaves this column Nothing, and the serializer does not report this as an
        ''' error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dayOfMonthNetDue")>
        Public Property dayOfMonthNetDue() As SearchColumnLongField()
            Get
                Return Me.dayOfMonthNetDueField
            End Get
            Set(value As SearchColumnLongField())
                Me.dayOfMonthNetDueField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("daysUntilExpiry")>
        Public Property daysUntilExpiry() As SearchColumnLongField()
            Get
                Return Me.daysUntilExpiryField
            End Get
            Set(value As SearchColumnLongField())
                Me.daysUntilExpiryField = value
            End Set
        End Property

        ''' <summary>
        ''' daysUntilNetDue elements are written fifth, after daysUntilExpiry and before
        ''' discountPercent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("daysUntilNetDue")>
        Public Property daysUntilNetDue() As SearchColumnLongField()
            Get
                Return Me.daysUntilNetDueField
            End Get
            Set(value As SearchColumnLongField())
                Me.daysUntilNetDueField = value
            End Set
        End Property

        ''' <summary>
        ''' discountPercent and discountPercentDateDriven share the SearchColumnDoubleField array
        ''' type. One helper that takes that array type can read either, as long as each property is
        ''' passed by its own name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("discountPercent")>
        Public Property discountPercent() As SearchColumnDoubleField()
            Get
                Return Me.discountPercentField
            End Get
            Set(value As SearchColumnDoubleField())
                Me.discountPercentField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this property leaves discountPercent untouched. Code that copies a percentage
        ''' between rows must assign each of the two columns on its own.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("discountPercentDateDriven")>
        Public Property discountPercentDateDriven() As SearchColumnDoubleField()
            Get
                Return Me.discountPercentDateDrivenField
            End Get
            Set(value As SearchColumnDoubleField())
                Me.discountPercentDateDrivenField = value
            End Set
        End Property

        ''' <summary>
        ''' An empty array assigned here writes no dueNextMonthIfWithinDays element. The column
        ''' reads back as Nothing after a round trip, not as an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dueNextMonthIfWithinDays")>
        Public Property dueNextMonthIfWithinDays() As SearchColumnLongField()
            Get
                Return Me.dueNextMonthIfWithinDaysField
            End Get
            Set(value As SearchColumnLongField())
                Me.dueNextMonthIfWithinDaysField = value
            End Set
        End Property

        ''' <summary>
        ''' externalId is the ninth of this row's eighteen properties. In output it follows
        ''' dueNextMonthIfWithinDays and comes before installment.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' installment elements come between externalId and internalId in output, matching the
        ''' property order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("installment")>
        Public Property installment() As SearchColumnBooleanField()
            Get
                Return Me.installmentField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.installmentField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' isInactive here behaves as in the short rows. A row that leaves it out has Nothing, and
        ''' reading index 0 without a check throws.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name is the thirteenth property. Its elements are written after isInactive and before
        ''' preferred, not last as in the short rows.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("preferred")>
        Public Property preferred() As SearchColumnBooleanField()
            Get
                Return Me.preferredField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.preferredField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: a response with two recurrenceCount elements gives recurrenceCount.Length = 2.
        ''' Code that reads only index 0 ignores the second entry without any warning.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("recurrenceCount")>
        Public Property recurrenceCount() As SearchColumnLongField()
            Get
                Return Me.recurrenceCountField
            End Get
            Set(value As SearchColumnLongField())
                Me.recurrenceCountField = value
            End Set
        End Property

        ''' <summary>
        ''' recurrenceFrequency holds text. A comparison must match the text as the response gives
        ''' it, because the row does no trimming or case folding of its own.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("recurrenceFrequency")>
        Public Property recurrenceFrequency() As SearchColumnStringField()
            Get
                Return Me.recurrenceFrequencyField
            End Get
            Set(value As SearchColumnStringField())
                Me.recurrenceFrequencyField = value
            End Set
        End Property

        ''' <summary>
        ''' repeatEvery is a long column like recurrenceCount, but it is a separate array. Setting
        ''' one does not set the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("repeatEvery")>
        Public Property repeatEvery() As SearchColumnLongField()
            Get
                Return Me.repeatEveryField
            End Get
            Set(value As SearchColumnLongField())
                Me.repeatEveryField = value
            End Set
        End Property

        ''' <summary>
        ''' splitEvenly is declared last, so its elements close this row's output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("splitEvenly")>
        Public Property splitEvenly() As SearchColumnBooleanField()
            Get
                Return Me.splitEvenlyField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.splitEvenlyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a sales role search, with a description column alongside name. Both are string
    ''' columns and both may be Nothing independently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class SalesRoleSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' description is the first field and the first property here, so description elements come
        ''' before externalId. In the category rows, externalId leads instead.
        ''' </summary>
        Private descriptionField() As SearchColumnStringField

        Private externalIdField() As SearchColumnSelectField

        ''' <summary>
        ''' The two id columns share the select column type, so assigning the externalId array to
        ''' internalId compiles. The row would then serialize the same entries under both element
        ''' names.
        ''' </summary>
        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' Example: XML with a name element but no description element reads back with name set and
        ''' description = Nothing. A display of both must check each array on its own.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("description")>
        Public Property description() As SearchColumnStringField()
            Get
                Return Me.descriptionField
            End Get
            Set(value As SearchColumnStringField())
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' externalId elements are written after every description element and before internalId.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' isInactive is the fourth column here, between internalId and name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name is the last property, so name elements close this row's output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a price level search. Its percentage column uses the element name discountPct,
    ''' not discountPercent as in the terms row. Code that handles both types has to use each name
    ''' as it stands.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PriceLevelSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' discountPctField has the same double array type as the terms row's percentages. A helper
        ''' that takes SearchColumnDoubleField() can read both, given each row's own property name.
        ''' </summary>
        Private discountPctField() As SearchColumnDoubleField

        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        ''' <summary>
        ''' isOnline is declared after isInactive. In output, isOnline elements follow isInactive
        ''' and come before name.
        ''' </summary>
        Private isOnlineField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' This is a double column. A Nothing array means the column was not returned, not a zero
        ''' discount.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("discountPct")>
        Public Property discountPct() As SearchColumnDoubleField()
            Get
                ' The getter returns Nothing until the column is set. A reader that treats Nothing
                ' as a value of zero mixes up an absent column with a real entry.
                Return Me.discountPctField
            End Get
            Set(value As SearchColumnDoubleField())
                Me.discountPctField = value
            End Set
        End Property

        ''' <summary>
        ''' externalId comes second here, after discountPct, because the properties are declared in
        ''' alphabetical order of element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' isOnline and isInactive are separate boolean arrays. A row may carry one without the
        ''' other, so each needs its own Nothing check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("isOnline")>
        Public Property isOnline() As SearchColumnBooleanField()
            Get
                Return Me.isOnlineField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isOnlineField = value
            End Set
        End Property

        ''' <summary>
        ''' name elements are written last, after isOnline.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a payment method search. creditCard and isDebitCard are two separate boolean
    ''' columns, each in its own array. Either can be missing while the other is present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PaymentMethodSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' account is declared first, so account elements lead this row's output, ahead of
        ''' creditCard and externalId.
        ''' </summary>
        Private accountField() As SearchColumnSelectField

        ''' <summary>
        ''' creditCard is a boolean column. Its element name has no is prefix, unlike isDebitCard,
        ''' and each name binds only to its own exact string.
        ''' </summary>
        Private creditCardField() As SearchColumnBooleanField

        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        ''' <summary>
        ''' isDebitCard is declared after internalId, so its elements are written between internalId
        ''' and isInactive, not next to creditCard.
        ''' </summary>
        Private isDebitCardField() As SearchColumnBooleanField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' account is a select column, read the same way as internalId, through the array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("account")>
        Public Property account() As SearchColumnSelectField()
            Get
                Return Me.accountField
            End Get
            Set(value As SearchColumnSelectField())
                Me.accountField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: XML with creditCard present and isDebitCard absent reads back with
        ''' creditCard.Length = 1 and isDebitCard = Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("creditCard")>
        Public Property creditCard() As SearchColumnBooleanField()
            Get
                Return Me.creditCardField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.creditCardField = value
            End Set
        End Property

        ''' <summary>
        ''' externalId is the third column here, after account and creditCard.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting isDebitCard leaves creditCard as it was. Code that clears one flag must assign
        ''' the other property too if both are to change.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("isDebitCard")>
        Public Property isDebitCard() As SearchColumnBooleanField()
            Get
                Return Me.isDebitCardField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isDebitCardField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name closes this row's output, after isInactive.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a partner category search. It adds a parent select column to the four columns
    ''' shared by the simpler category rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class PartnerCategorySearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' The first four fields match the customer category row in name and type. parentField is
        ''' the only addition.
        ''' </summary>
        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' parentField is declared last, and its property is last too, so parent elements come
        ''' after name in output.
        ''' </summary>
        Private parentField() As SearchColumnSelectField

        ''' <summary>
        ''' externalId leads this row's own output, as in the other category rows.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' isInactive is read as in the other rows. The parent column does not depend on it, and
        ''' each is checked on its own.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name comes before parent in output because the properties are declared in that order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' parent follows the same array rules as the other columns. A row with no parent column
        ''' has Nothing here, not an empty entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("parent")>
        Public Property parent() As SearchColumnSelectField()
            Get
                ' Example: XML with two parent elements gives parent.Length = 2. Code that follows
                ' only parent(0) ignores the second entry.
                Return Me.parentField
            End Get
            Set(value As SearchColumnSelectField())
                Me.parentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a note type search. It has the same five columns as the sales role and contact
    ''' role rows, but it is a distinct type with its own name in the namespace, so it cannot be
    ''' used in place of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class NoteTypeSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' The fields match the sales role row one for one, in the same order and with the same
        ''' column types.
        ''' </summary>
        Private descriptionField() As SearchColumnStringField

        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' description elements lead this row's output, before externalId.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("description")>
        Public Property description() As SearchColumnStringField()
            Get
                Return Me.descriptionField
            End Get
            Set(value As SearchColumnStringField())
                Me.descriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' internalId is a select column, and this row reads it the same way as the other rows.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name is declared last, so its elements close the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a job type search. Its column set matches the partner category row, including
    ''' parent, but the two types are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class JobTypeSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' The fields match the partner category row, including a trailing parentField, in the same
        ''' order and with the same types.
        ''' </summary>
        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' parentField uses the same select column type as externalId and internalId. Assigning the
        ''' wrong array compiles, and the mistake only shows in the serialized element names.
        ''' </summary>
        Private parentField() As SearchColumnSelectField

        ''' <summary>
        ''' externalId elements open this row's own output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' parent is the last property, so parent elements follow every name element. A row without
        ''' the column has Nothing here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("parent")>
        Public Property parent() As SearchColumnSelectField()
            Get
                Return Me.parentField
            End Get
            Set(value As SearchColumnSelectField())
                Me.parentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a job status search, with description, name, the two id columns and isInactive.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class JobStatusSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' The fields match the note type and contact role rows: description, the two id columns,
        ''' isInactive and name.
        ''' </summary>
        Private descriptionField() As SearchColumnStringField

        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' description is declared first, so it is written before externalId.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("description")>
        Public Property description() As SearchColumnStringField()
            Get
                Return Me.descriptionField
            End Get
            Set(value As SearchColumnStringField())
                Me.descriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' internalId elements come after externalId and before isInactive.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name is last, so its elements close this row's output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of an expense category search. It is the only row here with a customFieldList, which
    ''' is serialized differently from every other column; see that property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ExpenseCategorySearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' account is a select column, as in the payment method row, and it leads this row's
        ''' output.
        ''' </summary>
        Private accountField() As SearchColumnSelectField

        ''' <summary>
        ''' description comes second, after account, following the alphabetical declaration order
        ''' that every property but customFieldList keeps.
        ''' </summary>
        Private descriptionField() As SearchColumnStringField

        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' rateRequired is a boolean column. Its elements are written after name and before
        ''' subsidiary.
        ''' </summary>
        Private rateRequiredField() As SearchColumnBooleanField

        ''' <summary>
        ''' subsidiary is a select column. Like every array column here, it may hold more than one
        ''' entry, so do not assume a single subsidiary per row.
        ''' </summary>
        Private subsidiaryField() As SearchColumnSelectField

        ''' <summary>
        ''' customFieldListField is the only field here whose property has no XmlElementAttribute.
        ''' Its entries are SearchColumnCustomField, a different type from every other column in
        ''' this row.
        ''' </summary>
        Private customFieldListField() As SearchColumnCustomField

        ''' <summary>
        ''' Example: XML with two account elements gives account.Length = 2, in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("account")>
        Public Property account() As SearchColumnSelectField()
            Get
                Return Me.accountField
            End Get
            Set(value As SearchColumnSelectField())
                Me.accountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("description")>
        Public Property description() As SearchColumnStringField()
            Get
                Return Me.descriptionField
            End Get
            Set(value As SearchColumnStringField())
                Me.descriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' isInactive sits fifth here, after internalId and before name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' An empty array here writes no rateRequired element, so the column reads back as Nothing
        ''' after a round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("rateRequired")>
        Public Property rateRequired() As SearchColumnBooleanField()
            Get
                Return Me.rateRequiredField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.rateRequiredField = value
            End Set
        End Property

        ''' <summary>
        ''' subsidiary is the last flat column. Every subsidiary element is written before the
        ''' customFieldList wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("subsidiary")>
        Public Property subsidiary() As SearchColumnSelectField()
            Get
                Return Me.subsidiaryField
            End Get
            Set(value As SearchColumnSelectField())
                Me.subsidiaryField = value
            End Set
        End Property

        ''' <summary>
        ''' Because this property has no XmlElementAttribute, the array is written inside one
        ''' wrapper element named customFieldList in this type's namespace. Each entry is a
        ''' customField child in the core namespace. Adding XmlElementAttribute would flatten the
        ''' list, and the incoming wrapped content would stop binding to this property.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchColumnCustomField()
            Get
                ' An empty array here still writes an empty customFieldList wrapper, and reading
                ' that back gives an array of Length 0, not Nothing. Only a Nothing value writes
                ' no wrapper. This is unlike the flat columns, where Length 0 and Nothing both
                ' write nothing.
                Return Me.customFieldListField
            End Get
            Set(value As SearchColumnCustomField())
                ' This property is declared last, so its wrapper comes after every flat column.
                ' Moving the property would change where the wrapper appears in the output.
                Me.customFieldListField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a customer status search. Besides the shared columns, it carries
    ''' includeInLeadReports and probability.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomerStatusSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' description is declared first, so description elements open this row's own output.
        ''' </summary>
        Private descriptionField() As SearchColumnStringField

        Private externalIdField() As SearchColumnSelectField

        ''' <summary>
        ''' includeInLeadReports is declared between externalId and internalId, and its elements are
        ''' written in that position.
        ''' </summary>
        Private includeInLeadReportsField() As SearchColumnBooleanField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' probabilityField has the same SearchColumnStringField type as name and description. The
        ''' compiler therefore does not catch a probability array passed where name text is
        ''' expected.
        ''' </summary>
        Private probabilityField() As SearchColumnStringField

        <System.Xml.Serialization.XmlElementAttribute("description")>
        Public Property description() As SearchColumnStringField()
            Get
                Return Me.descriptionField
            End Get
            Set(value As SearchColumnStringField())
                Me.descriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' includeInLeadReports is a separate boolean array. Nothing here means the column was not
        ''' returned, whatever the other columns hold.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("includeInLeadReports")>
        Public Property includeInLeadReports() As SearchColumnBooleanField()
            Get
                Return Me.includeInLeadReportsField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.includeInLeadReportsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name is written after isInactive and before probability, not last as in most rows here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' probability is a string column, not a numeric one. Parse it before any arithmetic, and
        ''' allow for a value that does not parse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("probability")>
        Public Property probability() As SearchColumnStringField()
            Get
                ' probability is the last property, so its elements close this row's output, after
                ' name.
                Return Me.probabilityField
            End Get
            Set(value As SearchColumnStringField())
                Me.probabilityField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a customer category search, carrying only the four columns common to all the
    ''' category rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class CustomerCategorySearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' These four fields are the whole column set of this row, and the same four open the
        ''' partner category and job type rows.
        ''' </summary>
        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' externalId leads this row's own output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' internalId follows externalId and shares its select column type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name is the last property, so its elements close the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a contact role search, with the same column set as the sales role and note type
    ''' rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ContactRoleSearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' The fields match the sales role and note type rows in name, type and order.
        ''' </summary>
        Private descriptionField() As SearchColumnStringField

        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' description elements are written first, ahead of externalId.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("description")>
        Public Property description() As SearchColumnStringField()
            Get
                Return Me.descriptionField
            End Get
            Set(value As SearchColumnStringField())
                Me.descriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: XML with one internalId element gives internalId.Length = 1. A response with
        ''' none leaves internalId as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name closes this row's output, after isInactive.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a contact category search. It adds a boolean column whose element name is
    ''' private.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Public Class ContactCategorySearchRowBasic
        Inherits SearchRowBasic

        ''' <summary>
        ''' The first four fields match the customer category row. privateField is the only
        ''' addition.
        ''' </summary>
        Private externalIdField() As SearchColumnSelectField

        Private internalIdField() As SearchColumnSelectField

        Private isInactiveField() As SearchColumnBooleanField

        Private nameField() As SearchColumnStringField

        ''' <summary>
        ''' The field name privateField is not a keyword and needs no brackets. Only the property
        ''' named Private needs them.
        ''' </summary>
        Private privateField() As SearchColumnBooleanField

        ''' <summary>
        ''' externalId leads this row's output, and private elements are written last.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.externalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("internalId")>
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set(value As SearchColumnSelectField())
                Me.internalIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("isInactive")>
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set(value As SearchColumnBooleanField())
                Me.isInactiveField = value
            End Set
        End Property

        ''' <summary>
        ''' name is written before private because the properties are declared in that order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("name")>
        Public Property name() As SearchColumnStringField()
            Get
                Return Me.nameField
            End Get
            Set(value As SearchColumnStringField())
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets are needed because Private is a Visual Basic keyword. The explicit element
        ''' name keeps the XML name lowercase private whatever the property is called.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("private")>
        Public Property [Private]() As SearchColumnBooleanField()
            Get
                ' Inside this class, the property is reached as [Private] or Me.[Private]. Plain
                ' Private there parses as the access modifier.
                Return Me.privateField
            End Get
            Set(value As SearchColumnBooleanField())
                ' Assigning the array here writes private elements after every name element, one
                ' element per entry.
                Me.privateField = value
            End Set
        End Property
    End Class

End Namespace
