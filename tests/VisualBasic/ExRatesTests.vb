Imports Валюты.by.nbrb.www

Public Class ExRatesTests

    Public Sub New()
        Stand_ins.Use()
    End Sub

    Private Shared Function Column(ByVal answer As DataSet, ByVal name As String) As String()
        ' The test fails unless the answer holds exactly one table, which is the shape Data.Table
        ' builds.
        Assert.Equal(1, answer.Tables.Count)
        Return answer.Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(name))).ToArray()
    End Function

    <Fact>
    Public Sub ExRatesDailyGivesThatDatesRatesAndNoRowsForADateWithout()
        Dim rates As DataSet = New ExRates().ExRatesDaily(#1/10/2013#)
        Assert.Equal({"USD", "EUR", "RUB", "PLN"}, Column(rates, "Cur_Abbreviation"))
        Assert.Equal({"8600", "11240", "282", "2745"}, Column(rates, "Cur_OfficialRate"))
        ' Lists are matched by exact date, so 12 January has no daily list and gives a table with
        ' its columns but no rows.
        Assert.Empty(Column(New ExRates().ExRatesDaily(#1/12/2013#), "Cur_OfficialRate"))
    End Sub

    <Fact>
    Public Sub ExRatesMonthlyGivesTheRatesOfTheDatesMonth()
        ' Any day of December 2012 selects that month's list. Cur_Scale comes from the joined
        ' currency record, so KZT's rate of 56900 is for 1000 units.
        Dim rates As DataSet = New ExRates().ExRatesMonthly(#12/20/2012#)
        Assert.Equal({"PLN", "KZT"}, Column(rates, "Cur_Abbreviation"))
        Assert.Equal({"2690", "56900"}, Column(rates, "Cur_OfficialRate"))
        Assert.Equal({"1", "1000"}, Column(rates, "Cur_Scale"))
    End Sub

    <Fact>
    Public Sub CurrencyListsHoldTheCurrenciesWithDailyOrMonthlyRates()
        ' Each reference lists the currencies that have at least one rate in any list of that
        ' periodicity, in the order of the Currency records.
        Assert.Equal({"USD", "EUR", "RUB", "PLN"}, Column(New ExRates().CurrenciesRefDaily(), "Cur_Abbreviation"))
        Assert.Equal({"PLN", "KZT"}, Column(New ExRates().CurrenciesRefMonthly(), "Cur_Abbreviation"))
    End Sub

    <Fact>
    Public Sub StartAndLatestDates()
        Dim client As New ExRates()
        ' Periodicity 0 reads the daily lists; any other value, here 1, reads the monthly ones.
        Assert.Equal(#1/9/2013#, client.StartDate(0))
        Assert.Equal(#11/1/2012#, client.StartDate(1))
        Assert.Equal(#1/11/2013#, client.LastDailyExRatesDate())
        Assert.Equal(#1/1/2013#, client.LastMonthlyExRatesDate())
    End Sub

    <Fact>
    Public Sub ExRatesDailyAsyncRaisesExRatesDailyCompletedWithTheTable()
        Dim client As New ExRates()
        Dim rates As DataSet = Stand_ins.Completed(Of DataSet)(
            Sub(hand)
                AddHandler client.ExRatesDailyCompleted, Sub(sender, e) hand(e.Result)
                client.ExRatesDailyAsync(#1/9/2013#)
            End Sub)
        Assert.Equal({"8590", "11220", "281", "2740"}, Column(rates, "Cur_OfficialRate"))
    End Sub
End Class
