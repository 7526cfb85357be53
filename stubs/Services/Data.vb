Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Xml
Imports System.Xml.Linq

' Reads the stand-ins' data files (stubs/App_Data) and turns their records into the DataSet and
' XML answers the services give.
Friend Module Data

    Function Load(ByVal name As String) As XDocument
        Return XDocument.Load(Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data", name))
    End Function

    Function DateOf(ByVal record As XElement) As Date
        Return Date.ParseExact(record.@Date, "yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    ' One table named tableName with the given columns and a row for each record, filled from the
    ' record's attributes of the same names.
    Function Table(ByVal dataSetName As String, ByVal tableName As String, ByVal columns As IEnumerable(Of String), ByVal records As IEnumerable(Of XElement)) As DataSet
        Dim result As New DataSet(dataSetName)
        Dim rows As DataTable = result.Tables.Add(tableName)
        For Each column As String In columns
            rows.Columns.Add(column)
        Next
        For Each record As XElement In records
            rows.Rows.Add((From column As DataColumn In rows.Columns Select CObj(record.Attribute(column.ColumnName)?.Value)).ToArray())
        Next
        Return result
    End Function

    Function Xml(ByVal answer As DataSet) As XmlNode
        Dim document As New XmlDocument()
        document.LoadXml(answer.GetXml())
        Return document.DocumentElement
    End Function
End Module
