Imports System.Xml.Linq
Imports Read_HTML.net.webservicex

Public Class GlobalWeatherTests

    Public Sub New()
        Stand_ins.Use()
    End Sub

    <Fact>
    Public Sub GetWeatherGivesTheCitysReportOrDataNotFound()
        Dim client As New www.GlobalWeather()
        ' The answer is a string that holds an XML declaration and a CurrentWeather element built
        ' from the city's child elements, so it is parsed before its fields are checked.
        Dim report As XDocument = XDocument.Parse(client.GetWeather("Moscow", "Russia"))
        Assert.Equal("CurrentWeather", report.Root.Name.LocalName)
        Assert.Equal(" 23 F (-5 C)", report.Root.Element("Temperature").Value)
        Assert.Equal("Success", report.Root.Element("Status").Value)
        ' Name and country are compared ignoring case. A city that is not in the data gives this
        ' plain text rather than XML.
        Assert.Equal("Data Not Found", client.GetWeather("Atlantis", "Russia"))
    End Sub

    <Fact>
    Public Sub GetCitiesByCountryListsTheCountrysCities()
        Dim cities As XElement = XElement.Parse(New www.GlobalWeather().GetCitiesByCountry("Russia"))
        ' Cities come in the order of the data file, and each Table element carries its Country
        ' and City.
        Assert.Equal({"Moscow", "Sankt-Peterburg"}, cities.Elements("Table").Select(Function(t) t.Element("City").Value).ToArray())
        Assert.All(cities.Elements("Table"), Sub(t) Assert.Equal("Russia", t.Element("Country").Value))
    End Sub

    <Fact>
    Public Sub GetWeatherAsyncRaisesGetWeatherCompletedWithTheReport()
        Dim client As New www.GlobalWeather()
        Dim report As String = Stand_ins.Completed(Of String)(
            Sub(hand)
                AddHandler client.GetWeatherCompleted, Sub(sender, e) hand(e.Result)
                client.GetWeatherAsync("Paris", "France")
            End Sub)
        Assert.Contains("<Location>Paris", report)
    End Sub

    <Fact>
    Public Sub TheWww1ClientReachesTheServiceThroughItsOwnSetting()
        ' This uses a second client class for the same service; the test only checks that a Minsk
        ' report comes back through it.
        Assert.Contains("<Location>Minsk", New www1.GlobalWeather().GetWeather("Minsk", "Belarus"))
    End Sub
End Class
