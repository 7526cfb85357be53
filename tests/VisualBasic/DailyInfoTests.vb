Imports System.Xml
Imports Валюты_Россия.ru.cbr.www

Public Class DailyInfoTests

    ''' <summary>
    ''' xUnit creates a new instance of the class for every test, so this call runs before each one.
    ''' </summary>
    Public Sub New()
        Stand_ins.Use()
    End Sub

    Private Shared Function Column(ByVal answer As DataSet, ByVal name As String) As String()
        Return answer.Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(name))).ToArray()
    End Function

    ''' <summary>
    ''' A path that starts with // searches the whole document the answer belongs to, not only the
    ''' nodes under the answer.
    ''' </summary>
    Private Shared Function Values(ByVal answer As XmlNode, ByVal path As String) As String()
        Return answer.SelectNodes(path).Cast(Of XmlNode)().Select(Function(n) n.InnerText).ToArray()
    End Function

    <Fact>
    Public Sub RatesOnADateInBothFormsAndTheMarkedOnes()
        Dim client As New DailyInfo()
        ' The expected lists follow the order of the records in the data, so reordering the data
        ' file breaks these assertions.
        Assert.Equal({"30.4136", "39.7726", "48.8062", "20.1703", "3.5422"}, Column(client.GetCursOnDate(#1/10/2013#), "Rate"))
        Assert.Equal({"30.4136", "39.7726", "48.8062", "20.1703", "3.5422"}, Values(client.GetCursOnDateXML(#1/10/2013#), "//Curs/Rate"))
        Assert.Equal({"R01335", "R01090"}, Column(client.GetSeldCursOnDate(#1/10/2013#), "Code"))
        Assert.Equal({"R01335", "R01090"}, Values(client.GetSeldCursOnDateXML(#1/10/2013#), "//Curs/Code"))
        ' The data has rates for 11 January, but none of them is marked Seld. That is also why
        ' GetLatestDateTimeSeld below stops a day earlier than GetLatestDateTime.
        Assert.Empty(Column(client.GetSeldCursOnDate(#1/11/2013#), "Code"))
    End Sub

    <Fact>
    Public Sub RateDynamicsOfOneCurrencyOverAPeriod()
        Dim client As New DailyInfo()
        Assert.Equal({"39.6917", "39.7726"}, Column(client.GetCursDynamic(#1/9/2013#, #1/10/2013#, "R01239"), "Rate"))
        ' Both ends of the period are inclusive. Only two dates come back because the data holds
        ' no rate records after 11 January.
        Assert.Equal({"2013-01-10", "2013-01-11"}, Values(client.GetCursDynamicXML(#1/10/2013#, #1/20/2013#, "R01235"), "//Curs/Date"))
    End Sub

    <Fact>
    Public Sub TheCurrencyListAndItsMarkedPart()
        Dim client As New DailyInfo()
        ' There is one row per code, taken from its first record, in the order the codes first
        ' appear. With True, only the marked codes remain, which are the two codes of the Seld
        ' test above.
        Assert.Equal({"R01235", "R01239", "R01375", "R01335", "R01090"}, Column(client.EnumValutes(False), "Code"))
        Assert.Equal({"Казахстанский тенге", "Белорусский рубль"}, Values(client.EnumValutesXML(True), "//EnumValutes/Name"))
    End Sub

    <Fact>
    Public Sub TheLatestDatesOfRatesAndOfMarkedRates()
        Dim client As New DailyInfo()
        Assert.Equal(#1/11/2013#, client.GetLatestDateTime())
        Assert.Equal("20130111", client.GetLatestDate())
        Assert.Equal(#1/10/2013#, client.GetLatestDateTimeSeld())
        Assert.Equal("20130110", client.GetLatestDateSeld())
    End Sub

    <Fact>
    Public Sub ADatedSeriesInBothForms()
        Dim client As New DailyInfo()
        Assert.Equal({"-143.8", "-160.2"}, Column(client.Saldo(#1/10/2013#, #1/11/2013#), "Saldo"))
        Assert.Equal({"-125.3"}, Values(client.SaldoXML(#1/1/2013#, #1/9/2013#), "//Saldo/Saldo"))
    End Sub

    <Fact>
    Public Sub ASummaryIsBuiltFromTheLatestRecords()
        ' MainInfoXML merges each kind's records of its own latest date. For Curs that is 11
        ' January, whose three rates differ from the five of 10 January. The balance is the -160.2
        ' that the Saldo test finds last for 10–11 January.
        Dim info As XmlNode = New DailyInfo().MainInfoXML()
        Assert.Equal({"30.3155", "39.8052", "48.6524"}, Values(info, "//Curs/Rate"))
        Assert.Equal({"-160.2"}, Values(info, "//Saldo/Saldo"))
    End Sub

    <Fact>
    Public Sub GetCursOnDateAsyncRaisesGetCursOnDateCompletedWithTheRates()
        Dim client As New DailyInfo()
        Dim rates As DataSet = Stand_ins.Completed(Of DataSet)(
            Sub(hand)
                ' The handler passes the event's Result on, so the test gets the answer of the
                ' asynchronous call. The 9 January rates differ from the 10 January set above,
                ' which shows the date argument reached the service.
                AddHandler client.GetCursOnDateCompleted, Sub(sender, e) hand(e.Result)
                client.GetCursOnDateAsync(#1/9/2013#)
            End Sub)
        Assert.Equal({"30.3727", "39.6917", "48.7373", "20.1416", "3.5399"}, Column(rates, "Rate"))
    End Sub
End Class
