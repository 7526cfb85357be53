' Declares the handler signatures and argument objects that report the end of asynchronous calls
' made through an XML web-service client. A completion handler receives one of these argument
' objects. Each of the three argument classes keeps the raw result array passed to its Friend
' constructor. Its Result property first rethrows any recorded error or cancellation, then returns
' the first array element as a DataSet. Because the constructors are Friend, only code in the same
' assembly can create these objects.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' A handler with this signature gets the sender and the argument object for a finished daily-rates
''' call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub ExRatesDailyCompletedEventHandler(ByVal sender As Object, ByVal e As ExRatesDailyCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub ExRatesMonthlyCompletedEventHandler(ByVal sender As Object, ByVal e As ExRatesMonthlyCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class ExRatesMonthlyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The array is stored as given, not copied, and is read only through Result at index 0.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class records the error, the cancelled flag and the caller's state token, which
        ' it exposes as Error, Cancelled and UserState.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            ' If Error is set, this throws a TargetInvocationException wrapping it; if the call
            ' was cancelled, it throws an InvalidOperationException. Either way the cast below
            ' never runs.
            Me.RaiseExceptionIfNecessary
            ' A Nothing element yields Nothing, a non-DataSet element raises InvalidCastException,
            ' and an empty array raises IndexOutOfRangeException.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub StartDateCompletedEventHandler(ByVal sender As Object, ByVal e As StartDateCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub LastDailyExRatesDateCompletedEventHandler(ByVal sender As Object, ByVal e As LastDailyExRatesDateCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub LastMonthlyExRatesDateCompletedEventHandler(ByVal sender As Object, ByVal e As LastMonthlyExRatesDateCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class CurrenciesRefDailyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            ' Reading Result on a failed or cancelled call throws here, so handlers should check
            ' Error and Cancelled first.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class CurrenciesRefMonthlyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Same extraction as the other argument classes: only element 0 is returned, and any
            ' further elements are ignored.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub CurrenciesRefDailyCompletedEventHandler(ByVal sender As Object, ByVal e As CurrenciesRefDailyCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.20506.1")>  _
Public Delegate Sub CurrenciesRefMonthlyCompletedEventHandler(ByVal sender As Object, ByVal e As CurrenciesRefMonthlyCompletedEventArgs)
