Imports System.Reflection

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

    Public Sub Main()
    End Sub
End Module
