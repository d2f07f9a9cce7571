Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' The binding attribute ties this client to the NetSuiteBinding in the platform_2021_1
    ''' namespace. XmlInclude registers SearchColumnField with the serializer so it can appear where
    ''' a base type is declared. The SOAP base class is not thread-safe per instance; use one
    ''' instance per thread, or serialize access to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NetSuiteBinding", [Namespace]:="urn:platform_2021_1.webservices.netsuite.com"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SearchColumnField))>  _
    Public Class NetSuiteService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This is sent as a request header on every operation in this class. Signing therefore
        ''' depends on it being set before the call is made. The value lives on the instance, so
        ''' concurrent calls on one instance all send the same passport.
        ''' </summary>
        Private tokenPassportField As TokenPassport
        
        ''' <summary>
        ''' This is sent as a request header on every operation in this class.
        ''' </summary>
        Private applicationInfoField As ApplicationInfo
        
        ''' <summary>
        ''' This is sent as a request header on every operation in this class.
        ''' </summary>
        Private partnerInfoField As PartnerInfo
        
        ''' <summary>
        ''' This is the cached completion delegate for changePasswordAsync. It stays Nothing until
        ''' the first async call. Each operation below has its own field of the same kind.
        ''' </summary>
        Private changePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' changeEmailAsync fills this on its first run and aims it at
        ''' OnchangeEmailOperationCompleted, which turns the framework's completion callback into
        ''' the changeEmailCompleted event.
        ''' </summary>
        Private changeEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is sent on the record, list, lookup and async operations. It is not sent on search
        ''' calls, changePassword, changeEmail, getServerTime or the governance queries.
        ''' </summary>
        Private preferencesField As Preferences
        
        ''' <summary>
        ''' This is filled only from responses and never written by this class. A value assigned by
        ''' the caller is not sent.
        ''' </summary>
        Private documentInfoField As DocumentInfo
        
        ''' <summary>
        ''' addAsync caches this. Every add started on this instance shares the one delegate, so the
        ''' userState given to each call is the only thing that tells their completions apart in the
        ''' handler.
        ''' </summary>
        Private addOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' deleteAsync caches this and aims it at OndeleteOperationCompleted. Only the delegate is
        ''' reused; the two-item argument array is built afresh on each call.
        ''' </summary>
        Private deleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is sent only on search, searchMoreWithId and asyncSearch.
        ''' </summary>
        Private searchPreferencesField As SearchPreferences
        
        ''' <summary>
        ''' searchAsync caches this. The search it starts carries searchPreferences, not
        ''' preferences, because InvokeAsync takes its header list from the attributes on the search
        ''' method itself.
        ''' </summary>
        Private searchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' searchMoreWithIdAsync caches this. An instance that fetches many pages asynchronously
        ''' still creates only one delegate for this operation.
        ''' </summary>
        Private searchMoreWithIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' updateAsync caches this. Like every field of this kind, it is written only inside its
        ''' own Async method and read only there, just before InvokeAsync.
        ''' </summary>
        Private updateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' upsertAsync caches this and aims it at OnupsertOperationCompleted. upsert shares its
        ''' signature with add and update, but it has its own delegate and its own event.
        ''' </summary>
        Private upsertOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' addListAsync caches this. The call it starts yields one WriteResponseList for the whole
        ''' array, and addListCompleted handlers receive that list.
        ''' </summary>
        Private addListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' deleteListAsync caches this. The calls it starts pass the reference array and the one
        ''' shared deletion reason as a two-item argument array.
        ''' </summary>
        Private deleteListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' updateListAsync caches this and aims it at OnupdateListOperationCompleted.
        ''' </summary>
        Private updateListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' upsertListAsync caches this and aims it at OnupsertListOperationCompleted.
        ''' </summary>
        Private upsertListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getAsync caches this. The string it hands to InvokeAsync is "get", the plain name behind
        ''' the bracketed [get] method, because the brackets only escape the keyword in source.
        ''' </summary>
        Private getOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getListAsync caches this and aims it at OngetListOperationCompleted.
        ''' </summary>
        Private getListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getAllAsync caches this and aims it at OngetAllOperationCompleted.
        ''' </summary>
        Private getAllOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getSavedSearchAsync caches this and aims it at OngetSavedSearchOperationCompleted.
        ''' </summary>
        Private getSavedSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getCustomizationIdAsync caches this. Its calls carry a customization type and the
        ''' includeInactives flag.
        ''' </summary>
        Private getCustomizationIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' initializeAsync caches this and aims it at OninitializeOperationCompleted.
        ''' </summary>
        Private initializeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' initializeListAsync caches this and aims it at OninitializeListOperationCompleted.
        ''' </summary>
        Private initializeListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getSelectValueAsync caches this, and every page fetched asynchronously reuses it. The
        ''' page number travels only in the argument array, so a caller that fetches several pages
        ''' at once can tag each call through userState.
        ''' </summary>
        Private getSelectValueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getItemAvailabilityAsync caches this and aims it at
        ''' OngetItemAvailabilityOperationCompleted.
        ''' </summary>
        Private getItemAvailabilityOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getBudgetExchangeRateAsync caches this and aims it at
        ''' OngetBudgetExchangeRateOperationCompleted.
        ''' </summary>
        Private getBudgetExchangeRateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getCurrencyRateAsync caches this and aims it at OngetCurrencyRateOperationCompleted.
        ''' </summary>
        Private getCurrencyRateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getDataCenterUrlsAsync caches this and aims it at OngetDataCenterUrlsOperationCompleted.
        ''' </summary>
        Private getDataCenterUrlsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getPostingTransactionSummaryAsync caches this. It is the only Async method in this class
        ''' that passes four arguments.
        ''' </summary>
        Private getPostingTransactionSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getServerTimeAsync caches this. The calls it starts pass an empty argument array.
        ''' </summary>
        Private getServerTimeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' attachAsync caches this and aims it at OnattachOperationCompleted.
        ''' </summary>
        Private attachOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' detachAsync caches this and aims it at OndetachOperationCompleted.
        ''' </summary>
        Private detachOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' updateInviteeStatusAsync caches this and aims it at
        ''' OnupdateInviteeStatusOperationCompleted.
        ''' </summary>
        Private updateInviteeStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' updateInviteeStatusListAsync caches this and aims it at
        ''' OnupdateInviteeStatusListOperationCompleted.
        ''' </summary>
        Private updateInviteeStatusListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' asyncAddListAsync caches this. Its completion reports only on the request that queued
        ''' the job. The job's own outcome needs later checkAsyncStatus or getAsyncResult calls.
        ''' </summary>
        Private asyncAddListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' asyncUpdateListAsync caches this. As with asyncAddList, its completion carries a job
        ''' status, not the updated records.
        ''' </summary>
        Private asyncUpdateListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' asyncUpsertListAsync caches this. Its completion likewise carries only a job status.
        ''' </summary>
        Private asyncUpsertListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' asyncDeleteListAsync caches this. Its calls pass the reference array and one deletion
        ''' reason.
        ''' </summary>
        Private asyncDeleteListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' asyncGetListAsync caches this. Its completion carries a job status; the records
        ''' themselves arrive through getAsyncResult.
        ''' </summary>
        Private asyncGetListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' asyncInitializeListAsync caches this and aims it at
        ''' OnasyncInitializeListOperationCompleted.
        ''' </summary>
        Private asyncInitializeListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' asyncSearchAsync caches this. The calls it starts send searchPreferences, like the other
        ''' search operations.
        ''' </summary>
        Private asyncSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getAsyncResultAsync caches this. Each of its completions carries one page of a queued
        ''' job's output.
        ''' </summary>
        Private getAsyncResultOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' checkAsyncStatusAsync caches this. A caller that polls a job asynchronously reuses it on
        ''' every poll.
        ''' </summary>
        Private checkAsyncStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getDeletedAsync caches this and aims it at OngetDeletedOperationCompleted.
        ''' </summary>
        Private getDeletedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getAccountGovernanceInfoAsync caches this. Its calls pass an empty argument array.
        ''' </summary>
        Private getAccountGovernanceInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' getIntegrationGovernanceInfoAsync caches this. Its calls pass an empty argument array.
        ''' </summary>
        Private getIntegrationGovernanceInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is true once UseDefaultCredentials has been decided by a caller, or by the rule for
        ''' a non-local start. It is false only while the value still comes from the localhost
        ''' default.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from settings, passes it through the Url overload, then sets the
        ''' credential flag according to whether that address counts as local. Worked case: a
        ''' setting naming localhost on port 8080 leaves UseDefaultCredentials True and the flag
        ''' False, so a later move to a remote host turns the credentials off. A setting naming a
        ''' remote host on port 443 leaves UseDefaultCredentials at its base value and pins the flag
        ''' True.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the base Url holds no address yet when the next
            ' assignment goes through the Url overload. The local check treats that unset address
            ' as not local, so the setter's first test fails and construction never clears
            ' credentials through the setter.
            MyBase.New
            ' The endpoint is read from application settings each time an instance is built.
            ' Changing the setting affects new instances only, and an instance can be re-pointed
            ' through Url. A malformed setting throws from the local check on the next line, so
            ' the constructor fails.
            Me.Url = My.MySettings.Default.QE_Creator_com_netsuite_webservices_NetSuiteService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The property setter used here also marks the choice as explicit, so the next
                ' line must come after it to undo that mark. With the two lines swapped, a later
                ' move away from localhost would keep sending the Windows login.
                Me.UseDefaultCredentials = true
                ' A false flag lets the Url setter turn default credentials off again when the
                ' address moves from localhost to a remote host. This only holds while no caller
                ' has set UseDefaultCredentials itself.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any non-local starting address, including Nothing, pins the credential choice at
                ' once. From then on, changing Url never touches UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' The header attributes name this property as the string "tokenPassport". Renaming it
        ''' breaks header binding at run time; the compiler does not catch it.
        ''' </summary>
        Public Property tokenPassport() As TokenPassport
            Get
                ' Returns the stored passport. The framework reaches this property by the name
                ' given in each operation's header attribute when it builds a request.
                Return Me.tokenPassportField
            End Get
            Set
                ' Stores the value with no check, and Nothing is kept as given. The next call on
                ' this instance, from any thread, uses whatever was stored last.
                Me.tokenPassportField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The string "applicationInfo" in the header attributes must match this property's name.
        ''' </summary>
        Public Property applicationInfo() As ApplicationInfo
            Get
                ' Every operation in this class declares applicationInfo, so every request reads
                ' this property.
                Return Me.applicationInfoField
            End Get
            Set
                ' Stored with no check. A change affects only calls started after it.
                Me.applicationInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The string "partnerInfo" in the header attributes must match this property's name.
        ''' </summary>
        Public Property partnerInfo() As PartnerInfo
            Get
                ' Every operation in this class declares partnerInfo, so this property is read for
                ' every request, as tokenPassport and applicationInfo are.
                Return Me.partnerInfoField
            End Get
            Set
                ' Stored with no check. A change affects only calls started after it.
                Me.partnerInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The string "preferences" in the header attributes must match this property's name.
        ''' </summary>
        Public Property preferences() As Preferences
            Get
                ' Each operation reads at most one of preferences and searchPreferences. An
                ' instance used for both record calls and searches needs both properties set.
                Return Me.preferencesField
            End Get
            Set
                ' Stored with no check. Because search operations never read it, a value placed
                ' here alone does not shape search results.
                Me.preferencesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The header attributes bind to this name. Response values land here after each call that
        ''' declares documentInfo.
        ''' </summary>
        Public Property documentInfo() As DocumentInfo
            Get
                ' After a call that declares documentInfo, the framework writes the response
                ' header back through this property. The getter then returns the service's value
                ' from that call.
                Return Me.documentInfoField
            End Get
            Set
                ' A value assigned here does not reach the service. It only changes what the
                ' getter returns until a later call that declares the header writes it again.
                Me.documentInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The string "searchPreferences" in the header attributes must match this property's name.
        ''' </summary>
        Public Property searchPreferences() As SearchPreferences
            Get
                ' Read only by search, searchMoreWithId and asyncSearch. It is the search
                ' counterpart of the preferences property.
                Return Me.searchPreferencesField
            End Get
            Set
                ' Stored with no check. It stays in effect for every later search on this instance
                ' until it is replaced.
                Me.searchPreferencesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Overloads hides the base Url so every assignment passes through the credential rule in
        ''' the setter. Code that holds the object typed as the base class skips that rule.
        ''' </summary>
        Public Overloads Property Url() As String
            Get
                ' Returns the base value, which the setter below writes last.
                Return MyBase.Url
            End Get
            Set
                ' Worked trace: an instance built on localhost port 8080, with no caller having
                ' set credentials, is given a remote address on port 443. The old address is
                ' local, the flag is False and the new address is not local, so default
                ' credentials are cleared. If it is given localhost port 9090 instead, the third
                ' test fails and the credentials stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly rather than going through the
                    ' overload above. Going through the overload would set the explicit flag and
                    ' stop later automatic changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The assignment comes after the check so that the check can still read the old
                ' address from MyBase.Url. Doing it first would compare the new address with
                ' itself and never clear the credentials.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Overloads hides the base property so that assignments through this class are recorded as
        ''' explicit.
        ''' </summary>
        Public Overloads Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value directly. Reading it leaves the explicit flag unchanged.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Setting False on a localhost instance turns the default credentials off now and
                ' also stops any later automatic change, because the flag is pinned on the next
                ' line.
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment pins the choice, whether true or false. After that, the
                ' Url setter never changes UseDefaultCredentials again, for the life of this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised once per matching Async call and carries that call's
        ''' userState. Handlers must check Error and Cancelled before using the result.
        ''' </summary>
        Public Event changePasswordCompleted As changePasswordCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnchangeEmailOperationCompleted with the result of a changeEmailAsync call.
        ''' </summary>
        Public Event changeEmailCompleted As changeEmailCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnaddOperationCompleted after an addAsync call finishes. The WriteResponse, or
        ''' the error, arrives in addCompletedEventArgs.
        ''' </summary>
        Public Event addCompleted As addCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OndeleteOperationCompleted after a deleteAsync call finishes.
        ''' </summary>
        Public Event deleteCompleted As deleteCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnsearchOperationCompleted after a searchAsync call finishes.
        ''' </summary>
        Public Event searchCompleted As searchCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnsearchMoreWithIdOperationCompleted for each page requested through
        ''' searchMoreWithIdAsync.
        ''' </summary>
        Public Event searchMoreWithIdCompleted As searchMoreWithIdCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnupdateOperationCompleted after an updateAsync call finishes.
        ''' </summary>
        Public Event updateCompleted As updateCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnupsertOperationCompleted after an upsertAsync call finishes.
        ''' </summary>
        Public Event upsertCompleted As upsertCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnaddListOperationCompleted. It carries one WriteResponseList for the whole
        ''' array that was sent.
        ''' </summary>
        Public Event addListCompleted As addListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OndeleteListOperationCompleted after a deleteListAsync call finishes.
        ''' </summary>
        Public Event deleteListCompleted As deleteListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnupdateListOperationCompleted after an updateListAsync call finishes.
        ''' </summary>
        Public Event updateListCompleted As updateListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnupsertListOperationCompleted after an upsertListAsync call finishes.
        ''' </summary>
        Public Event upsertListCompleted As upsertListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetOperationCompleted after a getAsync call finishes.
        ''' </summary>
        Public Event getCompleted As getCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetListOperationCompleted after a getListAsync call finishes.
        ''' </summary>
        Public Event getListCompleted As getListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetAllOperationCompleted after a getAllAsync call finishes.
        ''' </summary>
        Public Event getAllCompleted As getAllCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetSavedSearchOperationCompleted after a getSavedSearchAsync call finishes.
        ''' </summary>
        Public Event getSavedSearchCompleted As getSavedSearchCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetCustomizationIdOperationCompleted after a getCustomizationIdAsync call
        ''' finishes.
        ''' </summary>
        Public Event getCustomizationIdCompleted As getCustomizationIdCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OninitializeOperationCompleted after an initializeAsync call finishes.
        ''' </summary>
        Public Event initializeCompleted As initializeCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OninitializeListOperationCompleted after an initializeListAsync call finishes.
        ''' </summary>
        Public Event initializeListCompleted As initializeListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetSelectValueOperationCompleted for each page requested through
        ''' getSelectValueAsync.
        ''' </summary>
        Public Event getSelectValueCompleted As getSelectValueCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetItemAvailabilityOperationCompleted after a getItemAvailabilityAsync call
        ''' finishes.
        ''' </summary>
        Public Event getItemAvailabilityCompleted As getItemAvailabilityCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetBudgetExchangeRateOperationCompleted after a getBudgetExchangeRateAsync
        ''' call finishes.
        ''' </summary>
        Public Event getBudgetExchangeRateCompleted As getBudgetExchangeRateCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetCurrencyRateOperationCompleted after a getCurrencyRateAsync call
        ''' finishes.
        ''' </summary>
        Public Event getCurrencyRateCompleted As getCurrencyRateCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetDataCenterUrlsOperationCompleted after a getDataCenterUrlsAsync call
        ''' finishes.
        ''' </summary>
        Public Event getDataCenterUrlsCompleted As getDataCenterUrlsCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetPostingTransactionSummaryOperationCompleted after a
        ''' getPostingTransactionSummaryAsync call finishes.
        ''' </summary>
        Public Event getPostingTransactionSummaryCompleted As getPostingTransactionSummaryCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetServerTimeOperationCompleted after a getServerTimeAsync call finishes.
        ''' </summary>
        Public Event getServerTimeCompleted As getServerTimeCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnattachOperationCompleted after an attachAsync call finishes.
        ''' </summary>
        Public Event attachCompleted As attachCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OndetachOperationCompleted after a detachAsync call finishes.
        ''' </summary>
        Public Event detachCompleted As detachCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnupdateInviteeStatusOperationCompleted after an updateInviteeStatusAsync call
        ''' finishes.
        ''' </summary>
        Public Event updateInviteeStatusCompleted As updateInviteeStatusCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnupdateInviteeStatusListOperationCompleted after an
        ''' updateInviteeStatusListAsync call finishes.
        ''' </summary>
        Public Event updateInviteeStatusListCompleted As updateInviteeStatusListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnasyncAddListOperationCompleted once the queueing request returns. It carries
        ''' a job status, not written records.
        ''' </summary>
        Public Event asyncAddListCompleted As asyncAddListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnasyncUpdateListOperationCompleted once the queueing request returns.
        ''' </summary>
        Public Event asyncUpdateListCompleted As asyncUpdateListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnasyncUpsertListOperationCompleted once the queueing request returns.
        ''' </summary>
        Public Event asyncUpsertListCompleted As asyncUpsertListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnasyncDeleteListOperationCompleted once the queueing request returns.
        ''' </summary>
        Public Event asyncDeleteListCompleted As asyncDeleteListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnasyncGetListOperationCompleted once the queueing request returns.
        ''' </summary>
        Public Event asyncGetListCompleted As asyncGetListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnasyncInitializeListOperationCompleted once the queueing request returns.
        ''' </summary>
        Public Event asyncInitializeListCompleted As asyncInitializeListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnasyncSearchOperationCompleted once the queueing request returns. It carries
        ''' a job status, not a SearchResult.
        ''' </summary>
        Public Event asyncSearchCompleted As asyncSearchCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetAsyncResultOperationCompleted for each page of job output requested
        ''' through getAsyncResultAsync.
        ''' </summary>
        Public Event getAsyncResultCompleted As getAsyncResultCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OncheckAsyncStatusOperationCompleted for each poll started through
        ''' checkAsyncStatusAsync.
        ''' </summary>
        Public Event checkAsyncStatusCompleted As checkAsyncStatusCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetDeletedOperationCompleted for each page requested through
        ''' getDeletedAsync.
        ''' </summary>
        Public Event getDeletedCompleted As getDeletedCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetAccountGovernanceInfoOperationCompleted after a
        ''' getAccountGovernanceInfoAsync call finishes.
        ''' </summary>
        Public Event getAccountGovernanceInfoCompleted As getAccountGovernanceInfoCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OngetIntegrationGovernanceInfoOperationCompleted after a
        ''' getIntegrationGovernanceInfoAsync call finishes.
        ''' </summary>
        Public Event getIntegrationGovernanceInfoCompleted As getIntegrationGovernanceInfoCompletedEventHandler
        
        ''' <summary>
        ''' changePassword and changeEmail declare no preferences or documentInfo headers. Values
        ''' set in preferences are not sent with them, and documentInfo keeps whatever an earlier
        ''' call left there.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("changePassword", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function changePassword(<System.Xml.Serialization.XmlElementAttribute("changePassword")> ByVal changePassword1 As ChangePassword) As <System.Xml.Serialization.XmlElementAttribute("sessionResponse")> SessionResponse
            ' Invoke finds the operation by the string name and matches the array to the method's
            ' parameters by position. The string must equal the method name, and the array order
            ' must follow the parameter list. A SOAP fault is thrown as SoapException and a
            ' transport failure as WebException; neither is returned as a value.
            Dim results() As Object = Me.Invoke("changePassword", New Object() {changePassword1})
            ' The wrapped response holds one return value at index 0. With Option Strict Off,
            ' CType passes Nothing through when the response carries no such element.
            Return CType(results(0),SessionResponse)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. The call cannot then be told apart from other
        ''' calls in the same handler, or singled out for CancelAsync.
        ''' </summary>
        Public Overloads Sub changePasswordAsync(ByVal changePassword1 As ChangePassword)
            ' Forwards to the two-argument overload below, so the delegate caching and the
            ' InvokeAsync call sit in one place for both entry points.
            Me.changePasswordAsync(changePassword1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts changePassword without blocking the caller. The request carries the same three
        ''' headers as the synchronous method, because InvokeAsync looks up the method named by its
        ''' first argument and reads that method's attributes.
        ''' </summary>
        Public Overloads Sub changePasswordAsync(ByVal changePassword1 As ChangePassword, ByVal userState As Object)
            ' The test guards only creation. Once set, the delegate serves every later
            ' changePassword started here, including one begun while an earlier call is still
            ' pending. The framework tracks each pending call separately with its own userState.
            If (Me.changePasswordOperationCompleted Is Nothing) Then
                ' The completion delegate is created on first use and cached in its field. Later
                ' calls reuse the same delegate instead of allocating a new one each time. Every
                ' Async method in this class follows the same pattern.
                Me.changePasswordOperationCompleted = AddressOf Me.OnchangePasswordOperationCompleted
            End If
            ' InvokeAsync returns at once. The completion callback runs through the
            ' synchronization context captured when the call started. A call started on a Windows
            ' Forms UI thread therefore raises its Completed event on that thread.
            Me.InvokeAsync("changePassword", New Object() {changePassword1}, Me.changePasswordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The framework calls this through the cached delegate, passing an
        ''' InvokeCompletedEventArgs typed as Object, on whatever thread the captured
        ''' synchronization context chooses.
        ''' </summary>
        Private Sub OnchangePasswordOperationCompleted(ByVal arg As Object)
            ' changePasswordCompletedEvent is the hidden delegate field VB declares for the
            ' changePasswordCompleted event. When no handler is attached, the result is discarded.
            ' That includes any error, so nothing reports the failure.
            If (Not (Me.changePasswordCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for every call routed through changePasswordAsync. Passing anything else here
                ' would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied from the framework's
                ' arguments. A failure therefore arrives in Error and is not thrown on this
                ' thread.
                RaiseEvent changePasswordCompleted(Me, New changePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' changeEmail uses the same header set as changePassword. No preferences are sent, and
        ''' documentInfo is left untouched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("changeEmail", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function changeEmail(<System.Xml.Serialization.XmlElementAttribute("changeEmail")> ByVal changeEmail1 As ChangeEmail) As <System.Xml.Serialization.XmlElementAttribute("sessionResponse")> SessionResponse
            ' The wrapper element changeEmail holds one child, which the parameter attribute also
            ' names changeEmail. The local name changeEmail1 can therefore change freely without
            ' altering what is sent.
            Dim results() As Object = Me.Invoke("changeEmail", New Object() {changeEmail1})
            ' The sessionResponse attribute gives a name but no namespace, so the element is read
            ' under the response namespace from the method attribute, the same one changePassword
            ' uses.
            Return CType(results(0),SessionResponse)
        End Function
        
        Public Overloads Sub changeEmailAsync(ByVal changeEmail1 As ChangeEmail)
            ' Forwards with Nothing as userState, as the one-argument overload of
            ' changePasswordAsync does.
            Me.changeEmailAsync(changeEmail1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts changeEmail without blocking. The SessionResponse, or the error, reaches
        ''' changeEmailCompleted handlers in their event arguments rather than as a return value.
        ''' </summary>
        Public Overloads Sub changeEmailAsync(ByVal changeEmail1 As ChangeEmail, ByVal userState As Object)
            If (Me.changeEmailOperationCompleted Is Nothing) Then
                Me.changeEmailOperationCompleted = AddressOf Me.OnchangeEmailOperationCompleted
            End If
            ' The string must stay "changeEmail". It is how InvokeAsync finds the synchronous
            ' method whose attributes supply the headers and namespaces.
            Me.InvokeAsync("changeEmail", New Object() {changeEmail1}, Me.changeEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnchangeEmailOperationCompleted(ByVal arg As Object)
            ' Is binds more tightly than Not in Visual Basic, so this reads as Not
            ' (changeEmailCompletedEvent Is Nothing). The body runs only when at least one handler
            ' is attached.
            If (Not (Me.changeEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values pass through as the framework reported them. The
                ' changeEmailCompletedEventArgs constructor receives the whole Results array, not
                ' just its first item.
                RaiseEvent changeEmailCompleted(Me, New changeEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' documentInfo has Direction Out, so it is never sent. It is read back from the response
        ''' of each call that declares it. Read it right after the call it belongs to; the next such
        ''' call on this instance replaces it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("add", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function add(ByVal record As Record) As <System.Xml.Serialization.XmlElementAttribute("writeResponse")> WriteResponse
            ' record has no XmlElement attribute, so it goes out as an element named after the
            ' parameter, record. Renaming the parameter would rename the element the service
            ' receives, and the code would still compile.
            Dim results() As Object = Me.Invoke("add", New Object() {record})
            ' The response declares one return element, writeResponse, so results has one item.
            ' CType gives it the declared type for the caller.
            Return CType(results(0),WriteResponse)
        End Function
        
        Public Overloads Sub addAsync(ByVal record As Record)
            ' Forwarding keeps the two addAsync overloads in step. Only the second one touches the
            ' delegate field and the framework.
            Me.addAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub addAsync(ByVal record As Record, ByVal userState As Object)
            If (Me.addOperationCompleted Is Nothing) Then
                Me.addOperationCompleted = AddressOf Me.OnaddOperationCompleted
            End If
            ' The header list, namespaces and element names all come from the add method above,
            ' found by this string. Renaming add without changing the string would make the lookup
            ' fail at run time.
            Me.InvokeAsync("add", New Object() {record}, Me.addOperationCompleted, userState)
        End Sub
        
        Private Sub OnaddOperationCompleted(ByVal arg As Object)
            If (Not (Me.addCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed add still raises this event. Its exception arrives in Error rather than
                ' being thrown here.
                RaiseEvent addCompleted(Me, New addCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' delete sends two parameters, the reference and deletionReason, in that order. The object
        ''' array below must keep the same order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("delete", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function delete(ByVal baseRef As BaseRef, ByVal deletionReason As DeletionReason) As <System.Xml.Serialization.XmlElementAttribute("writeResponse")> WriteResponse
            ' The array order, baseRef first and then deletionReason, must match the parameter
            ' list for Invoke to bind them.
            Dim results() As Object = Me.Invoke("delete", New Object() {baseRef, deletionReason})
            ' delete answers with the same single writeResponse element as add, so the same cast
            ' applies.
            Return CType(results(0),WriteResponse)
        End Function
        
        Public Overloads Sub deleteAsync(ByVal baseRef As BaseRef, ByVal deletionReason As DeletionReason)
            ' Passes both values through in the same order and adds Nothing as userState.
            Me.deleteAsync(baseRef, deletionReason, Nothing)
        End Sub
        
        Public Overloads Sub deleteAsync(ByVal baseRef As BaseRef, ByVal deletionReason As DeletionReason, ByVal userState As Object)
            If (Me.deleteOperationCompleted Is Nothing) Then
                Me.deleteOperationCompleted = AddressOf Me.OndeleteOperationCompleted
            End If
            ' InvokeAsync binds this array to the parameters of delete by position, as Invoke
            ' does. baseRef must stay first and deletionReason second here too.
            Me.InvokeAsync("delete", New Object() {baseRef, deletionReason}, Me.deleteOperationCompleted, userState)
        End Sub
        
        Private Sub OndeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.deleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the thread chosen by the synchronization context captured in
                ' deleteAsync, which may not be the thread that ran the request.
                RaiseEvent deleteCompleted(Me, New deleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Search calls send searchPreferences instead of preferences. Settings placed in
        ''' preferences have no effect on search, searchMoreWithId or asyncSearch. searchPreferences
        ''' likewise affects only those three operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("searchPreferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("search", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function search(ByVal searchRecord As SearchRecord) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> SearchResult
            ' The parameter is written as an element named after it, searchRecord. A SearchRecord
            ' subtype that the serializer has not been told about makes serialization throw
            ' InvalidOperationException before anything is sent.
            Dim results() As Object = Me.Invoke("search", New Object() {searchRecord})
            ' The return attribute gives a namespace but no element name, so the serializer
            ' expects the method name plus Result, searchResult, in the core namespace. Renaming
            ' this method would change the name it expects.
            Return CType(results(0),SearchResult)
        End Function
        
        Public Overloads Sub searchAsync(ByVal searchRecord As SearchRecord)
            ' Forwards with Nothing as userState. A caller running several searches at once needs
            ' the two-argument overload to tell the results apart.
            Me.searchAsync(searchRecord, Nothing)
        End Sub
        
        Public Overloads Sub searchAsync(ByVal searchRecord As SearchRecord, ByVal userState As Object)
            If (Me.searchOperationCompleted Is Nothing) Then
                Me.searchOperationCompleted = AddressOf Me.OnsearchOperationCompleted
            End If
            ' The headers for this call come from the attributes of the search method, so
            ' preferences is not sent on the asynchronous path either.
            Me.InvokeAsync("search", New Object() {searchRecord}, Me.searchOperationCompleted, userState)
        End Sub
        
        Private Sub OnsearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.searchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' searchCompleted handlers receive the Results array wrapped in
                ' searchCompletedEventArgs, together with Error, Cancelled and the caller's
                ' userState.
                RaiseEvent searchCompleted(Me, New searchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' searchMoreWithId takes a search id and a page index. It uses the same search headers as
        ''' search, so searchPreferences apply here too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("searchPreferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("searchMoreWithId", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function searchMoreWithId(ByVal searchId As String, ByVal pageIndex As Integer) As <System.Xml.Serialization.XmlElementAttribute("searchResult", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> SearchResult
            ' searchId and pageIndex go in declaration order. pageIndex is an Integer and is
            ' always sent, even when it is 0.
            Dim results() As Object = Me.Invoke("searchMoreWithId", New Object() {searchId, pageIndex})
            ' Unlike search, this return attribute names the element searchResult itself. Renaming
            ' this method therefore leaves the response mapping unchanged.
            Return CType(results(0),SearchResult)
        End Function
        
        Public Overloads Sub searchMoreWithIdAsync(ByVal searchId As String, ByVal pageIndex As Integer)
            ' Forwards searchId and pageIndex unchanged, with Nothing as userState.
            Me.searchMoreWithIdAsync(searchId, pageIndex, Nothing)
        End Sub
        
        Public Overloads Sub searchMoreWithIdAsync(ByVal searchId As String, ByVal pageIndex As Integer, ByVal userState As Object)
            If (Me.searchMoreWithIdOperationCompleted Is Nothing) Then
                Me.searchMoreWithIdOperationCompleted = AddressOf Me.OnsearchMoreWithIdOperationCompleted
            End If
            ' A fresh two-item array is built on each call. Starting several pages at once with
            ' different pageIndex values therefore shares no argument state.
            Me.InvokeAsync("searchMoreWithId", New Object() {searchId, pageIndex}, Me.searchMoreWithIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnsearchMoreWithIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.searchMoreWithIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is of the same kind as for search and is carried in
                ' searchMoreWithIdCompletedEventArgs.
                RaiseEvent searchMoreWithIdCompleted(Me, New searchMoreWithIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' update sends a single Record and returns one WriteResponse. The success or failure of
        ''' the write comes back in that response, not as an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("update", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function update(ByVal record As Record) As <System.Xml.Serialization.XmlElementAttribute("writeResponse")> WriteResponse
            ' update has the same shape as add: one record parameter, written as an element named
            ' record, sent with the five headers listed above.
            Dim results() As Object = Me.Invoke("update", New Object() {record})
            ' The writeResponse element carries no namespace of its own, so it is read under the
            ' messages response namespace.
            Return CType(results(0),WriteResponse)
        End Function
        
        Public Overloads Sub updateAsync(ByVal record As Record)
            ' Forwards with Nothing as userState, so this call cannot later be picked out for
            ' CancelAsync.
            Me.updateAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub updateAsync(ByVal record As Record, ByVal userState As Object)
            If (Me.updateOperationCompleted Is Nothing) Then
                Me.updateOperationCompleted = AddressOf Me.OnupdateOperationCompleted
            End If
            ' The record is placed in the array as given. The framework serializes it when it
            ' sends the request; this method does not.
            Me.InvokeAsync("update", New Object() {record}, Me.updateOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.updateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The update result, or its error, reaches handlers through
                ' updateCompletedEventArgs built from the framework's values.
                RaiseEvent updateCompleted(Me, New updateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' upsert has the same signature and headers as add and update. Only the operation name
        ''' sent to the service differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("upsert", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function upsert(ByVal record As Record) As <System.Xml.Serialization.XmlElementAttribute("writeResponse")> WriteResponse
            ' Only the string "upsert" differs from update. That string selects the upsert
            ' method's attributes and its wrapper element.
            Dim results() As Object = Me.Invoke("upsert", New Object() {record})
            ' Read from the same writeResponse element as add and update.
            Return CType(results(0),WriteResponse)
        End Function
        
        Public Overloads Sub upsertAsync(ByVal record As Record)
            ' Forwards with Nothing as userState.
            Me.upsertAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub upsertAsync(ByVal record As Record, ByVal userState As Object)
            If (Me.upsertOperationCompleted Is Nothing) Then
                Me.upsertOperationCompleted = AddressOf Me.OnupsertOperationCompleted
            End If
            ' The string here must match the synchronous method name, upsert, for InvokeAsync to
            ' find the right header set.
            Me.InvokeAsync("upsert", New Object() {record}, Me.upsertOperationCompleted, userState)
        End Sub
        
        Private Sub OnupsertOperationCompleted(ByVal arg As Object)
            If (Not (Me.upsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' upsertCompleted handlers get the result through upsertCompletedEventArgs built
                ' from the framework's values.
                RaiseEvent upsertCompleted(Me, New upsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' addList returns one WriteResponseList for the whole array. Per-record outcomes come back
        ''' inside it rather than as separate calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("addList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function addList(<System.Xml.Serialization.XmlElementAttribute("record")> ByVal record() As Record) As <System.Xml.Serialization.XmlElementAttribute("writeResponseList")> WriteResponseList
            ' XmlElementAttribute("record") writes the array as repeated record elements with no
            ' wrapping element. An empty array sends no record elements. The same rule applies to
            ' every list operation below.
            Dim results() As Object = Me.Invoke("addList", New Object() {record})
            ' The return element writeResponseList has no namespace in its attribute, so it is
            ' read under the messages namespace, as the single-record writeResponse is.
            Return CType(results(0),WriteResponseList)
        End Function
        
        Public Overloads Sub addListAsync(ByVal record() As Record)
            ' Forwards the whole array, with Nothing as userState.
            Me.addListAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub addListAsync(ByVal record() As Record, ByVal userState As Object)
            If (Me.addListOperationCompleted Is Nothing) Then
                Me.addListOperationCompleted = AddressOf Me.OnaddListOperationCompleted
            End If
            ' The record array becomes one item of the argument array, so the single record()
            ' parameter receives the whole array. Spreading its items into separate slots would no
            ' longer match the parameter list.
            Me.InvokeAsync("addList", New Object() {record}, Me.addListOperationCompleted, userState)
        End Sub
        
        Private Sub OnaddListOperationCompleted(ByVal arg As Object)
            If (Not (Me.addListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One event covers the whole batch. Per-record outcomes must be read from the list
                ' inside the result.
                RaiseEvent addListCompleted(Me, New addListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' deleteList applies one deletionReason to every reference in the array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("deleteList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function deleteList(<System.Xml.Serialization.XmlElementAttribute("baseRef")> ByVal baseRef() As BaseRef, ByVal deletionReason As DeletionReason) As <System.Xml.Serialization.XmlElementAttribute("writeResponseList")> WriteResponseList
            ' The array goes first and the shared reason second, matching the declared parameters.
            Dim results() As Object = Me.Invoke("deleteList", New Object() {baseRef, deletionReason})
            ' Read from the same writeResponseList element as addList.
            Return CType(results(0),WriteResponseList)
        End Function
        
        Public Overloads Sub deleteListAsync(ByVal baseRef() As BaseRef, ByVal deletionReason As DeletionReason)
            ' Forwards the reference array and the shared reason in their declared order.
            Me.deleteListAsync(baseRef, deletionReason, Nothing)
        End Sub
        
        Public Overloads Sub deleteListAsync(ByVal baseRef() As BaseRef, ByVal deletionReason As DeletionReason, ByVal userState As Object)
            If (Me.deleteListOperationCompleted Is Nothing) Then
                Me.deleteListOperationCompleted = AddressOf Me.OndeleteListOperationCompleted
            End If
            ' As in deleteList, the array stays one item and the reason is the second item, so the
            ' argument array has exactly two items.
            Me.InvokeAsync("deleteList", New Object() {baseRef, deletionReason}, Me.deleteListOperationCompleted, userState)
        End Sub
        
        Private Sub OndeleteListOperationCompleted(ByVal arg As Object)
            If (Not (Me.deleteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' deleteListCompleted handlers get the whole WriteResponseList for the batch in
                ' one event.
                RaiseEvent deleteListCompleted(Me, New deleteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' updateList writes the array as repeated record elements, as addList does.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("updateList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function updateList(<System.Xml.Serialization.XmlElementAttribute("record")> ByVal record() As Record) As <System.Xml.Serialization.XmlElementAttribute("writeResponseList")> WriteResponseList
            ' The record array is wrapped as a single argument, as in addList, because the
            ' operation declares one array parameter.
            Dim results() As Object = Me.Invoke("updateList", New Object() {record})
            ' Read from the writeResponseList element in the messages namespace, as for addList.
            Return CType(results(0),WriteResponseList)
        End Function
        
        Public Overloads Sub updateListAsync(ByVal record() As Record)
            ' Forwards with Nothing as userState.
            Me.updateListAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub updateListAsync(ByVal record() As Record, ByVal userState As Object)
            If (Me.updateListOperationCompleted Is Nothing) Then
                Me.updateListOperationCompleted = AddressOf Me.OnupdateListOperationCompleted
            End If
            ' The operation name and the array shape match the synchronous updateList, so both
            ' paths build identical requests.
            Me.InvokeAsync("updateList", New Object() {record}, Me.updateListOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateListOperationCompleted(ByVal arg As Object)
            If (Not (Me.updateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One event covers the whole batch.
                RaiseEvent updateListCompleted(Me, New updateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' upsertList writes the array as repeated record elements, as addList does.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("upsertList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function upsertList(<System.Xml.Serialization.XmlElementAttribute("record")> ByVal record() As Record) As <System.Xml.Serialization.XmlElementAttribute("writeResponseList")> WriteResponseList
            ' The record array is wrapped as a single argument, as in addList and updateList.
            Dim results() As Object = Me.Invoke("upsertList", New Object() {record})
            ' Read from the writeResponseList element, like the other list writes.
            Return CType(results(0),WriteResponseList)
        End Function
        
        Public Overloads Sub upsertListAsync(ByVal record() As Record)
            ' Forwards with Nothing as userState.
            Me.upsertListAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub upsertListAsync(ByVal record() As Record, ByVal userState As Object)
            If (Me.upsertListOperationCompleted Is Nothing) Then
                Me.upsertListOperationCompleted = AddressOf Me.OnupsertListOperationCompleted
            End If
            ' The string "upsertList" selects that method's attributes, so the five headers of the
            ' synchronous call go out here too.
            Me.InvokeAsync("upsertList", New Object() {record}, Me.upsertListOperationCompleted, userState)
        End Sub
        
        Private Sub OnupsertListOperationCompleted(ByVal arg As Object)
            If (Not (Me.upsertListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One event covers the whole batch.
                RaiseEvent upsertListCompleted(Me, New upsertListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' get is a VB keyword, so the method name is bracketed. Invoke below still uses the plain
        ''' string "get", which must stay equal to the method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("get", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function [get](ByVal baseRef As BaseRef) As <System.Xml.Serialization.XmlElementAttribute("readResponse")> ReadResponse
            ' "get" is the operation name the framework looks up. The brackets on [get] exist only
            ' in the VB source, so the compiled method name is plain get and the lookup matches.
            Dim results() As Object = Me.Invoke("get", New Object() {baseRef})
            ' readResponse has no namespace in its attribute and is read under the messages
            ' namespace. initialize returns the same element name and type.
            Return CType(results(0),ReadResponse)
        End Function
        
        Public Overloads Sub getAsync(ByVal baseRef As BaseRef)
            ' Forwards with Nothing as userState.
            Me.getAsync(baseRef, Nothing)
        End Sub
        
        Public Overloads Sub getAsync(ByVal baseRef As BaseRef, ByVal userState As Object)
            If (Me.getOperationCompleted Is Nothing) Then
                Me.getOperationCompleted = AddressOf Me.OngetOperationCompleted
            End If
            ' This string is the plain name "get", like the one in the synchronous call, not the
            ' bracketed form.
            Me.InvokeAsync("get", New Object() {baseRef}, Me.getOperationCompleted, userState)
        End Sub
        
        Private Sub OngetOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getCompleted handlers receive the ReadResponse, or the error, through
                ' getCompletedEventArgs.
                RaiseEvent getCompleted(Me, New getCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getList writes the references as repeated baseRef elements with no wrapper. It returns
        ''' one ReadResponseList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getList(<System.Xml.Serialization.XmlElementAttribute("baseRef")> ByVal baseRef() As BaseRef) As <System.Xml.Serialization.XmlElementAttribute("readResponseList")> ReadResponseList
            ' The reference array becomes one argument and is written as repeated baseRef elements
            ' with no wrapping element.
            Dim results() As Object = Me.Invoke("getList", New Object() {baseRef})
            ' Read from the readResponseList element in the messages namespace.
            Return CType(results(0),ReadResponseList)
        End Function
        
        Public Overloads Sub getListAsync(ByVal baseRef() As BaseRef)
            ' Forwards with Nothing as userState.
            Me.getListAsync(baseRef, Nothing)
        End Sub
        
        Public Overloads Sub getListAsync(ByVal baseRef() As BaseRef, ByVal userState As Object)
            If (Me.getListOperationCompleted Is Nothing) Then
                Me.getListOperationCompleted = AddressOf Me.OngetListOperationCompleted
            End If
            ' The request matches the synchronous getList, because both name the same method and
            ' pass the same one-item array.
            Me.InvokeAsync("getList", New Object() {baseRef}, Me.getListOperationCompleted, userState)
        End Sub
        
        Private Sub OngetListOperationCompleted(ByVal arg As Object)
            If (Not (Me.getListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One event carries the ReadResponseList for every reference sent.
                RaiseEvent getListCompleted(Me, New getListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getAll returns a GetAllResult in the core namespace. Its namespace differs from the
        ''' messages namespace used for the request wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getAll", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getAll(ByVal record As GetAllRecord) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetAllResult
            ' The parameter is written as an element named record, after the parameter, though its
            ' type is GetAllRecord.
            Dim results() As Object = Me.Invoke("getAll", New Object() {record})
            ' With a namespace but no element name in the return attribute, the expected element
            ' is getAllResult in the core namespace. It is derived from the method name.
            Return CType(results(0),GetAllResult)
        End Function
        
        Public Overloads Sub getAllAsync(ByVal record As GetAllRecord)
            ' Forwards with Nothing as userState.
            Me.getAllAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub getAllAsync(ByVal record As GetAllRecord, ByVal userState As Object)
            If (Me.getAllOperationCompleted Is Nothing) Then
                Me.getAllOperationCompleted = AddressOf Me.OngetAllOperationCompleted
            End If
            ' The string "getAll" must match the method above, which also fixes the expected
            ' getAllResult element.
            Me.InvokeAsync("getAll", New Object() {record}, Me.getAllOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getAllCompleted handlers receive the GetAllResult through
                ' getAllCompletedEventArgs.
                RaiseEvent getAllCompleted(Me, New getAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getSavedSearch returns its result element in the core namespace, not the messages
        ''' namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getSavedSearch", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getSavedSearch(ByVal record As GetSavedSearchRecord) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetSavedSearchResult
            ' The parameter is written as an element named record, as in getAll.
            Dim results() As Object = Me.Invoke("getSavedSearch", New Object() {record})
            ' The expected element is getSavedSearchResult, the method name plus Result, in the
            ' core namespace.
            Return CType(results(0),GetSavedSearchResult)
        End Function
        
        Public Overloads Sub getSavedSearchAsync(ByVal record As GetSavedSearchRecord)
            ' Forwards with Nothing as userState.
            Me.getSavedSearchAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub getSavedSearchAsync(ByVal record As GetSavedSearchRecord, ByVal userState As Object)
            If (Me.getSavedSearchOperationCompleted Is Nothing) Then
                Me.getSavedSearchOperationCompleted = AddressOf Me.OngetSavedSearchOperationCompleted
            End If
            ' The asynchronous path sends the same five headers as the synchronous getSavedSearch.
            Me.InvokeAsync("getSavedSearch", New Object() {record}, Me.getSavedSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSavedSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSavedSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getSavedSearchCompleted handlers receive the result through
                ' getSavedSearchCompletedEventArgs.
                RaiseEvent getSavedSearchCompleted(Me, New getSavedSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' includeInactives is a Boolean and is always sent, including when it is False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getCustomizationId", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCustomizationId(ByVal customizationType As CustomizationType, ByVal includeInactives As Boolean) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetCustomizationIdResult
            ' customizationType comes first and includeInactives second, matching the method
            ' signature.
            Dim results() As Object = Me.Invoke("getCustomizationId", New Object() {customizationType, includeInactives})
            ' The expected element is getCustomizationIdResult, the method name plus Result, in
            ' the core namespace.
            Return CType(results(0),GetCustomizationIdResult)
        End Function
        
        Public Overloads Sub getCustomizationIdAsync(ByVal customizationType As CustomizationType, ByVal includeInactives As Boolean)
            ' Forwards both values in declared order, with Nothing as userState.
            Me.getCustomizationIdAsync(customizationType, includeInactives, Nothing)
        End Sub
        
        Public Overloads Sub getCustomizationIdAsync(ByVal customizationType As CustomizationType, ByVal includeInactives As Boolean, ByVal userState As Object)
            If (Me.getCustomizationIdOperationCompleted Is Nothing) Then
                Me.getCustomizationIdOperationCompleted = AddressOf Me.OngetCustomizationIdOperationCompleted
            End If
            ' The array keeps customizationType first and includeInactives second, as in the
            ' synchronous call. Positional binding depends on that order.
            Me.InvokeAsync("getCustomizationId", New Object() {customizationType, includeInactives}, Me.getCustomizationIdOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCustomizationIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCustomizationIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getCustomizationIdCompleted handlers receive the result through
                ' getCustomizationIdCompletedEventArgs.
                RaiseEvent getCustomizationIdCompleted(Me, New getCustomizationIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' initialize returns a ReadResponse, the same type that get returns, even though it takes
        ''' an InitializeRecord.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("initialize", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function initialize(ByVal initializeRecord As InitializeRecord) As <System.Xml.Serialization.XmlElementAttribute("readResponse")> ReadResponse
            ' The parameter goes out as an element named initializeRecord, after the parameter.
            Dim results() As Object = Me.Invoke("initialize", New Object() {initializeRecord})
            ' Read from the readResponse element, the same one get uses.
            Return CType(results(0),ReadResponse)
        End Function
        
        Public Overloads Sub initializeAsync(ByVal initializeRecord As InitializeRecord)
            ' Forwards with Nothing as userState.
            Me.initializeAsync(initializeRecord, Nothing)
        End Sub
        
        Public Overloads Sub initializeAsync(ByVal initializeRecord As InitializeRecord, ByVal userState As Object)
            If (Me.initializeOperationCompleted Is Nothing) Then
                Me.initializeOperationCompleted = AddressOf Me.OninitializeOperationCompleted
            End If
            ' The string "initialize" selects that method's attributes, including the Out
            ' direction for documentInfo.
            Me.InvokeAsync("initialize", New Object() {initializeRecord}, Me.initializeOperationCompleted, userState)
        End Sub
        
        Private Sub OninitializeOperationCompleted(ByVal arg As Object)
            If (Not (Me.initializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' initializeCompleted handlers receive the ReadResponse through
                ' initializeCompletedEventArgs.
                RaiseEvent initializeCompleted(Me, New initializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' initializeList writes the array as repeated initializeRecord elements and returns one
        ''' ReadResponseList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("initializeList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function initializeList(<System.Xml.Serialization.XmlElementAttribute("initializeRecord")> ByVal initializeRecord() As InitializeRecord) As <System.Xml.Serialization.XmlElementAttribute("readResponseList")> ReadResponseList
            ' The array is written as repeated initializeRecord elements, set by the parameter
            ' attribute rather than the parameter name.
            Dim results() As Object = Me.Invoke("initializeList", New Object() {initializeRecord})
            ' Read from the readResponseList element, as for getList.
            Return CType(results(0),ReadResponseList)
        End Function
        
        Public Overloads Sub initializeListAsync(ByVal initializeRecord() As InitializeRecord)
            ' Forwards with Nothing as userState.
            Me.initializeListAsync(initializeRecord, Nothing)
        End Sub
        
        Public Overloads Sub initializeListAsync(ByVal initializeRecord() As InitializeRecord, ByVal userState As Object)
            If (Me.initializeListOperationCompleted Is Nothing) Then
                Me.initializeListOperationCompleted = AddressOf Me.OninitializeListOperationCompleted
            End If
            ' The array stays one item of the argument array, matching the single array parameter.
            Me.InvokeAsync("initializeList", New Object() {initializeRecord}, Me.initializeListOperationCompleted, userState)
        End Sub
        
        Private Sub OninitializeListOperationCompleted(ByVal arg As Object)
            If (Not (Me.initializeListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One event covers every record in the batch.
                RaiseEvent initializeListCompleted(Me, New initializeListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getSelectValue is paged by pageIndex, which is always sent because it is an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getSelectValue", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getSelectValue(ByVal fieldDescription As GetSelectValueFieldDescription, ByVal pageIndex As Integer) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetSelectValueResult
            ' fieldDescription is written as an element named after the parameter. pageIndex
            ' follows as the second element.
            Dim results() As Object = Me.Invoke("getSelectValue", New Object() {fieldDescription, pageIndex})
            ' The expected element is getSelectValueResult, the method name plus Result, in the
            ' core namespace.
            Return CType(results(0),GetSelectValueResult)
        End Function
        
        Public Overloads Sub getSelectValueAsync(ByVal fieldDescription As GetSelectValueFieldDescription, ByVal pageIndex As Integer)
            ' Forwards both values in declared order, with Nothing as userState.
            Me.getSelectValueAsync(fieldDescription, pageIndex, Nothing)
        End Sub
        
        Public Overloads Sub getSelectValueAsync(ByVal fieldDescription As GetSelectValueFieldDescription, ByVal pageIndex As Integer, ByVal userState As Object)
            If (Me.getSelectValueOperationCompleted Is Nothing) Then
                Me.getSelectValueOperationCompleted = AddressOf Me.OngetSelectValueOperationCompleted
            End If
            ' The page number is copied into a fresh array for each call. Several pages can
            ' therefore be in flight at once on one instance.
            Me.InvokeAsync("getSelectValue", New Object() {fieldDescription, pageIndex}, Me.getSelectValueOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSelectValueOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSelectValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each page raises its own getSelectValueCompleted event.
                RaiseEvent getSelectValueCompleted(Me, New getSelectValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getItemAvailability takes one filter and returns a result element in the core namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getItemAvailability", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getItemAvailability(ByVal itemAvailabilityFilter As ItemAvailabilityFilter) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetItemAvailabilityResult
            ' The filter is written as an element named itemAvailabilityFilter, after the
            ' parameter.
            Dim results() As Object = Me.Invoke("getItemAvailability", New Object() {itemAvailabilityFilter})
            ' The expected element is getItemAvailabilityResult, the method name plus Result.
            Return CType(results(0),GetItemAvailabilityResult)
        End Function
        
        Public Overloads Sub getItemAvailabilityAsync(ByVal itemAvailabilityFilter As ItemAvailabilityFilter)
            ' Forwards with Nothing as userState.
            Me.getItemAvailabilityAsync(itemAvailabilityFilter, Nothing)
        End Sub
        
        Public Overloads Sub getItemAvailabilityAsync(ByVal itemAvailabilityFilter As ItemAvailabilityFilter, ByVal userState As Object)
            If (Me.getItemAvailabilityOperationCompleted Is Nothing) Then
                Me.getItemAvailabilityOperationCompleted = AddressOf Me.OngetItemAvailabilityOperationCompleted
            End If
            ' The string must match the synchronous method for InvokeAsync to find its headers and
            ' namespaces.
            Me.InvokeAsync("getItemAvailability", New Object() {itemAvailabilityFilter}, Me.getItemAvailabilityOperationCompleted, userState)
        End Sub
        
        Private Sub OngetItemAvailabilityOperationCompleted(ByVal arg As Object)
            If (Not (Me.getItemAvailabilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getItemAvailabilityCompleted handlers receive the result through
                ' getItemAvailabilityCompletedEventArgs.
                RaiseEvent getItemAvailabilityCompleted(Me, New getItemAvailabilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getBudgetExchangeRate takes one filter and returns a result element in the core
        ''' namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getBudgetExchangeRate", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getBudgetExchangeRate(ByVal budgetExchangeRateFilter As BudgetExchangeRateFilter) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetBudgetExchangeRateResult
            ' The filter is written as an element named budgetExchangeRateFilter, after the
            ' parameter.
            Dim results() As Object = Me.Invoke("getBudgetExchangeRate", New Object() {budgetExchangeRateFilter})
            ' The expected element is getBudgetExchangeRateResult, the method name plus Result, in
            ' the core namespace.
            Return CType(results(0),GetBudgetExchangeRateResult)
        End Function
        
        Public Overloads Sub getBudgetExchangeRateAsync(ByVal budgetExchangeRateFilter As BudgetExchangeRateFilter)
            ' Forwards with Nothing as userState.
            Me.getBudgetExchangeRateAsync(budgetExchangeRateFilter, Nothing)
        End Sub
        
        Public Overloads Sub getBudgetExchangeRateAsync(ByVal budgetExchangeRateFilter As BudgetExchangeRateFilter, ByVal userState As Object)
            If (Me.getBudgetExchangeRateOperationCompleted Is Nothing) Then
                Me.getBudgetExchangeRateOperationCompleted = AddressOf Me.OngetBudgetExchangeRateOperationCompleted
            End If
            ' The asynchronous path sends the same five headers as the synchronous call.
            Me.InvokeAsync("getBudgetExchangeRate", New Object() {budgetExchangeRateFilter}, Me.getBudgetExchangeRateOperationCompleted, userState)
        End Sub
        
        Private Sub OngetBudgetExchangeRateOperationCompleted(ByVal arg As Object)
            If (Not (Me.getBudgetExchangeRateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getBudgetExchangeRateCompleted handlers receive the result through
                ' getBudgetExchangeRateCompletedEventArgs.
                RaiseEvent getBudgetExchangeRateCompleted(Me, New getBudgetExchangeRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getCurrencyRate takes one filter and returns a result element in the core namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getCurrencyRate", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCurrencyRate(ByVal currencyRateFilter As CurrencyRateFilter) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetCurrencyRateResult
            ' The filter is written as an element named currencyRateFilter, after the parameter.
            Dim results() As Object = Me.Invoke("getCurrencyRate", New Object() {currencyRateFilter})
            ' The expected element is getCurrencyRateResult, the method name plus Result, in the
            ' core namespace.
            Return CType(results(0),GetCurrencyRateResult)
        End Function
        
        Public Overloads Sub getCurrencyRateAsync(ByVal currencyRateFilter As CurrencyRateFilter)
            ' Forwards with Nothing as userState.
            Me.getCurrencyRateAsync(currencyRateFilter, Nothing)
        End Sub
        
        Public Overloads Sub getCurrencyRateAsync(ByVal currencyRateFilter As CurrencyRateFilter, ByVal userState As Object)
            If (Me.getCurrencyRateOperationCompleted Is Nothing) Then
                Me.getCurrencyRateOperationCompleted = AddressOf Me.OngetCurrencyRateOperationCompleted
            End If
            ' The string must match the synchronous method name, getCurrencyRate.
            Me.InvokeAsync("getCurrencyRate", New Object() {currencyRateFilter}, Me.getCurrencyRateOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCurrencyRateOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCurrencyRateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getCurrencyRateCompleted handlers receive the result through
                ' getCurrencyRateCompletedEventArgs.
                RaiseEvent getCurrencyRateCompleted(Me, New getCurrencyRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' account is sent as a plain string. When it is Nothing, no value is sent for it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getDataCenterUrls", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDataCenterUrls(ByVal account As String) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetDataCenterUrlsResult
            ' The account string is written as an element named account, after the parameter.
            Dim results() As Object = Me.Invoke("getDataCenterUrls", New Object() {account})
            ' The expected element is getDataCenterUrlsResult, the method name plus Result, in the
            ' core namespace.
            Return CType(results(0),GetDataCenterUrlsResult)
        End Function
        
        Public Overloads Sub getDataCenterUrlsAsync(ByVal account As String)
            ' Forwards with Nothing as userState.
            Me.getDataCenterUrlsAsync(account, Nothing)
        End Sub
        
        Public Overloads Sub getDataCenterUrlsAsync(ByVal account As String, ByVal userState As Object)
            If (Me.getDataCenterUrlsOperationCompleted Is Nothing) Then
                Me.getDataCenterUrlsOperationCompleted = AddressOf Me.OngetDataCenterUrlsOperationCompleted
            End If
            ' The same one-item array as the synchronous call, so both paths send the same
            ' request.
            Me.InvokeAsync("getDataCenterUrls", New Object() {account}, Me.getDataCenterUrlsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetDataCenterUrlsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getDataCenterUrlsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getDataCenterUrlsCompleted handlers receive the result through
                ' getDataCenterUrlsCompletedEventArgs.
                RaiseEvent getDataCenterUrlsCompleted(Me, New getDataCenterUrlsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes four parameters. Both the sync and async paths build the array in
        ''' the same order: fields, filters, pageIndex, operationId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getPostingTransactionSummary", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPostingTransactionSummary(ByVal fields As PostingTransactionSummaryField, ByVal filters As PostingTransactionSummaryFilter, ByVal pageIndex As Integer, ByVal operationId As String) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetPostingTransactionSummaryResult
            ' Changing the parameter order here without changing the signature would bind values
            ' to the wrong parameters.
            Dim results() As Object = Me.Invoke("getPostingTransactionSummary", New Object() {fields, filters, pageIndex, operationId})
            ' The expected element is getPostingTransactionSummaryResult, the method name plus
            ' Result, in the core namespace.
            Return CType(results(0),GetPostingTransactionSummaryResult)
        End Function
        
        Public Overloads Sub getPostingTransactionSummaryAsync(ByVal fields As PostingTransactionSummaryField, ByVal filters As PostingTransactionSummaryFilter, ByVal pageIndex As Integer, ByVal operationId As String)
            ' Forwards all four values unchanged, adding Nothing as userState in the fifth
            ' position.
            Me.getPostingTransactionSummaryAsync(fields, filters, pageIndex, operationId, Nothing)
        End Sub
        
        Public Overloads Sub getPostingTransactionSummaryAsync(ByVal fields As PostingTransactionSummaryField, ByVal filters As PostingTransactionSummaryFilter, ByVal pageIndex As Integer, ByVal operationId As String, ByVal userState As Object)
            If (Me.getPostingTransactionSummaryOperationCompleted Is Nothing) Then
                Me.getPostingTransactionSummaryOperationCompleted = AddressOf Me.OngetPostingTransactionSummaryOperationCompleted
            End If
            ' This array must hold the same four items in the same order as the synchronous call.
            ' pageIndex is the third item, not the last.
            Me.InvokeAsync("getPostingTransactionSummary", New Object() {fields, filters, pageIndex, operationId}, Me.getPostingTransactionSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OngetPostingTransactionSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.getPostingTransactionSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getPostingTransactionSummaryCompleted handlers receive each page's result
                ' separately.
                RaiseEvent getPostingTransactionSummaryCompleted(Me, New getPostingTransactionSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getServerTime sends no body parameters and no preferences header. documentInfo is still
        ''' read back from its response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getServerTime", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getServerTime() As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetServerTimeResult
            ' New Object(-1) {} is an empty array, because VB gives the upper bound and -1 means
            ' zero elements. The operation takes no parameters. Passing a one-element array would
            ' not match the method's empty parameter list.
            Dim results() As Object = Me.Invoke("getServerTime", New Object(-1) {})
            ' Even with no parameters, the response has one return element, getServerTimeResult,
            ' so index 0 holds the result.
            Return CType(results(0),GetServerTimeResult)
        End Function
        
        Public Overloads Sub getServerTimeAsync()
            ' Forwards with Nothing as userState; this is the only argument the asynchronous path
            ' takes.
            Me.getServerTimeAsync(Nothing)
        End Sub
        
        Public Overloads Sub getServerTimeAsync(ByVal userState As Object)
            If (Me.getServerTimeOperationCompleted Is Nothing) Then
                Me.getServerTimeOperationCompleted = AddressOf Me.OngetServerTimeOperationCompleted
            End If
            ' The async path also passes an empty array, because the operation declares no
            ' parameters.
            Me.InvokeAsync("getServerTime", New Object(-1) {}, Me.getServerTimeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The callback is routed here for getServerTime only, through its own cached delegate.
        ''' </summary>
        Private Sub OngetServerTimeOperationCompleted(ByVal arg As Object)
            If (Not (Me.getServerTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getServerTimeCompleted handlers receive the result through
                ' getServerTimeCompletedEventArgs.
                RaiseEvent getServerTimeCompleted(Me, New getServerTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' attach returns a single WriteResponse, like the record write operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("attach", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function attach(ByVal attachReference As AttachReference) As <System.Xml.Serialization.XmlElementAttribute("writeResponse")> WriteResponse
            ' The reference is written as an element named attachReference, after the parameter.
            Dim results() As Object = Me.Invoke("attach", New Object() {attachReference})
            ' Read from the writeResponse element in the messages namespace.
            Return CType(results(0),WriteResponse)
        End Function
        
        Public Overloads Sub attachAsync(ByVal attachReference As AttachReference)
            ' Forwards with Nothing as userState.
            Me.attachAsync(attachReference, Nothing)
        End Sub
        
        Public Overloads Sub attachAsync(ByVal attachReference As AttachReference, ByVal userState As Object)
            If (Me.attachOperationCompleted Is Nothing) Then
                Me.attachOperationCompleted = AddressOf Me.OnattachOperationCompleted
            End If
            ' The string "attach" selects the attributes of the synchronous method.
            Me.InvokeAsync("attach", New Object() {attachReference}, Me.attachOperationCompleted, userState)
        End Sub
        
        Private Sub OnattachOperationCompleted(ByVal arg As Object)
            If (Not (Me.attachCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' attachCompleted handlers receive the WriteResponse through
                ' attachCompletedEventArgs.
                RaiseEvent attachCompleted(Me, New attachCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' detach returns a single WriteResponse, like attach.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("detach", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function detach(ByVal detachReference As DetachReference) As <System.Xml.Serialization.XmlElementAttribute("writeResponse")> WriteResponse
            ' The reference is written as an element named detachReference, after the parameter.
            Dim results() As Object = Me.Invoke("detach", New Object() {detachReference})
            ' Read from the writeResponse element, as for attach.
            Return CType(results(0),WriteResponse)
        End Function
        
        Public Overloads Sub detachAsync(ByVal detachReference As DetachReference)
            ' Forwards with Nothing as userState.
            Me.detachAsync(detachReference, Nothing)
        End Sub
        
        Public Overloads Sub detachAsync(ByVal detachReference As DetachReference, ByVal userState As Object)
            If (Me.detachOperationCompleted Is Nothing) Then
                Me.detachOperationCompleted = AddressOf Me.OndetachOperationCompleted
            End If
            ' The string "detach" selects the attributes of the synchronous method.
            Me.InvokeAsync("detach", New Object() {detachReference}, Me.detachOperationCompleted, userState)
        End Sub
        
        Private Sub OndetachOperationCompleted(ByVal arg As Object)
            If (Not (Me.detachCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' detachCompleted handlers receive the WriteResponse through
                ' detachCompletedEventArgs.
                RaiseEvent detachCompleted(Me, New detachCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' updateInviteeStatus takes one reference and returns a WriteResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("updateInviteeStatus", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function updateInviteeStatus(ByVal updateInviteeStatusReference As UpdateInviteeStatusReference) As <System.Xml.Serialization.XmlElementAttribute("writeResponse")> WriteResponse
            ' The reference is written as an element named updateInviteeStatusReference, after the
            ' parameter.
            Dim results() As Object = Me.Invoke("updateInviteeStatus", New Object() {updateInviteeStatusReference})
            ' Read from the writeResponse element in the messages namespace.
            Return CType(results(0),WriteResponse)
        End Function
        
        Public Overloads Sub updateInviteeStatusAsync(ByVal updateInviteeStatusReference As UpdateInviteeStatusReference)
            ' Forwards with Nothing as userState.
            Me.updateInviteeStatusAsync(updateInviteeStatusReference, Nothing)
        End Sub
        
        Public Overloads Sub updateInviteeStatusAsync(ByVal updateInviteeStatusReference As UpdateInviteeStatusReference, ByVal userState As Object)
            If (Me.updateInviteeStatusOperationCompleted Is Nothing) Then
                Me.updateInviteeStatusOperationCompleted = AddressOf Me.OnupdateInviteeStatusOperationCompleted
            End If
            ' The asynchronous path sends the same five headers as the synchronous call.
            Me.InvokeAsync("updateInviteeStatus", New Object() {updateInviteeStatusReference}, Me.updateInviteeStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateInviteeStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.updateInviteeStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' updateInviteeStatusCompleted handlers receive the result through
                ' updateInviteeStatusCompletedEventArgs.
                RaiseEvent updateInviteeStatusCompleted(Me, New updateInviteeStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' updateInviteeStatusList writes the array as repeated updateInviteeStatusReference
        ''' elements with no wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("updateInviteeStatusList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function updateInviteeStatusList(<System.Xml.Serialization.XmlElementAttribute("updateInviteeStatusReference")> ByVal updateInviteeStatusReference() As UpdateInviteeStatusReference) As <System.Xml.Serialization.XmlElementAttribute("writeResponseList")> WriteResponseList
            ' The array stays one argument and is written as repeated updateInviteeStatusReference
            ' elements.
            Dim results() As Object = Me.Invoke("updateInviteeStatusList", New Object() {updateInviteeStatusReference})
            ' Read from the writeResponseList element, as for the other list writes.
            Return CType(results(0),WriteResponseList)
        End Function
        
        Public Overloads Sub updateInviteeStatusListAsync(ByVal updateInviteeStatusReference() As UpdateInviteeStatusReference)
            ' Forwards with Nothing as userState.
            Me.updateInviteeStatusListAsync(updateInviteeStatusReference, Nothing)
        End Sub
        
        Public Overloads Sub updateInviteeStatusListAsync(ByVal updateInviteeStatusReference() As UpdateInviteeStatusReference, ByVal userState As Object)
            If (Me.updateInviteeStatusListOperationCompleted Is Nothing) Then
                Me.updateInviteeStatusListOperationCompleted = AddressOf Me.OnupdateInviteeStatusListOperationCompleted
            End If
            ' The array is wrapped as a single item, matching the one array parameter.
            Me.InvokeAsync("updateInviteeStatusList", New Object() {updateInviteeStatusReference}, Me.updateInviteeStatusListOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateInviteeStatusListOperationCompleted(ByVal arg As Object)
            If (Not (Me.updateInviteeStatusListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One event covers the whole batch.
                RaiseEvent updateInviteeStatusListCompleted(Me, New updateInviteeStatusListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The service only queues this work. The call returns an AsyncStatusResult, not the
        ''' written records. The job is followed up by a jobId string in checkAsyncStatus and
        ''' getAsyncResult. asyncAddListAsync adds a second layer: it only moves the queueing
        ''' request itself off the calling thread.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("asyncAddList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function asyncAddList(<System.Xml.Serialization.XmlElementAttribute("record")> ByVal record() As Record) As <System.Xml.Serialization.XmlElementAttribute("asyncStatusResult", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> AsyncStatusResult
            ' The array is written as repeated record elements, in the same form addList uses.
            Dim results() As Object = Me.Invoke("asyncAddList", New Object() {record})
            ' The return is named asyncStatusResult in the core namespace, unlike the
            ' messages-namespace writeResponseList that addList reads.
            Return CType(results(0),AsyncStatusResult)
        End Function
        
        Public Overloads Sub asyncAddListAsync(ByVal record() As Record)
            ' Forwards with Nothing as userState.
            Me.asyncAddListAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub asyncAddListAsync(ByVal record() As Record, ByVal userState As Object)
            If (Me.asyncAddListOperationCompleted Is Nothing) Then
                Me.asyncAddListOperationCompleted = AddressOf Me.OnasyncAddListOperationCompleted
            End If
            ' Two layers of asynchrony meet here: InvokeAsync frees the calling thread, and the
            ' service only queues the batch.
            Me.InvokeAsync("asyncAddList", New Object() {record}, Me.asyncAddListOperationCompleted, userState)
        End Sub
        
        Private Sub OnasyncAddListOperationCompleted(ByVal arg As Object)
            If (Not (Me.asyncAddListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments carry the AsyncStatusResult for the queued job. The job may
                ' still be pending when this runs.
                RaiseEvent asyncAddListCompleted(Me, New asyncAddListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' asyncUpdateList only queues the job and returns its status. The updated records are
        ''' fetched later through getAsyncResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("asyncUpdateList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function asyncUpdateList(<System.Xml.Serialization.XmlElementAttribute("record")> ByVal record() As Record) As <System.Xml.Serialization.XmlElementAttribute("asyncStatusResult", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> AsyncStatusResult
            ' The array is written as repeated record elements, in the same form updateList uses.
            Dim results() As Object = Me.Invoke("asyncUpdateList", New Object() {record})
            ' The result is the same asyncStatusResult element as asyncAddList, in the core
            ' namespace.
            Return CType(results(0),AsyncStatusResult)
        End Function
        
        Public Overloads Sub asyncUpdateListAsync(ByVal record() As Record)
            ' Forwards with Nothing as userState.
            Me.asyncUpdateListAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub asyncUpdateListAsync(ByVal record() As Record, ByVal userState As Object)
            If (Me.asyncUpdateListOperationCompleted Is Nothing) Then
                Me.asyncUpdateListOperationCompleted = AddressOf Me.OnasyncUpdateListOperationCompleted
            End If
            ' The string "asyncUpdateList" selects this operation's own header set and wrapper.
            Me.InvokeAsync("asyncUpdateList", New Object() {record}, Me.asyncUpdateListOperationCompleted, userState)
        End Sub
        
        Private Sub OnasyncUpdateListOperationCompleted(ByVal arg As Object)
            If (Not (Me.asyncUpdateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This reports only that the queueing request finished; it does not report the
                ' records' own updates.
                RaiseEvent asyncUpdateListCompleted(Me, New asyncUpdateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' asyncUpsertList only queues the job and returns its status, as asyncAddList does.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("asyncUpsertList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function asyncUpsertList(<System.Xml.Serialization.XmlElementAttribute("record")> ByVal record() As Record) As <System.Xml.Serialization.XmlElementAttribute("asyncStatusResult", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> AsyncStatusResult
            ' The array is written as repeated record elements, as in asyncAddList.
            Dim results() As Object = Me.Invoke("asyncUpsertList", New Object() {record})
            ' The result is the asyncStatusResult element in the core namespace.
            Return CType(results(0),AsyncStatusResult)
        End Function
        
        Public Overloads Sub asyncUpsertListAsync(ByVal record() As Record)
            ' Forwards with Nothing as userState.
            Me.asyncUpsertListAsync(record, Nothing)
        End Sub
        
        Public Overloads Sub asyncUpsertListAsync(ByVal record() As Record, ByVal userState As Object)
            If (Me.asyncUpsertListOperationCompleted Is Nothing) Then
                Me.asyncUpsertListOperationCompleted = AddressOf Me.OnasyncUpsertListOperationCompleted
            End If
            ' The array is wrapped as a single item, matching the one array parameter.
            Me.InvokeAsync("asyncUpsertList", New Object() {record}, Me.asyncUpsertListOperationCompleted, userState)
        End Sub
        
        Private Sub OnasyncUpsertListOperationCompleted(ByVal arg As Object)
            If (Not (Me.asyncUpsertListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries a job status, not written records.
                RaiseEvent asyncUpsertListCompleted(Me, New asyncUpsertListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' asyncDeleteList queues the deletion with one shared deletionReason and returns only the
        ''' job status.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("asyncDeleteList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function asyncDeleteList(<System.Xml.Serialization.XmlElementAttribute("baseRef")> ByVal baseRef() As BaseRef, ByVal deletionReason As DeletionReason) As <System.Xml.Serialization.XmlElementAttribute("asyncStatusResult", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> AsyncStatusResult
            ' The array goes first and the shared reason second, the same order deleteList uses.
            Dim results() As Object = Me.Invoke("asyncDeleteList", New Object() {baseRef, deletionReason})
            ' The result is the asyncStatusResult element in the core namespace.
            Return CType(results(0),AsyncStatusResult)
        End Function
        
        Public Overloads Sub asyncDeleteListAsync(ByVal baseRef() As BaseRef, ByVal deletionReason As DeletionReason)
            ' Forwards both values in order, with Nothing as userState.
            Me.asyncDeleteListAsync(baseRef, deletionReason, Nothing)
        End Sub
        
        Public Overloads Sub asyncDeleteListAsync(ByVal baseRef() As BaseRef, ByVal deletionReason As DeletionReason, ByVal userState As Object)
            If (Me.asyncDeleteListOperationCompleted Is Nothing) Then
                Me.asyncDeleteListOperationCompleted = AddressOf Me.OnasyncDeleteListOperationCompleted
            End If
            ' The argument array has two items, the reference array and the reason. Their order
            ' must match the synchronous call.
            Me.InvokeAsync("asyncDeleteList", New Object() {baseRef, deletionReason}, Me.asyncDeleteListOperationCompleted, userState)
        End Sub
        
        Private Sub OnasyncDeleteListOperationCompleted(ByVal arg As Object)
            If (Not (Me.asyncDeleteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the status of the queued deletion.
                RaiseEvent asyncDeleteListCompleted(Me, New asyncDeleteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' asyncGetList queues the read. The records come back only through getAsyncResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("asyncGetList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function asyncGetList(<System.Xml.Serialization.XmlElementAttribute("baseRef")> ByVal baseRef() As BaseRef) As <System.Xml.Serialization.XmlElementAttribute("asyncStatusResult", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> AsyncStatusResult
            ' The reference array is written as repeated baseRef elements, as in getList.
            Dim results() As Object = Me.Invoke("asyncGetList", New Object() {baseRef})
            ' The result is a job status, not a ReadResponseList. The records come from
            ' getAsyncResult.
            Return CType(results(0),AsyncStatusResult)
        End Function
        
        Public Overloads Sub asyncGetListAsync(ByVal baseRef() As BaseRef)
            ' Forwards with Nothing as userState.
            Me.asyncGetListAsync(baseRef, Nothing)
        End Sub
        
        Public Overloads Sub asyncGetListAsync(ByVal baseRef() As BaseRef, ByVal userState As Object)
            If (Me.asyncGetListOperationCompleted Is Nothing) Then
                Me.asyncGetListOperationCompleted = AddressOf Me.OnasyncGetListOperationCompleted
            End If
            ' The string "asyncGetList" selects this method's attributes, including preferences.
            Me.InvokeAsync("asyncGetList", New Object() {baseRef}, Me.asyncGetListOperationCompleted, userState)
        End Sub
        
        Private Sub OnasyncGetListOperationCompleted(ByVal arg As Object)
            If (Not (Me.asyncGetListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the status of the queued read.
                RaiseEvent asyncGetListCompleted(Me, New asyncGetListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' asyncInitializeList queues the work and returns only its status.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("asyncInitializeList", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function asyncInitializeList(<System.Xml.Serialization.XmlElementAttribute("initializeRecord")> ByVal initializeRecord() As InitializeRecord) As <System.Xml.Serialization.XmlElementAttribute("asyncStatusResult", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> AsyncStatusResult
            ' The array is written as repeated initializeRecord elements, as in initializeList.
            Dim results() As Object = Me.Invoke("asyncInitializeList", New Object() {initializeRecord})
            ' The result is the asyncStatusResult element in the core namespace.
            Return CType(results(0),AsyncStatusResult)
        End Function
        
        Public Overloads Sub asyncInitializeListAsync(ByVal initializeRecord() As InitializeRecord)
            ' Forwards with Nothing as userState.
            Me.asyncInitializeListAsync(initializeRecord, Nothing)
        End Sub
        
        Public Overloads Sub asyncInitializeListAsync(ByVal initializeRecord() As InitializeRecord, ByVal userState As Object)
            If (Me.asyncInitializeListOperationCompleted Is Nothing) Then
                Me.asyncInitializeListOperationCompleted = AddressOf Me.OnasyncInitializeListOperationCompleted
            End If
            ' The array is wrapped as a single item, matching the one array parameter.
            Me.InvokeAsync("asyncInitializeList", New Object() {initializeRecord}, Me.asyncInitializeListOperationCompleted, userState)
        End Sub
        
        Private Sub OnasyncInitializeListOperationCompleted(ByVal arg As Object)
            If (Not (Me.asyncInitializeListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the status of the queued work.
                RaiseEvent asyncInitializeListCompleted(Me, New asyncInitializeListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' asyncSearch uses the search header set: searchPreferences is sent and preferences is
        ''' not. It returns a job status, not a SearchResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("searchPreferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("asyncSearch", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function asyncSearch(ByVal searchRecord As SearchRecord) As <System.Xml.Serialization.XmlElementAttribute("asyncStatusResult", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> AsyncStatusResult
            ' The parameter is written as an element named searchRecord, as in search. The headers
            ' follow the search set, not the record set.
            Dim results() As Object = Me.Invoke("asyncSearch", New Object() {searchRecord})
            ' The result is the asyncStatusResult element in the core namespace, not searchResult.
            Return CType(results(0),AsyncStatusResult)
        End Function
        
        Public Overloads Sub asyncSearchAsync(ByVal searchRecord As SearchRecord)
            ' Forwards with Nothing as userState.
            Me.asyncSearchAsync(searchRecord, Nothing)
        End Sub
        
        Public Overloads Sub asyncSearchAsync(ByVal searchRecord As SearchRecord, ByVal userState As Object)
            If (Me.asyncSearchOperationCompleted Is Nothing) Then
                Me.asyncSearchOperationCompleted = AddressOf Me.OnasyncSearchOperationCompleted
            End If
            ' The string "asyncSearch" selects that method's header attributes, so
            ' searchPreferences goes out and preferences does not.
            Me.InvokeAsync("asyncSearch", New Object() {searchRecord}, Me.asyncSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnasyncSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.asyncSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the status of the queued search.
                RaiseEvent asyncSearchCompleted(Me, New asyncSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getAsyncResult sends preferences, not searchPreferences, even when the job came from
        ''' asyncSearch.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getAsyncResult", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getAsyncResult(ByVal jobId As String, ByVal pageIndex As Integer) As <System.Xml.Serialization.XmlElementAttribute("asyncResult")> AsyncResult
            ' This fetches the output of a job queued by one of the async* operations. The jobId
            ' ties the two together, and pageIndex picks one page of that output.
            Dim results() As Object = Me.Invoke("getAsyncResult", New Object() {jobId, pageIndex})
            ' The return is named asyncResult with no namespace, so it is read under the messages
            ' namespace, unlike the job status types in the core namespace.
            Return CType(results(0),AsyncResult)
        End Function
        
        Public Overloads Sub getAsyncResultAsync(ByVal jobId As String, ByVal pageIndex As Integer)
            ' Forwards jobId and pageIndex in order, with Nothing as userState.
            Me.getAsyncResultAsync(jobId, pageIndex, Nothing)
        End Sub
        
        Public Overloads Sub getAsyncResultAsync(ByVal jobId As String, ByVal pageIndex As Integer, ByVal userState As Object)
            If (Me.getAsyncResultOperationCompleted Is Nothing) Then
                Me.getAsyncResultOperationCompleted = AddressOf Me.OngetAsyncResultOperationCompleted
            End If
            ' jobId first and pageIndex second, matching the synchronous call's positional
            ' binding.
            Me.InvokeAsync("getAsyncResult", New Object() {jobId, pageIndex}, Me.getAsyncResultOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAsyncResultOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAsyncResultCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each page of job output raises its own getAsyncResultCompleted event.
                RaiseEvent getAsyncResultCompleted(Me, New getAsyncResultCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' checkAsyncStatus polls a job by its jobId, a string that one of the async* operations
        ''' returned. It sends the full record header set, including preferences, and reads
        ''' documentInfo back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("checkAsyncStatus", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkAsyncStatus(ByVal jobId As String) As <System.Xml.Serialization.XmlElementAttribute("asyncStatusResult", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> AsyncStatusResult
            ' This returns the same AsyncStatusResult type that queueing a job returns. A caller
            ' can poll with it before fetching the output through getAsyncResult.
            Dim results() As Object = Me.Invoke("checkAsyncStatus", New Object() {jobId})
            ' The result is read from the asyncStatusResult element in the core namespace, the
            ' same element the queueing operations return.
            Return CType(results(0),AsyncStatusResult)
        End Function
        
        Public Overloads Sub checkAsyncStatusAsync(ByVal jobId As String)
            ' Forwards with Nothing as userState.
            Me.checkAsyncStatusAsync(jobId, Nothing)
        End Sub
        
        Public Overloads Sub checkAsyncStatusAsync(ByVal jobId As String, ByVal userState As Object)
            If (Me.checkAsyncStatusOperationCompleted Is Nothing) Then
                Me.checkAsyncStatusOperationCompleted = AddressOf Me.OncheckAsyncStatusOperationCompleted
            End If
            ' The one-item array holds only jobId, matching the single parameter.
            Me.InvokeAsync("checkAsyncStatus", New Object() {jobId}, Me.checkAsyncStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OncheckAsyncStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkAsyncStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each poll raises its own checkAsyncStatusCompleted event.
                RaiseEvent checkAsyncStatusCompleted(Me, New checkAsyncStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getDeleted is paged by pageIndex, like getSelectValue and getAsyncResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("preferences"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getDeleted", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDeleted(ByVal getDeletedFilter As GetDeletedFilter, ByVal pageIndex As Integer) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetDeletedResult
            ' The filter is written as an element named getDeletedFilter, after the parameter, and
            ' pageIndex follows it.
            Dim results() As Object = Me.Invoke("getDeleted", New Object() {getDeletedFilter, pageIndex})
            ' The expected element is getDeletedResult, the method name plus Result, in the core
            ' namespace.
            Return CType(results(0),GetDeletedResult)
        End Function
        
        Public Overloads Sub getDeletedAsync(ByVal getDeletedFilter As GetDeletedFilter, ByVal pageIndex As Integer)
            ' Forwards both values in order, with Nothing as userState.
            Me.getDeletedAsync(getDeletedFilter, pageIndex, Nothing)
        End Sub
        
        Public Overloads Sub getDeletedAsync(ByVal getDeletedFilter As GetDeletedFilter, ByVal pageIndex As Integer, ByVal userState As Object)
            If (Me.getDeletedOperationCompleted Is Nothing) Then
                Me.getDeletedOperationCompleted = AddressOf Me.OngetDeletedOperationCompleted
            End If
            ' The filter comes first and the page second, matching the synchronous call.
            Me.InvokeAsync("getDeleted", New Object() {getDeletedFilter, pageIndex}, Me.getDeletedOperationCompleted, userState)
        End Sub
        
        Private Sub OngetDeletedOperationCompleted(ByVal arg As Object)
            If (Not (Me.getDeletedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each requested page raises its own getDeletedCompleted event.
                RaiseEvent getDeletedCompleted(Me, New getDeletedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes no parameters and sends no preferences header. Its body array below is
        ''' therefore empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getAccountGovernanceInfo", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getAccountGovernanceInfo() As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetAccountGovernanceInfoResult
            ' Like getServerTime, this passes an empty array because the method declares no
            ' parameters.
            Dim results() As Object = Me.Invoke("getAccountGovernanceInfo", New Object(-1) {})
            ' The expected element is getAccountGovernanceInfoResult, the method name plus Result,
            ' in the core namespace.
            Return CType(results(0),GetAccountGovernanceInfoResult)
        End Function
        
        Public Overloads Sub getAccountGovernanceInfoAsync()
            ' Forwards with Nothing as userState, the only argument this path takes.
            Me.getAccountGovernanceInfoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the query without blocking. The four headers come from the synchronous method's
        ''' attributes.
        ''' </summary>
        Public Overloads Sub getAccountGovernanceInfoAsync(ByVal userState As Object)
            If (Me.getAccountGovernanceInfoOperationCompleted Is Nothing) Then
                Me.getAccountGovernanceInfoOperationCompleted = AddressOf Me.OngetAccountGovernanceInfoOperationCompleted
            End If
            ' The async path must also send an empty array, matching the parameterless method.
            Me.InvokeAsync("getAccountGovernanceInfo", New Object(-1) {}, Me.getAccountGovernanceInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAccountGovernanceInfoOperationCompleted(ByVal arg As Object)
            ' Is binds more tightly than Not, so this tests that a handler is attached before
            ' building the event arguments.
            If (Not (Me.getAccountGovernanceInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getAccountGovernanceInfoCompleted handlers receive the result through
                ' getAccountGovernanceInfoCompletedEventArgs.
                RaiseEvent getAccountGovernanceInfoCompleted(Me, New getAccountGovernanceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes no parameters and sends no preferences header. Its body array below is
        ''' therefore empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("documentInfo", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("applicationInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("partnerInfo"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("tokenPassport"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("getIntegrationGovernanceInfo", RequestNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", ResponseNamespace:="urn:messages_2021_1.platform.webservices.netsuite.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getIntegrationGovernanceInfo() As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com")> GetIntegrationGovernanceInfoResult
            ' The empty array matches the method's empty parameter list.
            Dim results() As Object = Me.Invoke("getIntegrationGovernanceInfo", New Object(-1) {})
            ' The expected element is getIntegrationGovernanceInfoResult, the method name plus
            ' Result, in the core namespace.
            Return CType(results(0),GetIntegrationGovernanceInfoResult)
        End Function
        
        Public Overloads Sub getIntegrationGovernanceInfoAsync()
            ' Forwards with Nothing as userState, the only argument this path takes.
            Me.getIntegrationGovernanceInfoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the query without blocking. The four headers come from the synchronous method's
        ''' attributes.
        ''' </summary>
        Public Overloads Sub getIntegrationGovernanceInfoAsync(ByVal userState As Object)
            If (Me.getIntegrationGovernanceInfoOperationCompleted Is Nothing) Then
                Me.getIntegrationGovernanceInfoOperationCompleted = AddressOf Me.OngetIntegrationGovernanceInfoOperationCompleted
            End If
            ' The async path must also send an empty array, matching the parameterless method.
            Me.InvokeAsync("getIntegrationGovernanceInfo", New Object(-1) {}, Me.getIntegrationGovernanceInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OngetIntegrationGovernanceInfoOperationCompleted(ByVal arg As Object)
            ' The body runs only when a handler is attached.
            If (Not (Me.getIntegrationGovernanceInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' getIntegrationGovernanceInfoCompleted handlers receive the result through
                ' getIntegrationGovernanceInfoCompletedEventArgs.
                RaiseEvent getIntegrationGovernanceInfoCompleted(Me, New getIntegrationGovernanceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows makes the base class's protected CancelAsync public. It cancels only the pending
        ''' call started with the same userState object. That call's Completed event then reports
        ''' Cancelled as true. Calls started through an overload without userState pass Nothing as
        ''' their state.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base method is Protected, so this wrapper is how code outside the class reaches
            ' it. The userState passed must be the same object reference given to the Async call.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This decides whether the address looks like a local development server on localhost.
        ''' Only the constructor and the Url setter call it, to pick the default credential
        ''' behaviour.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing counts as not local, and no URI is built for it. Assigning Nothing to Url
            ' while on localhost therefore clears default credentials, as any other non-local
            ' address would.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' The constructor's first Url assignment reaches this point: the setter asks about
                ' the base class's still unset address, and the check answers False here without
                ' building a Uri.
                Return false
            End If
            ' A relative or malformed string makes System.Uri throw UriFormatException. That
            ' exception reaches the constructor, and it reaches the Url setter whenever the
            ' setter's first two conditions pass. In that case the setter throws before MyBase.Url
            ' is assigned, so the old address stays in place.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' True means the constructor turns default credentials on, and the Url setter may
                ' later turn them off.
                Return true
            End If
            ' Reached for any parsed address that fails either test, including localhost on a
            ' default port such as 80 or 443.
            Return false
        End Function
    End Class
    
End Namespace
