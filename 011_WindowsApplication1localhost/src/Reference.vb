' A SOAP client for the remote operation Сумма, which takes two strings and returns a string,
' called either synchronously through Invoke or asynchronously through InvokeAsync. The
' constructor reads the service address from application settings. The Url and
' UseDefaultCredentials properties share a flag recording whether the caller chose the
' credentials. Asynchronous completion flows from the base class into OnСуммаOperationCompleted,
' which wraps the raw results in СуммаCompletedEventArgs and raises СуммаCompleted. Reading Result
' then rethrows any error or cancellation before returning the first result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
Public Class Service1
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Private СуммаOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only while the credential choice was made automatically for a local address; while
    ''' false, moving Url to a non-local address turns default credentials off again.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        Me.Url = Global.WindowsApplication1.localhost.My.MySettings.Default.Windows_client_Web_s_localhost_Service1
        ' For a local address, the current user's default credentials are sent, and the flag stays
        ' false so a later switch to a remote address can undo this automatic choice.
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
            ' The old address is tested before it is replaced. For example, going from localhost
            ' on port 8080 to a remote host clears default credentials, but not if
            ' UseDefaultCredentials was set explicitly or the constructor saw a non-local address.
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
            ' Marking the choice explicit stops the Url setter from overriding it later.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    Public Event СуммаCompleted As СуммаCompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Сумма", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Сумма(ByVal Число1 As String, ByVal Число2 As String) As String
        ' The single element of results is the operation's return value.
        Dim results() As Object = Me.Invoke("Сумма", New Object() {Число1, Число2})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub СуммаAsync(ByVal Число1 As String, ByVal Число2 As String)
        Me.СуммаAsync(Число1, Число2, Nothing)
    End Sub
    
    Public Overloads Sub СуммаAsync(ByVal Число1 As String, ByVal Число2 As String, ByVal userState As Object)
        ' The callback delegate is created on first use and reused for every later asynchronous
        ' call.
        If (Me.СуммаOperationCompleted Is Nothing) Then
            Me.СуммаOperationCompleted = AddressOf Me.OnСуммаOperationCompleted
        End If
        Me.InvokeAsync("Сумма", New Object() {Число1, Число2}, Me.СуммаOperationCompleted, userState)
    End Sub
    
    Private Sub OnСуммаOperationCompleted(ByVal arg As Object)
        ' When nothing is subscribed, no event arguments are built; arg is the
        ' InvokeCompletedEventArgs supplied by the base class.
        If (Not (Me.СуммаCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent СуммаCompleted(Me, New СуммаCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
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
        ' A non-empty string that is not a valid absolute URI makes this constructor throw, so Url
        ' assignment can fail here.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Local means the host is localhost, compared case-insensitively, on port 1024 or higher;
        ' localhost on port 80 therefore counts as not local.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class СуммаCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            ' This throws if the call failed or was cancelled, so results is indexed only after a
            ' successful call.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub СуммаCompletedEventHandler(ByVal sender As Object, ByVal e As СуммаCompletedEventArgs)
