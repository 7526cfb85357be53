/*
 * Checks the weather page two ways. The first test posts the page over HTTP, copying its hidden __
 * fields so the request counts as a postback from the page's own form, then checks the XML report
 * in the textarea and the temperature label. The second test subclasses WebForm1, gives it fresh
 * controls and raises Button1's postback event in this process. In that test an HttpListener on a
 * free local port answers with a SOAP envelope that wraps each given reply, and the page's web
 * service URL setting is pointed at it.
 */
using System;
using System.Collections.Specialized;
using System.Configuration;
using System.Net;
using System.Net.Sockets;
using System.Security;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using System.Web.UI;
using System.Web.UI.WebControls;
using Xunit;

public class WeatherPageTests
{
    // The page as the stand-in host serves it (bash stubs/host.sh start).
    const string Page = "http://127.0.0.1:8091/WebForm1.aspx";

    [Fact]
    public void TheButtonShowsMoscowsReportAndTemperature()
    {
        var web = new WebClient { Encoding = Encoding.UTF8 };
        // Sending Button1 with its caption makes the postback raise that button's click.
        var form = new NameValueCollection { { "Button1", "Выяснить погоду" }, { "TextBox1", "" } };
        // Picks up fields such as __VIEWSTATE; the pattern expects the attributes in name, id,
        // value order.
        foreach (Match field in Regex.Matches(web.DownloadString(Page), "name=\"(__\\w+)\" id=\"\\w+\" value=\"([^\"]*)\""))
            form.Add(field.Groups[1].Value, field.Groups[2].Value);

        var answer = Encoding.UTF8.GetString(web.UploadValues(Page, form));

        // The textarea's content is HTML-encoded, so it is decoded before the checks; Singleline
        // lets the match span lines, and the lazy group stops at the first closing tag.
        var report = WebUtility.HtmlDecode(Regex.Match(answer, "<textarea[^>]*>\\s*(.*?)</textarea>", RegexOptions.Singleline).Groups[1].Value);
        Assert.StartsWith("<?xml", report);
        Assert.Contains("<Location>Moscow", report);
        // The label is checked in the raw markup, because the span tag is part of the expected
        // text.
        Assert.Contains("<span id=\"Label1\">Температура воздуха в Москве:  23 F (-5 C)</span>", answer);
    }

    // The page's own button, clicked in this process.
    class ClickedPage : Погода_Web.WebForm1
    {
        public string Click()
        {
            // The controls are set here because the page never goes through its normal life cycle;
            // with CausesValidation false, raising the event doesn't call Validate on a page the
            // button isn't in.
            Button1 = new Button { CausesValidation = false };
            TextBox1 = new TextBox();
            Label1 = new Label();
            ((IPostBackEventHandler)Button1).RaisePostBackEvent(null);
            return Label1.Text;
        }
    }

    // A weather service in this test, on this machine, gives the reply; the page shows what it can of it.
    [Theory]
    [InlineData("<CurrentWeather><Temperature> 23 F (-5 C)</Temperature></CurrentWeather>", "Температура воздуха в Москве:  23 F (-5 C)")]
    [InlineData("Data Not Found", "")]
    [InlineData("<?xml version=\"1.0\" encoding=\"utf-16\"?><CurrentWeather><Status>Success</Status></CurrentWeather>", "")]
    public async Task TheButtonTakesAnyReply(string reply, string label)
    {
        // Port 0 makes the system choose a free port; the listener is stopped at once so
        // HttpListener can take that port.
        var free = new TcpListener(IPAddress.Loopback, 0);
        free.Start();
        var url = "http://127.0.0.1:" + ((IPEndPoint)free.LocalEndpoint).Port + "/";
        free.Stop();
        var service = new HttpListener();
        service.Prefixes.Add(url);
        service.Start();
        // Serves exactly one request: GetContext blocks until the page's call arrives.
        var answer = Task.Run(() =>
        {
            var context = service.GetContext();
            // The reply is XML-escaped because it travels as the text of GetWeatherResult, so the
            // client gets it back unchanged.
            var body = Encoding.UTF8.GetBytes("<soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>" +
                "<GetWeatherResponse xmlns=\"http://www.webserviceX.NET\"><GetWeatherResult>" + SecurityElement.Escape(reply) +
                "</GetWeatherResult></GetWeatherResponse></soap:Body></soap:Envelope>");
            context.Response.ContentType = "text/xml; charset=utf-8";
            context.Response.OutputStream.Write(body, 0, body.Length);
            context.Response.Close();
        });
        // The generated settings class is found by its assembly-qualified name, and Default is
        // static, so it is read with a null target.
        var settings = (ApplicationSettingsBase)Type.GetType("Read_HTML.net.webservicex.My.MySettings, ReadHTMLnetwebservicex").GetProperty("Default").GetValue(null);
        // Points the web service address setting at the listener for this run.
        settings["Read_HTML_net_webservicex_www_GlobalWeather"] = url;
        try
        {
            Assert.Equal(label, new ClickedPage().Click());
            // Completes only once the listener has answered, and rethrows anything that failed
            // inside it.
            await answer;
        }
        finally
        {
            // Frees the port even when an assertion failed.
            service.Stop();
        }
    }
}
