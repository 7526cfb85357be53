Imports System.Web.Services.Protocols
Imports WindowsApplication1.localhost

Public Class Service1Tests

    Public Sub New()
        ' Runs before each test so the client takes its address from App.config.
        Stand_ins.Use()
    End Sub

    <Fact>
    Public Sub СуммаReturnsTheSum()
        ' Operands and result are strings, yet "2" and "3" give "5", not "23".
        Assert.Equal("5", New Service1().Сумма("2", "3"))
    End Sub

    <Fact>
    Public Sub СуммаAsyncRaisesСуммаCompletedWithTheSum()
        Dim client As New Service1()
        Dim result As String = Stand_ins.Completed(Of String)(
            Sub(hand)
                AddHandler client.СуммаCompleted, Sub(sender, e) hand(e.Result)
                client.СуммаAsync("40", "2")
            End Sub)
        Assert.Equal("42", result)
    End Sub

    <Fact>
    Public Sub AStringThatIsNotANumberGivesASoapFault()
        ' A non-numeric operand fails on the service side and reaches the caller as a
        ' SoapException.
        Assert.Throws(Of SoapException)(Function() New Service1().Сумма("два", "3"))
    End Sub

    <Fact>
    Public Sub MovingFromALocalToARemoteAddressDropsDefaultCredentialsTheCallerDidNotSet()
        Dim automatic As New Service1()
        Assert.True(automatic.UseDefaultCredentials)
        automatic.Url = "http://localhost:8091/Service1.asmx"
        Assert.True(automatic.UseDefaultCredentials)
        ' Only a change to a non-local host clears the automatically set default credentials.
        automatic.Url = "http://service.example/Service1.asmx"
        Assert.False(automatic.UseDefaultCredentials)

        Dim chosen As New Service1()
        ' Set explicitly by the caller, so the later change of address leaves it on.
        chosen.UseDefaultCredentials = True
        chosen.Url = "http://service.example/Service1.asmx"
        Assert.True(chosen.UseDefaultCredentials)
    End Sub
End Class
