' Wraps a SOAP web service so each of its operations can be called in two ways: synchronously,
' blocking until the response is parsed, or asynchronously, with the outcome delivered through a
' matching Completed event. Every operation follows the same path. A blocking function hands its
' arguments to the inherited Invoke and casts the first result. An Async overload starts
' InvokeAsync with a per-operation callback. A private handler then turns the library's
' InvokeCompletedEventArgs into the operation's own event arguments and raises the event. Besides
' the inherited protocol settings, the only state is one lazily created callback per operation and
' a flag recording whether UseDefaultCredentials was the caller's choice. The constructor reads
' the endpoint address from application settings and switches on default credentials only for a
' localhost address on port 1024 or above; a later Url change can undo that automatic choice.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Client for the binding named DailyInfoSoap. Because it inherits SoapHttpClientProtocol, settings
''' such as Timeout, Proxy and Credentials live in the base class and apply to every operation
''' below. The debugger steps through these members instead of into them, and design tools open the
''' class as code. One instance can serve many calls, but the synchronous functions hold the calling
''' thread until the HTTP exchange finishes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="DailyInfoSoap", [Namespace]:="http://web.cbr.ru/")>  _
Public Class DailyInfo
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each SendOrPostCallback field holds the delegate that its operation's Async overload passes
    ''' to InvokeAsync. It stays Nothing until that operation is first called asynchronously, and
    ''' the same delegate is reused for every later call.
    ''' </summary>
    Private SaldoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' The XML and DataSet variants of an operation keep separate callbacks because each one raises
    ''' a different event.
    ''' </summary>
    Private SaldoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private NewsInfoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private OmodInfoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private XVolXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private MainInfoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AllDataInfoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private NewsInfoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SwapDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SwapDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DepoDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DepoDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    Private OstatDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private OstatDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DragMetDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DragMetDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' These back the GetLatest operations, which take no arguments; like the others, each field is
    ''' filled on first asynchronous use only.
    ''' </summary>
    Private GetLatestDateTimeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetLatestDateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetLatestDateTimeSeldOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetLatestDateSeldOperationCompleted As System.Threading.SendOrPostCallback
    
    Private EnumValutesXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private EnumValutesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetCursDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetCursDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' GetCursOnDateXML and GetSeldCursOnDateXML each have their own field, so their completions
    ''' never share a handler even when both are in flight.
    ''' </summary>
    Private GetCursOnDateXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetSeldCursOnDateXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetSeldCursOnDateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetCursOnDateOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Records whether the current UseDefaultCredentials value counts as a deliberate choice. The
    ''' constructor leaves it False only when it switched default credentials on for a local address
    ''' itself. Any assignment through the UseDefaultCredentials property sets it to True, and from
    ''' then on the Url setter no longer switches default credentials off.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' The address comes from application settings, so pointing the client elsewhere is a
        ' configuration change. Assigning through Me runs the shadowed Url setter below, not the
        ' base one.
        Me.Url = Global.Валюты_Россия.ru.cbr.www.My.MySettings.Default.Валюты_Россия_ru_cbr_www_DailyInfo
        ' Example: host localhost on port 8080 counts as local, because 8080 is at least 1024.
        ' Host localhost with no port does not, because Uri reports the HTTP default port 80.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' This goes through the shadowed property, whose setter also marks the flag True. That
            ' is why the next line must come after it: it resets the flag so the choice is
            ' recorded as automatic.
            Me.UseDefaultCredentials = true
            ' Keeping the flag False lets the Url setter withdraw default credentials if the
            ' address later moves off this machine.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a non-local address, default credentials stay at the base value, and the setting
            ' is treated as already decided, so later Url changes never touch it.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Declared Shadows rather than Overrides, so this logic runs only when the object is used
    ''' through a DailyInfo reference. Code holding it as SoapHttpClientProtocol sets the base Url
    ''' directly and skips the credential reset.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' The reset needs all three tests: the old address was local, default credentials were
            ' set automatically, and the new address is not local. AndAlso short-circuits, so the
            ' new value is parsed as a URI only when the first two hold. In that case, text that
            ' is not an absolute URI raises UriFormatException before the address changes.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so the explicit flag stays False. Going
                ' through Me would record the reset as the caller's own choice.
                MyBase.UseDefaultCredentials = false
            End If
            ' Stored only after the test, because the test reads the previous address from
            ' MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Also Shadows, so only assignments made through a DailyInfo reference update the explicit
    ''' flag.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Every assignment counts as deliberate, even one that repeats the current value, and
            ' from then on Url changes leave the setting alone.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event SaldoXMLCompleted As SaldoXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event SaldoCompleted As SaldoCompletedEventHandler
    
    '''<remarks/>
    Public Event NewsInfoXMLCompleted As NewsInfoXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event OmodInfoXMLCompleted As OmodInfoXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event XVolXMLCompleted As XVolXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event MainInfoXMLCompleted As MainInfoXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event AllDataInfoXMLCompleted As AllDataInfoXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event NewsInfoCompleted As NewsInfoCompletedEventHandler
    
    '''<remarks/>
    Public Event SwapDynamicXMLCompleted As SwapDynamicXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event SwapDynamicCompleted As SwapDynamicCompletedEventHandler
    
    '''<remarks/>
    Public Event DepoDynamicXMLCompleted As DepoDynamicXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event DepoDynamicCompleted As DepoDynamicCompletedEventHandler
    
    '''<remarks/>
    Public Event OstatDynamicXMLCompleted As OstatDynamicXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event OstatDynamicCompleted As OstatDynamicCompletedEventHandler
    
    '''<remarks/>
    Public Event DragMetDynamicXMLCompleted As DragMetDynamicXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event DragMetDynamicCompleted As DragMetDynamicCompletedEventHandler
    
    '''<remarks/>
    Public Event GetLatestDateTimeCompleted As GetLatestDateTimeCompletedEventHandler
    
    '''<remarks/>
    Public Event GetLatestDateCompleted As GetLatestDateCompletedEventHandler
    
    '''<remarks/>
    Public Event GetLatestDateTimeSeldCompleted As GetLatestDateTimeSeldCompletedEventHandler
    
    '''<remarks/>
    Public Event GetLatestDateSeldCompleted As GetLatestDateSeldCompletedEventHandler
    
    '''<remarks/>
    Public Event EnumValutesXMLCompleted As EnumValutesXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event EnumValutesCompleted As EnumValutesCompletedEventHandler
    
    '''<remarks/>
    Public Event GetCursDynamicXMLCompleted As GetCursDynamicXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event GetCursDynamicCompleted As GetCursDynamicCompletedEventHandler
    
    '''<remarks/>
    Public Event GetCursOnDateXMLCompleted As GetCursOnDateXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event GetSeldCursOnDateXMLCompleted As GetSeldCursOnDateXMLCompletedEventHandler
    
    '''<remarks/>
    Public Event GetSeldCursOnDateCompleted As GetSeldCursOnDateCompletedEventHandler
    
    '''<remarks/>
    Public Event GetCursOnDateCompleted As GetCursOnDateCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/SaldoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaldoXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        ' Invoke finds this method's SOAP metadata by the name string, so the string must match
        ' the function's own name. With the wrapped literal style, parameter names become request
        ' element names, so renaming fromDate or ToDate changes what the service receives. The
        ' call blocks, and it throws on a SOAP fault or transport failure.
        Dim results() As Object = Me.Invoke("SaldoXML", New Object() {fromDate, ToDate})
        ' Invoke returns the return value at index 0, followed by any out parameters. None are
        ' declared here, so only that first slot matters. The XmlNode is the response element as
        ' received, left for the caller to navigate.
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaldoXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        ' The short overload passes Nothing as user state, so its completion cannot be told apart
        ' from other such calls by UserState.
        Me.SaldoXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaldoXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        ' The check makes the delegate get created once per instance, on the first asynchronous
        ' SaldoXML call.
        If (Me.SaldoXMLOperationCompleted Is Nothing) Then
            Me.SaldoXMLOperationCompleted = AddressOf Me.OnSaldoXMLOperationCompleted
        End If
        ' InvokeAsync returns at once. The callback runs when the response or an error arrives,
        ' through the synchronization context that was current at this call, such as a form's UI
        ' thread. The userState object comes back unchanged in the event, so callers can match
        ' replies to requests.
        Me.InvokeAsync("SaldoXML", New Object() {fromDate, ToDate}, Me.SaldoXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Callback target for every asynchronous SaldoXML call. It receives the library's
    ''' InvokeCompletedEventArgs typed as Object, which is why the cast inside is needed.
    ''' </summary>
    Private Sub OnSaldoXMLOperationCompleted(ByVal arg As Object)
        ' SaldoXMLCompletedEvent is the hidden delegate field Visual Basic creates for the
        ' SaldoXMLCompleted event. With no handler attached, the outcome, including any error, is
        ' dropped without notice.
        If (Not (Me.SaldoXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' On failure the exception arrives in Error instead of being thrown, and Cancelled and
            ' UserState are passed on as the library reported them.
            RaiseEvent SaldoXMLCompleted(Me, New SaldoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/Saldo", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Saldo(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        ' Same request shape as SaldoXML, but the library deserializes the response into a DataSet
        ' instead of returning raw XML.
        Dim results() As Object = Me.Invoke("Saldo", New Object() {fromDate, ToDate})
        ' A Nothing result passes through CType as Nothing. Any other type in the slot raises
        ' InvalidCastException.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaldoAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.SaldoAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaldoAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        ' Kept apart from the SaldoXML callback, so a DataSet completion raises only
        ' SaldoCompleted.
        If (Me.SaldoOperationCompleted Is Nothing) Then
            Me.SaldoOperationCompleted = AddressOf Me.OnSaldoOperationCompleted
        End If
        ' The two Date values are boxed into the argument array. Date is a value type, so an unset
        ' variable is sent as 1 January of year 1 rather than being left out.
        Me.InvokeAsync("Saldo", New Object() {fromDate, ToDate}, Me.SaldoOperationCompleted, userState)
    End Sub
    
    Private Sub OnSaldoOperationCompleted(ByVal arg As Object)
        ' The check skips building event arguments when nobody listens.
        If (Not (Me.SaldoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaldoCompleted(Me, New SaldoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/NewsInfoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function NewsInfoXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        ' No order check on the range happens here. A fromDate later than ToDate reaches the
        ' service exactly as given.
        Dim results() As Object = Me.Invoke("NewsInfoXML", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub NewsInfoXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        ' Forwards to the three-argument overload with no user state.
        Me.NewsInfoXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub NewsInfoXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.NewsInfoXMLOperationCompleted Is Nothing) Then
            Me.NewsInfoXMLOperationCompleted = AddressOf Me.OnNewsInfoXMLOperationCompleted
        End If
        ' The operation name string must equal the synchronous function's name, because
        ' InvokeAsync reads the same method metadata that Invoke uses.
        Me.InvokeAsync("NewsInfoXML", New Object() {fromDate, ToDate}, Me.NewsInfoXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnNewsInfoXMLOperationCompleted(ByVal arg As Object)
        ' Runs once per completed call, so two overlapping NewsInfoXMLAsync calls raise the event
        ' twice, in whatever order the replies come back.
        If (Not (Me.NewsInfoXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent NewsInfoXMLCompleted(Me, New NewsInfoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/OmodInfoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OmodInfoXML() As System.Xml.XmlNode
        ' New Object(-1) {} is an empty array, an upper bound of -1 meaning zero elements. The
        ' request wrapper therefore carries no child elements.
        Dim results() As Object = Me.Invoke("OmodInfoXML", New Object(-1) {})
        ' The cast is the only processing; the node is handed back unchanged.
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub OmodInfoXMLAsync()
        ' Forwards to the userState overload with Nothing.
        Me.OmodInfoXMLAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub OmodInfoXMLAsync(ByVal userState As Object)
        If (Me.OmodInfoXMLOperationCompleted Is Nothing) Then
            Me.OmodInfoXMLOperationCompleted = AddressOf Me.OnOmodInfoXMLOperationCompleted
        End If
        ' Uses the same empty argument array as the synchronous call, so both paths send an
        ' identical request.
        Me.InvokeAsync("OmodInfoXML", New Object(-1) {}, Me.OmodInfoXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnOmodInfoXMLOperationCompleted(ByVal arg As Object)
        ' No subscriber means the reply is discarded once it arrives.
        If (Not (Me.OmodInfoXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OmodInfoXMLCompleted(Me, New OmodInfoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/XVolXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function XVolXML() As System.Xml.XmlNode
        ' A parameterless operation: the empty array must stay empty, because extra elements would
        ' not match any declared parameter.
        Dim results() As Object = Me.Invoke("XVolXML", New Object(-1) {})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub XVolXMLAsync()
        Me.XVolXMLAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub XVolXMLAsync(ByVal userState As Object)
        If (Me.XVolXMLOperationCompleted Is Nothing) Then
            Me.XVolXMLOperationCompleted = AddressOf Me.OnXVolXMLOperationCompleted
        End If
        ' The call returns before any network work completes, so the caller cannot read a result
        ' here and must wait for XVolXMLCompleted.
        Me.InvokeAsync("XVolXML", New Object(-1) {}, Me.XVolXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnXVolXMLOperationCompleted(ByVal arg As Object)
        ' A handler attached after the reply was received gets nothing for that call, because the
        ' check runs when the callback fires.
        If (Not (Me.XVolXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent XVolXMLCompleted(Me, New XVolXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/MainInfoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function MainInfoXML() As System.Xml.XmlNode
        ' Blocks the calling thread for the whole round trip. On a UI thread, MainInfoXMLAsync
        ' avoids freezing the window.
        Dim results() As Object = Me.Invoke("MainInfoXML", New Object(-1) {})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub MainInfoXMLAsync()
        ' A shorthand for callers that never need to match replies or cancel by user state.
        Me.MainInfoXMLAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub MainInfoXMLAsync(ByVal userState As Object)
        If (Me.MainInfoXMLOperationCompleted Is Nothing) Then
            Me.MainInfoXMLOperationCompleted = AddressOf Me.OnMainInfoXMLOperationCompleted
        End If
        ' The shared callback serves every MainInfoXML request from this instance; only UserState
        ' separates them in the event.
        Me.InvokeAsync("MainInfoXML", New Object(-1) {}, Me.MainInfoXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnMainInfoXMLOperationCompleted(ByVal arg As Object)
        ' Errors from the asynchronous path surface only here, through the event, never as an
        ' exception at the call site.
        If (Not (Me.MainInfoXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent MainInfoXMLCompleted(Me, New MainInfoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/AllDataInfoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AllDataInfoXML() As System.Xml.XmlNode
        ' Sends an empty wrapper, like the other parameterless operations, and expects a single
        ' XML node back.
        Dim results() As Object = Me.Invoke("AllDataInfoXML", New Object(-1) {})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub AllDataInfoXMLAsync()
        Me.AllDataInfoXMLAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AllDataInfoXMLAsync(ByVal userState As Object)
        If (Me.AllDataInfoXMLOperationCompleted Is Nothing) Then
            Me.AllDataInfoXMLOperationCompleted = AddressOf Me.OnAllDataInfoXMLOperationCompleted
        End If
        ' Starting this call does not block on the response, though the request setup still runs
        ' on the calling thread.
        Me.InvokeAsync("AllDataInfoXML", New Object(-1) {}, Me.AllDataInfoXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnAllDataInfoXMLOperationCompleted(ByVal arg As Object)
        ' Checked on every completion rather than once, so handlers can be attached or removed
        ' between calls.
        If (Not (Me.AllDataInfoXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AllDataInfoXMLCompleted(Me, New AllDataInfoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/NewsInfo", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function NewsInfo(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        ' The DataSet counterpart of NewsInfoXML, taking the same two dates under the same element
        ' names.
        Dim results() As Object = Me.Invoke("NewsInfo", New Object() {fromDate, ToDate})
        ' The DataSet arrives fully built, so tables can be read without further parsing.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub NewsInfoAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.NewsInfoAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub NewsInfoAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.NewsInfoOperationCompleted Is Nothing) Then
            Me.NewsInfoOperationCompleted = AddressOf Me.OnNewsInfoOperationCompleted
        End If
        ' Reuses the NewsInfo callback created on the first asynchronous call.
        Me.InvokeAsync("NewsInfo", New Object() {fromDate, ToDate}, Me.NewsInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnNewsInfoOperationCompleted(ByVal arg As Object)
        ' The event-args object is created only here, after a subscriber has been confirmed.
        If (Not (Me.NewsInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent NewsInfoCompleted(Me, New NewsInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/SwapDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SwapDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        ' The dates are sent as XML dateTime values, with their Kind affecting how a time zone is
        ' written.
        Dim results() As Object = Me.Invoke("SwapDynamicXML", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SwapDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.SwapDynamicXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SwapDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        ' As with the other operations, creating the callback once avoids a new delegate on each
        ' call.
        If (Me.SwapDynamicXMLOperationCompleted Is Nothing) Then
            Me.SwapDynamicXMLOperationCompleted = AddressOf Me.OnSwapDynamicXMLOperationCompleted
        End If
        Me.InvokeAsync("SwapDynamicXML", New Object() {fromDate, ToDate}, Me.SwapDynamicXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnSwapDynamicXMLOperationCompleted(ByVal arg As Object)
        ' A cancelled or failed call still comes through this handler; Cancelled and Error tell it
        ' apart from success.
        If (Not (Me.SwapDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SwapDynamicXMLCompleted(Me, New SwapDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/SwapDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SwapDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        ' Returns the DataSet form of SwapDynamic; the XML form above takes identical arguments.
        Dim results() As Object = Me.Invoke("SwapDynamic", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SwapDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.SwapDynamicAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SwapDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.SwapDynamicOperationCompleted Is Nothing) Then
            Me.SwapDynamicOperationCompleted = AddressOf Me.OnSwapDynamicOperationCompleted
        End If
        ' The same two dates go to the service as in the synchronous SwapDynamic, so both paths
        ' build the same request.
        Me.InvokeAsync("SwapDynamic", New Object() {fromDate, ToDate}, Me.SwapDynamicOperationCompleted, userState)
    End Sub
    
    Private Sub OnSwapDynamicOperationCompleted(ByVal arg As Object)
        If (Not (Me.SwapDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SwapDynamicCompleted(Me, New SwapDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/DepoDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DepoDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        ' Throws on failure rather than returning Nothing, so callers need their own exception
        ' handling around synchronous calls.
        Dim results() As Object = Me.Invoke("DepoDynamicXML", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DepoDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        ' Delegates to the overload below; all the setup lives there.
        Me.DepoDynamicXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DepoDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.DepoDynamicXMLOperationCompleted Is Nothing) Then
            Me.DepoDynamicXMLOperationCompleted = AddressOf Me.OnDepoDynamicXMLOperationCompleted
        End If
        ' The argument order must follow the parameter order declared on DepoDynamicXML, because
        ' Invoke and InvokeAsync match values to parameters by position.
        Me.InvokeAsync("DepoDynamicXML", New Object() {fromDate, ToDate}, Me.DepoDynamicXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnDepoDynamicXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.DepoDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DepoDynamicXMLCompleted(Me, New DepoDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/DepoDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DepoDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        ' A DataSet version of DepoDynamicXML; which form to call depends on whether the caller
        ' wants tables or a raw node.
        Dim results() As Object = Me.Invoke("DepoDynamic", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DepoDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.DepoDynamicAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DepoDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.DepoDynamicOperationCompleted Is Nothing) Then
            Me.DepoDynamicOperationCompleted = AddressOf Me.OnDepoDynamicOperationCompleted
        End If
        Me.InvokeAsync("DepoDynamic", New Object() {fromDate, ToDate}, Me.DepoDynamicOperationCompleted, userState)
    End Sub
    
    Private Sub OnDepoDynamicOperationCompleted(ByVal arg As Object)
        ' The test reads the event's hidden delegate field; RaiseEvent alone would also do nothing
        ' without handlers, but this skips the cast and allocation as well.
        If (Not (Me.DepoDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DepoDynamicCompleted(Me, New DepoDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/OstatDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OstatDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        ' Carries fromDate and ToDate, spelled exactly like this, as request element names.
        Dim results() As Object = Me.Invoke("OstatDynamicXML", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub OstatDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.OstatDynamicXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub OstatDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.OstatDynamicXMLOperationCompleted Is Nothing) Then
            Me.OstatDynamicXMLOperationCompleted = AddressOf Me.OnOstatDynamicXMLOperationCompleted
        End If
        ' A second call made before the first completes shares this callback, so give each call
        ' its own userState if replies must be told apart.
        Me.InvokeAsync("OstatDynamicXML", New Object() {fromDate, ToDate}, Me.OstatDynamicXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnOstatDynamicXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.OstatDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OstatDynamicXMLCompleted(Me, New OstatDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/OstatDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OstatDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        ' The synchronous DataSet form of OstatDynamic.
        Dim results() As Object = Me.Invoke("OstatDynamic", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub OstatDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.OstatDynamicAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub OstatDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.OstatDynamicOperationCompleted Is Nothing) Then
            Me.OstatDynamicOperationCompleted = AddressOf Me.OnOstatDynamicOperationCompleted
        End If
        ' Event-based: the outcome shows up as OstatDynamicCompleted, not as a return value.
        Me.InvokeAsync("OstatDynamic", New Object() {fromDate, ToDate}, Me.OstatDynamicOperationCompleted, userState)
    End Sub
    
    Private Sub OnOstatDynamicOperationCompleted(ByVal arg As Object)
        ' A completion with no listener leaves no trace, including a failure.
        If (Not (Me.OstatDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OstatDynamicCompleted(Me, New OstatDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/DragMetDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DragMetDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        ' Blocks until DragMetDynamicXML replies or the base Timeout elapses, in which case it
        ' throws.
        Dim results() As Object = Me.Invoke("DragMetDynamicXML", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DragMetDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.DragMetDynamicXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DragMetDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.DragMetDynamicXMLOperationCompleted Is Nothing) Then
            Me.DragMetDynamicXMLOperationCompleted = AddressOf Me.OnDragMetDynamicXMLOperationCompleted
        End If
        ' The reply is routed to OnDragMetDynamicXMLOperationCompleted through the field created
        ' above.
        Me.InvokeAsync("DragMetDynamicXML", New Object() {fromDate, ToDate}, Me.DragMetDynamicXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnDragMetDynamicXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.DragMetDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DragMetDynamicXMLCompleted(Me, New DragMetDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/DragMetDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DragMetDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        ' DataSet counterpart of DragMetDynamicXML, with the same parameter names on the wire.
        Dim results() As Object = Me.Invoke("DragMetDynamic", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DragMetDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.DragMetDynamicAsync(fromDate, ToDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DragMetDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.DragMetDynamicOperationCompleted Is Nothing) Then
            Me.DragMetDynamicOperationCompleted = AddressOf Me.OnDragMetDynamicOperationCompleted
        End If
        ' Starts the DataSet variant. Its completion raises DragMetDynamicCompleted, not the XML
        ' event.
        Me.InvokeAsync("DragMetDynamic", New Object() {fromDate, ToDate}, Me.DragMetDynamicOperationCompleted, userState)
    End Sub
    
    Private Sub OnDragMetDynamicOperationCompleted(ByVal arg As Object)
        ' The cast on the next line relies on InvokeAsync always passing InvokeCompletedEventArgs
        ' to this callback.
        If (Not (Me.DragMetDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DragMetDynamicCompleted(Me, New DragMetDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetLatestDateTime", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLatestDateTime() As Date
        ' Takes no arguments and returns a Date rather than XML or a DataSet, so the response
        ' value is converted into a Date by the library.
        Dim results() As Object = Me.Invoke("GetLatestDateTime", New Object(-1) {})
        ' CType unboxes the Date held in slot 0.
        Return CType(results(0),Date)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetLatestDateTimeAsync()
        Me.GetLatestDateTimeAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetLatestDateTimeAsync(ByVal userState As Object)
        If (Me.GetLatestDateTimeOperationCompleted Is Nothing) Then
            Me.GetLatestDateTimeOperationCompleted = AddressOf Me.OnGetLatestDateTimeOperationCompleted
        End If
        ' The reply is later raised as GetLatestDateTimeCompleted, with the Date inside the event
        ' arguments.
        Me.InvokeAsync("GetLatestDateTime", New Object(-1) {}, Me.GetLatestDateTimeOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetLatestDateTimeOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetLatestDateTimeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetLatestDateTimeCompleted(Me, New GetLatestDateTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetLatestDate", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLatestDate() As String
        ' Returns the service's answer as text, unchanged; nothing here parses it into a Date. Use
        ' GetLatestDateTime when a Date value is wanted.
        Dim results() As Object = Me.Invoke("GetLatestDate", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetLatestDateAsync()
        Me.GetLatestDateAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetLatestDateAsync(ByVal userState As Object)
        If (Me.GetLatestDateOperationCompleted Is Nothing) Then
            Me.GetLatestDateOperationCompleted = AddressOf Me.OnGetLatestDateOperationCompleted
        End If
        ' The string result travels through GetLatestDateCompleted.
        Me.InvokeAsync("GetLatestDate", New Object(-1) {}, Me.GetLatestDateOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetLatestDateOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetLatestDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetLatestDateCompleted(Me, New GetLatestDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetLatestDateTimeSeld", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLatestDateTimeSeld() As Date
        ' Same shape as GetLatestDateTime, asking the GetLatestDateTimeSeld operation instead.
        Dim results() As Object = Me.Invoke("GetLatestDateTimeSeld", New Object(-1) {})
        Return CType(results(0),Date)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetLatestDateTimeSeldAsync()
        Me.GetLatestDateTimeSeldAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetLatestDateTimeSeldAsync(ByVal userState As Object)
        If (Me.GetLatestDateTimeSeldOperationCompleted Is Nothing) Then
            Me.GetLatestDateTimeSeldOperationCompleted = AddressOf Me.OnGetLatestDateTimeSeldOperationCompleted
        End If
        ' The callback is kept in its own field so its replies never mix with GetLatestDateTime.
        Me.InvokeAsync("GetLatestDateTimeSeld", New Object(-1) {}, Me.GetLatestDateTimeSeldOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetLatestDateTimeSeldOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetLatestDateTimeSeldCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetLatestDateTimeSeldCompleted(Me, New GetLatestDateTimeSeldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetLatestDateSeld", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLatestDateSeld() As String
        ' The text form for GetLatestDateSeld; like GetLatestDate, no parsing happens here.
        Dim results() As Object = Me.Invoke("GetLatestDateSeld", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetLatestDateSeldAsync()
        Me.GetLatestDateSeldAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetLatestDateSeldAsync(ByVal userState As Object)
        If (Me.GetLatestDateSeldOperationCompleted Is Nothing) Then
            Me.GetLatestDateSeldOperationCompleted = AddressOf Me.OnGetLatestDateSeldOperationCompleted
        End If
        ' The empty argument array matches the operation's lack of parameters.
        Me.InvokeAsync("GetLatestDateSeld", New Object(-1) {}, Me.GetLatestDateSeldOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetLatestDateSeldOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetLatestDateSeldCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetLatestDateSeldCompleted(Me, New GetLatestDateSeldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/EnumValutesXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function EnumValutesXML(ByVal Seld As Boolean) As System.Xml.XmlNode
        ' The single Boolean is sent under the element name Seld, so that parameter name must stay
        ' as written.
        Dim results() As Object = Me.Invoke("EnumValutesXML", New Object() {Seld})
        ' The service's response, returned as an XML node.
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub EnumValutesXMLAsync(ByVal Seld As Boolean)
        Me.EnumValutesXMLAsync(Seld, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub EnumValutesXMLAsync(ByVal Seld As Boolean, ByVal userState As Object)
        If (Me.EnumValutesXMLOperationCompleted Is Nothing) Then
            Me.EnumValutesXMLOperationCompleted = AddressOf Me.OnEnumValutesXMLOperationCompleted
        End If
        ' True and False produce separate requests; nothing is cached between calls, so each call
        ' goes to the service.
        Me.InvokeAsync("EnumValutesXML", New Object() {Seld}, Me.EnumValutesXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnEnumValutesXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.EnumValutesXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent EnumValutesXMLCompleted(Me, New EnumValutesXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/EnumValutes", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function EnumValutes(ByVal Seld As Boolean) As System.Data.DataSet
        ' The DataSet form of EnumValutes, taking the same Seld flag.
        Dim results() As Object = Me.Invoke("EnumValutes", New Object() {Seld})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub EnumValutesAsync(ByVal Seld As Boolean)
        Me.EnumValutesAsync(Seld, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub EnumValutesAsync(ByVal Seld As Boolean, ByVal userState As Object)
        If (Me.EnumValutesOperationCompleted Is Nothing) Then
            Me.EnumValutesOperationCompleted = AddressOf Me.OnEnumValutesOperationCompleted
        End If
        ' Completion raises EnumValutesCompleted, kept apart from the XML variant's event.
        Me.InvokeAsync("EnumValutes", New Object() {Seld}, Me.EnumValutesOperationCompleted, userState)
    End Sub
    
    Private Sub OnEnumValutesOperationCompleted(ByVal arg As Object)
        If (Not (Me.EnumValutesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent EnumValutesCompleted(Me, New EnumValutesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetCursDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCursDynamicXML(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String) As System.Xml.XmlNode
        ' This operation spells its first parameter FromDate with a capital F, unlike the others.
        ' Because parameter names become element names, leave each one as written. ValutaCode is
        ' passed through with no check here.
        Dim results() As Object = Me.Invoke("GetCursDynamicXML", New Object() {FromDate, ToDate, ValutaCode})
        ' Only slot 0 is read; the response carries no out parameters.
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetCursDynamicXMLAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String)
        ' Passes Nothing for user state, like the other short overloads.
        Me.GetCursDynamicXMLAsync(FromDate, ToDate, ValutaCode, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetCursDynamicXMLAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String, ByVal userState As Object)
        If (Me.GetCursDynamicXMLOperationCompleted Is Nothing) Then
            Me.GetCursDynamicXMLOperationCompleted = AddressOf Me.OnGetCursDynamicXMLOperationCompleted
        End If
        ' The three values must stay in the declared order FromDate, ToDate, ValutaCode, because
        ' they are matched to parameters by position.
        Me.InvokeAsync("GetCursDynamicXML", New Object() {FromDate, ToDate, ValutaCode}, Me.GetCursDynamicXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetCursDynamicXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCursDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCursDynamicXMLCompleted(Me, New GetCursDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetCursDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCursDynamic(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String) As System.Data.DataSet
        ' Same three inputs as GetCursDynamicXML, with the result as a DataSet.
        Dim results() As Object = Me.Invoke("GetCursDynamic", New Object() {FromDate, ToDate, ValutaCode})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetCursDynamicAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String)
        Me.GetCursDynamicAsync(FromDate, ToDate, ValutaCode, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetCursDynamicAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String, ByVal userState As Object)
        If (Me.GetCursDynamicOperationCompleted Is Nothing) Then
            Me.GetCursDynamicOperationCompleted = AddressOf Me.OnGetCursDynamicOperationCompleted
        End If
        ' The DataSet reply later comes back as GetCursDynamicCompleted.
        Me.InvokeAsync("GetCursDynamic", New Object() {FromDate, ToDate, ValutaCode}, Me.GetCursDynamicOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetCursDynamicOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCursDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCursDynamicCompleted(Me, New GetCursDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetCursOnDateXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCursOnDateXML(ByVal On_date As Date) As System.Xml.XmlNode
        ' A single date argument, sent under the element name On_date.
        Dim results() As Object = Me.Invoke("GetCursOnDateXML", New Object() {On_date})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetCursOnDateXMLAsync(ByVal On_date As Date)
        Me.GetCursOnDateXMLAsync(On_date, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetCursOnDateXMLAsync(ByVal On_date As Date, ByVal userState As Object)
        If (Me.GetCursOnDateXMLOperationCompleted Is Nothing) Then
            Me.GetCursOnDateXMLOperationCompleted = AddressOf Me.OnGetCursOnDateXMLOperationCompleted
        End If
        ' Uses its own callback field, separate from the Seld variant below.
        Me.InvokeAsync("GetCursOnDateXML", New Object() {On_date}, Me.GetCursOnDateXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetCursOnDateXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCursOnDateXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCursOnDateXMLCompleted(Me, New GetCursOnDateXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetSeldCursOnDateXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetSeldCursOnDateXML(ByVal On_date As Date) As System.Xml.XmlNode
        ' Same shape as GetCursOnDateXML, but it calls the GetSeldCursOnDateXML operation.
        Dim results() As Object = Me.Invoke("GetSeldCursOnDateXML", New Object() {On_date})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetSeldCursOnDateXMLAsync(ByVal On_date As Date)
        Me.GetSeldCursOnDateXMLAsync(On_date, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetSeldCursOnDateXMLAsync(ByVal On_date As Date, ByVal userState As Object)
        If (Me.GetSeldCursOnDateXMLOperationCompleted Is Nothing) Then
            Me.GetSeldCursOnDateXMLOperationCompleted = AddressOf Me.OnGetSeldCursOnDateXMLOperationCompleted
        End If
        ' The completion is raised as GetSeldCursOnDateXMLCompleted.
        Me.InvokeAsync("GetSeldCursOnDateXML", New Object() {On_date}, Me.GetSeldCursOnDateXMLOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetSeldCursOnDateXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSeldCursOnDateXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetSeldCursOnDateXMLCompleted(Me, New GetSeldCursOnDateXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetSeldCursOnDate", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetSeldCursOnDate(ByVal On_date As Date) As System.Data.DataSet
        ' The DataSet form of GetSeldCursOnDate.
        Dim results() As Object = Me.Invoke("GetSeldCursOnDate", New Object() {On_date})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetSeldCursOnDateAsync(ByVal On_date As Date)
        Me.GetSeldCursOnDateAsync(On_date, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetSeldCursOnDateAsync(ByVal On_date As Date, ByVal userState As Object)
        If (Me.GetSeldCursOnDateOperationCompleted Is Nothing) Then
            Me.GetSeldCursOnDateOperationCompleted = AddressOf Me.OnGetSeldCursOnDateOperationCompleted
        End If
        ' A reply for this call reaches only subscribers of GetSeldCursOnDateCompleted.
        Me.InvokeAsync("GetSeldCursOnDate", New Object() {On_date}, Me.GetSeldCursOnDateOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetSeldCursOnDateOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSeldCursOnDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetSeldCursOnDateCompleted(Me, New GetSeldCursOnDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetCursOnDate", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCursOnDate(ByVal On_date As Date) As System.Data.DataSet
        ' The DataSet form of GetCursOnDate, taking the same On_date argument as the XML version.
        Dim results() As Object = Me.Invoke("GetCursOnDate", New Object() {On_date})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetCursOnDateAsync(ByVal On_date As Date)
        Me.GetCursOnDateAsync(On_date, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetCursOnDateAsync(ByVal On_date As Date, ByVal userState As Object)
        If (Me.GetCursOnDateOperationCompleted Is Nothing) Then
            Me.GetCursOnDateOperationCompleted = AddressOf Me.OnGetCursOnDateOperationCompleted
        End If
        ' Like every Async overload here, this returns before the reply and reports through its
        ' event.
        Me.InvokeAsync("GetCursOnDate", New Object() {On_date}, Me.GetCursOnDateOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetCursOnDateOperationCompleted(ByVal arg As Object)
        ' This is the last of the per-operation handlers; all follow this same check, cast and
        ' raise sequence.
        If (Not (Me.GetCursOnDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCursOnDateCompleted(Me, New GetCursOnDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Forwards to the base, which finds the pending call by the object passed as userState to
        ' one of the Async overloads. Calls started with the short overloads were given Nothing,
        ' so they cannot be singled out this way.
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A missing address counts as non-local, so the constructor and Url setter treat an unset
        ' Url like a remote one.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' New Uri throws UriFormatException for text that is not an absolute URI, and the
        ' exception reaches the constructor or Url setter that asked.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Both conditions must hold; a high port on any other host, or localhost on a port below
        ' 1024, is not local.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
