Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Client for the DailyInfoSoap binding. Each service operation has a blocking method, two
''' Async overloads, a private completion handler and a public Completed event. The XML variants
''' return the raw response node; the others return a DataSet. Because of DebuggerStepThrough,
''' the debugger steps over these members unless a breakpoint is set inside one.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="DailyInfoSoap", [Namespace]:="http://web.cbr.ru/")>  _
Public Class DailyInfo
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each of these fields caches the completion delegate for one operation. It is created on
    ''' the first Async call for that operation and reused by later ones.
    ''' </summary>
    Private SaldoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Holds the callback for Saldo, the DataSet form. SaldoXML keeps its own field above, so the
    ''' two forms send their completions to different handlers and events.
    ''' </summary>
    Private SaldoOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Assigned only by the three-argument NewsInfoXMLAsync and bound to
    ''' OnNewsInfoXMLOperationCompleted. That handler raises NewsInfoXMLCompleted and never
    ''' NewsInfoCompleted, even though both operations take the same date pair.
    ''' </summary>
    Private NewsInfoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Stays Nothing on an instance that only calls the blocking OmodInfoXML, because only
    ''' OmodInfoXMLAsync assigns it.
    ''' </summary>
    Private OmodInfoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' One delegate serves every XVolXML async call on this instance. What tells the calls apart is
    ''' the userState passed to InvokeAsync, not the delegate.
    ''' </summary>
    Private XVolXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' After the first MainInfoXMLAsync call, every later call reads this field and hands the same
    ''' delegate object to InvokeAsync.
    ''' </summary>
    Private MainInfoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Bound to OnAllDataInfoXMLOperationCompleted with this client as its target, so the callback
    ''' raises this instance's event and no other.
    ''' </summary>
    Private AllDataInfoXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Belongs to NewsInfo, the DataSet form. It is declared apart from
    ''' NewsInfoXMLOperationCompleted, whose handler raises a different event.
    ''' </summary>
    Private NewsInfoOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callback cache for SwapDynamicXML, written only inside SwapDynamicXMLAsync while it is still
    ''' Nothing.
    ''' </summary>
    Private SwapDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callback cache for SwapDynamic. The XML and DataSet forms of this operation never share a
    ''' delegate.
    ''' </summary>
    Private SwapDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Nothing until the first DepoDynamicXMLAsync call, and no member other than that method reads
    ''' it.
    ''' </summary>
    Private DepoDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' DepoDynamic's cache, paired with OnDepoDynamicOperationCompleted.
    ''' </summary>
    Private DepoDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' OstatDynamicXML's cache. Like every field in this group it is never reset, so the first
    ''' delegate lasts as long as the client.
    ''' </summary>
    Private OstatDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' OstatDynamic's cache, used only by the three-argument OstatDynamicAsync.
    ''' </summary>
    Private OstatDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' DragMetDynamicXML's cache, bound to OnDragMetDynamicXMLOperationCompleted.
    ''' </summary>
    Private DragMetDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' DragMetDynamic's cache, bound to OnDragMetDynamicOperationCompleted.
    ''' </summary>
    Private DragMetDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetLatestDateTime, whose result is a Date rather than a node or a DataSet. The delegate
    ''' type is the same whatever the result type.
    ''' </summary>
    Private GetLatestDateTimeOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetLatestDate, which returns a String where GetLatestDateTime returns a Date.
    ''' </summary>
    Private GetLatestDateOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetLatestDateTimeSeld. It is kept apart from GetLatestDateTimeOperationCompleted, so the
    ''' two completions raise different events.
    ''' </summary>
    Private GetLatestDateTimeSeldOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetLatestDateSeld, which returns a String where GetLatestDateTimeSeld returns a Date.
    ''' </summary>
    Private GetLatestDateSeldOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For EnumValutesXML. One delegate serves calls made with Seld True and with Seld False.
    ''' </summary>
    Private EnumValutesXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For EnumValutes, the DataSet form that takes the same Boolean.
    ''' </summary>
    Private EnumValutesOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetCursDynamicXML, which takes three arguments: a date range and ValutaCode.
    ''' </summary>
    Private GetCursDynamicXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetCursDynamic, the DataSet form of the same three-argument call.
    ''' </summary>
    Private GetCursDynamicOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetCursOnDateXML, which takes a single On_date.
    ''' </summary>
    Private GetCursOnDateXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetSeldCursOnDateXML. The fields here are declared in a different order from the methods
    ''' below, and the order has no effect.
    ''' </summary>
    Private GetSeldCursOnDateXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetSeldCursOnDate, the DataSet form of GetSeldCursOnDateXML.
    ''' </summary>
    Private GetSeldCursOnDateOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' For GetCursOnDate, the last of the cached completion delegates.
    ''' </summary>
    Private GetCursOnDateOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the caller has assigned UseDefaultCredentials, or when the constructor found a
    ''' non-local URL. While it is False, the Url setter may clear default credentials.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Points the client at the configured URL and decides who owns the default-credentials
    ''' choice. A localhost URL on port 1024 or above turns default credentials on
    ''' provisionally. Any other URL hands the choice to the caller, so later URL changes leave
    ''' credentials alone.
    ''' </summary>
    Public Sub New()
        ' The base constructor runs first, so when the next line runs the shadowing Url setter,
        ' MyBase.Url still holds the base's starting value.
        MyBase.New
        ' Goes through the shadowing Url setter below, not straight to the base, so the
        ' local-to-remote check also runs here.
        Me.Url = My.MySettings.Default.Валюты_Россия_ru_cbr_www_DailyInfo
        ' Url is read back through the shadowing getter, which returns MyBase.Url, so the test
        ' sees exactly the string just stored. A configured URL with host localhost on port 8080
        ' takes the first branch. Localhost on port 80, any remote host, or a Nothing setting
        ' takes the Else branch and pins the choice.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' This goes through the shadowing UseDefaultCredentials setter, so it also marks
            ' the choice as explicit. The next line undoes that.
            Me.UseDefaultCredentials = true
            ' Must stay after the line above. That assignment goes through the shadowing
            ' setter, which sets the flag to True. Resetting it here keeps the choice
            ' provisional, so a later move to a non-local URL can still turn default
            ' credentials off.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' Treated as already chosen, so switching Url to or from localhost afterwards
            ' never touches UseDefaultCredentials.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that moving away from a local endpoint can drop credentials that
    ''' were turned on only because the endpoint was local.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            ' Reads pass straight through to the base, so only assignment behaves differently from
            ' the base property.
            Return MyBase.Url
        End Get
        Set
            ' MyBase.Url is read before it is overwritten below, so this compares the old
            ' address with the new one. For example, going from host localhost on port 8080 to
            ' a remote host with the flag False clears default credentials. Going from one
            ' remote host to another changes nothing.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so the flag stays False. Going through the
                ' shadowing setter would mark the choice as explicit and block later
                ' adjustments.
                MyBase.UseDefaultCredentials = false
            End If
            ' AndAlso stops at the first False, so value is parsed only when the old URL is local
            ' and the flag is False. In every other case the new string reaches this line
            ' unparsed. If it is not an absolute URI, the next assignment throws
            ' UriFormatException when the check parses it as the old value.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base so that any outside assignment, True or False, pins the choice and
    ''' stops the Url setter from changing it.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            ' Reads pass straight through to the base, and the flag plays no part in reading.
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' Only the constructor ever sets the flag back to False. After any assignment here,
            ' the Url setter's clearing branch can never run again on this instance.
            MyBase.UseDefaultCredentials = value
            ' Marks the choice as explicit even when the new value equals the current one.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' These events fire only for calls started through the matching Async method. The blocking
    ''' methods never raise them.
    ''' </summary>
    Public Event SaldoXMLCompleted As SaldoXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnSaldoOperationCompleted once for each finished SaldoAsync call, with this
    ''' client as sender.
    ''' </summary>
    Public Event SaldoCompleted As SaldoCompletedEventHandler
    
    ''' <summary>
    ''' Raised for NewsInfoXMLAsync completions. The arguments wrap the Results array the base
    ''' produced for that call.
    ''' </summary>
    Public Event NewsInfoXMLCompleted As NewsInfoXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for OmodInfoXMLAsync completions, and the caller's userState comes back unchanged in
    ''' the arguments.
    ''' </summary>
    Public Event OmodInfoXMLCompleted As OmodInfoXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for XVolXMLAsync completions.
    ''' </summary>
    Public Event XVolXMLCompleted As XVolXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for MainInfoXMLAsync completions.
    ''' </summary>
    Public Event MainInfoXMLCompleted As MainInfoXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for AllDataInfoXMLAsync completions.
    ''' </summary>
    Public Event AllDataInfoXMLCompleted As AllDataInfoXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for NewsInfoAsync completions. NewsInfoXMLAsync raises NewsInfoXMLCompleted instead.
    ''' </summary>
    Public Event NewsInfoCompleted As NewsInfoCompletedEventHandler
    
    ''' <summary>
    ''' Raised for SwapDynamicXMLAsync completions.
    ''' </summary>
    Public Event SwapDynamicXMLCompleted As SwapDynamicXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for SwapDynamicAsync completions.
    ''' </summary>
    Public Event SwapDynamicCompleted As SwapDynamicCompletedEventHandler
    
    ''' <summary>
    ''' Raised for DepoDynamicXMLAsync completions.
    ''' </summary>
    Public Event DepoDynamicXMLCompleted As DepoDynamicXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for DepoDynamicAsync completions.
    ''' </summary>
    Public Event DepoDynamicCompleted As DepoDynamicCompletedEventHandler
    
    ''' <summary>
    ''' Raised for OstatDynamicXMLAsync completions.
    ''' </summary>
    Public Event OstatDynamicXMLCompleted As OstatDynamicXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for OstatDynamicAsync completions.
    ''' </summary>
    Public Event OstatDynamicCompleted As OstatDynamicCompletedEventHandler
    
    ''' <summary>
    ''' Raised for DragMetDynamicXMLAsync completions.
    ''' </summary>
    Public Event DragMetDynamicXMLCompleted As DragMetDynamicXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for DragMetDynamicAsync completions.
    ''' </summary>
    Public Event DragMetDynamicCompleted As DragMetDynamicCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetLatestDateTimeAsync completions. The arguments carry the raw Results, not an
    ''' already converted Date.
    ''' </summary>
    Public Event GetLatestDateTimeCompleted As GetLatestDateTimeCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetLatestDateAsync completions.
    ''' </summary>
    Public Event GetLatestDateCompleted As GetLatestDateCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetLatestDateTimeSeldAsync completions.
    ''' </summary>
    Public Event GetLatestDateTimeSeldCompleted As GetLatestDateTimeSeldCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetLatestDateSeldAsync completions.
    ''' </summary>
    Public Event GetLatestDateSeldCompleted As GetLatestDateSeldCompletedEventHandler
    
    ''' <summary>
    ''' Raised for EnumValutesXMLAsync completions, whichever Seld value the call used.
    ''' </summary>
    Public Event EnumValutesXMLCompleted As EnumValutesXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for EnumValutesAsync completions.
    ''' </summary>
    Public Event EnumValutesCompleted As EnumValutesCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetCursDynamicXMLAsync completions.
    ''' </summary>
    Public Event GetCursDynamicXMLCompleted As GetCursDynamicXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetCursDynamicAsync completions.
    ''' </summary>
    Public Event GetCursDynamicCompleted As GetCursDynamicCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetCursOnDateXMLAsync completions.
    ''' </summary>
    Public Event GetCursOnDateXMLCompleted As GetCursOnDateXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetSeldCursOnDateXMLAsync completions.
    ''' </summary>
    Public Event GetSeldCursOnDateXMLCompleted As GetSeldCursOnDateXMLCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetSeldCursOnDateAsync completions.
    ''' </summary>
    Public Event GetSeldCursOnDateCompleted As GetSeldCursOnDateCompletedEventHandler
    
    ''' <summary>
    ''' Raised for GetCursOnDateAsync completions, the last event in the class.
    ''' </summary>
    Public Event GetCursOnDateCompleted As GetCursOnDateCompletedEventHandler
    
    ''' <summary>
    ''' Literal, wrapped style: each parameter is sent as a child element named after the
    ''' parameter. Renaming fromDate or ToDate, even a change of case, changes the request the
    ''' service receives. The action and both namespaces must match the service description.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/SaldoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaldoXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        ' The string must equal this method's own name, because Invoke looks up the attributed
        ' method by that name to build the request. A SOAP fault comes back as SoapException
        ' and a transport failure as WebException. Neither is caught here.
        Dim results() As Object = Me.Invoke("SaldoXML", New Object() {fromDate, ToDate})
        ' Index 0 holds the return value. The cast requires the response to deserialize to an
        ' XmlNode.
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    ''' <summary>
    ''' A shorter overload that forwards to the three-argument form below, where the delegate setup
    ''' and the call happen.
    ''' </summary>
    Public Overloads Sub SaldoXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        ' Passes Nothing as the state, so the one-outstanding-call limit for a Nothing state
        ' applies to every call made through this overload.
        Me.SaldoXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState identifies this call in the completion event and in CancelAsync. Only one call
    ''' started with a Nothing state may be outstanding on this instance at a time. Overlapping
    ''' calls need distinct state objects.
    ''' </summary>
    Public Overloads Sub SaldoXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        ' The check and the assignment are not synchronized. Two threads making the first call
        ' together may each create a delegate, but both point to the same handler.
        If (Me.SaldoXMLOperationCompleted Is Nothing) Then
            ' AddressOf on an instance method makes this client the delegate's target, so a
            ' completion can only raise this instance's events.
            Me.SaldoXMLOperationCompleted = AddressOf Me.OnSaldoXMLOperationCompleted
        End If
        ' Returns at once. The result arrives later through OnSaldoXMLOperationCompleted.
        Me.InvokeAsync("SaldoXML", New Object() {fromDate, ToDate}, Me.SaldoXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs through the SynchronizationContext captured when the Async call started, so
    ''' handlers run on that context, for example a UI thread. With no subscribers the result is
    ''' dropped.
    ''' </summary>
    Private Sub OnSaldoXMLOperationCompleted(ByVal arg As Object)
        ' SaldoXMLCompletedEvent is the backing field Visual Basic declares for the
        ' SaldoXMLCompleted event. Nothing means no handler is attached.
        If (Not (Me.SaldoXMLCompletedEvent) Is Nothing) Then
            ' Results, Error, Cancelled and UserState are passed on unchanged. Error holds the
            ' failure when the call did not succeed, and Cancelled is True after CancelAsync
            ' with the same state.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A new arguments object is built for each completion, so handlers of separate calls
            ' never share one instance. Sender is always this client.
            RaiseEvent SaldoXMLCompleted(Me, New SaldoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Uses the same namespaces and wrapped literal style as SaldoXML. The declared DataSet return
    ''' type is what the response is read into, instead of a raw node.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/Saldo", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Saldo(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        ' Both Date values are serialized as full date-and-time values, so any time-of-day
        ' part set on them is sent as well.
        Dim results() As Object = Me.Invoke("Saldo", New Object() {fromDate, ToDate})
        ' The DataSet form of SaldoXML. It takes the same arguments but is a separate service
        ' operation with its own action.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' Forwards to the three-argument SaldoAsync with Nothing as the state.
    ''' </summary>
    Public Overloads Sub SaldoAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.SaldoAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Creates the Saldo callback on first use, then starts the call. It returns before any
    ''' response has arrived.
    ''' </summary>
    Public Overloads Sub SaldoAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.SaldoOperationCompleted Is Nothing) Then
            Me.SaldoOperationCompleted = AddressOf Me.OnSaldoOperationCompleted
        End If
        ' The argument array matches the blocking Saldo element for element: fromDate, then
        ' ToDate.
        Me.InvokeAsync("Saldo", New Object() {fromDate, ToDate}, Me.SaldoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when a call started by SaldoAsync finishes. It unpacks the base's completion arguments
    ''' and re-raises them as SaldoCompleted.
    ''' </summary>
    Private Sub OnSaldoOperationCompleted(ByVal arg As Object)
        ' Reads the event's backing field once. With no handler attached, both the cast and the
        ' new arguments object are skipped.
        If (Not (Me.SaldoCompletedEvent) Is Nothing) Then
            ' The cast needs arg to be an InvokeCompletedEventArgs, which is what the base passes
            ' to a callback given to InvokeAsync.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaldoCompleted(Me, New SaldoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same fromDate and ToDate pair as SaldoXML and also returns the response node
    ''' without converting it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/NewsInfoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function NewsInfoXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        ' Nothing here checks that fromDate comes before ToDate. The service receives the
        ' range exactly as given.
        Dim results() As Object = Me.Invoke("NewsInfoXML", New Object() {fromDate, ToDate})
        ' For a reference type, CType turns a Nothing result into Nothing instead of throwing, so
        ' a caller should test the node before walking it.
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    ''' <summary>
    ''' Forwards with Nothing as the state, so it follows the same one-outstanding-call rule as the
    ''' other Nothing-state overloads.
    ''' </summary>
    Public Overloads Sub NewsInfoXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.NewsInfoXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts NewsInfoXML without blocking, and the caller regains control once InvokeAsync
    ''' returns.
    ''' </summary>
    Public Overloads Sub NewsInfoXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.NewsInfoXMLOperationCompleted Is Nothing) Then
            Me.NewsInfoXMLOperationCompleted = AddressOf Me.OnNewsInfoXMLOperationCompleted
        End If
        Me.InvokeAsync("NewsInfoXML", New Object() {fromDate, ToDate}, Me.NewsInfoXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises NewsInfoXML completions as NewsInfoXMLCompleted, passing on Results, Error,
    ''' Cancelled and UserState.
    ''' </summary>
    Private Sub OnNewsInfoXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.NewsInfoXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent NewsInfoXMLCompleted(Me, New NewsInfoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The first operation here with no parameters. The wrapped request element has no children,
    ''' and the response comes back as a raw node.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/OmodInfoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OmodInfoXML() As System.Xml.XmlNode
        ' New Object(-1) {} is a zero-length array, because the operation takes no arguments.
        Dim results() As Object = Me.Invoke("OmodInfoXML", New Object(-1) {})
        ' Index 0 is still the return value when there are no arguments, and the cast works the
        ' same way as in the date-range methods.
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    ''' <summary>
    ''' Parameterless overload that passes Nothing as the state.
    ''' </summary>
    Public Overloads Sub OmodInfoXMLAsync()
        Me.OmodInfoXMLAsync(Nothing)
    End Sub
    
    Public Overloads Sub OmodInfoXMLAsync(ByVal userState As Object)
        If (Me.OmodInfoXMLOperationCompleted Is Nothing) Then
            Me.OmodInfoXMLOperationCompleted = AddressOf Me.OnOmodInfoXMLOperationCompleted
        End If
        ' Uses the same empty argument array. With no arguments, userState is the only thing
        ' that tells overlapping calls apart.
        Me.InvokeAsync("OmodInfoXML", New Object(-1) {}, Me.OmodInfoXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Unpacks OmodInfoXML completions and raises OmodInfoXMLCompleted only when a handler is
    ''' attached.
    ''' </summary>
    Private Sub OnOmodInfoXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.OmodInfoXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OmodInfoXMLCompleted(Me, New OmodInfoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no parameters, like OmodInfoXML, and differs from it only in action and name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/XVolXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function XVolXML() As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("XVolXML", New Object(-1) {})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    ''' <summary>
    ''' Forwards to the userState overload with Nothing.
    ''' </summary>
    Public Overloads Sub XVolXMLAsync()
        Me.XVolXMLAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the XVolXML callback on first use, then starts the call with an empty argument array.
    ''' </summary>
    Public Overloads Sub XVolXMLAsync(ByVal userState As Object)
        If (Me.XVolXMLOperationCompleted Is Nothing) Then
            Me.XVolXMLOperationCompleted = AddressOf Me.OnXVolXMLOperationCompleted
        End If
        Me.InvokeAsync("XVolXML", New Object(-1) {}, Me.XVolXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises XVolXML completions as XVolXMLCompleted.
    ''' </summary>
    Private Sub OnXVolXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.XVolXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent XVolXMLCompleted(Me, New XVolXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Another operation with no parameters that returns the response node unconverted.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/MainInfoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function MainInfoXML() As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("MainInfoXML", New Object(-1) {})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    ''' <summary>
    ''' Forwards to the userState overload with Nothing.
    ''' </summary>
    Public Overloads Sub MainInfoXMLAsync()
        Me.MainInfoXMLAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the MainInfoXML callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub MainInfoXMLAsync(ByVal userState As Object)
        If (Me.MainInfoXMLOperationCompleted Is Nothing) Then
            Me.MainInfoXMLOperationCompleted = AddressOf Me.OnMainInfoXMLOperationCompleted
        End If
        Me.InvokeAsync("MainInfoXML", New Object(-1) {}, Me.MainInfoXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises MainInfoXML completions as MainInfoXMLCompleted.
    ''' </summary>
    Private Sub OnMainInfoXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.MainInfoXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent MainInfoXMLCompleted(Me, New MainInfoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no parameters and returns a raw node, like MainInfoXML, under its own action.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/AllDataInfoXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AllDataInfoXML() As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("AllDataInfoXML", New Object(-1) {})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    ''' <summary>
    ''' Forwards to the userState overload with Nothing.
    ''' </summary>
    Public Overloads Sub AllDataInfoXMLAsync()
        Me.AllDataInfoXMLAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the AllDataInfoXML callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub AllDataInfoXMLAsync(ByVal userState As Object)
        If (Me.AllDataInfoXMLOperationCompleted Is Nothing) Then
            Me.AllDataInfoXMLOperationCompleted = AddressOf Me.OnAllDataInfoXMLOperationCompleted
        End If
        Me.InvokeAsync("AllDataInfoXML", New Object(-1) {}, Me.AllDataInfoXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises AllDataInfoXML completions as AllDataInfoXMLCompleted.
    ''' </summary>
    Private Sub OnAllDataInfoXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.AllDataInfoXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AllDataInfoXMLCompleted(Me, New AllDataInfoXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet form of NewsInfoXML, with the same date pair. It has its own action, callback
    ''' field and event.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/NewsInfo", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function NewsInfo(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        ' The two dates go in the same order as in NewsInfoXML, so the request elements line up
        ' the same way.
        Dim results() As Object = Me.Invoke("NewsInfo", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub NewsInfoAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.NewsInfoAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the NewsInfo callback on first use and starts the call with fromDate and ToDate.
    ''' </summary>
    Public Overloads Sub NewsInfoAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.NewsInfoOperationCompleted Is Nothing) Then
            Me.NewsInfoOperationCompleted = AddressOf Me.OnNewsInfoOperationCompleted
        End If
        Me.InvokeAsync("NewsInfo", New Object() {fromDate, ToDate}, Me.NewsInfoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises NewsInfo completions as NewsInfoCompleted.
    ''' </summary>
    Private Sub OnNewsInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.NewsInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent NewsInfoCompleted(Me, New NewsInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A date-range operation that returns a raw node. Its DataSet twin SwapDynamic follows and
    ''' keeps its own callback and event.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/SwapDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SwapDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("SwapDynamicXML", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    Public Overloads Sub SwapDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.SwapDynamicXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the SwapDynamicXML callback on first use and sends fromDate and ToDate in parameter
    ''' order.
    ''' </summary>
    Public Overloads Sub SwapDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.SwapDynamicXMLOperationCompleted Is Nothing) Then
            Me.SwapDynamicXMLOperationCompleted = AddressOf Me.OnSwapDynamicXMLOperationCompleted
        End If
        Me.InvokeAsync("SwapDynamicXML", New Object() {fromDate, ToDate}, Me.SwapDynamicXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises SwapDynamicXML completions as SwapDynamicXMLCompleted.
    ''' </summary>
    Private Sub OnSwapDynamicXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.SwapDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SwapDynamicXMLCompleted(Me, New SwapDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet form of SwapDynamicXML, taking the same two dates.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/SwapDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SwapDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("SwapDynamic", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub SwapDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.SwapDynamicAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the SwapDynamic callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub SwapDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.SwapDynamicOperationCompleted Is Nothing) Then
            Me.SwapDynamicOperationCompleted = AddressOf Me.OnSwapDynamicOperationCompleted
        End If
        Me.InvokeAsync("SwapDynamic", New Object() {fromDate, ToDate}, Me.SwapDynamicOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises SwapDynamic completions as SwapDynamicCompleted.
    ''' </summary>
    Private Sub OnSwapDynamicOperationCompleted(ByVal arg As Object)
        If (Not (Me.SwapDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SwapDynamicCompleted(Me, New SwapDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A date-range operation that returns a raw node. Its DataSet twin DepoDynamic follows.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/DepoDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DepoDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("DepoDynamicXML", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    Public Overloads Sub DepoDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.DepoDynamicXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the DepoDynamicXML callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub DepoDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.DepoDynamicXMLOperationCompleted Is Nothing) Then
            Me.DepoDynamicXMLOperationCompleted = AddressOf Me.OnDepoDynamicXMLOperationCompleted
        End If
        Me.InvokeAsync("DepoDynamicXML", New Object() {fromDate, ToDate}, Me.DepoDynamicXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises DepoDynamicXML completions as DepoDynamicXMLCompleted.
    ''' </summary>
    Private Sub OnDepoDynamicXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.DepoDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DepoDynamicXMLCompleted(Me, New DepoDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet form of DepoDynamicXML, taking the same two dates.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/DepoDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DepoDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("DepoDynamic", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub DepoDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.DepoDynamicAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the DepoDynamic callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub DepoDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.DepoDynamicOperationCompleted Is Nothing) Then
            Me.DepoDynamicOperationCompleted = AddressOf Me.OnDepoDynamicOperationCompleted
        End If
        Me.InvokeAsync("DepoDynamic", New Object() {fromDate, ToDate}, Me.DepoDynamicOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises DepoDynamic completions as DepoDynamicCompleted.
    ''' </summary>
    Private Sub OnDepoDynamicOperationCompleted(ByVal arg As Object)
        If (Not (Me.DepoDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DepoDynamicCompleted(Me, New DepoDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A date-range operation that returns a raw node. Its DataSet twin OstatDynamic follows.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/OstatDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OstatDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("OstatDynamicXML", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    Public Overloads Sub OstatDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.OstatDynamicXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the OstatDynamicXML callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub OstatDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.OstatDynamicXMLOperationCompleted Is Nothing) Then
            Me.OstatDynamicXMLOperationCompleted = AddressOf Me.OnOstatDynamicXMLOperationCompleted
        End If
        Me.InvokeAsync("OstatDynamicXML", New Object() {fromDate, ToDate}, Me.OstatDynamicXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises OstatDynamicXML completions as OstatDynamicXMLCompleted.
    ''' </summary>
    Private Sub OnOstatDynamicXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.OstatDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OstatDynamicXMLCompleted(Me, New OstatDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet form of OstatDynamicXML, taking the same two dates.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/OstatDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OstatDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("OstatDynamic", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub OstatDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.OstatDynamicAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the OstatDynamic callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub OstatDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.OstatDynamicOperationCompleted Is Nothing) Then
            Me.OstatDynamicOperationCompleted = AddressOf Me.OnOstatDynamicOperationCompleted
        End If
        Me.InvokeAsync("OstatDynamic", New Object() {fromDate, ToDate}, Me.OstatDynamicOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises OstatDynamic completions as OstatDynamicCompleted.
    ''' </summary>
    Private Sub OnOstatDynamicOperationCompleted(ByVal arg As Object)
        If (Not (Me.OstatDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OstatDynamicCompleted(Me, New OstatDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A date-range operation that returns a raw node. Its DataSet twin DragMetDynamic follows.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/DragMetDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DragMetDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("DragMetDynamicXML", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    Public Overloads Sub DragMetDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.DragMetDynamicXMLAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the DragMetDynamicXML callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub DragMetDynamicXMLAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.DragMetDynamicXMLOperationCompleted Is Nothing) Then
            Me.DragMetDynamicXMLOperationCompleted = AddressOf Me.OnDragMetDynamicXMLOperationCompleted
        End If
        Me.InvokeAsync("DragMetDynamicXML", New Object() {fromDate, ToDate}, Me.DragMetDynamicXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises DragMetDynamicXML completions as DragMetDynamicXMLCompleted.
    ''' </summary>
    Private Sub OnDragMetDynamicXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.DragMetDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DragMetDynamicXMLCompleted(Me, New DragMetDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet form of DragMetDynamicXML, taking the same two dates.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/DragMetDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DragMetDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("DragMetDynamic", New Object() {fromDate, ToDate})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub DragMetDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date)
        Me.DragMetDynamicAsync(fromDate, ToDate, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the DragMetDynamic callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub DragMetDynamicAsync(ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
        If (Me.DragMetDynamicOperationCompleted Is Nothing) Then
            Me.DragMetDynamicOperationCompleted = AddressOf Me.OnDragMetDynamicOperationCompleted
        End If
        Me.InvokeAsync("DragMetDynamic", New Object() {fromDate, ToDate}, Me.DragMetDynamicOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises DragMetDynamic completions as DragMetDynamicCompleted.
    ''' </summary>
    Private Sub OnDragMetDynamicOperationCompleted(ByVal arg As Object)
        If (Not (Me.DragMetDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DragMetDynamicCompleted(Me, New DragMetDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no parameters and declares a Date return. GetLatestDate below declares String and
    ''' leaves any conversion to the caller.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetLatestDateTime", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLatestDateTime() As Date
        ' results(0) is unboxed to Date, so the response must carry a date-time value for this
        ' cast to succeed.
        Dim results() As Object = Me.Invoke("GetLatestDateTime", New Object(-1) {})
        Return CType(results(0),Date)
    End Function
    
    ''' <summary>
    ''' Forwards to the userState overload with Nothing.
    ''' </summary>
    Public Overloads Sub GetLatestDateTimeAsync()
        Me.GetLatestDateTimeAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the GetLatestDateTime callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub GetLatestDateTimeAsync(ByVal userState As Object)
        If (Me.GetLatestDateTimeOperationCompleted Is Nothing) Then
            Me.GetLatestDateTimeOperationCompleted = AddressOf Me.OnGetLatestDateTimeOperationCompleted
        End If
        Me.InvokeAsync("GetLatestDateTime", New Object(-1) {}, Me.GetLatestDateTimeOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetLatestDateTime completions. Any conversion to Date happens in the arguments
    ''' type, not here.
    ''' </summary>
    Private Sub OnGetLatestDateTimeOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetLatestDateTimeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetLatestDateTimeCompleted(Me, New GetLatestDateTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no parameters. The declared String return type is what the response element is read
    ''' as.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetLatestDate", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLatestDate() As String
        ' The string is returned exactly as the service sends it. No parsing or conversion
        ' happens here.
        Dim results() As Object = Me.Invoke("GetLatestDate", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetLatestDateAsync()
        Me.GetLatestDateAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the GetLatestDate callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub GetLatestDateAsync(ByVal userState As Object)
        If (Me.GetLatestDateOperationCompleted Is Nothing) Then
            Me.GetLatestDateOperationCompleted = AddressOf Me.OnGetLatestDateOperationCompleted
        End If
        Me.InvokeAsync("GetLatestDate", New Object(-1) {}, Me.GetLatestDateOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetLatestDate completions as GetLatestDateCompleted.
    ''' </summary>
    Private Sub OnGetLatestDateOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetLatestDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetLatestDateCompleted(Me, New GetLatestDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no parameters and returns Date, under the Seld action rather than the
    ''' GetLatestDateTime action.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetLatestDateTimeSeld", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLatestDateTimeSeld() As Date
        ' Same shape as GetLatestDateTime, for the Seld operation. The result is unboxed to
        ' Date in the same way.
        Dim results() As Object = Me.Invoke("GetLatestDateTimeSeld", New Object(-1) {})
        Return CType(results(0),Date)
    End Function
    
    Public Overloads Sub GetLatestDateTimeSeldAsync()
        Me.GetLatestDateTimeSeldAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the GetLatestDateTimeSeld callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub GetLatestDateTimeSeldAsync(ByVal userState As Object)
        If (Me.GetLatestDateTimeSeldOperationCompleted Is Nothing) Then
            Me.GetLatestDateTimeSeldOperationCompleted = AddressOf Me.OnGetLatestDateTimeSeldOperationCompleted
        End If
        Me.InvokeAsync("GetLatestDateTimeSeld", New Object(-1) {}, Me.GetLatestDateTimeSeldOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetLatestDateTimeSeld completions as GetLatestDateTimeSeldCompleted.
    ''' </summary>
    Private Sub OnGetLatestDateTimeSeldOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetLatestDateTimeSeldCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetLatestDateTimeSeldCompleted(Me, New GetLatestDateTimeSeldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no parameters and returns a String, like GetLatestDate but under its own action.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetLatestDateSeld", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLatestDateSeld() As String
        Dim results() As Object = Me.Invoke("GetLatestDateSeld", New Object(-1) {})
        ' Returns the String as received, with no parsing, in the same way as GetLatestDate.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetLatestDateSeldAsync()
        Me.GetLatestDateSeldAsync(Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the GetLatestDateSeld callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub GetLatestDateSeldAsync(ByVal userState As Object)
        If (Me.GetLatestDateSeldOperationCompleted Is Nothing) Then
            Me.GetLatestDateSeldOperationCompleted = AddressOf Me.OnGetLatestDateSeldOperationCompleted
        End If
        Me.InvokeAsync("GetLatestDateSeld", New Object(-1) {}, Me.GetLatestDateSeldOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetLatestDateSeld completions as GetLatestDateSeldCompleted.
    ''' </summary>
    Private Sub OnGetLatestDateSeldOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetLatestDateSeldCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetLatestDateSeldCompleted(Me, New GetLatestDateSeldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Seld is written as the XML boolean text true or false, so the two values send two different
    ''' requests to the same action.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/EnumValutesXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function EnumValutesXML(ByVal Seld As Boolean) As System.Xml.XmlNode
        ' Seld goes out as an element named Seld, so the parameter must keep that exact
        ' spelling.
        Dim results() As Object = Me.Invoke("EnumValutesXML", New Object() {Seld})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    ''' <summary>
    ''' Forwards Seld unchanged, with Nothing as the state.
    ''' </summary>
    Public Overloads Sub EnumValutesXMLAsync(ByVal Seld As Boolean)
        Me.EnumValutesXMLAsync(Seld, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the EnumValutesXML callback on first use, then sends the single-element array holding
    ''' Seld.
    ''' </summary>
    Public Overloads Sub EnumValutesXMLAsync(ByVal Seld As Boolean, ByVal userState As Object)
        If (Me.EnumValutesXMLOperationCompleted Is Nothing) Then
            Me.EnumValutesXMLOperationCompleted = AddressOf Me.OnEnumValutesXMLOperationCompleted
        End If
        Me.InvokeAsync("EnumValutesXML", New Object() {Seld}, Me.EnumValutesXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises EnumValutesXML completions as EnumValutesXMLCompleted.
    ''' </summary>
    Private Sub OnEnumValutesXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.EnumValutesXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent EnumValutesXMLCompleted(Me, New EnumValutesXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet form of EnumValutesXML, taking the same Boolean Seld.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/EnumValutes", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function EnumValutes(ByVal Seld As Boolean) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("EnumValutes", New Object() {Seld})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub EnumValutesAsync(ByVal Seld As Boolean)
        Me.EnumValutesAsync(Seld, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the EnumValutes callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub EnumValutesAsync(ByVal Seld As Boolean, ByVal userState As Object)
        If (Me.EnumValutesOperationCompleted Is Nothing) Then
            Me.EnumValutesOperationCompleted = AddressOf Me.OnEnumValutesOperationCompleted
        End If
        Me.InvokeAsync("EnumValutes", New Object() {Seld}, Me.EnumValutesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises EnumValutes completions as EnumValutesCompleted.
    ''' </summary>
    Private Sub OnEnumValutesOperationCompleted(ByVal arg As Object)
        If (Not (Me.EnumValutesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent EnumValutesCompleted(Me, New EnumValutesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The first parameter here is FromDate with a capital F, unlike fromDate in the other range
    ''' operations. Element names follow parameter names, so the two spellings must not be unified.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetCursDynamicXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCursDynamicXML(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String) As System.Xml.XmlNode
        ' The array order must follow the method's parameter order: FromDate, ToDate,
        ' ValutaCode. Invoke pairs the values by position. ValutaCode is passed as given, with
        ' no check for Nothing or format.
        Dim results() As Object = Me.Invoke("GetCursDynamicXML", New Object() {FromDate, ToDate, ValutaCode})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    ''' <summary>
    ''' Forwards all three arguments unchanged, with Nothing as the state.
    ''' </summary>
    Public Overloads Sub GetCursDynamicXMLAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String)
        Me.GetCursDynamicXMLAsync(FromDate, ToDate, ValutaCode, Nothing)
    End Sub
    
    Public Overloads Sub GetCursDynamicXMLAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String, ByVal userState As Object)
        If (Me.GetCursDynamicXMLOperationCompleted Is Nothing) Then
            Me.GetCursDynamicXMLOperationCompleted = AddressOf Me.OnGetCursDynamicXMLOperationCompleted
        End If
        ' Keeps the same order as the blocking call. Changing one array without the other
        ' would send mismatched elements.
        Me.InvokeAsync("GetCursDynamicXML", New Object() {FromDate, ToDate, ValutaCode}, Me.GetCursDynamicXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetCursDynamicXML completions as GetCursDynamicXMLCompleted.
    ''' </summary>
    Private Sub OnGetCursDynamicXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCursDynamicXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCursDynamicXMLCompleted(Me, New GetCursDynamicXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet form of GetCursDynamicXML. It keeps the capital-F FromDate for the same naming
    ''' reason.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetCursDynamic", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCursDynamic(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String) As System.Data.DataSet
        ' Uses the same three-element order as GetCursDynamicXML: FromDate, ToDate, ValutaCode.
        Dim results() As Object = Me.Invoke("GetCursDynamic", New Object() {FromDate, ToDate, ValutaCode})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub GetCursDynamicAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String)
        Me.GetCursDynamicAsync(FromDate, ToDate, ValutaCode, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the GetCursDynamic callback on first use and starts the call with the three arguments
    ''' in parameter order.
    ''' </summary>
    Public Overloads Sub GetCursDynamicAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String, ByVal userState As Object)
        If (Me.GetCursDynamicOperationCompleted Is Nothing) Then
            Me.GetCursDynamicOperationCompleted = AddressOf Me.OnGetCursDynamicOperationCompleted
        End If
        Me.InvokeAsync("GetCursDynamic", New Object() {FromDate, ToDate, ValutaCode}, Me.GetCursDynamicOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetCursDynamic completions as GetCursDynamicCompleted.
    ''' </summary>
    Private Sub OnGetCursDynamicOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCursDynamicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCursDynamicCompleted(Me, New GetCursDynamicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes a single Date. The whole value, time of day included, goes out under the On_date
    ''' element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetCursOnDateXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCursOnDateXML(ByVal On_date As Date) As System.Xml.XmlNode
        ' On_date keeps its underscore because the element name sent to the service comes from
        ' it.
        Dim results() As Object = Me.Invoke("GetCursOnDateXML", New Object() {On_date})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    Public Overloads Sub GetCursOnDateXMLAsync(ByVal On_date As Date)
        Me.GetCursOnDateXMLAsync(On_date, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the GetCursOnDateXML callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub GetCursOnDateXMLAsync(ByVal On_date As Date, ByVal userState As Object)
        If (Me.GetCursOnDateXMLOperationCompleted Is Nothing) Then
            Me.GetCursOnDateXMLOperationCompleted = AddressOf Me.OnGetCursOnDateXMLOperationCompleted
        End If
        Me.InvokeAsync("GetCursOnDateXML", New Object() {On_date}, Me.GetCursOnDateXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetCursOnDateXML completions as GetCursOnDateXMLCompleted.
    ''' </summary>
    Private Sub OnGetCursOnDateXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCursOnDateXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCursOnDateXMLCompleted(Me, New GetCursOnDateXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same single On_date as GetCursOnDateXML but uses a different action, so the two
    ''' calls reach different service operations.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetSeldCursOnDateXML", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetSeldCursOnDateXML(ByVal On_date As Date) As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("GetSeldCursOnDateXML", New Object() {On_date})
        Return CType(results(0),System.Xml.XmlNode)
    End Function
    
    Public Overloads Sub GetSeldCursOnDateXMLAsync(ByVal On_date As Date)
        Me.GetSeldCursOnDateXMLAsync(On_date, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the GetSeldCursOnDateXML callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub GetSeldCursOnDateXMLAsync(ByVal On_date As Date, ByVal userState As Object)
        If (Me.GetSeldCursOnDateXMLOperationCompleted Is Nothing) Then
            Me.GetSeldCursOnDateXMLOperationCompleted = AddressOf Me.OnGetSeldCursOnDateXMLOperationCompleted
        End If
        Me.InvokeAsync("GetSeldCursOnDateXML", New Object() {On_date}, Me.GetSeldCursOnDateXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetSeldCursOnDateXML completions as GetSeldCursOnDateXMLCompleted.
    ''' </summary>
    Private Sub OnGetSeldCursOnDateXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSeldCursOnDateXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetSeldCursOnDateXMLCompleted(Me, New GetSeldCursOnDateXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet form of GetSeldCursOnDateXML.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetSeldCursOnDate", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetSeldCursOnDate(ByVal On_date As Date) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetSeldCursOnDate", New Object() {On_date})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub GetSeldCursOnDateAsync(ByVal On_date As Date)
        Me.GetSeldCursOnDateAsync(On_date, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the GetSeldCursOnDate callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub GetSeldCursOnDateAsync(ByVal On_date As Date, ByVal userState As Object)
        If (Me.GetSeldCursOnDateOperationCompleted Is Nothing) Then
            Me.GetSeldCursOnDateOperationCompleted = AddressOf Me.OnGetSeldCursOnDateOperationCompleted
        End If
        Me.InvokeAsync("GetSeldCursOnDate", New Object() {On_date}, Me.GetSeldCursOnDateOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetSeldCursOnDate completions as GetSeldCursOnDateCompleted.
    ''' </summary>
    Private Sub OnGetSeldCursOnDateOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSeldCursOnDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetSeldCursOnDateCompleted(Me, New GetSeldCursOnDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The DataSet form of GetCursOnDateXML, under its own action.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.cbr.ru/GetCursOnDate", RequestNamespace:="http://web.cbr.ru/", ResponseNamespace:="http://web.cbr.ru/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCursOnDate(ByVal On_date As Date) As System.Data.DataSet
        ' The DataSet form of GetCursOnDateXML. The same On_date naming rule applies.
        Dim results() As Object = Me.Invoke("GetCursOnDate", New Object() {On_date})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub GetCursOnDateAsync(ByVal On_date As Date)
        Me.GetCursOnDateAsync(On_date, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the GetCursOnDate callback on first use and starts the call.
    ''' </summary>
    Public Overloads Sub GetCursOnDateAsync(ByVal On_date As Date, ByVal userState As Object)
        If (Me.GetCursOnDateOperationCompleted Is Nothing) Then
            Me.GetCursOnDateOperationCompleted = AddressOf Me.OnGetCursOnDateOperationCompleted
        End If
        Me.InvokeAsync("GetCursOnDate", New Object() {On_date}, Me.GetCursOnDateOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Re-raises GetCursOnDate completions as GetCursOnDateCompleted, the last of the completion
    ''' handlers.
    ''' </summary>
    Private Sub OnGetCursOnDateOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCursOnDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCursOnDateCompleted(Me, New GetCursOnDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base only to expose it here. It cancels the outstanding call that was
    ''' started with this same userState object, and that call's Completed event then reports
    ''' Cancelled. Calls started with other state objects continue.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Passing Nothing targets the call started through a state-less overload, since those
        ' overloads all supply Nothing as their state.
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Returns True only when the host is the name localhost, compared case-insensitively, and
    ''' the port is 1024 or more. Host localhost with port 8080 gives True. Localhost on the
    ''' default HTTP port 80 gives False. A numeric loopback address also gives False, since
    ''' only the host name is compared.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing and the String.Empty instance return False before any parsing, since the Uri
        ' constructor rejects both.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            ' A Nothing setting counts as non-local. The constructor then takes its Else branch
            ' and marks the credentials choice as explicit.
            Return false
        End If
        ' Any other string that is not an absolute URI throws UriFormatException here. That
        ' exception surfaces from the constructor and from the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Port is the explicit port, or the scheme default when none is written. An https address
        ' on localhost with no port gives 443, and a file URI gives -1, so both return False.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            ' The test is greater-or-equal, so localhost on port 1024 returns True and localhost
            ' on port 1023 falls through to False.
            Return true
        End If
        ' Any other host reaches this line whatever its port. A remote host on port 8080 returns
        ' False, just as one on port 80 does.
        Return false
    End Function
End Class
