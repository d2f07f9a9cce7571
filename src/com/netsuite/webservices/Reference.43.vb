' Declares the enumerations that XmlSerializer reads and writes as XML text values inside
' web-service messages, and one event-handler delegate per service operation. XmlTypeAttribute on
' each enum places it in the schema namespace of its record family. The enums hold no logic: a
' value travels as its member name, so the names, not the integers, must match the service. Each
' delegate only fixes a handler signature: an Object sender plus an arguments type tied to one
' operation.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' XmlTypeAttribute ties the enum to the faults schema namespace; without it the type would
    ''' fall into the serializer's default namespace instead. With no explicit values, members count
    ''' up from 0 in declaration order, so ERROR is 0 and a StatusDetailType field left unassigned
    ''' reads as ERROR, not INFO.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.faults_2021_1.platform.webservices.netsuite.com")>
    Public Enum StatusDetailType

        ''' <summary>
        ''' The brackets escape Error, a Visual Basic keyword; they are not part of the name, so
        ''' XmlSerializer writes and expects the text ERROR.
        ''' </summary>
        [ERROR]

        WARN

        INFO
    End Enum

    ''' <summary>
    ''' None of these members has an XmlEnumAttribute, so the serializer uses each identifier as
    ''' written, leading underscore included: _open goes out as the text _open. Renaming a member
    ''' changes what is sent, and incoming XML whose text matches no member name fails to
    ''' deserialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.support_2021_1.lists.webservices.netsuite.com")>
    Public Enum SupportCaseStatusStage

        ''' <summary>
        ''' Being first, _closed has the value 0 and is also what an unassigned
        ''' SupportCaseStatusStage field holds, not _open.
        ''' </summary>
        _closed

        _escalated

        _open
    End Enum

    ''' <summary>
    ''' Members are in alphabetical order, so _high = 0, _low = 1 and _medium = 2; the integers do
    ''' not follow priority, and sorting by them puts _low before _medium.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.scheduling_2021_1.activities.webservices.netsuite.com")>
    Public Enum TaskPriority

        _high

        _low

        _medium
    End Enum

    ''' <summary>
    ''' Values follow declaration order, not duration: _12hours is 2 while _5minutes is 14, so a
    ''' numeric comparison such as reminder &lt; _1hour does not mean a shorter lead time and cannot
    ''' be used to order reminders.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.scheduling_2021_1.activities.webservices.netsuite.com")>
    Public Enum TaskReminderMinutes

        ''' <summary>
        ''' Names like 0minutes cannot start a Visual Basic identifier, so the underscore makes them
        ''' legal; because the serializer uses the name unchanged, the XML text for this member is
        ''' _0minutes.
        ''' </summary>
        _0minutes

        _10minutes

        _12hours

        _15minutes

        _1day

        _1hour

        _1week

        _2days

        _2hours

        _30minutes

        _3days

        _3hours

        _4hours

        _5hours

        _5minutes

        _8hours
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.scheduling_2021_1.activities.webservices.netsuite.com")>
    Public Enum TaskReminderType

        _eMail

        _popupWindow
    End Enum

    ''' <summary>
    ''' As the first member, _completed is 0, so a TaskStatus field that is never set reads as
    ''' _completed rather than _notStarted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.scheduling_2021_1.activities.webservices.netsuite.com")>
    Public Enum TaskStatus

        _completed

        _inProgress

        _notStarted
    End Enum

    ''' <summary>
    ''' Not alphabetical: _sale is 0 and _purchase is 1, so an unassigned TaxAcctType field reads as
    ''' _sale.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>
    Public Enum TaxAcctType

        _sale

        _purchase
    End Enum

    ''' <summary>
    ''' Ordinals follow the alphabetical order of the names, not the size of the unit: _001andBelow
    ''' = 0, _01andBelow = 1, _100andBelow = 2, _10andBelow = 3, _1andBelow = 4, so larger values do
    ''' not mean larger or smaller units.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.relationships_2021_1.lists.webservices.netsuite.com")>
    Public Enum TaxFractionUnit

        _001andBelow

        _01andBelow

        _100andBelow

        _10andBelow

        _1andBelow
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.relationships_2021_1.lists.webservices.netsuite.com")>
    Public Enum TaxRounding

        _roundDown

        _roundOff

        _roundUp
    End Enum

    ''' <summary>
    ''' Alphabetical order again: _annually = 0, _daily = 1, _monthly = 2, _weekly = 3, which does
    ''' not track period length.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>
    Public Enum TermRecurrenceFrequency

        _annually

        _daily

        _monthly

        _weekly
    End Enum

    ''' <summary>
    ''' The members only name an encoding for the XML exchange; nothing in this enum converts text,
    ''' so turning _shiftJis or _utf8 into an actual Encoding object has to happen in code that
    ''' reads the value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.filecabinet_2021_1.documents.webservices.netsuite.com")>
    Public Enum TextFileEncoding

        _big5

        _gb2312

        _gb18030

        _iso88591

        _macRoman

        _shiftJis

        _utf8

        _windows1252
    End Enum

    ''' <summary>
    ''' TimeBillTimeType and TimeItemTimeType share member names but are separate types in separate
    ''' XML namespaces; _plannedTime is 2 here and 1 in TimeItemTimeType, so casting one to the
    ''' other through its integer maps _plannedTime here onto nothing there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.employees_2021_1.transactions.webservices.netsuite.com")>
    Public Enum TimeBillTimeType

        _actualTime

        _allocatedTime

        _plannedTime
    End Enum

    ''' <summary>
    ''' With only two members, converting a TimeBillTimeType into this type is safe by name for
    ''' _actualTime and _plannedTime, but TimeBillTimeType._allocatedTime has no counterpart here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>
    Public Enum TimeItemTimeType

        _actualTime

        _plannedTime
    End Enum

    ''' <summary>
    ''' Inserting a member anywhere but the end shifts the integer value of every later one; XML
    ''' output is unaffected because it uses names, but any integer stored or compared in code would
    ''' then point at a different member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>
    Public Enum TokenFamily

        _adyen

        _altaPay

        _cyberSource

        _eway

        _freedomPay

        _merchantESolutions

        _payCorp

        _payu

        _securePay

        _soluPay

        _vantivPayments
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>
    Public Enum TransactionBillVarianceStatus

        _journalNotPosted

        _journalPosted

        _noVariances
    End Enum

    ''' <summary>
    ''' _accept is 0, so an unassigned TransactionPaymentEventResult reads as _accept rather than
    ''' _pending.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>
    Public Enum TransactionPaymentEventResult

        _accept

        _holdOverride

        _paymentHold

        _pending

        _reject
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.sales_2021_1.transactions.webservices.netsuite.com")>
    Public Enum TransactionPaymentEventType

        _authentication

        _authorization

        _captureAuthorization

        _credit

        _overrideHold

        _refreshAuthorization

        _refund

        _sale

        _voidAuthorization
    End Enum

    ''' <summary>
    ''' TransferOrderItemCommitInventory and WorkOrderItemItemCommitInventory have identical members
    ''' in the same order but are distinct types; an integer cast maps each member to its namesake
    ''' only while both keep this order, and a conversion by name does not depend on order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.inventory_2021_1.transactions.webservices.netsuite.com")>
    Public Enum TransferOrderItemCommitInventory

        _availableQty

        _completeQty

        _doNotCommit
    End Enum

    ''' <summary>
    ''' Members are not alphabetical: _pendingApproval is 0 and is the default of an unassigned
    ''' field, while _undefined, declared last, is 8.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.inventory_2021_1.transactions.webservices.netsuite.com")>
    Public Enum TransferOrderOrderStatus

        _pendingApproval

        _pendingFulfillment

        _rejected

        _partiallyFulfilled

        _pendingReceiptPartFulfilled

        _pendingReceipt

        _received

        _closed

        ''' <summary>
        ''' _undefined is an ordinary member written as the text _undefined; it is not the zero
        ''' default, so an unset field does not read as _undefined.
        ''' </summary>
        _undefined
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.purchases_2021_1.transactions.webservices.netsuite.com")>
    Public Enum VendorReturnAuthorizationOrderStatus

        _cancelled

        _closed

        _credited

        _partiallyReturned

        _pendingApproval

        _pendingCredit

        _pendingCreditPartiallyReturned

        _pendingReturn

        _undefined
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>
    Public Enum VsoeDeferral

        _deferBundleUntilDelivered

        _deferUntilItemDelivered
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>
    Public Enum VsoePermitDiscount

        ''' <summary>
        ''' _asAllowed is 0 and _never is 1, so a VsoePermitDiscount field that is never set reads
        ''' as _asAllowed.
        ''' </summary>
        _asAllowed

        _never
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>
    Public Enum VsoeSopGroup

        _exclude

        _normal

        _software
    End Enum

    ''' <summary>
    ''' Same members and order as TransferOrderItemCommitInventory, so the same integer values:
    ''' _availableQty 0, _completeQty 1, _doNotCommit 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.inventory_2021_1.transactions.webservices.netsuite.com")>
    Public Enum WorkOrderItemItemCommitInventory

        _availableQty

        _completeQty

        _doNotCommit
    End Enum

    ''' <summary>
    ''' Alphabetical order makes _built the value 0, so an unassigned WorkOrderOrderStatus reads as
    ''' _built rather than _planned or _undefined.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.inventory_2021_1.transactions.webservices.netsuite.com")>
    Public Enum WorkOrderOrderStatus

        _built

        _cancelled

        _closed

        _inProcess

        _planned

        _released

        _undefined
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.inventory_2021_1.transactions.webservices.netsuite.com")>
    Public Enum WorkOrderSchedulingMethod

        _backward

        _forward
    End Enum

    ''' <summary>
    ''' Every delegate from here on has the same shape, an Object sender plus an arguments object
    ''' whose type is specific to one operation; the attribute here names System.Web.Services rather
    ''' than System.Xml, unlike on the enums.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub addCompletedEventHandler(ByVal sender As Object, ByVal e As addCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub addListCompletedEventHandler(ByVal sender As Object, ByVal e As addListCompletedEventArgs)

    ''' <summary>
    ''' The async-prefixed delegates are separate from their plain counterparts, such as
    ''' addListCompletedEventHandler, and take a different arguments type, so a handler whose e
    ''' parameter is typed for one does not match the other.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub asyncAddListCompletedEventHandler(ByVal sender As Object, ByVal e As asyncAddListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub asyncDeleteListCompletedEventHandler(ByVal sender As Object, ByVal e As asyncDeleteListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub asyncGetListCompletedEventHandler(ByVal sender As Object, ByVal e As asyncGetListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub asyncInitializeListCompletedEventHandler(ByVal sender As Object, ByVal e As asyncInitializeListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub asyncSearchCompletedEventHandler(ByVal sender As Object, ByVal e As asyncSearchCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub asyncUpdateListCompletedEventHandler(ByVal sender As Object, ByVal e As asyncUpdateListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub asyncUpsertListCompletedEventHandler(ByVal sender As Object, ByVal e As asyncUpsertListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub attachCompletedEventHandler(ByVal sender As Object, ByVal e As attachCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub changeEmailCompletedEventHandler(ByVal sender As Object, ByVal e As changeEmailCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub changePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As changePasswordCompletedEventArgs)

    ''' <summary>
    ''' checkAsyncStatus and getAsyncResult each get their own delegate and arguments type, like
    ''' every other operation; nothing in these declarations links them to the async-prefixed
    ''' operations.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub checkAsyncStatusCompletedEventHandler(ByVal sender As Object, ByVal e As checkAsyncStatusCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub deleteCompletedEventHandler(ByVal sender As Object, ByVal e As deleteCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub deleteListCompletedEventHandler(ByVal sender As Object, ByVal e As deleteListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub detachCompletedEventHandler(ByVal sender As Object, ByVal e As detachCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getAccountGovernanceInfoCompletedEventHandler(ByVal sender As Object, ByVal e As getAccountGovernanceInfoCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getAllCompletedEventHandler(ByVal sender As Object, ByVal e As getAllCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getAsyncResultCompletedEventHandler(ByVal sender As Object, ByVal e As getAsyncResultCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getBudgetExchangeRateCompletedEventHandler(ByVal sender As Object, ByVal e As getBudgetExchangeRateCompletedEventArgs)

    ''' <summary>
    ''' get and getList, like add and addList, are declared as separate operations, each with its
    ''' own delegate and arguments type.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getCompletedEventHandler(ByVal sender As Object, ByVal e As getCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getCurrencyRateCompletedEventHandler(ByVal sender As Object, ByVal e As getCurrencyRateCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getCustomizationIdCompletedEventHandler(ByVal sender As Object, ByVal e As getCustomizationIdCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getDataCenterUrlsCompletedEventHandler(ByVal sender As Object, ByVal e As getDataCenterUrlsCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getDeletedCompletedEventHandler(ByVal sender As Object, ByVal e As getDeletedCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getIntegrationGovernanceInfoCompletedEventHandler(ByVal sender As Object, ByVal e As getIntegrationGovernanceInfoCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getItemAvailabilityCompletedEventHandler(ByVal sender As Object, ByVal e As getItemAvailabilityCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getListCompletedEventHandler(ByVal sender As Object, ByVal e As getListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getPostingTransactionSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As getPostingTransactionSummaryCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getSavedSearchCompletedEventHandler(ByVal sender As Object, ByVal e As getSavedSearchCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getSelectValueCompletedEventHandler(ByVal sender As Object, ByVal e As getSelectValueCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub getServerTimeCompletedEventHandler(ByVal sender As Object, ByVal e As getServerTimeCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub initializeCompletedEventHandler(ByVal sender As Object, ByVal e As initializeCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub initializeListCompletedEventHandler(ByVal sender As Object, ByVal e As initializeListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub searchCompletedEventHandler(ByVal sender As Object, ByVal e As searchCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub searchMoreWithIdCompletedEventHandler(ByVal sender As Object, ByVal e As searchMoreWithIdCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub updateCompletedEventHandler(ByVal sender As Object, ByVal e As updateCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub updateInviteeStatusCompletedEventHandler(ByVal sender As Object, ByVal e As updateInviteeStatusCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub updateInviteeStatusListCompletedEventHandler(ByVal sender As Object, ByVal e As updateInviteeStatusListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub updateListCompletedEventHandler(ByVal sender As Object, ByVal e As updateListCompletedEventArgs)

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub upsertCompletedEventHandler(ByVal sender As Object, ByVal e As upsertCompletedEventArgs)

    ''' <summary>
    ''' A handler whose e parameter is typed as upsertCompletedEventArgs does not match this
    ''' delegate. A handler that takes a common base type or Object can serve several of these
    ''' delegates through Visual Basic's relaxed delegate conversion.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    Public Delegate Sub upsertListCompletedEventHandler(ByVal sender As Object, ByVal e As upsertListCompletedEventArgs)

End Namespace
