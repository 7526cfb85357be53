' Stand-in for the GlobalWeather web service (http://www.webservicex.net/globalweather.asmx) that
' 004, 009 and the 006 page call: it answers from the cities in App_Data/Weather.xml.
Imports System.Web.Services
Imports System.Xml.Linq

<WebService(Namespace:="http://www.webserviceX.NET")>
Public Class GlobalWeather
    Inherits WebService

    Private Shared Function Cities() As IEnumerable(Of XElement)
        Return Data.Load("Weather.xml").Root.Elements("City")
    End Function

    ' The city's current weather as an XML report, or "Data Not Found".
    <WebMethod()>
    Public Function GetWeather(ByVal CityName As String, ByVal CountryName As String) As String
        Dim city As XElement = Cities().FirstOrDefault(Function(c) String.Equals(c.@Name, CityName, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(c.@Country, CountryName, StringComparison.OrdinalIgnoreCase))
        If city Is Nothing Then Return "Data Not Found"
        Dim report As New XDocument(New XDeclaration("1.0", "utf-16", Nothing), New XElement("CurrentWeather", city.Elements()))
        Return report.Declaration.ToString() & vbCrLf & report.Root.ToString()
    End Function

    ' The country's cities as a NewDataSet with a Table of Country and City for each.
    <WebMethod()>
    Public Function GetCitiesByCountry(ByVal CountryName As String) As String
        Return New XElement("NewDataSet",
            From c In Cities() Where String.Equals(c.@Country, CountryName, StringComparison.OrdinalIgnoreCase)
            Select New XElement("Table", New XElement("Country", c.@Country), New XElement("City", c.@Name))).ToString()
    End Function
End Class
