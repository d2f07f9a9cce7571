' Holds one currency exchange rate record for XML serialization: two currency references, the
' rate, an effective date, a rate type reference and an internal id attribute. XmlSerializer reads
' and writes the public properties, and each property passes straight through to its private field
' with no checks. The Double rate and the Date effective date each pair with a Specified flag that
' decides whether the element is written, so a caller must set both the value and its flag for the
' value to reach the XML.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    ''' <summary>
    ''' Typed in the lists namespace given by XmlType, and derived from Record so it can be passed
    ''' wherever a Record is taken.
    ''' </summary>
    <Serializable(), _
     DebuggerStepThrough(), _
     GeneratedCode("System.Xml", "4.8.4084.0"), _
     DesignerCategory("code"), _
     XmlType(Namespace:="urn:accounting_2021_1.lists.webservices.netsuite.com")> _
    Public Class CurrencyRate
        Inherits Record
        ''' <summary>
        ''' RecordRef members are left out of the XML while Nothing, so they need no Specified flag.
        ''' </summary>
        Private baseCurrencyField As RecordRef
        Private transactionCurrencyField As RecordRef
        ''' <summary>
        ''' A Double cannot be Nothing, so exchangeRateFieldSpecified records whether a rate was
        ''' set; 0.0 with the flag False is simply not sent.
        ''' </summary>
        Private exchangeRateField As Double
        Private exchangeRateFieldSpecified As Boolean
        Private effectiveDateField As Date
        Private effectiveDateFieldSpecified As Boolean
        Private currencyRateTypeField As RecordRef
        Private internalIdField As String
        Public Property baseCurrency() As RecordRef
            Get
                Return Me.baseCurrencyField
            End Get
            Set(ByVal value As RecordRef)
                Me.baseCurrencyField = value
            End Set
        End Property
        Public Property transactionCurrency() As RecordRef
            Get
                Return Me.transactionCurrencyField
            End Get
            Set(ByVal value As RecordRef)
                Me.transactionCurrencyField = value
            End Set
        End Property
        Public Property exchangeRate() As Double
            Get
                Return Me.exchangeRateField
            End Get
            Set(ByVal value As Double)
                Me.exchangeRateField = value
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, but XmlSerializer still finds it by name
        ''' to decide on exchangeRate, and sets it True when it reads a rate element; for example,
        ''' exchangeRate = 1.25 with this False yields no exchangeRate element.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property exchangeRateSpecified() As Boolean
            Get
                Return Me.exchangeRateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.exchangeRateFieldSpecified = value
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
        Public Property currencyRateType() As RecordRef
            Get
                Return Me.currencyRateTypeField
            End Get
            Set(ByVal value As RecordRef)
                Me.currencyRateTypeField = value
            End Set
        End Property
        ''' <summary>
        ''' Written as an attribute of the record element rather than a child element, and left out
        ''' while Nothing.
        ''' </summary>
        <XmlAttributeAttribute()> _
        Public Property internalId() As String
            Get
                Return Me.internalIdField
            End Get
            Set(ByVal value As String)
                Me.internalIdField = value
            End Set
        End Property
    End Class
End Namespace
