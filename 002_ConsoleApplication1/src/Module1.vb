''' <summary>
''' Fills a five-month sales table in a new Excel workbook via late-bound COM, charts it, exports
''' the chart image, then shows Excel.
''' </summary>
Module Module1

    Sub Main()
        Dim objExcel As Object
        Dim objChart As Object
        objExcel = CreateObject("Excel.Application")
        objExcel.Workbooks.Add()
        objExcel.Range("A1").Value = "Месяц"
        objExcel.Range("A2").Value = "Март"
        objExcel.Range("A3").Value = "Апр"
        objExcel.Range("A4").Value = "Май"
        objExcel.Range("A5").Value = "Июнь"
        objExcel.Range("A6").Value = "Июль"
        objExcel.Range("B1").Value = "Продажи:"
        objExcel.Range("B2").Value = 138
        objExcel.Range("B3").Value = 85
        objExcel.Range("B4").Value = 107
        objExcel.Range("B5").Value = 56
        objExcel.Range("B6").Value = 34
        'Add chart    
        objExcel.Charts.Add() 'Chart is created and becomes active chart
        objChart = objExcel.ActiveChart
        ' 51 is the Excel clustered-column chart type.
        objChart.ChartType = 51
        ' PlotBy 2 takes each column as a series, so column B forms one series labelled by the
        ' months in column A.
        objChart.SetSourceData(objExcel.Sheets("Лист1").Range("A1:B6"), PlotBy:=2)
        objChart.HasLegend = False
        objChart.HasTitle = True
        objChart.ChartTitle.Characters.Text = "ПРОДАЖИ ЗА ПЯТЬ МЕСЯЦЕВ"
        ' Axes(1, 1) is the primary category axis; Axes(2, 1) below is the primary value axis.
        objChart.Axes(1, 1).HasTitle = True
        objChart.Axes(1, 1).AxisTitle.Characters.Text = "Месяцы"
        objChart.Axes(2, 1).HasTitle = True
        objChart.Axes(2, 1).AxisTitle.Characters.Text = "Уровни продаж"
        objChart.Export("C:\excel.jpg")
        objChart = Nothing
        objExcel.Visible = True
    End Sub

End Module
