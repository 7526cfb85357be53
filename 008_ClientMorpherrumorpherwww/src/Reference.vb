' Acts as a SOAP client for a remote web service with three operations, each offered as a blocking
' call and as an event-based asynchronous call. A blocking call packs its arguments into an object
' array for Invoke and casts the first element of the reply. An async call passes the same array
' to InvokeAsync along with a callback that is created on first use and then reused. That callback
' wraps the outcome in an operation-specific event-args object and raises the matching event. The
' endpoint comes from application settings, and the Url and UseDefaultCredentials properties share
' one flag that decides whether default credentials are dropped when the endpoint moves from local
' to remote.
Option Strict On
Option Explicit On



<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 Global.System.Web.Services.WebServiceBindingAttribute(Name:="MorpherSoap", [Namespace]:="http://morpher.ru/webservices/"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class Morpher
    Inherits Global.System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion callbacks are cached per operation so repeated async calls reuse one delegate
    ''' instead of creating a new one each time.
    ''' </summary>
    Private GetFormsOperationCompleted As Global.System.Threading.SendOrPostCallback
    
    Private GetAll5OperationCompleted As Global.System.Threading.SendOrPostCallback
    
    Private SoglasovatOperationCompleted As Global.System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only while default credentials were switched on automatically for a local endpoint;
    ''' any explicit assignment or a remote starting URL sets it True, which stops the Url setter
    ''' from changing credentials.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        ' The assignment goes through the shadowed Url setter below, while the flag still holds
        ' its default of False.
        Me.Url = Global.Client_Morpher.ru.morpher.www.My.MySettings.Default.Client_Morpher_ru_morpher_www_Morpher
        ' For example, a settings URL on host localhost with port 8080 passes the check, so
        ' credentials are turned on and the flag stays False, letting a later move to a remote URL
        ' turn them off again.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' A remote starting URL leaves credentials as they are and marks them as the caller's
            ' choice.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Credentials are reset only when all three hold: the current URL is local,
            ' credentials were set automatically, and the new URL is not local. Moving from
            ' localhost:8080 to a remote host turns them off, while remote to remote changes
            ' nothing.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Marking the value as explicit keeps later Url changes from overriding it.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    Public Event GetFormsCompleted As GetFormsCompletedEventHandler
    
    Public Event GetAll5Completed As GetAll5CompletedEventHandler
    
    Public Event SoglasovatCompleted As SoglasovatCompletedEventHandler
    
    <Global.System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://morpher.ru/webservices/GetForms", RequestNamespace:="http://morpher.ru/webservices/", ResponseNamespace:="http://morpher.ru/webservices/", Use:=Global.System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=Global.System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetForms(ByVal s As String) As String()
        ' The reply array holds the operation's return value at index 0; CType throws if it is not
        ' a string array.
        Dim results() As Object = Me.Invoke("GetForms", New Object() {s})
        Return CType(results(0),String())
    End Function
    
    Public Overloads Sub GetFormsAsync(ByVal s As String)
        Me.GetFormsAsync(s, Nothing)
    End Sub
    
    Public Overloads Sub GetFormsAsync(ByVal s As String, ByVal userState As Object)
        ' Assigned once, then shared by every later GetForms async call on this instance.
        If (Me.GetFormsOperationCompleted Is Nothing) Then
            Me.GetFormsOperationCompleted = AddressOf Me.OnGetFormsOperationCompleted
        End If
        Me.InvokeAsync("GetForms", New Object() {s}, Me.GetFormsOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetFormsOperationCompleted(ByVal arg As Object)
        ' GetFormsCompletedEvent is the backing field Visual Basic creates for the event; it is
        ' Nothing when no handler is attached, so the callback then does nothing.
        If (Not (Me.GetFormsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As Global.System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,Global.System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The base class's completion data is copied into typed args so handlers read a string
            ' array through Result.
            RaiseEvent GetFormsCompleted(Me, New GetFormsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <Global.System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://morpher.ru/webservices/GetAll5", RequestNamespace:="http://morpher.ru/webservices/", ResponseNamespace:="http://morpher.ru/webservices/", Use:=Global.System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=Global.System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetAll5(ByVal s As String) As String()
        ' Same request and cast pattern as GetForms, against the GetAll5 operation.
        Dim results() As Object = Me.Invoke("GetAll5", New Object() {s})
        Return CType(results(0),String())
    End Function
    
    Public Overloads Sub GetAll5Async(ByVal s As String)
        Me.GetAll5Async(s, Nothing)
    End Sub
    
    Public Overloads Sub GetAll5Async(ByVal s As String, ByVal userState As Object)
        ' Same lazy one-time callback setup as for GetForms.
        If (Me.GetAll5OperationCompleted Is Nothing) Then
            Me.GetAll5OperationCompleted = AddressOf Me.OnGetAll5OperationCompleted
        End If
        Me.InvokeAsync("GetAll5", New Object() {s}, Me.GetAll5OperationCompleted, userState)
    End Sub
    
    Private Sub OnGetAll5OperationCompleted(ByVal arg As Object)
        ' Skips building event args when nobody has subscribed to GetAll5Completed.
        If (Not (Me.GetAll5CompletedEvent) Is Nothing) Then
            Dim invokeArgs As Global.System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,Global.System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetAll5Completed(Me, New GetAll5CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <Global.System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://morpher.ru/webservices/Soglasovat", RequestNamespace:="http://morpher.ru/webservices/", ResponseNamespace:="http://morpher.ru/webservices/", Use:=Global.System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=Global.System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Soglasovat(ByVal n As UInteger, ByVal s As String) As String
        ' Arguments go in parameter order, with n boxed as UInteger; the reply's first element is
        ' cast to a single String.
        Dim results() As Object = Me.Invoke("Soglasovat", New Object() {n, s})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub SoglasovatAsync(ByVal n As UInteger, ByVal s As String)
        Me.SoglasovatAsync(n, s, Nothing)
    End Sub
    
    Public Overloads Sub SoglasovatAsync(ByVal n As UInteger, ByVal s As String, ByVal userState As Object)
        ' Created once per instance and reused by each Soglasovat async call.
        If (Me.SoglasovatOperationCompleted Is Nothing) Then
            Me.SoglasovatOperationCompleted = AddressOf Me.OnSoglasovatOperationCompleted
        End If
        Me.InvokeAsync("Soglasovat", New Object() {n, s}, Me.SoglasovatOperationCompleted, userState)
    End Sub
    
    Private Sub OnSoglasovatOperationCompleted(ByVal arg As Object)
        ' Raises SoglasovatCompleted only when a handler is attached.
        If (Not (Me.SoglasovatCompletedEvent) Is Nothing) Then
            Dim invokeArgs As Global.System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,Global.System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SoglasovatCompleted(Me, New SoglasovatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' userState must match the value passed to the async call being cancelled.
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Returns True only when the host is localhost, compared without regard to case, and the port
    ''' is 1024 or above; localhost on port 80 therefore counts as remote. Nothing returns False,
    ''' and a non-empty string that is not a valid absolute URI makes the Uri constructor throw.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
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

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetFormsCompletedEventArgs
    Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Raw reply values from the service call, with the return value at index 0.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String()
        Get
            ' Throws the stored error, or an error for a cancelled call, so Result yields data
            ' only when the call succeeded.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String())
        End Get
    End Property
End Class

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetAll5CompletedEventArgs
    Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the reply array, whose first element is the GetAll5 return value.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String()
        Get
            ' Fails in the same way as the other Result properties when the call errored or was
            ' cancelled.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String())
        End Get
    End Property
End Class

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SoglasovatCompletedEventArgs
    Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the reply array, whose first element is the single string returned by Soglasovat.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            ' Guards the read so a failed or cancelled call surfaces its error here instead of
            ' returning Nothing.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for GetFormsCompleted; sender is the Morpher instance that raised the event.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetFormsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFormsCompletedEventArgs)

''' <summary>
''' Handler signature for GetAll5Completed, called with the typed args built in
''' OnGetAll5OperationCompleted.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetAll5CompletedEventHandler(ByVal sender As Object, ByVal e As GetAll5CompletedEventArgs)

''' <summary>
''' Handler signature for SoglasovatCompleted, whose args expose a single string Result.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub SoglasovatCompletedEventHandler(ByVal sender As Object, ByVal e As SoglasovatCompletedEventArgs)
