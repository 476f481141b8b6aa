// Stand-in for Microsoft.Reporting.WinForms.LocalReport: the RDLC file named by ReportPath, filled from
// DataSources (and from SubreportProcessing for subreports). Render("Image") hands one EMF page a stream.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Text;
using System.Xml.Linq;

namespace Microsoft.Reporting.WinForms
{
    public class LocalReport
    {
        public LocalReport() { DataSources = new ReportDataSourceCollection(); }

        public string ReportPath { get; set; }

        public ReportDataSourceCollection DataSources { get; private set; }

        public event SubreportProcessingEventHandler SubreportProcessing;

        internal void OnSubreportProcessing(SubreportProcessingEventArgs e)
        {
            if (SubreportProcessing != null) SubreportProcessing(this, e);
        }

        internal List<ReportPage> Pages(string deviceInfo, List<Warning> warnings)
        {
            // An unnamed or absent file throws FileNotFoundException here, whereas the real
            // LocalReport reports a missing report definition as a LocalProcessingException and
            // can also take the definition from an embedded resource or a stream.
            if (string.IsNullOrEmpty(ReportPath) || !File.Exists(ReportPath))
                throw new FileNotFoundException("The report definition '" + ReportPath + "' was not found.", ReportPath);
            return ReportLayout.Build(this, deviceInfo, warnings);
        }

        /// <summary>
        /// Renders the report page by page into the streams the callback gives. Only the "Image" format is
        /// written (as EMF, the device info's OutputFormat); page size and margins come from the device info.
        /// </summary>
        public void Render(string format, string deviceInfo, CreateStreamCallback createStream, out Warning[] warnings)
        {
            // Any format but Image throws here, while the real LocalReport also renders PDF, Excel
            // and Word.
            if (!string.Equals(format, "Image", StringComparison.OrdinalIgnoreCase))
                throw new NotSupportedException("The report stand-in renders the Image (EMF) format only.");
            var list = new List<Warning>();
            var pages = Pages(deviceInfo, list);
            for (int i = 0; i < pages.Count; i++)
            {
                var stream = createStream("Page" + (i + 1), "emf", null, "image/x-emf", true);
                EmfWriter.Write(stream, pages[i]);
            }
            warnings = list.ToArray();
        }
    }

    /// <summary>Writes a page as an Enhanced Metafile: one text-out record per text, one line per line (0.01 in units).</summary>
    internal static class EmfWriter
    {
        internal static void Write(Stream stream, ReportPage page)
        {
            var records = new MemoryStream();
            var w = new BinaryWriter(records, Encoding.Unicode);
            int count = 0, handles = 1;
            foreach (var item in page.Items)
            {
                var r = Rectangle.Round(item.Bounds);
                if (item.IsLine)
                {
                    Record(w, 27, b => { b.Write(r.Left); b.Write(r.Top); });                 // EMR_MOVETOEX
                    Record(w, 54, b => { b.Write(r.Right); b.Write(r.Bottom); });             // EMR_LINETO
                    count += 2;
                    continue;
                }
                if (string.IsNullOrEmpty(item.Text)) continue;
                int height = (int)Math.Round(item.FontSize * 100f / 72f);
                Record(w, 82, b =>                                                             // EMR_EXTCREATEFONTINDIRECTW
                {
                    b.Write(1); b.Write(-height); b.Write(0); b.Write(0); b.Write(0); b.Write(item.Bold ? 700 : 400);
                    b.Write(new byte[8]);
                    var face = new byte[64]; Encoding.Unicode.GetBytes("Arial").CopyTo(face, 0); b.Write(face);
                });
                Record(w, 37, b => b.Write(1));                                                // EMR_SELECTOBJECT
                int y = r.Top;
                foreach (var line in item.Text.Replace("\r", "").Split('\n'))
                {
                    int x = item.Align == StringAlignment.Far ? r.Right - line.Length * height / 2 : item.Align == StringAlignment.Center ? r.Left + (r.Width - line.Length * height / 2) / 2 : r.Left;
                    Record(w, 84, b =>                                                         // EMR_EXTTEXTOUTW
                    {
                        b.Write(r.Left); b.Write(y); b.Write(r.Right); b.Write(y + height);
                        b.Write(1); b.Write(1f); b.Write(1f);
                        b.Write(x); b.Write(y); b.Write(line.Length); b.Write(76); b.Write(0);
                        b.Write(r.Left); b.Write(y); b.Write(r.Right); b.Write(y + height);
                        b.Write(76 + (line.Length * 2 + 3) / 4 * 4);
                        var text = new byte[(line.Length * 2 + 3) / 4 * 4]; Encoding.Unicode.GetBytes(line).CopyTo(text, 0); b.Write(text);
                        for (int i = 0; i < line.Length; i++) b.Write(height / 2);
                    });
                    y += height * 6 / 5;
                    count++;
                }
                Record(w, 40, b => b.Write(1));                                                // EMR_DELETEOBJECT
                count += 3;
            }
            Record(w, 14, b => { b.Write(0); b.Write(16); b.Write(20); });                     // EMR_EOF
            count++;

            var header = new BinaryWriter(stream);
            int width = (int)page.Size.Width, pageHeight = (int)page.Size.Height;
            header.Write(1); header.Write(88);                                                 // EMR_HEADER
            header.Write(0); header.Write(0); header.Write(width); header.Write(pageHeight);
            header.Write(0); header.Write(0); header.Write((int)(width * 25.4)); header.Write((int)(pageHeight * 25.4));
            header.Write(0x464D4520); header.Write(0x10000); header.Write((int)(88 + records.Length)); header.Write(count + 1);
            header.Write((short)(handles + 1)); header.Write((short)0); header.Write(0); header.Write(0); header.Write(0);
            header.Write(width); header.Write(pageHeight); header.Write((int)(width * 0.254)); header.Write((int)(pageHeight * 0.254));
            records.WriteTo(stream);
            header.Flush();
        }

        static void Record(BinaryWriter w, int type, Action<BinaryWriter> body)
        {
            var data = new MemoryStream();
            body(new BinaryWriter(data, Encoding.Unicode));
            w.Write(type); w.Write((int)(8 + data.Length)); data.WriteTo(w.BaseStream);
        }
    }
}
