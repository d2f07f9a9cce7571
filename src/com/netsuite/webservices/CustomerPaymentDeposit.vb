' Holds one deposit entry of a customer payment as a plain data class that XmlSerializer reads and
' writes in the XML namespace named on the class. Each value-type property (Boolean, Long, Date,
' Double) is paired with an XmlIgnore'd Specified flag. The serializer writes that element only
' when its flag is True, and sets the flag to True when it reads the element, so callers must set
' both the value and the flag for a value to be sent. The two String properties have no flag; a
' Nothing value is simply left out. No property checks or converts its input.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:customers_2021_1.transactions.webservices.netsuite.com"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CustomerPaymentDeposit
        
        ''' <summary>
        ''' Backing store for apply. It is False by default, which cannot be told apart from an
        ''' explicit False unless applyFieldSpecified is also checked.
        ''' </summary>
        Private applyField As Boolean
        
        ''' <summary>
        ''' When True, apply is written to the XML. It stays False after construction, so a new
        ''' object writes no apply element.
        ''' </summary>
        Private applyFieldSpecified As Boolean
        
        Private docField As Long
        
        Private docFieldSpecified As Boolean
        
        Private lineField As Long
        
        Private lineFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to Date.MinValue; while depositDateFieldSpecified is False, that default is
        ''' never written.
        ''' </summary>
        Private depositDateField As Date

        Private depositDateFieldSpecified As Boolean

        ''' <summary>
        ''' String fields need no companion flag because Nothing already means absent to the
        ''' serializer.
        ''' </summary>
        Private refNumField As String

        Private totalField As Double

        Private totalFieldSpecified As Boolean

        Private remainingField As Double

        Private remainingFieldSpecified As Boolean

        Private currencyField As String

        Private amountField As Double

        Private amountFieldSpecified As Boolean

        
        ''' <summary>
        ''' Setting this alone does not send it: apply = True with applySpecified still False yields
        ''' XML with no apply element.
        ''' </summary>
        Public Property apply() As Boolean
            Get
                Return Me.applyField
            End Get
            Set
                Me.applyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, while the serializer still finds and
        ''' uses it through its name pattern.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applySpecified() As Boolean
            Get
                Return Me.applyFieldSpecified
            End Get
            Set
                Me.applyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' With doc = 0 and docSpecified True, a 0 element is written; with the flag False, nothing
        ''' is. The flag, not the value, decides whether the element appears.
        ''' </summary>
        Public Property doc() As Long
            Get
                Return Me.docField
            End Get
            Set
                Me.docField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property docSpecified() As Boolean
            Get
                Return Me.docFieldSpecified
            End Get
            Set
                Me.docFieldSpecified = value
            End Set
        End Property
        
        Public Property line() As Long
            Get
                Return Me.lineField
            End Get
            Set
                Me.lineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lineSpecified() As Boolean
            Get
                Return Me.lineFieldSpecified
            End Get
            Set
                Me.lineFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an XML dateTime. After reading, depositDateSpecified shows whether the
        ''' element was present or the value is only the default.
        ''' </summary>
        Public Property depositDate() As Date
            Get
                Return Me.depositDateField
            End Get
            Set
                Me.depositDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property depositDateSpecified() As Boolean
            Get
                Return Me.depositDateFieldSpecified
            End Get
            Set
                Me.depositDateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' If left Nothing, no refNum element is written.
        ''' </summary>
        Public Property refNum() As String
            Get
                Return Me.refNumField
            End Get
            Set
                Me.refNumField = value
            End Set
        End Property

        ''' <summary>
        ''' total and remaining are independent Doubles; nothing here keeps them consistent with
        ''' amount.
        ''' </summary>
        Public Property total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property totalSpecified() As Boolean
            Get
                Return Me.totalFieldSpecified
            End Get
            Set
                Me.totalFieldSpecified = value
            End Set
        End Property

        Public Property remaining() As Double
            Get
                Return Me.remainingField
            End Get
            Set
                Me.remainingField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property remainingSpecified() As Boolean
            Get
                Return Me.remainingFieldSpecified
            End Get
            Set
                Me.remainingFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Passed through as given, with no format check.
        ''' </summary>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property

        ''' <summary>
        ''' amount = 25.5 is written only if amountSpecified is True; reading an amount element sets
        ''' both the value and the flag.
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
        ''' Same rule as the other flags: False after construction, so amount is left out until this
        ''' is set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
