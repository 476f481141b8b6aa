// Stand-in for TX Text Control: saving as PDF, handed on to PDFsharp (NuGet) with the control's page layout.
using System;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace TXTextControl
{
    internal static class Pdf
    {
        /// <summary>Writes the document's pages (page size in hundredths of an inch) to a PDF file.</summary>
        public static void Save(TextControl tx, string path, Size page)
        {
            if (GlobalFontSettings.FontResolver == null && Environment.OSVersion.Platform == PlatformID.Unix)
                GlobalFontSettings.FontResolver = new SystemFontResolver();
            var area = TextControl.PageArea(page);
            var pts = new RectangleF(area.X * 0.72f, area.Y * 0.72f, area.Width * 0.72f, area.Height * 0.72f);
            using (var bmp = new Bitmap(1, 1))
            using (var g = Graphics.FromImage(bmp))
            using (var doc = new PdfDocument())
            {
                g.PageUnit = GraphicsUnit.Point;
                // Every line is drawn in this one font of the control, in black, so this stub's
                // PDF carries no character formatting, unlike TX Text Control's own PDF export,
                // which keeps it.
                var font = new XFont(tx.Font.Name, tx.Font.SizeInPoints);
                // Laid out by the PDF font's own widths, so a table cell wraps where it fills its column here.
                var mg = XGraphics.CreateMeasureContext(new XSize(pts.Width, pts.Height), XGraphicsUnit.Point, XPageDirection.Downwards);
                var pages = tx.Layout(g, pts, t => (float)mg.MeasureString(t, font).Width);
                float lh = tx.Font.GetHeight(g);
                for (int i = 0; i < pages.Count; i++)
                {
                    var p = doc.AddPage();
                    p.Width = XUnit.FromPoint(page.Width * 0.72); p.Height = XUnit.FromPoint(page.Height * 0.72);
                    using (var xg = XGraphics.FromPdfPage(p))
                    {
                        string head = tx.HeadersAndFooters.TextFor(i == 0 ? HeaderFooterType.FirstPageHeader : HeaderFooterType.Header, i + 1, pages.Count);
                        string foot = tx.HeadersAndFooters.TextFor(i == 0 ? HeaderFooterType.FirstPageFooter : HeaderFooterType.Footer, i + 1, pages.Count);
                        if (head.Length > 0) xg.DrawString(head, font, XBrushes.Black, pts.Left, pts.Top - lh, XStringFormats.TopLeft);
                        float y = pts.Top + lh;
                        foreach (var l in pages[i]) { foreach (var c in TextControl.Pieces(l, pts.Left, pts.Width)) xg.DrawString(c.Item1, font, XBrushes.Black, c.Item2, y, XStringFormats.TopLeft); y += lh; }
                        if (foot.Length > 0) xg.DrawString(foot, font, XBrushes.Black, pts.Left, pts.Bottom, XStringFormats.TopLeft);
                    }
                }
                doc.Save(path);
            }
        }

        /// <summary>Finds font files through fontconfig (fc-match) where there is no Windows font folder.</summary>
        private class SystemFontResolver : IFontResolver
        {
            public FontResolverInfo ResolveTypeface(string familyName, bool isBold, bool isItalic)
            {
                string style = (isBold ? "bold" : "") + (isItalic ? "italic" : "");
                return new FontResolverInfo(familyName + (style.Length > 0 ? ":" + style : ""));
            }
            public byte[] GetFont(string faceName)
            {
                var psi = new ProcessStartInfo("fc-match", "-f %{file} \"" + faceName + "\"") { RedirectStandardOutput = true, UseShellExecute = false };
                using (var p = Process.Start(psi))
                {
                    string file = p.StandardOutput.ReadToEnd().Trim();
                    p.WaitForExit();
                    return File.ReadAllBytes(file);
                }
            }
        }
    }
}
