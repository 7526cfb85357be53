Imports System.Threading
Imports System.Web.Services.Protocols
Imports WindowsApplication1.localhost

Public Class Service1Tests

    Public Sub New()
        Stand_ins.Use()
    End Sub

    <Fact>
    Public Sub СуммаReturnsTheSum()
        Assert.Equal("5", New Service1().Сумма("2", "3"))
    End Sub

    <Fact>
    Public Sub СуммаAsyncRaisesСуммаCompletedWithTheSum()
        Dim client As New Service1()
        Dim done As New ManualResetEventSlim()
        Dim result As String = Nothing
        AddHandler client.СуммаCompleted, Sub(sender, e)
                                              result = e.Result
                                              done.Set()
                                          End Sub
        client.СуммаAsync("40", "2")
        Assert.True(done.Wait(TimeSpan.FromSeconds(30)))
        Assert.Equal("42", result)
    End Sub

    <Fact>
    Public Sub AStringThatIsNotANumberGivesASoapFault()
        Assert.Throws(Of SoapException)(Function() New Service1().Сумма("два", "3"))
    End Sub

    <Fact>
    Public Sub MovingFromALocalToARemoteAddressDropsDefaultCredentialsTheCallerDidNotSet()
        Dim automatic As New Service1()
        Assert.True(automatic.UseDefaultCredentials)
        automatic.Url = "http://localhost:8091/Service1.asmx"
        Assert.True(automatic.UseDefaultCredentials)
        automatic.Url = "http://service.example/Service1.asmx"
        Assert.False(automatic.UseDefaultCredentials)

        Dim chosen As New Service1()
        chosen.UseDefaultCredentials = True
        chosen.Url = "http://service.example/Service1.asmx"
        Assert.True(chosen.UseDefaultCredentials)
    End Sub
End Class
