' Wraps two SOAP operations of a remote weather service in a client object whose endpoint comes
' from application settings. GetWeather and GetCitiesByCountry call the service synchronously and
' return the first response value as a string. Their Async variants route the outcome through a
' private callback, which raises a completion event carrying a typed event-args object. Those args
' classes keep the raw results and throw instead of returning when the call failed or was
' cancelled. The Url and UseDefaultCredentials overrides share a flag that separates a credential
' choice made by the caller from one made automatically for a local endpoint.
Option Strict On
Option Explicit On

Imports System



<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="GlobalWeatherSoap", [Namespace]:="http://www.webserviceX.NET")>  _
Partial Public Class GlobalWeather
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' The callback is created on the first GetWeatherAsync call and reused afterwards, so every
    ''' asynchronous call of this operation reports through the same handler.
    ''' </summary>
    Private GetWeatherOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetCitiesByCountryOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' This is false only when the constructor enabled default credentials itself for a local
    ''' endpoint. Any assignment through UseDefaultCredentials sets it true.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        Me.Url = Global.Read_HTML.net.webservicex.www.My.MySettings.Default.Read_HTML_net_webservicex_www_GlobalWeather
        ' A local endpoint (host localhost, port 1024 or above) gets default credentials
        ' automatically. The flag marks this as an automatic choice, so a later move of Url to
        ' another host can undo it.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Default credentials are dropped only when moving from a local endpoint to a
            ' non-local one and the caller never set them. For example, switching from localhost
            ' port 8080 to a remote host after the constructor enabled them resets them to false.
            ' A choice the caller made survives.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' This writes MyBase directly so that the explicit-choice flag stays unchanged.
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
            ' Marks the choice as the caller's, so later Url changes leave it alone.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    Public Event GetWeatherCompleted As GetWeatherCompletedEventHandler
    
    Public Event GetCitiesByCountryCompleted As GetCitiesByCountryCompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.webserviceX.NET/GetWeather", RequestNamespace:="http://www.webserviceX.NET", ResponseNamespace:="http://www.webserviceX.NET", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetWeather(ByVal CityName As String, ByVal CountryName As String) As String
        ' The two arguments are sent in this order to fill the wrapped request. Element 0 of the
        ' response array is the returned text.
        Dim results() As Object = Me.Invoke("GetWeather", New Object() {CityName, CountryName})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetWeatherAsync(ByVal CityName As String, ByVal CountryName As String)
        Me.GetWeatherAsync(CityName, CountryName, Nothing)
    End Sub
    
    Public Overloads Sub GetWeatherAsync(ByVal CityName As String, ByVal CountryName As String, ByVal userState As Object)
        If (Me.GetWeatherOperationCompleted Is Nothing) Then
            Me.GetWeatherOperationCompleted = AddressOf Me.OnGetWeatherOperationCompleted
        End If
        Me.InvokeAsync("GetWeather", New Object() {CityName, CountryName}, Me.GetWeatherOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetWeatherOperationCompleted(ByVal arg As Object)
        ' Without a subscriber nothing is raised. The cast holds because InvokeAsync passes
        ' InvokeCompletedEventArgs to this callback.
        If (Not (Me.GetWeatherCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetWeatherCompleted(Me, New GetWeatherCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.webserviceX.NET/GetCitiesByCountry", RequestNamespace:="http://www.webserviceX.NET", ResponseNamespace:="http://www.webserviceX.NET", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCitiesByCountry(ByVal CountryName As String) As String
        Dim results() As Object = Me.Invoke("GetCitiesByCountry", New Object() {CountryName})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetCitiesByCountryAsync(ByVal CountryName As String)
        Me.GetCitiesByCountryAsync(CountryName, Nothing)
    End Sub
    
    Public Overloads Sub GetCitiesByCountryAsync(ByVal CountryName As String, ByVal userState As Object)
        If (Me.GetCitiesByCountryOperationCompleted Is Nothing) Then
            Me.GetCitiesByCountryOperationCompleted = AddressOf Me.OnGetCitiesByCountryOperationCompleted
        End If
        ' userState is returned in the event args and identifies this call, so CancelAsync can
        ' target it.
        Me.InvokeAsync("GetCitiesByCountry", New Object() {CountryName}, Me.GetCitiesByCountryOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetCitiesByCountryOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCitiesByCountryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCitiesByCountryCompleted(Me, New GetCitiesByCountryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending call started with the same userState. Its completion event then reports
    ''' Cancelled.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A null or empty URL counts as non-local and never reaches the Uri constructor.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        ' The host comparison ignores case, so LOCALHOST on port 8080 counts as local. Localhost
        ' on port 80, or any other host on any port, does not.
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
Partial Public Class GetWeatherCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' These are the raw results of the SOAP call, and element 0 holds the returned string.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            ' This throws if the call failed or was cancelled, so results is read only after
            ' success.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetCitiesByCountryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stores the results the same way as the weather args. Element 0 holds the city list text.
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' As with the weather result, the error check runs before indexing, since a failed
            ' call may carry no usable results.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Handlers of GetWeatherCompleted must match this signature. The sender is the GlobalWeather
''' instance that raised the event.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub GetWeatherCompletedEventHandler(ByVal sender As Object, ByVal e As GetWeatherCompletedEventArgs)

''' <summary>
''' Handlers of GetCitiesByCountryCompleted must match this signature. Read e.Result only after
''' checking e.Error and e.Cancelled.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub GetCitiesByCountryCompletedEventHandler(ByVal sender As Object, ByVal e As GetCitiesByCountryCompletedEventArgs)
