/*
 * Fetches the weather report for Moscow, Russia from a GetWeather proxy when the button is clicked
 * and shows the reply. The raw reply goes into the multi-line text box, and if it parses as XML
 * with a Temperature child under its root, that text is shown in the label. Page_Load runs before
 * the click handler and clears the label, so the label only holds a value from the current click.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using Погода_Web.net.webservicex.www;
using Read_HTML.net.webservicex.www;
using System.Xml;

namespace Погода_Web
{
    public class WebForm1 : System.Web.UI.Page
    {
        private Button _Button1;

        public WebForm1()
        {
            this.Load += Page_Load;
        }

        protected virtual HtmlForm form1 { get; set; }

        protected virtual Button Button1
        {
            get { return _Button1; }
            set
            {
                // Unhooking before the swap keeps Button1_Click attached to one button only, with
                // no doubled handler after reassignment.
                if (_Button1 != null) _Button1.Click -= Button1_Click;
                _Button1 = value;
                if (_Button1 != null) _Button1.Click += Button1_Click;
            }
        }

        protected virtual TextBox TextBox1 { get; set; }

        protected virtual Label Label1 { get; set; }

        protected void Page_Load(object sender, EventArgs e)
        {
            Button1.Text = "Выяснить погоду";
            Label1.Text = null;
            TextBox1.TextMode = TextBoxMode.MultiLine;
        }

        private void Button1_Click(object sender, EventArgs e)
        {
           var GW=new GlobalWeather();
            var str=GW.GetWeather("Moscow","Russia");
            TextBox1.Text = str;
            var xmlDoc = new XmlDocument();
            // With a null resolver, LoadXml fetches no external DTD or entity that the reply
            // refers to.
            xmlDoc.XmlResolver = null;
            try
            {
                xmlDoc.LoadXml(str);
            }
            catch (XmlException)
            {
                // Not a report (such as "Data Not Found"): TextBox1 shows the reply, Label1 stays empty.
                return;
            }
            // The report's root element, whether or not an XML declaration comes before it.
            XmlNode oNode = xmlDoc.DocumentElement;
            
            // Only a direct child of the root matches here; if there is none, the label stays
            // empty.
            var el = oNode["Temperature"];
            if (el != null) Label1.Text = "Температура воздуха в Москве: " + el.InnerText;
        }
    }
}
