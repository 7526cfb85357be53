' Stand-in for the National Bank of Belarus rates service (http://www.nbrb.by/Services/ExRates.asmx)
' that 010 and 003 call: it answers from the official rates in App_Data/ExRates.xml.
Imports System.Web.Services
Imports System.Xml.Linq

<WebService(Namespace:="http://www.nbrb.by/")>
Public Class ExRates
    Inherits WebService

    Private Shared ReadOnly RateColumns As String() = {"Cur_ID", "Cur_Scale", "Cur_Abbreviation", "Cur_Name", "Cur_OfficialRate"}
    Private Shared ReadOnly CurrencyColumns As String() = {"Cur_ID", "Cur_Code", "Cur_Abbreviation", "Cur_Scale", "Cur_Name"}

    ' The dated rate lists: "Daily" or "Monthly".
    Private Shared Function Lists(ByVal periodicity As String) As IEnumerable(Of XElement)
        Return Data.Load("ExRates.xml").Root.Elements(periodicity)
    End Function

    ' A row for each rate of the lists: the currency's fields and its rate.
    Private Shared Function Rates(ByVal dataSetName As String, ByVal lists As IEnumerable(Of XElement)) As DataSet
        Dim currencies As IEnumerable(Of XElement) = Data.Load("ExRates.xml").Root.Elements("Currency")
        Return Data.Table(dataSetName, dataSetName, RateColumns,
            From rate In lists.Elements("Rate") Join currency In currencies On rate.@Cur_ID Equals currency.@Cur_ID
            Select New XElement("Rate", currency.Attributes(), rate.Attribute("Cur_OfficialRate")))
    End Function

    ' The currencies that have rates in the lists.
    Private Shared Function Currencies(ByVal lists As IEnumerable(Of XElement)) As DataSet
        Dim ids As New HashSet(Of String)(lists.Elements("Rate").Select(Function(r) r.@Cur_ID))
        Return Data.Table("Currencies", "Currency", CurrencyColumns, Data.Load("ExRates.xml").Root.Elements("Currency").Where(Function(c) ids.Contains(c.@Cur_ID)))
    End Function

    ' The first date of daily (0) or monthly (1) rates.
    <WebMethod()>
    Public Function StartDate(ByVal Periodicity As Integer) As Date
        Return Lists(If(Periodicity = 0, "Daily", "Monthly")).Min(AddressOf Data.DateOf)
    End Function

    <WebMethod()>
    Public Function LastDailyExRatesDate() As Date
        Return Lists("Daily").Max(AddressOf Data.DateOf)
    End Function

    <WebMethod()>
    Public Function LastMonthlyExRatesDate() As Date
        Return Lists("Monthly").Max(AddressOf Data.DateOf)
    End Function

    ' That date's rates; no rows for a date the data has none for.
    <WebMethod()>
    Public Function ExRatesDaily(ByVal onDate As Date) As DataSet
        Return Rates("DailyExRatesOnDate", Lists("Daily").Where(Function(l) Data.DateOf(l) = onDate.Date))
    End Function

    ' The rates of onDate's month.
    <WebMethod()>
    Public Function ExRatesMonthly(ByVal onDate As Date) As DataSet
        Return Rates("MonthlyExRatesOnDate", Lists("Monthly").Where(Function(l) Data.DateOf(l).Year = onDate.Year AndAlso Data.DateOf(l).Month = onDate.Month))
    End Function

    <WebMethod()>
    Public Function CurrenciesRefDaily() As DataSet
        Return Currencies(Lists("Daily"))
    End Function

    <WebMethod()>
    Public Function CurrenciesRefMonthly() As DataSet
        Return Currencies(Lists("Monthly"))
    End Function
End Class
