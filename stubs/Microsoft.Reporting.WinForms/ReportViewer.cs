// Stand-in for Microsoft.Reporting.WinForms.ReportViewer: a control that shows the LocalReport's pages one
// under another (RefreshReport lays them out again), with Print (print preview of the pages, after the Print
// event) and Export (the pages as EMF files) buttons.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace Microsoft.Reporting.WinForms
{
    public class ReportViewer : UserControl
    {
        private readonly ToolStripButton print_ = new ToolStripButton("Print");
        private readonly ToolStripButton export_ = new ToolStripButton("Export");
        private readonly Panel pages_ = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = SystemColors.ControlDark };
        private List<ReportPage> shown_ = new List<ReportPage>();
        private string message_;

        public ReportViewer()
        {
            LocalReport = new LocalReport();
            var bar = new ToolStrip { Dock = DockStyle.Top };
            bar.Items.AddRange(new ToolStripItem[] { print_, export_ });
            print_.Click += (s, e) => OnPrintClick();
            export_.Click += (s, e) => OnExportClick();
            pages_.Paint += PaintPages;
            pages_.Scroll += (s, e) => pages_.Invalidate();
            Controls.Add(pages_);
            Controls.Add(bar);
        }

        public LocalReport LocalReport { get; private set; }

        /// <summary>
        /// This defaults to Local and is not read by the control shown, which always draws
        /// LocalReport. ReportViewer defaults to Remote.
        /// </summary>
        public ProcessingMode ProcessingMode { get; set; }

        public bool ShowPrintButton { get { return print_.Visible; } set { print_.Visible = value; } }

        public bool ShowExportButton { get { return export_.Visible; } set { export_.Visible = value; } }

        /// <summary>Raised before printing; setting Cancel stops it.</summary>
        public event CancelEventHandler Print;

        /// <summary>Lays the report out again from its definition and data; an error is shown in place of the pages.</summary>
        public void RefreshReport()
        {
            try
            {
                shown_ = LocalReport.Pages(null, new List<Warning>());
                message_ = null;
            }
            catch (Exception ex)
            {
                shown_ = new List<ReportPage>();
                message_ = "An error occurred during local report processing.\n" + ex.Message;
            }
            pages_.AutoScrollMinSize = new Size(shown_.Count == 0 ? 0 : (int)shown_.Max(p => p.Size.Width) + 20, (int)shown_.Sum(p => p.Size.Height + 10) + 10);
            pages_.Invalidate();
        }

        private void PaintPages(object sender, PaintEventArgs e)
        {
            if (message_ != null) { e.Graphics.DrawString(message_, Font, Brushes.White, 10, 10); return; }
            float y = 10 + pages_.AutoScrollPosition.Y;
            foreach (var page in shown_)
            {
                var area = new RectangleF(10 + pages_.AutoScrollPosition.X, y, page.Size.Width, page.Size.Height);
                e.Graphics.FillRectangle(Brushes.White, area);
                Draw(e.Graphics, page, area.Location, 1f);
                y += page.Size.Height + 10;
            }
        }

        /// <summary>Draws a page at origin; scale turns hundredths of an inch into the graphics' units.</summary>
        internal static void Draw(Graphics g, ReportPage page, PointF origin, float scale)
        {
            foreach (var item in page.Items)
            {
                var r = new RectangleF(origin.X + item.Bounds.X * scale, origin.Y + item.Bounds.Y * scale, item.Bounds.Width * scale, item.Bounds.Height * scale);
                if (item.IsLine) { g.DrawLine(Pens.Black, r.Left, r.Top, r.Right, r.Bottom); continue; }
                // Every font is Arial, whatever FontFamily the report gives, unlike ReportViewer,
                // which uses the report's font family.
                using (var font = new Font("Arial", item.FontSize * 100f / 72f * scale, item.Bold ? FontStyle.Bold : FontStyle.Regular, GraphicsUnit.Pixel))
                using (var format = new StringFormat { Alignment = item.Align })
                    g.DrawString(item.Text, font, Brushes.Black, r, format);
            }
        }

        private void OnPrintClick()
        {
            var args = new CancelEventArgs();
            if (Print != null) Print(this, args);
            if (args.Cancel || shown_.Count == 0) return;
            int index = 0;
            var document = new PrintDocument();
            document.PrintPage += (s, e) =>
            {
                Draw(e.Graphics, shown_[index], PointF.Empty, 1f);   // printer units are hundredths of an inch
                e.HasMorePages = ++index < shown_.Count;
                if (!e.HasMorePages) index = 0;
            };
            // The Print button opens a print preview here, whereas ReportViewer's Print button
            // opens the Print dialog for choosing a printer.
            using (var preview = new PrintPreviewDialog { Document = document })
                preview.ShowDialog(FindForm());
        }

        /// <summary>
        /// Export here writes each page to its own EMF file, whereas ReportViewer's Export button
        /// offers Excel, PDF and Word.
        /// </summary>
        private void OnExportClick()
        {
            using (var dialog = new SaveFileDialog { Filter = "Enhanced Metafile (*.emf)|*.emf", FileName = "Report.emf" })
            {
                if (dialog.ShowDialog(FindForm()) != DialogResult.OK) return;
                for (int i = 0; i < shown_.Count; i++)
                {
                    string file = i == 0 ? dialog.FileName : Path.ChangeExtension(dialog.FileName, null) + "-" + (i + 1) + ".emf";
                    using (var stream = File.Create(file)) EmfWriter.Write(stream, shown_[i]);
                }
            }
        }
    }
}
