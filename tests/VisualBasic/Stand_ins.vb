Imports System.Reflection
Imports System.Threading

' Mono's settings provider reads "<entry assembly>.config"; under the test host no assembly is the
' entry one, so the test assembly, an empty program, is made the entry once, and the clients then
' read their addresses from App.config as a program of theirs would.
Public Module Stand_ins

    Private ReadOnly entry As Boolean = MakeEntry()

    Private Function MakeEntry() As Boolean
        If Assembly.GetEntryAssembly() Is Nothing Then
            AppDomain.CurrentDomain.ExecuteAssembly(GetType(Stand_ins).Assembly.Location)
        End If
        Return True
    End Function

    ' Called before a client is made.
    Public Sub Use()
        Assert.True(entry)
    End Sub

    ' Starts an asynchronous call whose Completed handler hands its result on, and waits for it.
    Public Function Completed(Of T)(ByVal start As Action(Of Action(Of T))) As T
        Dim done As New ManualResetEventSlim()
        Dim result As T
        start(Sub(value)
                  result = value
                  done.Set()
              End Sub)
        Assert.True(done.Wait(TimeSpan.FromSeconds(30)))
        Return result
    End Function

    Public Sub Main()
    End Sub
End Module
