' Stand-in for the Bank of Russia's DailyInfo web service that 014 and 005 call: its 28 operations
' answer from the dated records in App_Data/DailyInfo.xml. Each operation's DataSet form and XML
' form come from the same records.
Imports System.Globalization
Imports System.Web.Services
Imports System.Xml
Imports System.Xml.Linq

<WebService(Namespace:="http://web.cbr.ru/")>
Public Class DailyInfo
    Inherits WebService

    Private Shared Function Records(ByVal kind As String) As IEnumerable(Of XElement)
        Return Data.Load("DailyInfo.xml").Root.Elements(kind)
    End Function

    ' The records of a kind that pass the test, in a table named after the kind, whose columns are
    ' the attributes of that kind's records.
    Private Shared Function Part(ByVal kind As String, ByVal test As Func(Of XElement, Boolean)) As DataSet
        Dim all As IEnumerable(Of XElement) = Records(kind)
        Return Data.Table(kind & "Data", kind, all.First().Attributes().Select(Function(a) a.Name.LocalName), all.Where(test))
    End Function

    Private Shared Function Period(ByVal kind As String, ByVal fromDate As Date, ByVal toDate As Date) As DataSet
        Return Part(kind, Function(r) Data.DateOf(r) >= fromDate.Date AndAlso Data.DateOf(r) <= toDate.Date)
    End Function

    Private Shared Function Marked(ByVal record As XElement) As Boolean
        Return record.@Seld = "true"
    End Function

    Private Shared Function Rates(ByVal onDate As Date, ByVal seldOnly As Boolean) As DataSet
        ' Only records dated exactly on that day are kept, so a day with no record, such as a
        ' weekend, gives an empty table. The real service instead answers with the rates in force
        ' on that day.
        Return Part("Curs", Function(r) Data.DateOf(r) = onDate.Date AndAlso (Not seldOnly OrElse Marked(r)))
    End Function

    Private Shared Function Latest(ByVal seldOnly As Boolean) As Date
        Return Records("Curs").Where(Function(r) Not seldOnly OrElse Marked(r)).Max(AddressOf Data.DateOf)
    End Function

    ' A summary: for each kind, the records of its latest date.
    Private Shared Function Summary(ByVal name As String, ByVal ParamArray kinds As String()) As XmlNode
        Dim result As New DataSet(name)
        For Each kind As String In kinds
            Dim last As Date = Records(kind).Max(AddressOf Data.DateOf)
            result.Merge(Period(kind, last, last))
        Next
        Return Data.Xml(result)
    End Function

    Private Shared Function Valutes(ByVal seld As Boolean) As DataSet
        Return Data.Table("ValuteData", "EnumValutes", {"Code", "Name", "Nom", "Seld"},
            Records("Curs").Where(Function(r) Not seld OrElse Marked(r)).GroupBy(Function(r) r.@Code).Select(Function(g) g.First()))
    End Function

    <WebMethod()> Public Function GetCursOnDate(ByVal On_date As Date) As DataSet
        Return Rates(On_date, False)
    End Function

    <WebMethod()> Public Function GetCursOnDateXML(ByVal On_date As Date) As XmlNode
        Return Data.Xml(Rates(On_date, False))
    End Function

    <WebMethod()> Public Function GetSeldCursOnDate(ByVal On_date As Date) As DataSet
        Return Rates(On_date, True)
    End Function

    <WebMethod()> Public Function GetSeldCursOnDateXML(ByVal On_date As Date) As XmlNode
        Return Data.Xml(Rates(On_date, True))
    End Function

    <WebMethod()> Public Function GetCursDynamic(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String) As DataSet
        Return Part("Curs", Function(r) r.@Code = ValutaCode AndAlso Data.DateOf(r) >= FromDate.Date AndAlso Data.DateOf(r) <= ToDate.Date)
    End Function

    <WebMethod()> Public Function GetCursDynamicXML(ByVal FromDate As Date, ByVal ToDate As Date, ByVal ValutaCode As String) As XmlNode
        Return Data.Xml(GetCursDynamic(FromDate, ToDate, ValutaCode))
    End Function

    <WebMethod()> Public Function EnumValutes(ByVal Seld As Boolean) As DataSet
        Return Valutes(Seld)
    End Function

    <WebMethod()> Public Function EnumValutesXML(ByVal Seld As Boolean) As XmlNode
        Return Data.Xml(Valutes(Seld))
    End Function

    <WebMethod()> Public Function GetLatestDateTime() As Date
        Return Latest(False)
    End Function

    <WebMethod()> Public Function GetLatestDate() As String
        Return Latest(False).ToString("yyyyMMdd", CultureInfo.InvariantCulture)
    End Function

    <WebMethod()> Public Function GetLatestDateTimeSeld() As Date
        Return Latest(True)
    End Function

    <WebMethod()> Public Function GetLatestDateSeld() As String
        Return Latest(True).ToString("yyyyMMdd", CultureInfo.InvariantCulture)
    End Function

    <WebMethod()> Public Function Saldo(ByVal fromDate As Date, ByVal ToDate As Date) As DataSet
        Return Period("Saldo", fromDate, ToDate)
    End Function

    <WebMethod()> Public Function SaldoXML(ByVal fromDate As Date, ByVal ToDate As Date) As XmlNode
        Return Data.Xml(Period("Saldo", fromDate, ToDate))
    End Function

    <WebMethod()> Public Function NewsInfo(ByVal fromDate As Date, ByVal ToDate As Date) As DataSet
        Return Period("News", fromDate, ToDate)
    End Function

    <WebMethod()> Public Function NewsInfoXML(ByVal fromDate As Date, ByVal ToDate As Date) As XmlNode
        Return Data.Xml(Period("News", fromDate, ToDate))
    End Function

    <WebMethod()> Public Function SwapDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As DataSet
        Return Period("Swap", fromDate, ToDate)
    End Function

    <WebMethod()> Public Function SwapDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As XmlNode
        Return Data.Xml(Period("Swap", fromDate, ToDate))
    End Function

    <WebMethod()> Public Function DepoDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As DataSet
        Return Period("Depo", fromDate, ToDate)
    End Function

    <WebMethod()> Public Function DepoDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As XmlNode
        Return Data.Xml(Period("Depo", fromDate, ToDate))
    End Function

    <WebMethod()> Public Function OstatDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As DataSet
        Return Period("Ostat", fromDate, ToDate)
    End Function

    <WebMethod()> Public Function OstatDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As XmlNode
        Return Data.Xml(Period("Ostat", fromDate, ToDate))
    End Function

    <WebMethod()> Public Function DragMetDynamic(ByVal fromDate As Date, ByVal ToDate As Date) As DataSet
        Return Period("DragMet", fromDate, ToDate)
    End Function

    <WebMethod()> Public Function DragMetDynamicXML(ByVal fromDate As Date, ByVal ToDate As Date) As XmlNode
        Return Data.Xml(Period("DragMet", fromDate, ToDate))
    End Function

    ' The latest rates and liquidity balance.
    <WebMethod()> Public Function MainInfoXML() As XmlNode
        Return Summary("MainInfo", "Curs", "Saldo")
    End Function

    ' The latest records of every kind.
    <WebMethod()> Public Function AllDataInfoXML() As XmlNode
        Return Summary("AllDataInfo", "Curs", "Saldo", "News", "Swap", "Depo", "Ostat", "DragMet")
    End Function

    ' The latest open market operations: deposits and swaps.
    <WebMethod()> Public Function OmodInfoXML() As XmlNode
        Return Summary("OmodInfo", "Depo", "Swap")
    End Function

    ' The latest volumes: the banks' balances and precious metals.
    <WebMethod()> Public Function XVolXML() As XmlNode
        Return Summary("XVol", "Ostat", "DragMet")
    End Function
End Class
