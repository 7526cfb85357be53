' Provides the same weather client shape as the www namespace, under its own namespace so the
' identically named types do not clash; only the settings entry holding the endpoint differs. Each
' operation has a blocking form built on Invoke and an event-based form built on InvokeAsync,
' whose private callback turns the finished call into a typed event-args object. A flag recording
' how default credentials were set ties the constructor, Url and UseDefaultCredentials together.
Imports System
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace www1

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GlobalWeatherSoap", [Namespace]:="http://www.webserviceX.NET")>  _
    Public Class GlobalWeather
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Private GetWeatherOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Holds the GetCitiesByCountry completion callback, built once on first async use.
        ''' </summary>
        Private GetCitiesByCountryOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Stays false only when default credentials were switched on because the starting URL was
        ''' local. Every other path leaves it true, which stops the Url setter from changing
        ''' credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Reads a different settings entry than the client in the www namespace. Assigning
            ' through Me.Url applies the shadowed setter's credential logic.
            Me.Url = Global.Read_HTML.net.webservicex.My.MySettings.Default.ПОГОДА_net_webservicex_www1_GlobalWeather
            ' A localhost URL on port 1024 or higher turns default credentials on but marks them
            ' as implied. Otherwise the flag is set true, so later URL changes never alter
            ' credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the property assignment above, because that setter forces the flag
                ' to true.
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
                ' All three conditions are needed: the old URL is local, credentials were implied,
                ' and the new URL is not local. Moving from localhost:5000 to a remote host clears
                ' them; moving from localhost:5000 to localhost:6000 does not.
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
                ' Records the caller's choice so the Url setter stops overriding it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event GetWeatherCompleted As GetWeatherCompletedEventHandler

        Public Event GetCitiesByCountryCompleted As GetCitiesByCountryCompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.webserviceX.NET/GetWeather", RequestNamespace:="http://www.webserviceX.NET", ResponseNamespace:="http://www.webserviceX.NET", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWeather(ByVal CityName As String, ByVal CountryName As String) As String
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
            If (Not (Me.GetWeatherCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWeatherCompleted(Me, New GetWeatherCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.webserviceX.NET/GetCitiesByCountry", RequestNamespace:="http://www.webserviceX.NET", ResponseNamespace:="http://www.webserviceX.NET", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCitiesByCountry(ByVal CountryName As String) As String
            ' Sends one argument and casts element 0 of the response to String; transport errors
            ' and SOAP faults propagate out of Invoke.
            Dim results() As Object = Me.Invoke("GetCitiesByCountry", New Object() {CountryName})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetCitiesByCountryAsync(ByVal CountryName As String)
            Me.GetCitiesByCountryAsync(CountryName, Nothing)
        End Sub

        Public Overloads Sub GetCitiesByCountryAsync(ByVal CountryName As String, ByVal userState As Object)
            ' Created only once, so repeated async calls share a single delegate.
            If (Me.GetCitiesByCountryOperationCompleted Is Nothing) Then
                Me.GetCitiesByCountryOperationCompleted = AddressOf Me.OnGetCitiesByCountryOperationCompleted
            End If
            ' userState travels with the call and comes back on the event args. It is also the key
            ' CancelAsync uses.
            Me.InvokeAsync("GetCitiesByCountry", New Object() {CountryName}, Me.GetCitiesByCountryOperationCompleted, userState)
        End Sub

        Private Sub OnGetCitiesByCountryOperationCompleted(ByVal arg As Object)
            ' Skips the cast and the event-args allocation when nobody has subscribed to the
            ' event.
            If (Not (Me.GetCitiesByCountryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCitiesByCountryCompleted(Me, New GetCitiesByCountryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only the host name is compared, so LOCALHOST on port 1024 matches but a numeric
            ' loopback address does not.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCitiesByCountryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the results array from InvokeCompletedEventArgs unchanged until Result is read.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the stored error, or reports cancellation, before any attempt to index
                ' the results array.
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
