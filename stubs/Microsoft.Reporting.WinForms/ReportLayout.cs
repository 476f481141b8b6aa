// Stand-in for Microsoft.Reporting.WinForms: reads an RDLC report definition and lays it out into pages of
// text boxes and lines, filled from the report's data sources. It knows the plain report items (Textbox,
// Line, Rectangle, List, Table, Tablix, Subreport, page header and footer) and the plain expressions
// (Fields!X.Value, literals, &, + and -, Sum/Count/First/Last/Min/Max/Avg/CountRows, Globals!PageNumber,
// Globals!TotalPages, Globals!ExecutionTime, Format/FormatCurrency/FormatNumber). Anything else gives a Warning.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace Microsoft.Reporting.WinForms
{
    /// <summary>A piece of text or a line on a page; positions in hundredths of an inch.</summary>
    internal class PageItem
    {
        public RectangleF Bounds;
        public string Text;
        public float FontSize = 10f;
        public bool Bold;
        public StringAlignment Align = StringAlignment.Near;
        public bool IsLine;
    }

    internal class ReportPage
    {
        public readonly List<PageItem> Items = new List<PageItem>();
        public SizeF Size;
    }

    internal class ReportLayout
    {
        const string PageNumberMark = "\u0001PageNumber\u0001", TotalPagesMark = "\u0001TotalPages\u0001";

        class Scope
        {
            public List<Dictionary<string, object>> Rows;
            public Dictionary<string, object> Current { get { return Rows.Count > 0 ? Rows[0] : null; } }
            public Dictionary<string, object> Row;
            public Dictionary<string, object> At { get { return Row ?? Current; } }
        }

        readonly LocalReport report_;
        readonly List<Warning> warnings_;
        readonly List<PageItem> flow_ = new List<PageItem>();
        readonly List<float> breaks_ = new List<float>();

        ReportLayout(LocalReport report, List<Warning> warnings) { report_ = report; warnings_ = warnings; }

        internal static List<ReportPage> Build(LocalReport report, string deviceInfo, List<Warning> warnings)
        {
            return new ReportLayout(report, warnings).Pages(deviceInfo);
        }

        List<ReportPage> Pages(string deviceInfo)
        {
            var root = XDocument.Load(report_.ReportPath).Root;
            XElement device = string.IsNullOrEmpty(deviceInfo) ? null : XElement.Parse(deviceInfo);
            Func<string, string, float, float> page = (name, deviceName, otherwise) =>
            {
                var fromDevice = device == null ? null : device.Element(deviceName);
                var fromReport = First(root, name);
                return fromDevice != null ? Length(fromDevice.Value) : fromReport != null ? Length(fromReport.Value) : otherwise;
            };
            float width = page("PageWidth", "PageWidth", 850), height = page("PageHeight", "PageHeight", 1100);
            float top = page("TopMargin", "MarginTop", 50), left = page("LeftMargin", "MarginLeft", 50);
            float bottom = page("BottomMargin", "MarginBottom", 50);

            var data = Data(root, null);
            var header = First(root, "PageHeader");
            var footer = First(root, "PageFooter");
            float headerHeight = header == null ? 0 : Length((string)header.Element(N(header, "Height")));
            float footerHeight = footer == null ? 0 : Length((string)footer.Element(N(footer, "Height")));

            var body = First(root, "Body");
            LayoutItems(body.Element(N(body, "ReportItems")), 0, 0, data, root);
            var bodyItems = new List<PageItem>(flow_);

            var pages = new List<ReportPage>();
            float contentHeight = height - top - bottom - headerHeight - footerHeight, start = 0;
            foreach (var item in bodyItems.OrderBy(i => i.Bounds.Top))
            {
                float forced = breaks_.Where(b => b > start && b <= item.Bounds.Top + 0.5f).DefaultIfEmpty(-1).Max();
                if (pages.Count == 0) pages.Add(new ReportPage());
                else if (forced >= 0) { pages.Add(new ReportPage()); start = forced; }
                else if (item.Bounds.Bottom > start + contentHeight && item.Bounds.Top > start) { pages.Add(new ReportPage()); start = item.Bounds.Top; }
                item.Bounds.Offset(left, top + headerHeight - start);
                pages[pages.Count - 1].Items.Add(item);
            }
            if (pages.Count == 0) pages.Add(new ReportPage());
            for (int p = 0; p < pages.Count; p++)
            {
                pages[p].Size = new SizeF(width, height);
                foreach (var band in new[] { Tuple.Create(header, top), Tuple.Create(footer, height - bottom - footerHeight) })
                {
                    if (band.Item1 == null) continue;
                    flow_.Clear();
                    LayoutItems(band.Item1.Element(N(band.Item1, "ReportItems")), left, band.Item2, data, root);
                    pages[p].Items.AddRange(flow_);
                }
                foreach (var item in pages[p].Items.Where(i => i.Text != null))
                    item.Text = item.Text.Replace(PageNumberMark, (p + 1).ToString()).Replace(TotalPagesMark, pages.Count.ToString());
            }
            return pages;
        }

        /// <summary>Lays out a ReportItems element at (x0, y0); returns the lowest point reached.</summary>
        float LayoutItems(XElement items, float x0, float y0, Scope scope, XElement root)
        {
            float shift = 0, lowest = y0;
            if (items == null) return lowest;
            foreach (var item in items.Elements().OrderBy(i => Length((string)i.Element(N(i, "Top")))))
            {
                float top = Length((string)item.Element(N(item, "Top"))), left = Length((string)item.Element(N(item, "Left")));
                float w = Length((string)item.Element(N(item, "Width"))), h = Length((string)item.Element(N(item, "Height")));
                float x = x0 + left, y = y0 + top + shift, used = h;
                switch (item.Name.LocalName)
                {
                    case "Textbox": Text(item, x, y, w, h, scope); break;
                    case "Line": flow_.Add(new PageItem { Bounds = new RectangleF(x, y, w, h), IsLine = true }); break;
                    case "Rectangle": used = LayoutItems(item.Element(N(item, "ReportItems")), x, y, scope, root) - y; break;
                    case "List": used = List(item, x, y, root) - y; break;
                    case "Table": used = Table(item, x, y, root) - y; break;
                    case "Tablix": used = Tablix(item, x, y, root) - y; break;
                    case "Subreport": used = Subreport(item, x, y) - y; break;
                    // Images, charts, gauges and any other kind of item are left off the page with
                    // only a warning, whereas ReportViewer draws images and charts.
                    default: warnings_.Add(new Warning("Report item not shown: " + item.Name.LocalName, (string)item.Attribute("Name"))); break;
                }
                if (used > h) shift += used - h;
                lowest = Math.Max(lowest, y + Math.Max(used, h));
            }
            return lowest;
        }

        void Text(XElement box, float x, float y, float w, float h, Scope scope)
        {
            var paragraphs = box.Descendants().Where(e => e.Name.LocalName == "Paragraph").ToList();
            string text = paragraphs.Count == 0
                ? Show(Eval((string)box.Element(N(box, "Value")), scope), Style(box, "Format"))
                : string.Join("\n", paragraphs.Select(p => string.Concat(p.Descendants().Where(e => e.Name.LocalName == "TextRun")
                    .Select(r => Show(Eval((string)r.Element(N(r, "Value")), scope), Style(r, "Format"))))));
            // Only FontSize, TextAlign and FontWeight are read here. Font family, colour,
            // background, borders, padding and vertical alignment are ignored, while ReportViewer
            // applies each of them.
            string size = Style(box, "FontSize"), align = Style(box, "TextAlign");
            flow_.Add(new PageItem
            {
                Bounds = new RectangleF(x, y, w, h), Text = text,
                FontSize = size == null ? 10f : Length(size) * 72f / 100f,
                Bold = (Style(box, "FontWeight") ?? "").StartsWith("Bold", StringComparison.OrdinalIgnoreCase) || Style(box, "FontWeight") == "700",
                Align = align == "Right" ? StringAlignment.Far : align == "Center" ? StringAlignment.Center : StringAlignment.Near
            });
        }

        float List(XElement list, float x, float y, XElement root)
        {
            var rows = Data(root, (string)list.Element(N(list, "DataSetName"))).Rows;
            bool pageBreak = list.Descendants().Any(e => e.Name.LocalName == "PageBreakAtEnd" && e.Value == "true");
            float height = Length((string)list.Element(N(list, "Height")));
            foreach (var row in rows)
            {
                y = Math.Max(y + height, LayoutItems(list.Element(N(list, "ReportItems")), x, y, new Scope { Rows = new List<Dictionary<string, object>> { row } }, root));
                if (pageBreak) breaks_.Add(y);
            }
            return y;
        }

        float Table(XElement table, float x, float y, XElement root)
        {
            var data = Data(root, (string)table.Element(N(table, "DataSetName")));
            var widths = table.Descendants().Where(e => e.Name.LocalName == "TableColumn").Select(c => Length((string)c.Element(N(c, "Width")))).ToList();
            foreach (var part in new[] { "Header", "Details", "Footer" })
            {
                var section = table.Element(N(table, part));
                if (section == null) continue;
                var rows = section.Descendants().Where(e => e.Name.LocalName == "TableRow").ToList();
                var scopes = part == "Details" ? data.Rows.Select(r => new Scope { Rows = data.Rows, Row = r }) : new[] { data };
                foreach (var scope in scopes)
                    foreach (var row in rows)
                        y = Row(row.Descendants().Where(e => e.Name.LocalName == "TableCell"), widths, Length((string)row.Element(N(row, "Height"))), x, y, scope, root);
            }
            return y;
        }

        float Tablix(XElement tablix, float x, float y, XElement root)
        {
            var data = Data(root, (string)tablix.Element(N(tablix, "DataSetName")));
            var widths = tablix.Descendants().Where(e => e.Name.LocalName == "TablixColumn").Select(c => Length((string)c.Element(N(c, "Width")))).ToList();
            var hierarchy = tablix.Elements().FirstOrDefault(e => e.Name.LocalName == "TablixRowHierarchy");
            var leaves = hierarchy == null ? new List<XElement>() : hierarchy.Descendants().Where(e => e.Name.LocalName == "TablixMember" && !e.Descendants().Any(d => d.Name.LocalName == "TablixMember")).ToList();
            var rows = tablix.Descendants().Where(e => e.Name.LocalName == "TablixRow").ToList();
            for (int i = 0; i < rows.Count; i++)
            {
                var groups = i < leaves.Count ? leaves[i].AncestorsAndSelf().Select(m => m.Element(N(m, "Group"))).Where(g => g != null).ToList() : new List<XElement>();
                var cells = rows[i].Descendants().Where(e => e.Name.LocalName == "TablixCell");
                float height = Length((string)rows[i].Element(N(rows[i], "Height")));
                if (groups.Count == 0) { y = Row(cells, widths, height, x, y, data, root); continue; }
                bool pageBreak = groups.Any(g => g.Descendants().Any(e => e.Name.LocalName == "BreakLocation"));
                // Each data row is laid out on its own, because Group expressions are never read.
                // Rows are neither grouped nor sorted, and any BreakLocation breaks after every
                // row. ReportViewer instead makes one instance per group value and breaks only
                // where BreakLocation says.
                foreach (var r in data.Rows)
                {
                    y = Row(cells, widths, height, x, y, new Scope { Rows = new List<Dictionary<string, object>> { r } }, root);
                    if (pageBreak) breaks_.Add(y);
                }
            }
            return y;
        }

        /// <summary>One table row: each cell's item laid out in its column (ColSpan joins columns).</summary>
        float Row(IEnumerable<XElement> cells, List<float> widths, float height, float x, float y, Scope scope, XElement root)
        {
            int column = 0;
            float lowest = y + height;
            foreach (var cell in cells)
            {
                var span = cell.Descendants().FirstOrDefault(e => e.Name.LocalName == "ColSpan");
                int columns = span == null ? 1 : int.Parse(span.Value);
                float left = widths.Take(column).Sum(), width = widths.Skip(column).Take(columns).Sum();
                var item = cell.Descendants().FirstOrDefault(e => e.Name.LocalName == "ReportItems" || e.Name.LocalName == "CellContents");
                if (item != null)
                {
                    var inner = item.Elements().FirstOrDefault(e => e.Name.LocalName != "ColSpan" && e.Name.LocalName != "RowSpan");
                    if (inner != null && inner.Name.LocalName == "Textbox") Text(inner, x + left, y, width, height, scope);
                    else if (inner != null) lowest = Math.Max(lowest, LayoutItems(new XElement("ReportItems", inner), x + left, y, scope, root));
                }
                column += columns;
            }
            return lowest;
        }

        float Subreport(XElement item, float x, float y)
        {
            string name = (string)item.Element(N(item, "ReportName"));
            string path = Path.Combine(Path.GetDirectoryName(report_.ReportPath), name + ".rdlc");
            var sub = new LocalReport { ReportPath = path };
            var definition = XDocument.Load(path).Root;
            var names = definition.Descendants().Where(e => e.Name.LocalName == "DataSet").Select(d => (string)d.Attribute("Name")).ToList();
            var args = new SubreportProcessingEventArgs(name, new ReadOnlyCollection<string>(names));
            report_.OnSubreportProcessing(args);
            foreach (var source in args.DataSources) sub.DataSources.Add(source);
            var layout = new ReportLayout(sub, warnings_);
            var body = First(definition, "Body");
            float lowest = layout.LayoutItems(body.Element(N(body, "ReportItems")), x, y, layout.Data(definition, null), definition);
            flow_.AddRange(layout.flow_);
            breaks_.AddRange(layout.breaks_);
            return lowest;
        }

        /// <summary>The rows of a data set (by RDLC name; the report's first one when none is named), fields named as in the RDLC.</summary>
        Scope Data(XElement root, string dataSetName)
        {
            var sets = root.Descendants().Where(e => e.Name.LocalName == "DataSet").ToList();
            var set = sets.FirstOrDefault(s => (string)s.Attribute("Name") == dataSetName) ?? sets.FirstOrDefault();
            var rows = new List<Dictionary<string, object>>();
            if (set == null) return new Scope { Rows = rows };
            // When no data source carries the data set's name, a lone data source stands in for
            // it; otherwise the set is left empty. LocalReport instead stops with an error saying
            // no data source instance was supplied for that data set.
            var source = report_.DataSources[(string)set.Attribute("Name")] ?? (report_.DataSources.Count == 1 ? report_.DataSources[0] : null);
            var fields = set.Descendants().Where(e => e.Name.LocalName == "Field")
                .ToDictionary(f => (string)f.Attribute("Name"), f => (string)f.Elements().FirstOrDefault(e => e.Name.LocalName == "DataField") ?? (string)f.Attribute("Name"));
            IEnumerable value = source == null ? null : source.Value is DataTable ? ((DataTable)source.Value).DefaultView : source.Value as IEnumerable;
            if (value == null) return new Scope { Rows = rows };
            foreach (var record in value)
            {
                var row = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                foreach (var field in fields)
                {
                    var view = record as DataRowView;
                    if (view != null) row[field.Key] = view.Row.Table.Columns.Contains(field.Value) ? view[field.Value] : null;
                    else { var p = record.GetType().GetProperty(field.Value); row[field.Key] = p == null ? null : p.GetValue(record, null); }
                }
                rows.Add(row);
            }
            return new Scope { Rows = rows };
        }

        object Eval(string expression, Scope scope)
        {
            if (expression == null) return "";
            if (!expression.StartsWith("=")) return expression;
            string e = expression.Substring(1).Trim();
            var parts = Split(e, '&');
            if (parts.Count > 1) return string.Concat(parts.Select(p => Show(Term(p, scope), null)));
            return Term(e, scope);
        }

        object Term(string t, Scope scope)
        {
            t = t.Trim();
            var sums = Split(t, '+', '-');
            if (sums.Count > 1)
            {
                double total = 0; int at = 0;
                // Here + always adds numbers, so text operands count as 0: "a" + "b" splits into
                // "a" and "b", each goes through Number as 0, and the total is 0. The Visual Basic
                // expressions that ReportViewer compiles join two strings with + instead.
                foreach (var s in sums) { total += (at > 0 && t[at - 1] == '-' ? -1 : 1) * Number(Term(s, scope)); at += s.Length + 1; }
                return total;
            }
            Match m;
            double number;
            if (t.Length > 1 && t.StartsWith("(") && t.EndsWith(")")) return Term(t.Substring(1, t.Length - 2), scope);
            if (t.StartsWith("\"") && t.EndsWith("\"") && t.Length > 1) return t.Substring(1, t.Length - 2).Replace("\"\"", "\"");
            if (double.TryParse(t, NumberStyles.Float, CultureInfo.InvariantCulture, out number)) return number;
            if ((m = Regex.Match(t, @"^Fields!(\w+)\.Value$")).Success) { object v; return scope.At != null && scope.At.TryGetValue(m.Groups[1].Value, out v) && v != DBNull.Value ? v : null; }
            if (t == "Globals!PageNumber") return PageNumberMark;
            if (t == "Globals!TotalPages") return TotalPagesMark;
            // In this stub Globals!ExecutionTime reads the clock at each evaluation, so two text
            // boxes can show different times. ReportViewer fixes it once when processing starts.
            if (t == "Globals!ExecutionTime" || t == "Now()" || t == "Now") return DateTime.Now;
            if (t == "Today()" || t == "Today") return DateTime.Today;
            // CountRows and the aggregates below ignore a quoted scope name and always use the
            // rows of the current scope. ReportViewer aggregates over the named group, data region
            // or data set.
            if (t == "CountRows()" || Regex.IsMatch(t, @"^CountRows\(""[^""]*""\)$")) return scope.Rows.Count;
            if ((m = Regex.Match(t, @"^(Sum|Count|First|Last|Min|Max|Avg)\((.*?)(,\s*""[^""]*"")?\)$")).Success)
            {
                var values = scope.Rows.Select(r => Term(m.Groups[2].Value, new Scope { Rows = scope.Rows, Row = r })).Where(v => v != null).ToList();
                switch (m.Groups[1].Value)
                {
                    case "Sum": return values.Sum(v => Number(v));
                    case "Count": return values.Count;
                    case "First": return values.FirstOrDefault();
                    case "Last": return values.LastOrDefault();
                    case "Min": return values.Count == 0 ? null : (object)values.Min(v => Number(v));
                    case "Max": return values.Count == 0 ? null : (object)values.Max(v => Number(v));
                    default: return values.Count == 0 ? null : (object)values.Average(v => Number(v));
                }
            }
            if ((m = Regex.Match(t, @"^FormatCurrency\((.*)\)$")).Success) return Number(Term(m.Groups[1].Value, scope)).ToString("C");
            if ((m = Regex.Match(t, @"^FormatNumber\((.*?)(,\s*(\d+))?\)$")).Success) return Number(Term(m.Groups[1].Value, scope)).ToString("N" + (m.Groups[3].Success ? m.Groups[3].Value : "2"));
            if ((m = Regex.Match(t, @"^Format\((.*),\s*""([^""]*)""\)$")).Success) return Show(Term(m.Groups[1].Value, scope), m.Groups[2].Value);
            // An expression outside the handled forms becomes an empty string and a warning.
            // ReportViewer compiles every expression as Visual Basic, and a report whose
            // expressions fail to compile is not processed at all.
            warnings_.Add(new Warning("Expression not evaluated: " + t, null));
            return "";
        }

        static double Number(object v)
        {
            double d;
            return v is IConvertible && double.TryParse(Convert.ToString(v, CultureInfo.CurrentCulture), NumberStyles.Any, CultureInfo.CurrentCulture, out d) ? d : 0;
        }

        /// <summary>
        /// A Format style that is itself an expression (starting with =) is not evaluated here, so
        /// the value is shown unformatted. ReportViewer evaluates that expression first.
        /// </summary>
        static string Show(object v, string format)
        {
            var f = v as IFormattable;
            return v == null ? "" : f != null && !string.IsNullOrEmpty(format) && !format.StartsWith("=") ? f.ToString(format, CultureInfo.CurrentCulture) : Convert.ToString(v, CultureInfo.CurrentCulture);
        }

        /// <summary>Splits at the given operators outside quotes and parentheses.</summary>
        static List<string> Split(string e, params char[] operators)
        {
            var parts = new List<string>();
            int depth = 0, start = 0;
            bool quoted = false;
            for (int i = 0; i < e.Length; i++)
            {
                char c = e[i];
                if (c == '"') quoted = !quoted;
                else if (!quoted && c == '(') depth++;
                else if (!quoted && c == ')') depth--;
                else if (!quoted && depth == 0 && operators.Contains(c) && i > start && (c != '-' || e.Substring(start, i - start).Trim().Length > 0))
                { parts.Add(e.Substring(start, i - start)); start = i + 1; }
            }
            parts.Add(e.Substring(start));
            return parts;
        }

        /// <summary>The item's own style value (in a 2005 Style, or in a 2008+ paragraph or text run).</summary>
        static string Style(XElement item, string name)
        {
            var found = item.Descendants().FirstOrDefault(e => e.Name.LocalName == name && e.Parent != null && e.Parent.Name.LocalName == "Style");
            return found == null ? null : found.Value;
        }

        static XElement First(XElement root, string name) { return root.Descendants().FirstOrDefault(e => e.Name.LocalName == name); }

        static XName N(XElement e, string name) { return e.Name.Namespace + name; }

        /// <summary>An RDL size ("2.5in", "1cm", "10mm", "12pt") in hundredths of an inch.</summary>
        internal static float Length(string size)
        {
            if (string.IsNullOrEmpty(size)) return 0;
            var m = Regex.Match(size.Trim(), @"^([\d.]+)\s*(in|cm|mm|pt|pc)?$");
            if (!m.Success) return 0;
            float v = float.Parse(m.Groups[1].Value, CultureInfo.InvariantCulture);
            switch (m.Groups[2].Value)
            {
                case "cm": return v * 100f / 2.54f;
                case "mm": return v * 10f / 2.54f;
                case "pt": return v * 100f / 72f;
                case "pc": return v * 100f / 6f;
                default: return v * 100f;
            }
        }
    }
}
