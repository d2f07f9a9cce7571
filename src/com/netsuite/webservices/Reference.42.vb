' Carries the outcomes of asynchronous web-service calls to completion handlers, and declares
' enumerations that XmlSerializer maps to schema types. Each CompletedEventArgs class extends
' AsyncCompletedEventArgs. Its Friend constructor receives the call's raw results array along with
' the exception, the cancellation flag and the caller's state. Its Result property first lets the
' base class throw for a failed or cancelled call, then casts element 0 of that array to a single
' response type. The classes share no state; each instance holds only the array it was given. The
' enumerations carry no logic; their XmlTypeAttribute namespaces tie each one to its schema type.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them, and
    ''' DesignerCategory "code" keeps design tools from opening the class in a visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class updateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's raw return values exactly as received; only index 0 is ever read, and
        ''' only through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in the same assembly can build these arguments. For Result
        ''' to succeed, the caller must put the response at index 0 of results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState and exposes them as Error,
            ' Cancelled and UserState; Result's throw decision depends entirely on these values.
            MyBase.New(exception, cancelled, userState)
            ' The array reference is stored, not copied, so any later change to that same array
            ' shows through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WriteResponseList
            Get
                ' Runs before the cast on every read. A non-null Error is rethrown wrapped in a
                ' TargetInvocationException, with the original as InnerException. Otherwise, a
                ' cancelled call raises InvalidOperationException. Handlers that want no exception
                ' should test Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Takes element 0 only. For example, results = {r, x} yields r and ignores x. A
                ' null array throws NullReferenceException, an empty one throws
                ' IndexOutOfRangeException, an element of another type throws
                ' InvalidCastException, and a Nothing element comes back as Nothing.
                Return CType(Me.results(0),WriteResponseList)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class upsertListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 of this array matters to Result; any further slots are carried but never
        ''' read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The four arguments map one-to-one onto the stored array and the base-class state;
        ''' nothing is validated here, so bad input surfaces only when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WriteResponseList
            Get
                ' Error is checked before Cancelled. If both are set, the handler gets a
                ' TargetInvocationException, not the cancellation exception.
                Me.RaiseExceptionIfNecessary
                ' Casts to the same WriteResponseList type as the update-list arguments, so one
                ' handler routine can process the result of either call.
                Return CType(Me.results(0),WriteResponseList)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Held for the life of this object; Result reads it again on every access.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState passes straight through to the base class and comes back as UserState, letting
        ''' a handler match this completion to the request that started it when several run at once.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ReadResponse
            Get
                ' Because the check repeats on each access, reading Result twice on a failed call
                ' throws twice; the outcome is never cached.
                Me.RaiseExceptionIfNecessary
                ' Casts to ReadResponse, the same type used by the initialize arguments.
                Return CType(Me.results(0),ReadResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private, so handlers reach the data only through the checked Result property.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing cancelled True with a null exception still makes Result throw, because the
            ' base class treats cancellation as a failure to read.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ReadResponseList
            Get
                ' Throws for failure or cancellation before any cast can run.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to ReadResponseList, the same type returned by the
                ' initialize-list arguments.
                Return CType(Me.results(0),ReadResponseList)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAllCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array is taken as given; its length is never checked here.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor must run first so that Error and Cancelled are set before any
            ' handler can read Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetAllResult
            Get
                ' If exception was non-null, the thrown TargetInvocationException keeps it as
                ' InnerException, so the original fault is still reachable.
                Me.RaiseExceptionIfNecessary
                ' A wrong element type fails here with InvalidCastException, not at construction
                ' time.
                Return CType(Me.results(0),GetAllResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getSavedSearchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Shared with no other instance; each completion carries its own array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Pass Nothing for exception and False for cancelled to mark success; Result then goes
            ' straight to the cast.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetSavedSearchResult
            Get
                ' Reading Result without first checking Error lets a failed call throw from inside
                ' the handler.
                Me.RaiseExceptionIfNecessary
                ' When results(0) is Nothing, the cast gives Nothing, so a successful call can
                ' still produce no result object.
                Return CType(Me.results(0),GetSavedSearchResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCustomizationIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element 0 is read; an array of length one is enough.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing validated; an empty or null array is accepted here and fails later when Result
        ''' is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetCustomizationIdResult
            Get
                ' Throws for a failed or cancelled call, so no partial data is ever returned.
                Me.RaiseExceptionIfNecessary
                ' Casts to GetCustomizationIdResult; a mismatched element throws
                ' InvalidCastException.
                Return CType(Me.results(0),GetCustomizationIdResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class initializeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept by reference for Result to read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same parameter order as every other arguments class here: results first, then exception,
        ''' cancelled and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ReadResponse
            Get
                ' Guards the cast, so the value returned below always comes from a call with no
                ' error and no cancellation.
                Me.RaiseExceptionIfNecessary
                ' Shares ReadResponse with the get arguments, so a single routine can handle the
                ' results of both calls.
                Return CType(Me.results(0),ReadResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class initializeListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read solely at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores exception, cancellation and user state in the base class for later checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ReadResponseList
            Get
                ' With exception = Nothing and cancelled = True, this line throws
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Returns the same ReadResponseList type as the get-list arguments.
                Return CType(Me.results(0),ReadResponseList)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getSelectValueCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results; the typed view is provided only by Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error and Cancelled become read-only once set here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetSelectValueResult
            Get
                ' Every Result read repeats this check.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to GetSelectValueResult; later elements are ignored.
                Return CType(Me.results(0),GetSelectValueResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getItemAvailabilityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unchecked array; its shape is trusted until Result runs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState is kept but never read inside this class; it exists for the handler.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetItemAvailabilityResult
            Get
                ' A failed call surfaces here as a TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' For example, results = {Nothing} on a successful call returns Nothing rather
                ' than throwing.
                Return CType(Me.results(0),GetItemAvailabilityResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getBudgetExchangeRateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Held only for Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing is checked at construction, so errors in the results array appear only when
        ''' Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetBudgetExchangeRateResult
            Get
                ' Cancellation without an error still throws here.
                Me.RaiseExceptionIfNecessary
                ' Casts to GetBudgetExchangeRateResult.
                Return CType(Me.results(0),GetBudgetExchangeRateResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCurrencyRateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stored for Result's single-element read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class records the outcome flags that the check below consults.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetCurrencyRateResult
            Get
                ' Throws before any cast if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts to GetCurrencyRateResult; an empty array gives IndexOutOfRangeException.
                Return CType(Me.results(0),GetCurrencyRateResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getDataCenterUrlsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reference to the caller's array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetDataCenterUrlsResult
            Get
                ' Error takes precedence over Cancelled in this check.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to GetDataCenterUrlsResult.
                Return CType(Me.results(0),GetDataCenterUrlsResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getPostingTransactionSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw outcome array; it is not copied.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Exception and cancellation go to the base class, which owns the checks that Result
            ' performs.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetPostingTransactionSummaryResult
            Get
                ' Throws on failure, with the original exception available as InnerException.
                Me.RaiseExceptionIfNecessary
                ' Casts to GetPostingTransactionSummaryResult; a wrong element type gives
                ' InvalidCastException.
                Return CType(Me.results(0),GetPostingTransactionSummaryResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getServerTimeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 is consulted.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Sets Error, Cancelled and UserState for the handler.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetServerTimeResult
            Get
                ' Repeated on every access; the outcome is not cached.
                Me.RaiseExceptionIfNecessary
                ' Casts to GetServerTimeResult.
                Return CType(Me.results(0),GetServerTimeResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class attachCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Held by reference until Result reads it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A null results array is accepted here but throws NullReferenceException when Result is
        ''' read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WriteResponse
            Get
                ' Throws for a failed or cancelled call before any cast.
                Me.RaiseExceptionIfNecessary
                ' Casts to WriteResponse, the single-record type also used by the detach and
                ' updateInviteeStatus arguments.
                Return CType(Me.results(0),WriteResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class detachCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read only at slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the outcome flags.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WriteResponse
            Get
                ' A cancelled call raises InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Shares the WriteResponse type with the attach arguments.
                Return CType(Me.results(0),WriteResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class updateInviteeStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array supplied at construction.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records error, cancellation and caller state for later checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WriteResponse
            Get
                ' Checks Error first, then Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to WriteResponse.
                Return CType(Me.results(0),WriteResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class updateInviteeStatusListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the first slot is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Outcome state passes to the base class unchanged.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WriteResponseList
            Get
                ' A failed call throws here instead of returning data.
                Me.RaiseExceptionIfNecessary
                ' Casts to WriteResponseList, as the update-list and upsert-list arguments also
                ' do.
                Return CType(Me.results(0),WriteResponseList)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class asyncAddListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stored as given.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Friend constructor; the arguments are built within this assembly.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AsyncStatusResult
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts to AsyncStatusResult, the type shared by all seven async-prefixed
                ' arguments classes and by checkAsyncStatus.
                Return CType(Me.results(0),AsyncStatusResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class asyncUpdateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Keeps the outcome flags in the base class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AsyncStatusResult
            Get
                ' Every access repeats this check.
                Me.RaiseExceptionIfNecessary
                ' Casts to AsyncStatusResult; a missing element gives IndexOutOfRangeException.
                Return CType(Me.results(0),AsyncStatusResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class asyncUpsertListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Caller's array, held by reference.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' No validation is done here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AsyncStatusResult
            Get
                ' Error wins over Cancelled if both are set.
                Me.RaiseExceptionIfNecessary
                ' Casts to AsyncStatusResult.
                Return CType(Me.results(0),AsyncStatusResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class asyncDeleteListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 matters.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores the state that Result consults.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AsyncStatusResult
            Get
                ' Throws before any cast on failure or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Casts to AsyncStatusResult; if the element is Nothing, Result is Nothing.
                Return CType(Me.results(0),AsyncStatusResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class asyncGetListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unchecked raw results.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Hands error, cancellation and state to the base class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AsyncStatusResult
            Get
                ' A cancelled call throws InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Casts to AsyncStatusResult, not to a read-response type.
                Return CType(Me.results(0),AsyncStatusResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class asyncInitializeListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Held until Result reads it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Base-class state is set first.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AsyncStatusResult
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Casts to AsyncStatusResult.
                Return CType(Me.results(0),AsyncStatusResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class asyncSearchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records the outcome for the check below.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AsyncStatusResult
            Get
                ' Wrapped rethrow of any error.
                Me.RaiseExceptionIfNecessary
                ' Casts to AsyncStatusResult.
                Return CType(Me.results(0),AsyncStatusResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAsyncResultCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stored by reference.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Base class keeps Error, Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AsyncResult
            Get
                ' Guards the cast below.
                Me.RaiseExceptionIfNecessary
                ' Casts to AsyncResult; unlike the async-prefixed arguments, this class does not
                ' return AsyncStatusResult.
                Return CType(Me.results(0),AsyncResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class checkAsyncStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Outcome flags go to the base class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AsyncStatusResult
            Get
                ' Throws for failure or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Returns the same AsyncStatusResult type as the async-prefixed arguments, so one
                ' routine can handle both.
                Return CType(Me.results(0),AsyncStatusResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getDeletedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Caller's array, not copied.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' No checks are made at construction.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetDeletedResult
            Get
                ' Repeats on each read of Result.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to GetDeletedResult.
                Return CType(Me.results(0),GetDeletedResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAccountGovernanceInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read only at slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores the state that Result checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetAccountGovernanceInfoResult
            Get
                ' A failed call throws TargetInvocationException here.
                Me.RaiseExceptionIfNecessary
                ' Casts to GetAccountGovernanceInfoResult.
                Return CType(Me.results(0),GetAccountGovernanceInfoResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getIntegrationGovernanceInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Held for Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Base-class state is set before any handler can run.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetIntegrationGovernanceInfoResult
            Get
                ' Throws on error first, then on cancellation.
                Me.RaiseExceptionIfNecessary
                ' Casts to GetIntegrationGovernanceInfoResult; extra array elements are ignored.
                Return CType(Me.results(0),GetIntegrationGovernanceInfoResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum AccountType
        
        '''<remarks/>
        _accountsPayable
        
        '''<remarks/>
        _accountsReceivable
        
        '''<remarks/>
        _bank
        
        '''<remarks/>
        _costOfGoodsSold
        
        '''<remarks/>
        _creditCard
        
        '''<remarks/>
        _deferredExpense
        
        '''<remarks/>
        _deferredRevenue
        
        '''<remarks/>
        _equity
        
        '''<remarks/>
        _expense
        
        '''<remarks/>
        _fixedAsset
        
        '''<remarks/>
        _income
        
        '''<remarks/>
        _longTermLiability
        
        '''<remarks/>
        _nonPosting
        
        '''<remarks/>
        _otherAsset
        
        '''<remarks/>
        _otherCurrentAsset
        
        '''<remarks/>
        _otherCurrentLiability
        
        '''<remarks/>
        _otherExpense
        
        '''<remarks/>
        _otherIncome
        
        '''<remarks/>
        _statistical
        
        '''<remarks/>
        _unbilledReceivable
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum AccountingBookStatus
        
        '''<remarks/>
        _active
        
        '''<remarks/>
        _inactive
        
        '''<remarks/>
        _pending
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.common_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum AlcoholRecipientType
        
        '''<remarks/>
        _consumer
        
        '''<remarks/>
        _licensee
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum AssemblyItemEffectiveBomControl
        
        '''<remarks/>
        _effectiveDate
        
        '''<remarks/>
        _revisionControl
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.core_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum AsyncStatusType
        
        '''<remarks/>
        failed
        
        '''<remarks/>
        finishedWithErrors
        
        '''<remarks/>
        pending
        
        '''<remarks/>
        processing
        
        '''<remarks/>
        finished
        
        '''<remarks/>
        retry
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.common_2021_1.platform.webservices.netsuite.com")>  _
    Public Enum AvsMatchCode
        
        '''<remarks/>
        _n
        
        '''<remarks/>
        _x
        
        '''<remarks/>
        _y
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.relationships_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingAccountFrequency
        
        '''<remarks/>
        _annually
        
        '''<remarks/>
        _custom
        
        '''<remarks/>
        _daily
        
        '''<remarks/>
        _endOfPeriod
        
        '''<remarks/>
        _everyFourWeeks
        
        '''<remarks/>
        _everyThreeYears
        
        '''<remarks/>
        _everyTwoMonths
        
        '''<remarks/>
        _everyTwoWeeks
        
        '''<remarks/>
        _everyTwoYears
        
        '''<remarks/>
        _hourly
        
        '''<remarks/>
        _monthly
        
        '''<remarks/>
        _never
        
        '''<remarks/>
        _oneTime
        
        '''<remarks/>
        _quarterly
        
        '''<remarks/>
        _startOfPeriod
        
        '''<remarks/>
        _twiceAMonth
        
        '''<remarks/>
        _twiceAYear
        
        '''<remarks/>
        _weekly
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleFrequency
        
        '''<remarks/>
        _annually
        
        '''<remarks/>
        _custom
        
        '''<remarks/>
        _daily
        
        '''<remarks/>
        _endOfPeriod
        
        '''<remarks/>
        _monthly
        
        '''<remarks/>
        _never
        
        '''<remarks/>
        _oneTime
        
        '''<remarks/>
        _quarterly
        
        '''<remarks/>
        _startOfPeriod
        
        '''<remarks/>
        _weekly
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleMonthDow
        
        '''<remarks/>
        _sunday
        
        '''<remarks/>
        _monday
        
        '''<remarks/>
        _tuesday
        
        '''<remarks/>
        _wednesday
        
        '''<remarks/>
        _thursday
        
        '''<remarks/>
        _friday
        
        '''<remarks/>
        _saturday
        
        '''<remarks/>
        _day
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleMonthDowim
        
        '''<remarks/>
        _first
        
        '''<remarks/>
        _second
        
        '''<remarks/>
        _third
        
        '''<remarks/>
        _fourth
        
        '''<remarks/>
        _last
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleRecurrenceMode
        
        '''<remarks/>
        _dom
        
        '''<remarks/>
        _dowim
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleRecurrencePattern
        
        '''<remarks/>
        _anniversaryBillDate
        
        '''<remarks/>
        _fixedBillDate
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleRecurrenceRecurrenceUnits
        
        '''<remarks/>
        _custom
        
        '''<remarks/>
        _days
        
        '''<remarks/>
        _months
        
        '''<remarks/>
        _weeks
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleRepeatEvery
        
        '''<remarks/>
        _1
        
        '''<remarks/>
        _2
        
        '''<remarks/>
        _3
        
        '''<remarks/>
        _4
        
        '''<remarks/>
        _6
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleType
        
        '''<remarks/>
        _chargeBased
        
        '''<remarks/>
        _fixedBidInterval
        
        '''<remarks/>
        _fixedBidMilestone
        
        '''<remarks/>
        _standard
        
        '''<remarks/>
        _timeAndMaterials
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleYearDow
        
        '''<remarks/>
        _sunday
        
        '''<remarks/>
        _monday
        
        '''<remarks/>
        _tuesday
        
        '''<remarks/>
        _wednesday
        
        '''<remarks/>
        _thursday
        
        '''<remarks/>
        _friday
        
        '''<remarks/>
        _saturday
        
        '''<remarks/>
        _day
    End Enum
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>  _
    Public Enum BillingScheduleYearDowim
        
        '''<remarks/>
        _first
        
        '''<remarks/>
        _second
        
        '''<remarks/>
        _third
        
        '''<remarks/>
        _fourth
        
        '''<remarks/>
        _last
    End Enum
End Namespace
