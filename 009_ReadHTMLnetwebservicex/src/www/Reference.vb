' Wraps a SOAP weather service in a client class with two operations, each callable either
' blocking or asynchronously, plus event-argument and delegate types that carry async results back
' to callers. The blocking methods call Invoke and cast the first returned element to a string.
' The async overloads hand a lazily created callback to InvokeAsync, and that callback repackages
' the outcome into an operation-specific event. The client also tracks whether default credentials
' were chosen by the caller or implied by a localhost URL, so moving the endpoint off localhost
' only drops credentials it enabled itself.
Imports System
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace www

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GlobalWeatherSoap", [Namespace]:="http://www.webserviceX.NET")>  _
    Public Class GlobalWeather
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Cached completion callback for GetWeather, created on the first async call and reused
        ''' after that.
        ''' </summary>
        Private GetWeatherOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCitiesByCountryOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while default credentials are on because the constructor found a localhost
        ''' URL. It becomes true once the caller or the constructor settles them explicitly, and the
        ''' Url setter reads it to decide whether to turn them off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url setter below, so its credential check runs here
            ' too. The endpoint comes from application settings, so it can change without a code
            ' edit.
            Me.Url = Global.Read_HTML.net.webservicex.My.MySettings.Default.Read_HTML_net_webservicex_www_GlobalWeather
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed property, which marks the flag true. The next line
                ' must run after it to set the flag back to false, recording that credentials were
                ' implied rather than chosen.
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
                ' Suppose the client was built with a URL on localhost port 8080, so credentials
                ' are on and the flag is false. Assigning a remote host URL then turns them off,
                ' while assigning localhost port 9090 leaves them on. Once the caller has set
                ' UseDefaultCredentials, no URL change touches them.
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
                ' Any assignment, even one that repeats the current value, pins the choice so
                ' later Url changes keep it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event GetWeatherCompleted As GetWeatherCompletedEventHandler

        Public Event GetCitiesByCountryCompleted As GetCitiesByCountryCompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.webserviceX.NET/GetWeather", RequestNamespace:="http://www.webserviceX.NET", ResponseNamespace:="http://www.webserviceX.NET", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWeather(ByVal CityName As String, ByVal CountryName As String) As String
            ' Invoke serializes the two arguments in this order into the request; a SOAP fault
            ' surfaces as an exception instead of a result.
            Dim results() As Object = Me.Invoke("GetWeather", New Object() {CityName, CountryName})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetWeatherAsync(ByVal CityName As String, ByVal CountryName As String)
            Me.GetWeatherAsync(CityName, CountryName, Nothing)
        End Sub

        Public Overloads Sub GetWeatherAsync(ByVal CityName As String, ByVal CountryName As String, ByVal userState As Object)
            ' Because the delegate is created lazily, one instance serves every async GetWeather
            ' call on this client.
            If (Me.GetWeatherOperationCompleted Is Nothing) Then
                Me.GetWeatherOperationCompleted = AddressOf Me.OnGetWeatherOperationCompleted
            End If
            ' userState is the value CancelAsync later uses to pick which pending call to cancel.
            Me.InvokeAsync("GetWeather", New Object() {CityName, CountryName}, Me.GetWeatherOperationCompleted, userState)
        End Sub

        Private Sub OnGetWeatherOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field. With no subscribers, the completed result is
            ' discarded without building event arguments.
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
            Me.InvokeAsync("GetCitiesByCountry", New Object() {CountryName}, Me.GetCitiesByCountryOperationCompleted, userState)
        End Sub

        Private Sub OnGetCitiesByCountryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCitiesByCountryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCitiesByCountryCompleted(Me, New GetCitiesByCountryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Makes the base cancellation public; pass the same state object that was given to the
            ' Async overload.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Treats a URL as local when its host equals localhost, ignoring case, and its port is
        ''' 1024 or above. For example, port 8080 gives true, but the default HTTP port 80 gives
        ''' false. Nothing gives false; any other string must parse as an absolute URI, or the Uri
        ''' constructor throws.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetWeatherCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw response array from the completed call; element 0 holds the string payload.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws instead of returning when the call failed or was cancelled, so handlers
                ' should check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCitiesByCountryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
    Public Delegate Sub GetWeatherCompletedEventHandler(ByVal sender As Object, ByVal e As GetWeatherCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
    Public Delegate Sub GetCitiesByCountryCompletedEventHandler(ByVal sender As Object, ByVal e As GetCitiesByCountryCompletedEventArgs)

End Namespace
