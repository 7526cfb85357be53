' Stand-in for Microsoft Excel's automation object, which 002's Module1 makes with
' CreateObject("Excel.Application") and drives by late binding: only the members it calls. The chart
' is drawn with System.Drawing.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

<ComVisible(True), ProgId("Excel.Application")>
Public Class Application
    Private ReadOnly books As New Workbooks()

    Public Property Visible As Boolean

    Public ReadOnly Property Workbooks As Workbooks
        Get
            Return books
        End Get
    End Property

    ' A range of the active sheet.
    Public Function Range(ByVal address As String) As Range
        Return books.Active.ActiveSheet.Range(address)
    End Function

    Public Function Sheets(ByVal name As String) As Worksheet
        Return books.Active.Sheets(name)
    End Function

    Public ReadOnly Property Charts As Charts
        Get
            Return books.Active.Charts
        End Get
    End Property

    Public ReadOnly Property ActiveChart As Chart
        Get
            Return books.Active.Charts.Active
        End Get
    End Property
End Class

Public Class Workbooks
    Friend Active As Workbook

    ' A workbook with one worksheet, "Лист1", which becomes the active sheet.
    Public Function Add() As Workbook
        Active = New Workbook()
        Return Active
    End Function
End Class

Public Class Workbook
    Friend ReadOnly ActiveSheet As New Worksheet("Лист1")
    Public ReadOnly Property Charts As New Charts()

    Public Function Sheets(ByVal name As String) As Worksheet
        If name <> ActiveSheet.Name Then Throw New ArgumentException("The workbook has no sheet " & name)
        Return ActiveSheet
    End Function
End Class

Public Class Worksheet
    Friend ReadOnly Cells As New Dictionary(Of String, Object)
    Public ReadOnly Property Name As String

    Friend Sub New(ByVal name As String)
        Me.Name = name
    End Sub

    Public Function Range(ByVal address As String) As Range
        Return New Range(Me, address)
    End Function
End Class

' Cells of a sheet from an address such as "A1" or "A1:B6".
Public Class Range
    Friend ReadOnly Sheet As Worksheet
    Friend ReadOnly FirstColumn, FirstRow, LastColumn, LastRow As Integer

    Friend Sub New(ByVal sheet As Worksheet, ByVal address As String)
        Me.Sheet = sheet
        Dim corners As MatchCollection = Regex.Matches(address.ToUpperInvariant(), "([A-Z])(\d+)")
        FirstColumn = AscW(corners(0).Groups(1).Value) - AscW("A"c)
        FirstRow = CInt(corners(0).Groups(2).Value)
        LastColumn = AscW(corners(corners.Count - 1).Groups(1).Value) - AscW("A"c)
        LastRow = CInt(corners(corners.Count - 1).Groups(2).Value)
    End Sub

    Friend Function Cell(ByVal row As Integer, ByVal column As Integer) As Object
        Dim value As Object = Nothing
        Sheet.Cells.TryGetValue(ChrW(AscW("A"c) + column) & row, value)
        Return value
    End Function

    ' The first cell's value; setting it fills every cell of the range.
    Public Property Value As Object
        Get
            Return Cell(FirstRow, FirstColumn)
        End Get
        Set(ByVal value As Object)
            For row As Integer = FirstRow To LastRow
                For column As Integer = FirstColumn To LastColumn
                    Sheet.Cells(ChrW(AscW("A"c) + column) & row) = value
                Next
            Next
        End Set
    End Property
End Class

Public Class Charts
    Friend Active As Chart

    ' A new chart, which becomes the active one.
    Public Function Add() As Chart
        Active = New Chart()
        Return Active
    End Function
End Class

' A chart title or an axis title; Characters.Text is its text.
Public Class Caption
    Public Property Text As String

    Public ReadOnly Property Characters As Caption
        Get
            Return Me
        End Get
    End Property
End Class

Public Class Axis
    Public Property HasTitle As Boolean
    Public ReadOnly Property AxisTitle As New Caption()
End Class

Public Class Chart
    Private source As Range
    Private ReadOnly axisList As New Dictionary(Of Integer, Axis) From {{1, New Axis()}, {2, New Axis()}}

    Public Property ChartType As Integer
    Public Property HasLegend As Boolean
    Public Property HasTitle As Boolean
    Public ReadOnly Property ChartTitle As New Caption()

    ' PlotBy 2 (by columns): the first column holds the categories, the second the series, the
    ' first row the names.
    Public Sub SetSourceData(ByVal Source As Range, ByVal PlotBy As Integer)
        Me.source = Source
    End Sub

    ' The category axis (1) or the value axis (2) of the primary group.
    Public Function Axes(ByVal Type As Integer, Optional ByVal AxisGroup As Integer = 1) As Axis
        Return axisList(Type)
    End Function

    ' Draws the columns, their category labels and the titles that were set, and saves a JPEG.
    Public Sub Export(ByVal Filename As String)
        Dim rows As IEnumerable(Of Integer) = Enumerable.Range(source.FirstRow + 1, source.LastRow - source.FirstRow)
        Dim values As Double() = rows.Select(Function(r) CDbl(source.Cell(r, source.FirstColumn + 1))).ToArray()
        Dim top As Double = Math.Max(values.Max(), 1)
        Using picture As New Bitmap(640, 480), g As Graphics = Graphics.FromImage(picture),
              font As New Font(FontFamily.GenericSansSerif, 10), bold As New Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold)
            g.Clear(Color.White)
            Dim centred As New StringFormat() With {.Alignment = StringAlignment.Center}
            Dim plot As New Rectangle(90, 60, 520, 320)
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            g.DrawString(top.ToString(), font, Brushes.Black, plot.Left - 45, plot.Top - 7)
            g.DrawString("0", font, Brushes.Black, plot.Left - 20, plot.Bottom - 7)
            Dim slot As Single = CSng(plot.Width / values.Length)
            For i As Integer = 0 To values.Length - 1
                Dim height As Single = CSng(values(i) / top * plot.Height)
                g.FillRectangle(Brushes.SteelBlue, plot.Left + slot * i + slot / 5, plot.Bottom - height, slot * 3 / 5, height)
                g.DrawString(CStr(source.Cell(rows(i), source.FirstColumn)), font, Brushes.Black, New RectangleF(plot.Left + slot * i, plot.Bottom + 5, slot, 20), centred)
            Next
            If HasTitle Then g.DrawString(ChartTitle.Text, bold, Brushes.Black, New RectangleF(0, 15, 640, 30), centred)
            If axisList(1).HasTitle Then g.DrawString(axisList(1).AxisTitle.Text, font, Brushes.Black, New RectangleF(plot.Left, plot.Bottom + 35, plot.Width, 20), centred)
            If axisList(2).HasTitle Then
                g.TranslateTransform(25, plot.Top + plot.Height / 2)
                g.RotateTransform(-90)
                g.DrawString(axisList(2).AxisTitle.Text, font, Brushes.Black, New RectangleF(-plot.Height / 2, -10, plot.Height, 20), centred)
                g.ResetTransform()
            End If
            picture.Save(Filename, ImageFormat.Jpeg)
        End Using
    End Sub
End Class
