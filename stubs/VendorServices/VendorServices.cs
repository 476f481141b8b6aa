// Stand-in for the vendor's web services, which cannot be had here: a small SOAP 1.1 server on 127.0.0.1.
// - Product update (GetLatestUpdate, GetUpgradeInfo, GetREDocsLatestVersions) answers from the list of
//   latest versions in VendorServices.versions.xml, in the SOAP namespace of the request (each proxy has
//   its own), so "Download Update" compares the installed revision with it.
// - Product-code activation (DownloadCode, GetClientID, GetRenewalCode) is a licence server: it always
//   refuses with a SOAP fault, and says so on its console ("DownloadCode EDF: refused"). No key is made here.
// - 1099-S filing and release tracking: FilingServices.cs.
// Start: mono bin/VendorServices.exe [port]   (default 8573, the port in the URL settings of 079/081/036 and the product key libraries)
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml;
using System.Xml.Linq;

namespace VendorServices
{
    public static class VendorServer
    {
        const string SoapNs = "http://schemas.xmlsoap.org/soap/envelope/";

        public static int Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8573;
            Start(port, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VendorServices.versions.xml"));
            Console.WriteLine("Vendor services stand-in on http://127.0.0.1:" + port + "/ (Ctrl+C ends)");
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }

        /// <summary>Starts listening on 127.0.0.1:port and answers each request on a pool thread.</summary>
        public static HttpListener Start(int port, string listFile)
        {
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            new Thread(() =>
            {
                while (listener.IsListening)
                {
                    HttpListenerContext ctx;
                    try { ctx = listener.GetContext(); } catch (Exception) { return; }
                    ThreadPool.QueueUserWorkItem(_ => Answer(ctx, listFile));
                }
            }) { IsBackground = true }.Start();
            return listener;
        }

        static void Answer(HttpListenerContext ctx, string listFile)
        {
            string body;
            int status = 200;
            try
            {
                var request = XDocument.Load(ctx.Request.InputStream);
                var call = request.Descendants(XName.Get("Body", SoapNs)).Elements().First();
                body = Operation(call, XDocument.Load(listFile).Root);
            }
            catch (Exception ex)
            {
                status = 500;
                body = "<soap:Fault><faultcode>soap:Server</faultcode><faultstring>" + SecurityElement(ex.Message) +
                       "</faultstring><detail>" + SecurityElement(ex.Message) + "</detail></soap:Fault>";
            }
            byte[] bytes = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"" + SoapNs +
                "\" xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\" xmlns:xsd=\"http://www.w3.org/2001/XMLSchema\"><soap:Body>" +
                body + "</soap:Body></soap:Envelope>");
            ctx.Response.StatusCode = status;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        static string SecurityElement(string text) { return System.Security.SecurityElement.Escape(text); }

        static string Operation(XElement call, XElement list)
        {
            string ns = call.Name.NamespaceName, op = call.Name.LocalName;
            Func<string, string> arg = n => (string)call.Element(XName.Get(n, ns)) ?? "";
            var app = list.Elements("app").FirstOrDefault(a => (string)a.Attribute("id") == arg("AppID"));
            string result;
            switch (op)
            {
                case "GetLatestUpdate":
                    bool newer = app != null && (int)app.Attribute("revision") > int.Parse(arg("ClientVersion"));
                    result = Version(newer, newer ? (string)app.Attribute("message") : "", newer ? (string)app.Attribute("path") : "");
                    break;
                case "GetUpgradeInfo":
                    string upgrade = app == null ? null : (string)app.Attribute("upgradePath");
                    result = Version(upgrade != null, upgrade == null ? "" : (string)app.Attribute("upgradeMessage"), upgrade ?? "");
                    break;
                case "GetREDocsLatestVersions":
                    result = DocsVersions(list, arg("AppID"));
                    break;
                case "DownloadCode":
                case "GetClientID":
                case "GetRenewalCode":
                    Console.WriteLine(op + " " + arg("Product") + ": refused");
                    throw new InvalidOperationException("Activation refused: this installation runs unlicensed.");
                default:
                    result = FilingServices.Operation(call);
                    break;
            }
            return "<" + op + "Response xmlns=\"" + ns + "\"><" + op + "Result>" + result + "</" + op + "Result></" + op + "Response>";
        }

        static string Version(bool available, string message, string path)
        {
            return "<NewVersionAvailable>" + (available ? "true" : "false") + "</NewVersionAvailable>" +
                   "<ALClientMsg>" + SecurityElement(message) + "</ALClientMsg><ALUpdatePath>" + SecurityElement(path) + "</ALUpdatePath>" +
                   "<PLClientMsg>" + SecurityElement(message) + "</PLClientMsg><PLUpdatePath>" + SecurityElement(path) + "</PLUpdatePath>";
        }

        /// <summary>A DataSet with table REDocsVersions (StateID, VersionNum, UpdatePath), as schema plus diffgram.</summary>
        static string DocsVersions(XElement list, string appId)
        {
            var ds = new DataSet("NewDataSet");
            var table = ds.Tables.Add("REDocsVersions");
            table.Columns.Add("StateID");
            table.Columns.Add("VersionNum", typeof(int));
            table.Columns.Add("UpdatePath");
            foreach (var d in list.Elements("docs").Where(d => (string)d.Attribute("app") == appId))
                table.Rows.Add((string)d.Attribute("stateId"), (int)d.Attribute("version"), (string)d.Attribute("path"));
            ds.AcceptChanges();
            var schema = new StringWriter();
            ds.WriteXmlSchema(schema);
            var data = new StringWriter();
            ds.WriteXml(data, XmlWriteMode.DiffGram);
            // The rows are in no namespace; xmlns="" keeps them out of the response's default one.
            return XElement.Parse(schema.ToString()).ToString(SaveOptions.DisableFormatting) +
                   XElement.Parse(data.ToString()).ToString(SaveOptions.DisableFormatting).Replace("<NewDataSet>", "<NewDataSet xmlns=\"\">");
        }
    }
}
