' Stand-in for the author's own sum service (http://localhost:1284/Service1.asmx) that
' 011_WindowsApplication1localhost calls; its code isn't in the project.
Imports System.Globalization
Imports System.Web.Services

<WebService(Namespace:="http://tempuri.org/")>
Public Class Service1
    Inherits WebService

    ' Adds the two numbers given as text; text that isn't a number throws, which the host
    ' sends back as a SOAP fault.
    <WebMethod()>
    Public Function Сумма(ByVal Число1 As String, ByVal Число2 As String) As String
        Return (Decimal.Parse(Число1, CultureInfo.InvariantCulture) + Decimal.Parse(Число2, CultureInfo.InvariantCulture)).ToString(CultureInfo.InvariantCulture)
    End Function
End Class
