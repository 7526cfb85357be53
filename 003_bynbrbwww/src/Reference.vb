' Wraps a remote currency-rate SOAP service so the program can call its operations as ordinary
' methods over HTTP. Each operation has three parts. A blocking method packs its arguments into an
' object array and passes them to Invoke, then casts the first result. An Async pair caches a
' callback delegate and calls InvokeAsync. A private completion handler copies the outcome into a
' typed event-args object and raises the matching Completed event, whose Result property rethrows
' any error or cancellation. The constructor and the shadowed Url and UseDefaultCredentials
' properties share a flag that decides whether default credentials switched on for a localhost
' endpoint are switched off again when the endpoint moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ExRatesSoap", [Namespace]:="http://www.nbrb.by/")>  _
Partial Public Class ExRates
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion callback for StartDateAsync, created on the first async call and reused
    ''' afterwards, so every StartDate async call shares one delegate; the six fields below play the
    ''' same role for their own operations.
    ''' </summary>
    Private StartDateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private LastDailyExRatesDateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private LastMonthlyExRatesDateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ExRatesDailyOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ExRatesMonthlyOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CurrenciesRefDailyOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CurrenciesRefMonthlyOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only when the constructor switched default credentials on by itself for a localhost
    ''' endpoint; any assignment through the shadowed UseDefaultCredentials property, or a non-local
    ''' endpoint at construction, makes it true.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Reads the endpoint from application settings and decides the initial credential mode from
    ''' it.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.Валюты_by_nbrb_www_ExRates
        ' A localhost endpoint on port 1024 or higher gets the current Windows credentials
        ' automatically.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' This goes through the shadowed property, which sets the flag to true, so the next
            ' line must run after it to mark the choice as automatic rather than explicit.
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For any other endpoint the credential setting counts as explicit, so later Url
            ' changes never clear it.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Declared Shadows, so this logic runs only when the object is used through an ExRates
    ''' reference; code holding a base-class reference reaches the base Url directly and bypasses
    ''' the credential check.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' The check reads the old URL before it is replaced. For example, an object
            ' constructed for localhost port 8080 has default credentials on and the flag false;
            ' setting Url to a remote host makes all three tests true, so the credentials are
            ' cleared. If the caller had set UseDefaultCredentials itself, the flag is true and
            ' the setting is kept.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so the flag stays false and a later move back
                ' and forth still behaves as automatic.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any assignment here, including one that repeats the current value, records the choice as
    ''' explicit and protects it from the Url setter.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' The value is stored before the flag is set; both lines are needed for the Url setter
            ' to keep a caller's choice.
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised only after an async call of the matching operation finishes, and only when at least
    ''' one handler is attached; blocking calls never raise these events.
    ''' </summary>
    Public Event StartDateCompleted As StartDateCompletedEventHandler
    
    Public Event LastDailyExRatesDateCompleted As LastDailyExRatesDateCompletedEventHandler
    
    Public Event LastMonthlyExRatesDateCompleted As LastMonthlyExRatesDateCompletedEventHandler
    
    Public Event ExRatesDailyCompleted As ExRatesDailyCompletedEventHandler
    
    Public Event ExRatesMonthlyCompleted As ExRatesMonthlyCompletedEventHandler
    
    Public Event CurrenciesRefDailyCompleted As CurrenciesRefDailyCompletedEventHandler
    
    Public Event CurrenciesRefMonthlyCompleted As CurrenciesRefMonthlyCompletedEventHandler
    
    ''' <summary>
    ''' Document/literal wrapped binding: the SOAP action and namespaces here must match the service
    ''' contract, or the server will not recognise the request.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/StartDate", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function StartDate(ByVal Periodicity As Integer) As Date
        ' Invoke locates this method by the name string and maps the array to its parameters by
        ' position, so the name must equal the method name and the array order must follow the
        ' parameter list; a fault returned by the service surfaces here as an exception.
        Dim results() As Object = Me.Invoke("StartDate", New Object() {Periodicity})
        ' Element 0 of the results array carries the operation's return value.
        Return CType(results(0),Date)
    End Function
    
    ''' <summary>
    ''' Convenience overload: passes Nothing as userState, so the completion event cannot tell such
    ''' calls apart by state.
    ''' </summary>
    Public Overloads Sub StartDateAsync(ByVal Periodicity As Integer)
        Me.StartDateAsync(Periodicity, Nothing)
    End Sub
    
    Public Overloads Sub StartDateAsync(ByVal Periodicity As Integer, ByVal userState As Object)
        ' The delegate is built only once per instance; later calls reuse the same callback.
        If (Me.StartDateOperationCompleted Is Nothing) Then
            Me.StartDateOperationCompleted = AddressOf Me.OnStartDateOperationCompleted
        End If
        ' Returns at once; the base class later invokes the callback with an
        ' InvokeCompletedEventArgs. userState comes back on the event args and is the key
        ' CancelAsync uses to pick this call.
        Me.InvokeAsync("StartDate", New Object() {Periodicity}, Me.StartDateOperationCompleted, userState)
    End Sub
    
    Private Sub OnStartDateOperationCompleted(ByVal arg As Object)
        ' StartDateCompletedEvent is the language's hidden backing field for the event and is
        ' Nothing when no handler is attached, in which case the result is silently dropped.
        If (Not (Me.StartDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied unchanged; nothing is checked
            ' here, so an error only surfaces when a handler reads Result.
            RaiseEvent StartDateCompleted(Me, New StartDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/LastDailyExRatesDate", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LastDailyExRatesDate() As Date
        ' New Object(-1) {} has upper bound -1, so the array holds zero elements, matching an
        ' operation with no parameters.
        Dim results() As Object = Me.Invoke("LastDailyExRatesDate", New Object(-1) {})
        ' The value returned here is exactly what the service sends as its Date result.
        Return CType(results(0),Date)
    End Function
    
    Public Overloads Sub LastDailyExRatesDateAsync()
        Me.LastDailyExRatesDateAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Same lazy-delegate pattern as StartDateAsync, with an empty argument array.
    ''' </summary>
    Public Overloads Sub LastDailyExRatesDateAsync(ByVal userState As Object)
        If (Me.LastDailyExRatesDateOperationCompleted Is Nothing) Then
            Me.LastDailyExRatesDateOperationCompleted = AddressOf Me.OnLastDailyExRatesDateOperationCompleted
        End If
        Me.InvokeAsync("LastDailyExRatesDate", New Object(-1) {}, Me.LastDailyExRatesDateOperationCompleted, userState)
    End Sub
    
    Private Sub OnLastDailyExRatesDateOperationCompleted(ByVal arg As Object)
        ' Without subscribers the finished call produces no notification at all.
        If (Not (Me.LastDailyExRatesDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent LastDailyExRatesDateCompleted(Me, New LastDailyExRatesDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/LastMonthlyExRatesDate", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LastMonthlyExRatesDate() As Date
        ' Takes no arguments; the first result element is cast to Date.
        Dim results() As Object = Me.Invoke("LastMonthlyExRatesDate", New Object(-1) {})
        Return CType(results(0),Date)
    End Function
    
    Public Overloads Sub LastMonthlyExRatesDateAsync()
        Me.LastMonthlyExRatesDateAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Shares no state with other operations except the base client, so calls to different
    ''' operations can overlap.
    ''' </summary>
    Public Overloads Sub LastMonthlyExRatesDateAsync(ByVal userState As Object)
        If (Me.LastMonthlyExRatesDateOperationCompleted Is Nothing) Then
            Me.LastMonthlyExRatesDateOperationCompleted = AddressOf Me.OnLastMonthlyExRatesDateOperationCompleted
        End If
        Me.InvokeAsync("LastMonthlyExRatesDate", New Object(-1) {}, Me.LastMonthlyExRatesDateOperationCompleted, userState)
    End Sub
    
    Private Sub OnLastMonthlyExRatesDateOperationCompleted(ByVal arg As Object)
        ' Skipped entirely when nobody listens to LastMonthlyExRatesDateCompleted.
        If (Not (Me.LastMonthlyExRatesDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent LastMonthlyExRatesDateCompleted(Me, New LastMonthlyExRatesDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/ExRatesDaily", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ExRatesDaily(ByVal onDate As Date) As System.Data.DataSet
        ' onDate is sent as a date value; the reply is deserialized into a DataSet whose tables
        ' and columns are defined by the service response, not by this class.
        Dim results() As Object = Me.Invoke("ExRatesDaily", New Object() {onDate})
        ' The cast fails with an exception if the first result is not a DataSet.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub ExRatesDailyAsync(ByVal onDate As Date)
        Me.ExRatesDailyAsync(onDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' The onDate argument is captured in the array at call time, so changing the caller's variable
    ''' afterwards does not affect the request.
    ''' </summary>
    Public Overloads Sub ExRatesDailyAsync(ByVal onDate As Date, ByVal userState As Object)
        If (Me.ExRatesDailyOperationCompleted Is Nothing) Then
            Me.ExRatesDailyOperationCompleted = AddressOf Me.OnExRatesDailyOperationCompleted
        End If
        Me.InvokeAsync("ExRatesDaily", New Object() {onDate}, Me.ExRatesDailyOperationCompleted, userState)
    End Sub
    
    Private Sub OnExRatesDailyOperationCompleted(ByVal arg As Object)
        ' Same guard as the other handlers: no subscribers, no event.
        If (Not (Me.ExRatesDailyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ExRatesDailyCompleted(Me, New ExRatesDailyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/ExRatesMonthly", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ExRatesMonthly(ByVal onDate As Date) As System.Data.DataSet
        ' Same request shape as ExRatesDaily, sent under a different operation name.
        Dim results() As Object = Me.Invoke("ExRatesMonthly", New Object() {onDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub ExRatesMonthlyAsync(ByVal onDate As Date)
        Me.ExRatesMonthlyAsync(onDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses its own cached delegate, so a completion always reaches this operation's handler and
    ''' event.
    ''' </summary>
    Public Overloads Sub ExRatesMonthlyAsync(ByVal onDate As Date, ByVal userState As Object)
        If (Me.ExRatesMonthlyOperationCompleted Is Nothing) Then
            Me.ExRatesMonthlyOperationCompleted = AddressOf Me.OnExRatesMonthlyOperationCompleted
        End If
        Me.InvokeAsync("ExRatesMonthly", New Object() {onDate}, Me.ExRatesMonthlyOperationCompleted, userState)
    End Sub
    
    Private Sub OnExRatesMonthlyOperationCompleted(ByVal arg As Object)
        ' The payload, a DataSet or an error, is delivered only through ExRatesMonthlyCompleted.
        If (Not (Me.ExRatesMonthlyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ExRatesMonthlyCompleted(Me, New ExRatesMonthlyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/CurrenciesRefDaily", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CurrenciesRefDaily() As System.Data.DataSet
        ' Parameterless request, answered with a DataSet.
        Dim results() As Object = Me.Invoke("CurrenciesRefDaily", New Object(-1) {})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub CurrenciesRefDailyAsync()
        Me.CurrenciesRefDailyAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Lazy delegate plus InvokeAsync, as for the other parameterless operations.
    ''' </summary>
    Public Overloads Sub CurrenciesRefDailyAsync(ByVal userState As Object)
        If (Me.CurrenciesRefDailyOperationCompleted Is Nothing) Then
            Me.CurrenciesRefDailyOperationCompleted = AddressOf Me.OnCurrenciesRefDailyOperationCompleted
        End If
        Me.InvokeAsync("CurrenciesRefDaily", New Object(-1) {}, Me.CurrenciesRefDailyOperationCompleted, userState)
    End Sub
    
    Private Sub OnCurrenciesRefDailyOperationCompleted(ByVal arg As Object)
        ' Handler for CurrenciesRefDaily completions; silent when unsubscribed.
        If (Not (Me.CurrenciesRefDailyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CurrenciesRefDailyCompleted(Me, New CurrenciesRefDailyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/CurrenciesRefMonthly", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CurrenciesRefMonthly() As System.Data.DataSet
        ' Parameterless request whose DataSet reply is returned as is.
        Dim results() As Object = Me.Invoke("CurrenciesRefMonthly", New Object(-1) {})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub CurrenciesRefMonthlyAsync()
        Me.CurrenciesRefMonthlyAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Last of the async starters; the pattern matches the six above.
    ''' </summary>
    Public Overloads Sub CurrenciesRefMonthlyAsync(ByVal userState As Object)
        If (Me.CurrenciesRefMonthlyOperationCompleted Is Nothing) Then
            Me.CurrenciesRefMonthlyOperationCompleted = AddressOf Me.OnCurrenciesRefMonthlyOperationCompleted
        End If
        Me.InvokeAsync("CurrenciesRefMonthly", New Object(-1) {}, Me.CurrenciesRefMonthlyOperationCompleted, userState)
    End Sub
    
    Private Sub OnCurrenciesRefMonthlyOperationCompleted(ByVal arg As Object)
        ' Guards on the backing field of CurrenciesRefMonthlyCompleted before building the event
        ' args.
        If (Not (Me.CurrenciesRefMonthlyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CurrenciesRefMonthlyCompleted(Me, New CurrenciesRefMonthlyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Passes the call to the base client. A pending call started with the same userState then
    ''' completes with Cancelled set, and reading Result on its event args throws.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed URL makes the Uri constructor throw, which propagates out of the
        ' constructor or the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class StartDateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The array Invoke produced for the finished call; element 0 holds the return value.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend: only code inside this assembly, here the completion handler, creates these args.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Date
        Get
            ' Throws before any value is read: wraps Error in a TargetInvocationException if the
            ' call failed, or throws InvalidOperationException if it was cancelled; handlers
            ' should check Error and Cancelled first.
            Me.RaiseExceptionIfNecessary
            ' Reached only on success, so results is assumed to hold one element.
            Return CType(Me.results(0),Date)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class LastDailyExRatesDateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stores the reference without copying; the object is not changed afterwards.
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Date
        Get
            ' Reading Result on a failed or cancelled call throws instead of returning a default
            ' date.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Date)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class LastMonthlyExRatesDateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Date
        Get
            ' Same guard: a failed call throws here rather than yielding a value.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Date)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class ExRatesDailyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Returns the DataSet from the reply; the same object is returned on every read.
    ''' </summary>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            ' Errors and cancellation are rethrown here, not when the event is raised.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class ExRatesMonthlyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            ' Cancelled or failed monthly-rate calls throw here.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class CurrenciesRefDailyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            ' The guard runs on every read, so a failed call throws each time Result is read.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class CurrenciesRefMonthlyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            ' Success path only: otherwise the base class throws before the cast runs.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for StartDateCompleted; sender is always the ExRates instance that raised the
''' event, since every handler passes Me.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub StartDateCompletedEventHandler(ByVal sender As Object, ByVal e As StartDateCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub LastDailyExRatesDateCompletedEventHandler(ByVal sender As Object, ByVal e As LastDailyExRatesDateCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub LastMonthlyExRatesDateCompletedEventHandler(ByVal sender As Object, ByVal e As LastMonthlyExRatesDateCompletedEventArgs)

''' <summary>
''' The args give the DataSet through Result, plus Error, Cancelled and UserState from the base
''' class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub ExRatesDailyCompletedEventHandler(ByVal sender As Object, ByVal e As ExRatesDailyCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub ExRatesMonthlyCompletedEventHandler(ByVal sender As Object, ByVal e As ExRatesMonthlyCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub CurrenciesRefDailyCompletedEventHandler(ByVal sender As Object, ByVal e As CurrenciesRefDailyCompletedEventArgs)

''' <summary>
''' Signature for the last event; handlers attach with AddHandler or WithEvents before starting the
''' async call, or the result is lost.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub CurrenciesRefMonthlyCompletedEventHandler(ByVal sender As Object, ByVal e As CurrenciesRefMonthlyCompletedEventArgs)
