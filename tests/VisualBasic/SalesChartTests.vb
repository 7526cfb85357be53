Imports System.Drawing
Imports System.IO

Public Class SalesChartTests

    ' Runs the program as the README starts it, in an empty folder, where C:\excel.jpg is a file of
    ' that literal name.
    <Fact>
    Public Sub TheProgramExportsTheChartAsAnImage()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConsoleApplication1.exe") & """") With {
            .WorkingDirectory = folder, .UseShellExecute = False}
        Using program As Process = Process.Start(start)
            Assert.True(program.WaitForExit(60000))
            Assert.Equal(0, program.ExitCode)
        End Using
        Using chart As Image = Image.FromFile(Path.Combine(folder, "C:\excel.jpg"))
            Assert.Equal(640, chart.Width)
        End Using
    End Sub
End Class
