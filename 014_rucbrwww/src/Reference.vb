' Holds the outcome of asynchronous web-service calls and defines the delegate types that report
' them. Each EventArgs class stores the Object array passed to its constructor and exposes element
' 0 through Result, cast to one type. XML-suffixed variants yield an XmlNode, most others a
' DataSet, and the latest-date classes yield a Date or a String. Result first asks the base class
' to throw if the call failed or was cancelled, so the cast only runs after a successful call.
' Each delegate pairs a sender with one of these argument classes to form a completion handler
' signature.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SaldoXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Raw results array as handed in; only index 0 is ever read here, so any further elements are
    ''' ignored.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend scope limits construction to code in the same assembly. Exception and cancelled are
    ''' kept by the base class and decide whether Result may be read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array reference is stored, not copied, so later writes to that same array by its
        ' creator show through Result.
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            ' Throws before any cast when the call failed or was cancelled: a stored exception
            ' surfaces wrapped in a TargetInvocationException, and cancellation raises
            ' InvalidOperationException.
            Me.RaiseExceptionIfNecessary
            ' A Nothing results array throws NullReferenceException and an empty one
            ' IndexOutOfRangeException. A non-XmlNode element throws InvalidCastException, and a
            ' Nothing element returns Nothing.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SaldoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same storage as the XML variant, but element 0 is expected to be a DataSet.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' userState is passed to the base class and comes back on the event arguments, so a handler
    ''' can tell apart several calls that are in flight at once.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            ' Checking the base state first stops a missing or partial results array from being
            ' read after an error.
            Me.RaiseExceptionIfNecessary
            ' CType on a reference type is a checked cast: a DataSet or a subclass passes, and any
            ' other object throws InvalidCastException.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class NewsInfoXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Element 0 of this array is read back as an XmlNode.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' No validation happens here; a bad or short array only fails later, when Result is read.
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Each read repeats the error check and the cast, so reading Result twice gives the same
    ''' outcome both times.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' Any XmlNode subclass, such as XmlElement or XmlDocument, passes this cast unchanged.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class OmodInfoXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Kept for the life of the arguments object and never replaced after construction.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Available to handlers only after a successful call; the Error and Cancelled properties can
    ''' be checked first to avoid the exception.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns the node reference itself, so changes a handler makes to it are seen by any
            ' later reader.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class XVolXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the raw payload; only its first element is used.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Argument order is fixed: results, then exception, then cancelled flag, then user state.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            ' Error takes precedence: the exception check runs before the cast.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class MainInfoXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Object array; its first slot is expected to be an XmlNode or Nothing.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class must receive the exception and flag, because Result relies on them
        ' through RaiseExceptionIfNecessary.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing element is returned as Nothing rather than raising.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class AllDataInfoXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Payload array; index 0 is read as an XmlNode.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Read-only: the value can change only if the shared results array is altered in place.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' Cast failure here means element 0 held something other than an XmlNode.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class NewsInfoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Expected to hold a DataSet at index 0.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Gives the DataSet form of the result, as opposed to the XmlNode form in
    ''' NewsInfoXMLCompletedEventArgs.
    ''' </summary>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' The same DataSet instance comes back on every read.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SwapDynamicXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Index 0 of this array holds the XmlNode result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Throws rather than returning Nothing when the call failed, so Nothing here means a
    ''' successful call with no node.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' The checked cast rejects any non-node object with InvalidCastException.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SwapDynamicCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Element 0 is read as a DataSet.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base constructor records exception, cancellation and user state for the Error,
        ' Cancelled and UserState properties.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns the shared DataSet reference; tables a handler adds or clears stay changed
            ' for later reads.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DepoDynamicXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Stores the result array exactly as passed.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' XML counterpart of DepoDynamicCompletedEventArgs.Result.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' Out-of-range access throws when the array has no elements.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DepoDynamicCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Index 0 is expected to be a DataSet.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' DataSet counterpart of DepoDynamicXMLCompletedEventArgs.Result.
    ''' </summary>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing element comes back as Nothing; a wrong type throws InvalidCastException.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class OstatDynamicXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Only the first element is surfaced through Result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Usable only when Error is Nothing and Cancelled is False; otherwise it throws.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: an array holding one XmlElement returns that element; an array holding a
            ' String throws InvalidCastException.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class OstatDynamicCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' First element should be a DataSet.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Each access re-runs the error check before casting.
    ''' </summary>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns the stored instance itself, not a copy.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DragMetDynamicXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Array whose index 0 holds the XmlNode result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' A cancelled call makes this throw InvalidOperationException.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' XmlNode subclasses pass the cast untouched.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DragMetDynamicCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Slot 0 should contain a DataSet.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' A failed call throws TargetInvocationException, with the original error as InnerException.
    ''' </summary>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' A non-DataSet element throws InvalidCastException.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetLatestDateTimeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Element 0 is read as a Date value.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Unlike the reference-typed results, this one never returns Nothing.
    ''' </summary>
    Public ReadOnly Property Result() As Date
        Get
            Me.RaiseExceptionIfNecessary
            ' CType(Nothing, Date) yields the default Date, midnight on 1 January of year 1, so a
            ' missing element reads as that minimum. A boxed Date unboxes directly, and with
            ' Option Strict Off a String element is parsed as a date.
            Return CType(Me.results(0),Date)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetLatestDateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Element 0 is read as a String.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' The String form of the latest date, alongside the Date form in
    ''' GetLatestDateTimeCompletedEventArgs.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing element returns Nothing, not an empty string. A non-String element is
            ' converted through its text form; a boxed Date, for instance, becomes its date text.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetLatestDateTimeSeldCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds a Date at index 0.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Returns a Value type, so a missing element surfaces as the default Date rather than Nothing.
    ''' </summary>
    Public ReadOnly Property Result() As Date
        Get
            Me.RaiseExceptionIfNecessary
            ' A String element is parsed as a date; text that is not a date throws
            ' InvalidCastException.
            Return CType(Me.results(0),Date)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetLatestDateSeldCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' First element is read as text.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Result is Nothing only when element 0 is Nothing; a failed call throws instead.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Numeric or Date elements are turned into their text rather than rejected.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class EnumValutesXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Index 0 holds the XmlNode result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' XML form of the EnumValutes result.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' Any XmlNode subclass passes; other objects throw InvalidCastException.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class EnumValutesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Index 0 holds the DataSet result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' DataSet form of the EnumValutes result.
    ''' </summary>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' The returned DataSet is the stored reference, shared by every reader.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetCursDynamicXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Array whose first slot holds the XmlNode result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Throws on error or cancellation before touching the array.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' Nothing in slot 0 returns Nothing.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetCursDynamicCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Array whose first slot holds the DataSet result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' DataSet counterpart of GetCursDynamicXMLCompletedEventArgs.Result.
    ''' </summary>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Wrong element type throws InvalidCastException.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetCursOnDateXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Index 0 is read as an XmlNode.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' XML form of the GetCursOnDate result; the DataSet form is
    ''' GetCursOnDateCompletedEventArgs.Result.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' The node is returned by reference, so edits a handler makes to it persist.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetSeldCursOnDateXMLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Index 0 is read as an XmlNode.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' XML form of the GetSeldCursOnDate result.
    ''' </summary>
    Public ReadOnly Property Result() As System.Xml.XmlNode
        Get
            Me.RaiseExceptionIfNecessary
            ' An empty array throws IndexOutOfRangeException here.
            Return CType(Me.results(0),System.Xml.XmlNode)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetSeldCursOnDateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Index 0 is read as a DataSet.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' DataSet form of the GetSeldCursOnDate result.
    ''' </summary>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns the DataSet stored at index 0, or Nothing if that slot is Nothing.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetCursOnDateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Index 0 is read as a DataSet.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' DataSet form of the GetCursOnDate result.
    ''' </summary>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            ' A results array with no elements throws IndexOutOfRangeException before the cast.
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature whose e carries an XmlNode Result; sender is typed Object, so reaching the
''' raising object needs a cast.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub AllDataInfoXMLCompletedEventHandler(ByVal sender As Object, ByVal e As AllDataInfoXMLCompletedEventArgs)

''' <summary>
''' Handler for the DataSet form of DepoDynamic; e.Result throws if e.Error is set.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub DepoDynamicCompletedEventHandler(ByVal sender As Object, ByVal e As DepoDynamicCompletedEventArgs)

''' <summary>
''' Handler for the XmlNode form of DepoDynamic.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub DepoDynamicXMLCompletedEventHandler(ByVal sender As Object, ByVal e As DepoDynamicXMLCompletedEventArgs)

''' <summary>
''' Handler whose arguments expose a DataSet through Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub DragMetDynamicCompletedEventHandler(ByVal sender As Object, ByVal e As DragMetDynamicCompletedEventArgs)

''' <summary>
''' Handler whose arguments expose an XmlNode through Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub DragMetDynamicXMLCompletedEventHandler(ByVal sender As Object, ByVal e As DragMetDynamicXMLCompletedEventArgs)

''' <summary>
''' Handler for EnumValutes; check e.Cancelled before reading e.Result to avoid
''' InvalidOperationException.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub EnumValutesCompletedEventHandler(ByVal sender As Object, ByVal e As EnumValutesCompletedEventArgs)

''' <summary>
''' XML counterpart of EnumValutesCompletedEventHandler.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub EnumValutesXMLCompletedEventHandler(ByVal sender As Object, ByVal e As EnumValutesXMLCompletedEventArgs)

''' <summary>
''' Handler for GetCursDynamic with a DataSet result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetCursDynamicCompletedEventHandler(ByVal sender As Object, ByVal e As GetCursDynamicCompletedEventArgs)

''' <summary>
''' Handler for GetCursDynamic with an XmlNode result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetCursDynamicXMLCompletedEventHandler(ByVal sender As Object, ByVal e As GetCursDynamicXMLCompletedEventArgs)

''' <summary>
''' Handler whose e.Result is a DataSet.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetCursOnDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetCursOnDateCompletedEventArgs)

''' <summary>
''' Handler whose e.Result is an XmlNode.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetCursOnDateXMLCompletedEventHandler(ByVal sender As Object, ByVal e As GetCursOnDateXMLCompletedEventArgs)

''' <summary>
''' Handler whose e.Result is a String and may be Nothing after a successful call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetLatestDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestDateCompletedEventArgs)

''' <summary>
''' Handler whose e.Result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetLatestDateSeldCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestDateSeldCompletedEventArgs)

''' <summary>
''' Handler whose e.Result is a Date value that never comes back as Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetLatestDateTimeCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestDateTimeCompletedEventArgs)

''' <summary>
''' Handler whose e.Result is a Date.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetLatestDateTimeSeldCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestDateTimeSeldCompletedEventArgs)

''' <summary>
''' Handler for GetSeldCursOnDate with a DataSet result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetSeldCursOnDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetSeldCursOnDateCompletedEventArgs)

''' <summary>
''' Handler for GetSeldCursOnDate with an XmlNode result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub GetSeldCursOnDateXMLCompletedEventHandler(ByVal sender As Object, ByVal e As GetSeldCursOnDateXMLCompletedEventArgs)

''' <summary>
''' Handler for MainInfoXML; e.UserState returns the state object supplied for the call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub MainInfoXMLCompletedEventHandler(ByVal sender As Object, ByVal e As MainInfoXMLCompletedEventArgs)

''' <summary>
''' Handler for NewsInfo with a DataSet result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub NewsInfoCompletedEventHandler(ByVal sender As Object, ByVal e As NewsInfoCompletedEventArgs)

''' <summary>
''' Handler for NewsInfoXML with an XmlNode result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub NewsInfoXMLCompletedEventHandler(ByVal sender As Object, ByVal e As NewsInfoXMLCompletedEventArgs)

''' <summary>
''' Handler whose e.Result is an XmlNode.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub OmodInfoXMLCompletedEventHandler(ByVal sender As Object, ByVal e As OmodInfoXMLCompletedEventArgs)

''' <summary>
''' Handler whose e.Result is a DataSet.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub OstatDynamicCompletedEventHandler(ByVal sender As Object, ByVal e As OstatDynamicCompletedEventArgs)

''' <summary>
''' Handler whose e.Result is an XmlNode.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub OstatDynamicXMLCompletedEventHandler(ByVal sender As Object, ByVal e As OstatDynamicXMLCompletedEventArgs)

''' <summary>
''' Handler for Saldo with a DataSet result; any method with matching parameters can be attached
''' with AddressOf.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub SaldoCompletedEventHandler(ByVal sender As Object, ByVal e As SaldoCompletedEventArgs)

''' <summary>
''' Handler for SaldoXML with an XmlNode result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub SaldoXMLCompletedEventHandler(ByVal sender As Object, ByVal e As SaldoXMLCompletedEventArgs)

''' <summary>
''' Handler for SwapDynamic with a DataSet result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub SwapDynamicCompletedEventHandler(ByVal sender As Object, ByVal e As SwapDynamicCompletedEventArgs)

''' <summary>
''' Handler for SwapDynamicXML with an XmlNode result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub SwapDynamicXMLCompletedEventHandler(ByVal sender As Object, ByVal e As SwapDynamicXMLCompletedEventArgs)

''' <summary>
''' Handler for XVolXML; the strongly typed e lets it read Result without casting the arguments.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.21006.1")>  _
Public Delegate Sub XVolXMLCompletedEventHandler(ByVal sender As Object, ByVal e As XVolXMLCompletedEventArgs)
