using System;
using System.Collections.Specialized;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using Xunit;

public class WeatherPageTests
{
    // The page as the stand-in host serves it (bash stubs/host.sh start).
    const string Page = "http://127.0.0.1:8091/WebForm1.aspx";

    [Fact]
    public void TheButtonShowsMoscowsReportAndTemperature()
    {
        var web = new WebClient { Encoding = Encoding.UTF8 };
        var form = new NameValueCollection { { "Button1", "Выяснить погоду" }, { "TextBox1", "" } };
        foreach (Match field in Regex.Matches(web.DownloadString(Page), "name=\"(__\\w+)\" id=\"\\w+\" value=\"([^\"]*)\""))
            form.Add(field.Groups[1].Value, field.Groups[2].Value);

        var answer = Encoding.UTF8.GetString(web.UploadValues(Page, form));

        var report = WebUtility.HtmlDecode(Regex.Match(answer, "<textarea[^>]*>\\s*(.*?)</textarea>", RegexOptions.Singleline).Groups[1].Value);
        Assert.StartsWith("<?xml", report);
        Assert.Contains("<Location>Moscow", report);
        Assert.Contains("<span id=\"Label1\">Температура воздуха в Москве:  23 F (-5 C)</span>", answer);
    }
}
