// Stand-in for the vendor's 1099-S filing service (/HUD1099s/_1099s.asmx) and release-tracking service
// (/ReleaseTrack/RT.asmx), which cannot be had here. It answers from its input and keeps filers, filings and
// orders in VendorServices.filings.xml beside the program. Elements are read by local name.
// - A filer's first password is its account password; later calls with another password are refused.
// - Submit1099 gives a new confirmation number (HardError for a missing tax ID or name);
//   GetFiler1099S lists the filer's submissions filed between two dates (table Filer1099S).
// - CreateFilerAccount, SubmitOrder (order and lien confirmation numbers), RemoveOrder, UpdateFilerPwd,
//   GetOrderStatus and GetFilerOrders (one row per lien, the columns of the order-status screen).
using System;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Xml;
using System.Xml.Linq;

namespace VendorServices
{
    /// <summary>
    /// Each call takes one lock, reloads the whole state file (or starts an empty "filings" root
    /// when none exists), sends the call to the 1099-S or release-tracking handler according to
    /// whether its namespace contains "ReleaseTrack", then writes the state back before returning.
    /// A call that throws therefore leaves the file unchanged. Calls that change state answer with
    /// a hand-built result fragment. The two listing calls answer with a DataSet or DataTable
    /// written as its schema followed by a diffgram.
    /// </summary>
    public static class FilingServices
    {
        static readonly object lock_ = new object();
        /// <summary>The file that holds filers, filings and orders (beside the program unless set).</summary>
        public static string StateFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VendorServices.filings.xml");

        /// <summary>The result element's content for one call, in the call's namespace.</summary>
        public static string Operation(XElement call)
        {
            lock (lock_)
            {
                var state = File.Exists(StateFile) ? XDocument.Load(StateFile).Root : new XElement("filings");
                bool rt = call.Name.NamespaceName.Contains("ReleaseTrack");
                string result = rt ? ReleaseTrack(call, state) : Filing1099(call, state);
                state.Save(StateFile);
                return result;
            }
        }

        static XElement El(XElement e, params string[] path)
        {
            foreach (var name in path)
                e = e == null ? null : e.Elements().FirstOrDefault(c => c.Name.LocalName == name);
            return e;
        }

        static string Val(XElement e, params string[] path) { return ((string)El(e, path) ?? "").Trim(); }

        static string X(string text) { return System.Security.SecurityElement.Escape(text ?? ""); }

        static DateTime Date(string text) { return DateTime.Parse(text, CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind).Date; }

        /// <summary>Null when the password is the filer's (or the filer is new: the password becomes its own).</summary>
        static string CheckFiler(XElement state, string kind, string taxId, string pwd, string name)
        {
            var filer = state.Elements(kind).FirstOrDefault(f => (string)f.Attribute("taxId") == taxId);
            if (filer == null)
            {
                state.Add(new XElement(kind, new XAttribute("taxId", taxId), new XAttribute("pwd", pwd), new XAttribute("name", name ?? "")));
                return null;
            }
            return (string)filer.Attribute("pwd") == pwd ? null : "Invalid filer tax ID or password.";
        }

        static string Filing1099(XElement call, XElement state)
        {
            switch (call.Name.LocalName)
            {
                case "Submit1099":
                {
                    string filerId = Val(call, "Filer", "TaxID"), clientId = Val(call, "Client", "TaxID");
                    if (filerId == "" || Val(call, "Filer", "Name1") == "")
                        return Return1099("HardError", "", "The filer's tax ID and name are required.");
                    if (clientId == "" || Val(call, "Client", "Name1") == "")
                        return Return1099("HardError", "", "The seller's tax ID and name are required.");
                    string error = CheckFiler(state, "filer1099", filerId, Val(call, "Filer", "FillerPassword"), Val(call, "Filer", "Name1"));
                    if (error != null) return Return1099("HardError", "", error);
                    string confirmation = "S" + DateTime.Now.ToString("yyMMdd") + "-" + (state.Elements("s1099").Count() + 1).ToString("00000");
                    state.Add(new XElement("s1099", new XAttribute("id", confirmation), new XAttribute("filer", filerId),
                        new XAttribute("filed", DateTime.Today.ToString("yyyy-MM-dd")),
                        new XAttribute("ClosingDate", Val(call, "Client", "ClosingDate")), new XAttribute("FileNum", Val(call, "Client", "CaseFileNum")),
                        new XAttribute("Name1", Val(call, "Client", "Name1")), new XAttribute("Name2", Val(call, "Client", "Name2")),
                        new XAttribute("AllocationAmt", Val(call, "Client", "GrossAllocation")),
                        new XAttribute("PropTaxCreditAmt", Val(call, "Client", "SellerPrePaidTaxCredit")),
                        new XAttribute("FirmName", Val(call, "Filer", "Name1"))));
                    return Return1099("Success", confirmation, "1099-S submitted.");
                }
                case "Update1099":
                {
                    var filing = state.Elements("s1099").FirstOrDefault(s => (string)s.Attribute("id") == Val(call, "Hud1099sID"));
                    if (filing == null) return Return1099("HardError", "", "No 1099-S with this confirmation number.");
                    filing.SetAttributeValue("Name1", Val(call, "Client", "Name1"));
                    filing.SetAttributeValue("Name2", Val(call, "Client", "Name2"));
                    filing.SetAttributeValue("AllocationAmt", Val(call, "Client", "GrossAllocation"));
                    return Return1099("Success", (string)filing.Attribute("id"), "1099-S updated.");
                }
                case "UpdateFilerPwd":
                {
                    string error = ChangePassword(state, "filer1099", call);
                    return error == null ? Return1099("Success", "", "Password changed.") : Return1099("HardError", "", error);
                }
                case "GetFiler1099S":
                {
                    string filerId = Val(call, "FilerCode");
                    var filer = state.Elements("filer1099").FirstOrDefault(f => (string)f.Attribute("taxId") == filerId);
                    if (filer == null || (string)filer.Attribute("pwd") != Val(call, "Pwd"))
                        throw new InvalidOperationException("Invalid filer tax ID or password.");
                    DateTime from = Date(Val(call, "FromDate")), to = Date(Val(call, "ToDate"));
                    var ds = new DataSet("NewDataSet");
                    var table = ds.Tables.Add("Filer1099S");
                    table.Columns.Add("ClosingDate", typeof(DateTime));
                    foreach (var c in new[] { "FileNum", "Name1", "Name2" }) table.Columns.Add(c);
                    table.Columns.Add("AllocationAmt", typeof(double));
                    table.Columns.Add("PropTaxCreditAmt", typeof(double));
                    table.Columns.Add("FirmName");
                    table.Columns.Add("FromDate", typeof(DateTime));
                    table.Columns.Add("ToDate", typeof(DateTime));
                    foreach (var s in state.Elements("s1099").Where(s => (string)s.Attribute("filer") == filerId))
                    {
                        DateTime filed = Date((string)s.Attribute("filed"));
                        if (filed < from || filed > to) continue;
                        table.Rows.Add(Date((string)s.Attribute("ClosingDate")), (string)s.Attribute("FileNum"), (string)s.Attribute("Name1"),
                            (string)s.Attribute("Name2"), Number((string)s.Attribute("AllocationAmt")), Number((string)s.Attribute("PropTaxCreditAmt")),
                            (string)filer.Attribute("name"), from, to);
                    }
                    return Serialized(ds, null);
                }
            }
            throw new InvalidOperationException("Unknown operation " + call.Name.LocalName + ".");
        }

        static double Number(string text) { double d; return double.TryParse(text, NumberStyles.Any, CultureInfo.InvariantCulture, out d) ? d : 0; }

        static string ChangePassword(XElement state, string kind, XElement call)
        {
            var filer = state.Elements(kind).FirstOrDefault(f => (string)f.Attribute("taxId") == Val(call, "FilerNum"));
            if (filer == null || (string)filer.Attribute("pwd") != Val(call, "OldValue")) return "Invalid filer tax ID or password.";
            filer.SetAttributeValue("pwd", Val(call, "NewValue"));
            return null;
        }

        static string Return1099(string type, string id, string message)
        {
            return "<ReturnType>" + type + "</ReturnType><ReturnID>" + X(id) + "</ReturnID><Message>" + X(message) + "</Message>";
        }

        static string ReleaseTrack(XElement call, XElement state)
        {
            switch (call.Name.LocalName)
            {
                case "CreateFilerAccount":
                {
                    string taxId = Val(call, "Filer", "TaxID");
                    if (taxId == "" || Val(call, "Filer", "FillerPassword") == "") return Order("HardError", "The tax ID and password are required.", "", null);
                    if (state.Elements("rtFiler").Any(f => (string)f.Attribute("taxId") == taxId))
                        return Order("HardError", "A Release Track account exists for this tax ID.", "", null);
                    CheckFiler(state, "rtFiler", taxId, Val(call, "Filer", "FillerPassword"), Val(call, "Filer", "CompanyName"));
                    return Order("Success", "Release Track account created.", "", null);
                }
                case "SubmitOrder":
                {
                    var order = El(call, "OrderBO");
                    string taxId = Val(order, "Filer", "TaxID");
                    if (taxId == "") return Order("HardError", "The filer's tax ID is required.", "", null);
                    string error = CheckFiler(state, "rtFiler", taxId, Val(order, "Filer", "FillerPassword"), Val(order, "Filer", "CompanyName"));
                    if (error != null) return Order("HardError", error, "", null);
                    int n = state.Elements("order").Count() + 1;
                    string confirmation = "RT" + DateTime.Now.ToString("yyMMdd") + "-" + n.ToString("00000");
                    var saved = new XElement("order", new XAttribute("id", confirmation), new XAttribute("filer", taxId),
                        new XAttribute("filed", DateTime.Today.ToString("yyyy-MM-dd")), new XAttribute("FileNum", Val(order, "FileNum")),
                        new XAttribute("Borrower", (Val(order, "BorrowerFirstName") + " " + Val(order, "BorrowerLastName")).Trim()));
                    int i = 0;
                    var liens = El(order, "Liens");
                    foreach (var lien in liens == null ? Enumerable.Empty<XElement>() : liens.Elements())
                        saved.Add(new XElement("lien", new XAttribute("LienID", Val(lien, "FileLienID")), new XAttribute("ConfirmationNum", confirmation + "-" + ++i),
                            new XAttribute("PayoffDt", Val(lien, "PayoffDate")), new XAttribute("PayoffEntity", Val(lien, "PayoffEntity")),
                            new XAttribute("LoanNum", Val(lien, "LoanNum"))));
                    state.Add(saved);
                    return Order("Success", "Order received.", confirmation, saved);
                }
                case "RemoveOrder":
                {
                    var order = FindOrder(state, call);
                    if (order == null) return Order("HardError", "Invalid filer tax ID, password or order number.", "", null);
                    order.Remove();
                    return Order("Success", "Order removed.", "", null);
                }
                case "UpdateFilerPwd":
                {
                    string error = ChangePassword(state, "rtFiler", call);
                    return error == null ? Order("Success", "Password changed.", "", null) : Order("HardError", error, "", null);
                }
                case "GetOrderStatus":
                {
                    var order = FindOrder(state, call);
                    if (order == null) throw new InvalidOperationException("Invalid filer tax ID, password or order number.");
                    DateTime filed = Date((string)order.Attribute("filed"));
                    return Serialized(null, StatusTable(state, new[] { order }, filed, filed));
                }
                case "GetFilerOrders":
                {
                    string taxId = Val(call, "FilerCode");
                    if (!state.Elements("rtFiler").Any(f => (string)f.Attribute("taxId") == taxId && (string)f.Attribute("pwd") == Val(call, "Pwd")))
                        throw new InvalidOperationException("Invalid filer tax ID or password.");
                    DateTime from = Date(Val(call, "FromDate")), to = Date(Val(call, "ToDate"));
                    var orders = state.Elements("order").Where(o => (string)o.Attribute("filer") == taxId &&
                        Date((string)o.Attribute("filed")) >= from && Date((string)o.Attribute("filed")) <= to);
                    return Serialized(null, StatusTable(state, orders, from, to));
                }
            }
            throw new InvalidOperationException("Unknown operation " + call.Name.LocalName + ".");
        }

        static XElement FindOrder(XElement state, XElement call)
        {
            string taxId = Val(call, "FilerCode");
            bool filerOk = state.Elements("rtFiler").Any(f => (string)f.Attribute("taxId") == taxId && (string)f.Attribute("pwd") == Val(call, "Pwd"));
            return filerOk ? state.Elements("order").FirstOrDefault(o => (string)o.Attribute("id") == Val(call, "OrderConfirmationID") &&
                (string)o.Attribute("filer") == taxId) : null;
        }

        static DataTable StatusTable(XElement state, System.Collections.Generic.IEnumerable<XElement> orders, DateTime from, DateTime to)
        {
            var table = new DataTable("OrderStatus");
            foreach (var c in new[] { "ConfirmationNum", "PayoffDt", "FileNum", "Borrower", "PayoffEntity", "LoanNum", "Status",
                                      "VendorStatusDesc", "VendorNote", "VendorDocLink", "FirmName" })
                table.Columns.Add(c);
            table.Columns.Add("FromDate", typeof(DateTime));
            table.Columns.Add("ToDate", typeof(DateTime));
            foreach (var order in orders)
            {
                var filer = state.Elements("rtFiler").First(f => (string)f.Attribute("taxId") == (string)order.Attribute("filer"));
                foreach (var lien in order.Elements("lien"))
                {
                    string payoff = (string)lien.Attribute("PayoffDt");
                    table.Rows.Add((string)lien.Attribute("ConfirmationNum"), payoff.Length >= 10 ? payoff.Substring(0, 10) : payoff,
                        (string)order.Attribute("FileNum"), (string)order.Attribute("Borrower"), (string)lien.Attribute("PayoffEntity"),
                        (string)lien.Attribute("LoanNum"), "Received", "Order received " + (string)order.Attribute("filed"), "", "",
                        (string)filer.Attribute("name"), from, to);
                }
            }
            return table;
        }

        /// <summary>A ResposeOrder: the order's and each lien's confirmation numbers, where to pay and mail.</summary>
        static string Order(string type, string message, string confirmation, XElement order)
        {
            string liens = order == null ? "" : string.Concat(order.Elements("lien").Select(l =>
                "<ResposeLien><ConfirmationNum>" + X((string)l.Attribute("ConfirmationNum")) + "</ConfirmationNum><LienID>" +
                X((string)l.Attribute("LienID")) + "</LienID></ResposeLien>"));
            const string address = "<Address1>Release Tracking Service</Address1><Address2>127.0.0.1 stand-in</Address2><City></City><State></State><Zip></Zip>";
            return "<ReturnType>" + type + "</ReturnType><Message>" + X(message) + "</Message><OrderConfirmationNo>" + X(confirmation) +
                   "</OrderConfirmationNo><Liens>" + liens + "</Liens><InvoicePaymentAddress>" + address + "</InvoicePaymentAddress><ReleaseMailAddress>" +
                   address + "</ReleaseMailAddress><StatuaryLanguage></StatuaryLanguage><StatuaryMandatoryFlag>false</StatuaryMandatoryFlag>" +
                   "<PerLienChargeAmt>0</PerLienChargeAmt><ESPhone></ESPhone><ESEmail></ESEmail><ESFax></ESFax><VendorPhone></VendorPhone>" +
                   "<VendorEmail></VendorEmail><VendorFax></VendorFax>";
        }

        /// <summary>A DataSet or DataTable as its schema plus diffgram, the form the proxies read back.</summary>
        static string Serialized(DataSet ds, DataTable table)
        {
            var schema = new StringWriter();
            var data = new StringWriter();
            if (ds != null) { ds.AcceptChanges(); ds.WriteXmlSchema(schema); ds.WriteXml(data, XmlWriteMode.DiffGram); }
            else { table.AcceptChanges(); table.WriteXmlSchema(schema); table.WriteXml(data, XmlWriteMode.DiffGram); }
            // The rows are in no namespace; xmlns="" keeps them out of the response's default one.
            var diffgram = XElement.Parse(data.ToString());
            foreach (var e in diffgram.Elements().Where(e => e.Name.Namespace == XNamespace.None))
                e.SetAttributeValue("xmlns", "");
            return XElement.Parse(schema.ToString()).ToString(SaveOptions.DisableFormatting) + diffgram.ToString(SaveOptions.DisableFormatting);
        }
    }
}
