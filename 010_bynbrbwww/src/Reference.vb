' Wraps a SOAP web service that reports exchange-rate dates, daily and monthly exchange-rate
' tables and currency reference tables, and exposes each remote operation to callers. Each
' operation comes three ways: a blocking call that returns the first element of the reply, an
' async call that takes an optional user state, and a private callback that turns the finished
' call into a typed event. The async callbacks share one lazily created delegate per operation.
' The completed-event argument classes carry the raw result array and give it back as a typed
' Result only after checking for an error or a cancellation. The endpoint address comes from
' application settings, and the proxy tracks whether default credentials were chosen by the caller
' or set automatically for a local endpoint.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' A proxy class in which every public operation maps to a SOAP action of the same name, using
''' wrapped document/literal messages. The base protocol class does the serialization and HTTP
''' transport, so each method here only packs arguments into an object array and unpacks the reply
''' array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ExRatesSoap", [Namespace]:="http://www.nbrb.by/")>  _
Public Class ExRates
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Holds the completion callback passed to InvokeAsync for this operation. It stays Nothing
    ''' until the first async call, which creates it, and later calls reuse it. The six fields that
    ''' follow work the same way for their own operations.
    ''' </summary>
    Private StartDateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private LastDailyExRatesDateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private LastMonthlyExRatesDateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ExRatesDailyOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ExRatesMonthlyOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CurrenciesRefDailyOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CurrenciesRefMonthlyOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Records whether UseDefaultCredentials was chosen by the caller (True) or only switched on
    ''' automatically because the endpoint looked local (False). The Url setter reads this flag to
    ''' decide whether it may turn default credentials off again.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Takes the endpoint from the application setting and, for a local endpoint, turns default
    ''' credentials on without marking them as explicit.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Assigns through the shadowed Url property, so the credential check in its setter runs
        ' here as well.
        Me.Url = My.MySettings.Default.Валюты_by_nbrb_www_ExRates
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' Assigning through the shadowed property sets the explicit flag to True, so the next
            ' line must run after it to mark the choice as automatic.
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' A non-local endpoint counts as explicit, so a later Url change never clears
            ' credentials that the caller may rely on.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Hides the base Url so that moving from a local endpoint to a remote one can undo the
    ''' automatic credential setting.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the old address is local, credentials were set only
            ' automatically, and the new address is not local. For example, going from
            ' localhost:8080 to a remote host clears default credentials, but going from one
            ' localhost:8080 address to another leaves them on. The check reads MyBase.Url before
            ' it is replaced, which is why it comes before the assignment.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Hides the base property so that any assignment by a caller, True or False, marks the choice
    ''' as explicit.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Each event fires on completion of the matching async call, and only if a handler is
    ''' attached.
    ''' </summary>
    Public Event StartDateCompleted As StartDateCompletedEventHandler
    
    Public Event LastDailyExRatesDateCompleted As LastDailyExRatesDateCompletedEventHandler
    
    Public Event LastMonthlyExRatesDateCompleted As LastMonthlyExRatesDateCompletedEventHandler
    
    Public Event ExRatesDailyCompleted As ExRatesDailyCompletedEventHandler
    
    Public Event ExRatesMonthlyCompleted As ExRatesMonthlyCompletedEventHandler
    
    Public Event CurrenciesRefDailyCompleted As CurrenciesRefDailyCompletedEventHandler
    
    Public Event CurrenciesRefMonthlyCompleted As CurrenciesRefMonthlyCompletedEventHandler
    
    ''' <summary>
    ''' Sends Periodicity as the only request parameter and converts the first element of the reply
    ''' array to a Date. Any SOAP fault or transport error surfaces as an exception from Invoke.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/StartDate", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function StartDate(ByVal Periodicity As Integer) As Date
        Dim results() As Object = Me.Invoke("StartDate", New Object() {Periodicity})
        Return CType(results(0),Date)
    End Function
    
    ''' <summary>
    ''' Convenience overload with no user state. It is enough when only one call is in flight and
    ''' the caller does not need to tell completions apart.
    ''' </summary>
    Public Overloads Sub StartDateAsync(ByVal Periodicity As Integer)
        Me.StartDateAsync(Periodicity, Nothing)
    End Sub
    
    Public Overloads Sub StartDateAsync(ByVal Periodicity As Integer, ByVal userState As Object)
        ' Creates the completion delegate once and keeps it, so repeated async calls do not
        ' allocate a new delegate each time.
        If (Me.StartDateOperationCompleted Is Nothing) Then
            Me.StartDateOperationCompleted = AddressOf Me.OnStartDateOperationCompleted
        End If
        ' Returns at once. The base class runs the request and later calls the stored delegate
        ' with an InvokeCompletedEventArgs that holds the results, any error, the cancel flag and
        ' this userState.
        Me.InvokeAsync("StartDate", New Object() {Periodicity}, Me.StartDateOperationCompleted, userState)
    End Sub
    
    Private Sub OnStartDateOperationCompleted(ByVal arg As Object)
        ' StartDateCompletedEvent is the backing field that Visual Basic creates for the event.
        ' When no handler is attached it is Nothing, and the result is dropped without being
        ' unpacked.
        If (Not (Me.StartDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The raw results array is passed on without conversion. The typed event args convert
            ' it only when Result is read, so an error or a cancellation does not cause a failed
            ' cast here.
            RaiseEvent StartDateCompleted(Me, New StartDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/LastDailyExRatesDate", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LastDailyExRatesDate() As Date
        ' The operation takes no parameters, so it sends an empty argument array. The first reply
        ' element is the returned date.
        Dim results() As Object = Me.Invoke("LastDailyExRatesDate", New Object(-1) {})
        Return CType(results(0),Date)
    End Function
    
    Public Overloads Sub LastDailyExRatesDateAsync()
        Me.LastDailyExRatesDateAsync(Nothing)
    End Sub
    
    Public Overloads Sub LastDailyExRatesDateAsync(ByVal userState As Object)
        If (Me.LastDailyExRatesDateOperationCompleted Is Nothing) Then
            Me.LastDailyExRatesDateOperationCompleted = AddressOf Me.OnLastDailyExRatesDateOperationCompleted
        End If
        ' The same lazily created callback pattern as StartDateAsync, with an empty argument
        ' array.
        Me.InvokeAsync("LastDailyExRatesDate", New Object(-1) {}, Me.LastDailyExRatesDateOperationCompleted, userState)
    End Sub
    
    Private Sub OnLastDailyExRatesDateOperationCompleted(ByVal arg As Object)
        If (Not (Me.LastDailyExRatesDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent LastDailyExRatesDateCompleted(Me, New LastDailyExRatesDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/LastMonthlyExRatesDate", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LastMonthlyExRatesDate() As Date
        ' Works like LastDailyExRatesDate but calls the monthly operation. The reply's first
        ' element is converted to a Date.
        Dim results() As Object = Me.Invoke("LastMonthlyExRatesDate", New Object(-1) {})
        Return CType(results(0),Date)
    End Function
    
    Public Overloads Sub LastMonthlyExRatesDateAsync()
        Me.LastMonthlyExRatesDateAsync(Nothing)
    End Sub
    
    Public Overloads Sub LastMonthlyExRatesDateAsync(ByVal userState As Object)
        If (Me.LastMonthlyExRatesDateOperationCompleted Is Nothing) Then
            Me.LastMonthlyExRatesDateOperationCompleted = AddressOf Me.OnLastMonthlyExRatesDateOperationCompleted
        End If
        Me.InvokeAsync("LastMonthlyExRatesDate", New Object(-1) {}, Me.LastMonthlyExRatesDateOperationCompleted, userState)
    End Sub
    
    Private Sub OnLastMonthlyExRatesDateOperationCompleted(ByVal arg As Object)
        If (Not (Me.LastMonthlyExRatesDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent LastMonthlyExRatesDateCompleted(Me, New LastMonthlyExRatesDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends the requested date as the only parameter and returns the reply's first element as a
    ''' DataSet. The rate columns and tables are whatever the service's schema defines.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/ExRatesDaily", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ExRatesDaily(ByVal onDate As Date) As DataSet
        Dim results() As Object = Me.Invoke("ExRatesDaily", New Object() {onDate})
        Return CType(results(0),DataSet)
    End Function
    
    Public Overloads Sub ExRatesDailyAsync(ByVal onDate As Date)
        Me.ExRatesDailyAsync(onDate, Nothing)
    End Sub
    
    Public Overloads Sub ExRatesDailyAsync(ByVal onDate As Date, ByVal userState As Object)
        If (Me.ExRatesDailyOperationCompleted Is Nothing) Then
            Me.ExRatesDailyOperationCompleted = AddressOf Me.OnExRatesDailyOperationCompleted
        End If
        ' The date is stored in the argument array when the call starts, so changing the caller's
        ' variable afterwards does not affect the request.
        Me.InvokeAsync("ExRatesDaily", New Object() {onDate}, Me.ExRatesDailyOperationCompleted, userState)
    End Sub
    
    Private Sub OnExRatesDailyOperationCompleted(ByVal arg As Object)
        If (Not (Me.ExRatesDailyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ExRatesDailyCompleted(Me, New ExRatesDailyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The monthly counterpart of ExRatesDaily, with the same argument and result handling.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/ExRatesMonthly", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ExRatesMonthly(ByVal onDate As Date) As DataSet
        Dim results() As Object = Me.Invoke("ExRatesMonthly", New Object() {onDate})
        Return CType(results(0),DataSet)
    End Function
    
    Public Overloads Sub ExRatesMonthlyAsync(ByVal onDate As Date)
        Me.ExRatesMonthlyAsync(onDate, Nothing)
    End Sub
    
    Public Overloads Sub ExRatesMonthlyAsync(ByVal onDate As Date, ByVal userState As Object)
        If (Me.ExRatesMonthlyOperationCompleted Is Nothing) Then
            Me.ExRatesMonthlyOperationCompleted = AddressOf Me.OnExRatesMonthlyOperationCompleted
        End If
        Me.InvokeAsync("ExRatesMonthly", New Object() {onDate}, Me.ExRatesMonthlyOperationCompleted, userState)
    End Sub
    
    Private Sub OnExRatesMonthlyOperationCompleted(ByVal arg As Object)
        If (Not (Me.ExRatesMonthlyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ExRatesMonthlyCompleted(Me, New ExRatesMonthlyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no arguments and returns the reference table as a DataSet taken from the first reply
    ''' element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/CurrenciesRefDaily", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CurrenciesRefDaily() As DataSet
        Dim results() As Object = Me.Invoke("CurrenciesRefDaily", New Object(-1) {})
        Return CType(results(0),DataSet)
    End Function
    
    Public Overloads Sub CurrenciesRefDailyAsync()
        Me.CurrenciesRefDailyAsync(Nothing)
    End Sub
    
    Public Overloads Sub CurrenciesRefDailyAsync(ByVal userState As Object)
        If (Me.CurrenciesRefDailyOperationCompleted Is Nothing) Then
            Me.CurrenciesRefDailyOperationCompleted = AddressOf Me.OnCurrenciesRefDailyOperationCompleted
        End If
        Me.InvokeAsync("CurrenciesRefDaily", New Object(-1) {}, Me.CurrenciesRefDailyOperationCompleted, userState)
    End Sub
    
    Private Sub OnCurrenciesRefDailyOperationCompleted(ByVal arg As Object)
        If (Not (Me.CurrenciesRefDailyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CurrenciesRefDailyCompleted(Me, New CurrenciesRefDailyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The monthly counterpart of CurrenciesRefDaily, with an empty argument array and a DataSet
    ''' result.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nbrb.by/CurrenciesRefMonthly", RequestNamespace:="http://www.nbrb.by/", ResponseNamespace:="http://www.nbrb.by/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CurrenciesRefMonthly() As DataSet
        Dim results() As Object = Me.Invoke("CurrenciesRefMonthly", New Object(-1) {})
        Return CType(results(0),DataSet)
    End Function
    
    Public Overloads Sub CurrenciesRefMonthlyAsync()
        Me.CurrenciesRefMonthlyAsync(Nothing)
    End Sub
    
    Public Overloads Sub CurrenciesRefMonthlyAsync(ByVal userState As Object)
        If (Me.CurrenciesRefMonthlyOperationCompleted Is Nothing) Then
            Me.CurrenciesRefMonthlyOperationCompleted = AddressOf Me.OnCurrenciesRefMonthlyOperationCompleted
        End If
        Me.InvokeAsync("CurrenciesRefMonthly", New Object(-1) {}, Me.CurrenciesRefMonthlyOperationCompleted, userState)
    End Sub
    
    Private Sub OnCurrenciesRefMonthlyOperationCompleted(ByVal arg As Object)
        If (Not (Me.CurrenciesRefMonthlyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CurrenciesRefMonthlyCompleted(Me, New CurrenciesRefMonthlyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base class, which cancels the pending async call that was started with this
    ''' same userState object. The matching Completed event then reports Cancelled as True.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Treats an address as local when its host is localhost, compared without regard to case, and
    ''' its port is 1024 or higher. The constructor and the Url setter use this to decide about
    ''' default credentials.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            ' A missing address counts as not local, so no Uri is built from it.
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Event data for a finished StartDate call. It keeps the raw reply array and exposes only its
''' first element as a Date. The other Completed args classes here follow the same shape.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class StartDateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly, such as the proxy's completion callbacks, can create
    ''' these args.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Date
        Get
            ' Throws before the cast when the call failed or was cancelled, so handlers should
            ' check Error or Cancelled first, or be ready for the exception on reading Result.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Date)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LastDailyExRatesDateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Stores the reply array of a LastDailyExRatesDate call. Error, cancel and user state go to
    ''' the base class.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Date
        Get
            Me.RaiseExceptionIfNecessary
            ' Element 0 holds the single return value of the operation.
            Return CType(Me.results(0),Date)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LastMonthlyExRatesDateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Stores the reply of a LastMonthlyExRatesDate call for later typed access.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Date
        Get
            Me.RaiseExceptionIfNecessary
            ' Read only after the base class has confirmed that there was neither an error nor a
            ' cancellation.
            Return CType(Me.results(0),Date)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ExRatesDailyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Keeps the reply array of an ExRatesDaily call. The DataSet inside it is not touched until
    ''' Result is read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As DataSet
        Get
            ' A failed or cancelled call raises here instead of giving back an empty or partial
            ' DataSet.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),DataSet)
        End Get
    End Property
End Class
