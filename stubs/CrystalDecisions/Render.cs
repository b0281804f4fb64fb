// Stands in for the Crystal Reports page renderer and exporters: lays out a report (title, text objects, linked pictures,
// then every data table of the report and its subreports) on Letter pages and draws them through PDFsharp's XGraphics
// into a PDF document, or with System.Drawing onto bitmaps for the viewer; the Excel export is a plain SpreadsheetML sheet.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Security;
using System.Text;
using CrystalDecisions.CrystalReports.Engine;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace CrystalDecisions.Shared
{
    /// <summary>Gives PDFsharp the font files of this machine (Debian fonts-dejavu-core) instead of Windows' font API.</summary>
    internal class FontFiles : IFontResolver
    {
        static readonly string[] Dirs = { "/usr/share/fonts/truetype/dejavu", @"C:\Windows\Fonts" };
        static bool installed;
        internal static void Install()
        {
            lock (Dirs) { if (!installed) { GlobalFontSettings.FontResolver = new FontFiles(); installed = true; } }
        }
        /// <summary>
        /// Every family name resolves to DejaVu Sans and italic is dropped, so all report text uses
        /// one typeface. Crystal Reports draws each object in the font set in the report design.
        /// </summary>
        public FontResolverInfo ResolveTypeface(string familyName, bool isBold, bool isItalic)
            => new FontResolverInfo(isBold ? "DejaVuSans-Bold" : "DejaVuSans");
        public byte[] GetFont(string faceName)
        {
            foreach (var d in Dirs)
            {
                var p = Path.Combine(d, faceName + ".ttf");
                if (File.Exists(p)) return File.ReadAllBytes(p);
            }
            if (faceName == "DejaVuSans-Bold") return GetFont("DejaVuSans");
            throw new FileNotFoundException("font not found: " + faceName);
        }
    }

    internal class PageOp
    {
        public string Text; public XFont Font; public double X, Y; public string ImagePath; public double W, H;
    }

    /// <summary>A report laid out in pages of drawing operations (points, Letter size).</summary>
    internal class ReportLayout
    {
        /// <summary>
        /// Every report gets Letter pages with half-inch margins (612 by 792 points, 36 from each
        /// edge), whatever paper size and margins the report design sets. Crystal Reports would
        /// honour the design's settings.
        /// </summary>
        public const double PageW = 612, PageH = 792, Margin = 36;
        public readonly List<List<PageOp>> Pages = new List<List<PageOp>>();
        readonly XGraphics measure;
        readonly XFont title, head, body;
        double y;
        List<PageOp> page;

        public ReportLayout(ReportDocument report)
        {
            FontFiles.Install();
            var ansi = new XPdfFontOptions(PdfFontEncoding.WinAnsi); // text stays readable in the PDF
            title = new XFont("DejaVu Sans", 14, XFontStyle.Bold, ansi);
            head = new XFont("DejaVu Sans", 9, XFontStyle.Bold, ansi);
            body = new XFont("DejaVu Sans", 8, XFontStyle.Regular, ansi);
            using (measure = XGraphics.CreateMeasureContext(new XSize(PageW, PageH), XGraphicsUnit.Point, XPageDirection.Downwards))
            {
                NewPage();
                Report(report, true);
            }
        }

        void NewPage() { page = new List<PageOp>(); Pages.Add(page); y = Margin; }

        void Line(string text, XFont font, double x = Margin)
        {
            double h = font.GetHeight() + 2;
            if (y + h > PageH - Margin) NewPage();
            page.Add(new PageOp { Text = text, Font = font, X = x, Y = y + font.GetHeight() });
            y += h;
        }

        void Wrapped(string text, XFont font, double indent = 0)
        {
            double width = PageW - 2 * Margin - indent;
            var words = text.Split(' ');
            var sb = new StringBuilder();
            foreach (var w in words)
            {
                string t = sb.Length == 0 ? w : sb + " " + w;
                if (sb.Length > 0 && measure.MeasureString(t, font).Width > width) { Line(sb.ToString(), font, Margin + indent); sb.Clear(); sb.Append(w); }
                else { sb.Clear(); sb.Append(t); }
            }
            if (sb.Length > 0) Line(sb.ToString(), font, Margin + indent);
        }

        void Report(ReportDocument r, bool main)
        {
            string name = r.Name.StartsWith("crpt") ? r.Name.Substring(4) : r.Name;
            Line(name, main ? title : head);
            foreach (var f in r.DataDefinition.FormulaFields)
            {
                string p = f.Text.Trim().Trim('"');
                if (p.Length > 0 && (p.EndsWith(".png", StringComparison.OrdinalIgnoreCase) || p.EndsWith(".jpg", StringComparison.OrdinalIgnoreCase)) && File.Exists(p)) Picture(p);
            }
            foreach (var o in r.ReportDefinition.ReportObjects)
            {
                var t = o as TextObject;
                if (t != null && !o.ObjectFormat.EnableSuppress && !string.IsNullOrEmpty(t.Text)) Wrapped(t.Text, body);
            }
            foreach (var t in r.Tables) Table(t);
            foreach (var s in r.Subreports) { y += 6; Report(s, false); }
        }

        void Picture(string path)
        {
            double w, h;
            using (var img = Image.FromFile(path)) { w = img.Width * 72.0 / 96; h = img.Height * 72.0 / 96; }
            double scale = Math.Min(1, Math.Min((PageW - 2 * Margin) / w, 120 / h));
            w *= scale; h *= scale;
            if (y + h > PageH - Margin) NewPage();
            page.Add(new PageOp { ImagePath = path, X = Margin, Y = y, W = w, H = h });
            y += h + 4;
        }

        void Table(DataTable t)
        {
            y += 4;
            Line(t.TableName, head);
            int n = t.Columns.Count;
            if (n <= 6)
            {
                double cw = (PageW - 2 * Margin) / Math.Max(1, n);
                Cells(t.Columns, null, cw);
                foreach (DataRow row in t.Rows) Cells(t.Columns, row, cw);
            }
            else
            {
                foreach (DataRow row in t.Rows)
                {
                    var sb = new StringBuilder();
                    foreach (DataColumn c in t.Columns)
                        if (!row.IsNull(c)) sb.Append(c.ColumnName).Append(": ").Append(Format(row[c])).Append(";  ");
                    Wrapped(sb.ToString().TrimEnd(), body);
                    y += 3;
                }
            }
        }

        void Cells(DataColumnCollection cols, DataRow row, double cw)
        {
            var font = row == null ? head : body;
            double h = font.GetHeight() + 2;
            if (y + h > PageH - Margin) NewPage();
            for (int i = 0; i < cols.Count; i++)
            {
                string s = row == null ? cols[i].ColumnName : (row.IsNull(i) ? "" : Format(row[i]));
                while (s.Length > 1 && measure.MeasureString(s, font).Width > cw - 4) s = s.Substring(0, s.Length - 1);
                page.Add(new PageOp { Text = s, Font = font, X = Margin + i * cw, Y = y + font.GetHeight() });
            }
            y += h;
        }

        internal static string Format(object v)
        {
            // Dates always print as MM/dd/yyyy in the invariant culture, with the time added only
            // when it is not midnight. Crystal Reports formats each field by its own format
            // settings.
            if (v is DateTime d) return d.TimeOfDay == TimeSpan.Zero ? d.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) : d.ToString("MM/dd/yyyy h:mm tt", CultureInfo.InvariantCulture);
            if (v is byte[] b) return "(" + b.Length + " bytes)";
            return Convert.ToString(v, CultureInfo.InvariantCulture);
        }

        public static void Draw(XGraphics g, List<PageOp> ops)
        {
            foreach (var op in ops)
            {
                if (op.ImagePath != null) using (var img = XImage.FromFile(op.ImagePath)) g.DrawImage(img, op.X, op.Y, op.W, op.H);
                else g.DrawString(op.Text, op.Font, XBrushes.Black, op.X, op.Y);
            }
        }
    }

    internal static class PdfRenderer
    {
        internal static void Write(ReportDocument report, Stream output)
        {
            var layout = new ReportLayout(report);
            using (var doc = new PdfDocument())
            {
                doc.Info.Title = report.Name;
                doc.Options.CompressContentStreams = false; // plain text in the file: easy to check
                foreach (var ops in layout.Pages)
                {
                    var p = doc.AddPage();
                    p.Width = XUnit.FromPoint(ReportLayout.PageW); p.Height = XUnit.FromPoint(ReportLayout.PageH);
                    using (var g = XGraphics.FromPdfPage(p)) ReportLayout.Draw(g, ops);
                }
                doc.Save(output, false);
            }
        }

        /// <summary>The same pages drawn onto bitmaps (96 dpi) for the viewer.</summary>
        internal static List<Bitmap> Bitmaps(ReportDocument report)
        {
            var layout = new ReportLayout(report);
            var list = new List<Bitmap>();
            foreach (var ops in layout.Pages)
            {
                var bmp = new Bitmap((int)(ReportLayout.PageW * 96 / 72), (int)(ReportLayout.PageH * 96 / 72));
                using (var gr = Graphics.FromImage(bmp))
                {
                    gr.Clear(Color.White);
                    gr.PageUnit = GraphicsUnit.Point;
                    foreach (var op in ops)
                    {
                        if (op.ImagePath != null) using (var img = Image.FromFile(op.ImagePath)) gr.DrawImage(img, (float)op.X, (float)op.Y, (float)op.W, (float)op.H);
                        else using (var f = new Font("DejaVu Sans", (float)op.Font.Size, op.Font.Bold ? FontStyle.Bold : FontStyle.Regular, GraphicsUnit.Point))
                            gr.DrawString(op.Text, f, Brushes.Black, (float)op.X, (float)(op.Y - op.Font.GetHeight()));
                    }
                }
                list.Add(bmp);
            }
            return list;
        }
    }

    internal static class ExcelWriter
    {
        /// <summary>
        /// Only the main report's data tables are written, one worksheet each, with the column
        /// names as the first row. Text objects, pictures and subreport data are left out, unlike
        /// Crystal Reports' Excel export, which lays out the whole report.
        /// </summary>
        internal static void Write(ReportDocument report, Stream output)
        {
            var sb = new StringBuilder();
            sb.Append("<?xml version=\"1.0\"?>\n<Workbook xmlns=\"urn:schemas-microsoft-com:office:spreadsheet\" xmlns:ss=\"urn:schemas-microsoft-com:office:spreadsheet\">\n");
            int n = 0;
            foreach (var t in report.Tables)
            {
                sb.Append("<Worksheet ss:Name=\"").Append(SecurityElement.Escape(string.IsNullOrEmpty(t.TableName) ? "Sheet" + (++n) : t.TableName)).Append("\"><Table>\n");
                Row(sb, t.Columns, null);
                foreach (DataRow r in t.Rows) Row(sb, t.Columns, r);
                sb.Append("</Table></Worksheet>\n");
            }
            sb.Append("</Workbook>\n");
            var bytes = Encoding.UTF8.GetBytes(sb.ToString());
            output.Write(bytes, 0, bytes.Length);
        }

        static void Row(StringBuilder sb, DataColumnCollection cols, DataRow r)
        {
            sb.Append("<Row>");
            for (int i = 0; i < cols.Count; i++)
            {
                object v = r == null ? cols[i].ColumnName : r[i];
                bool isNumber = r != null && (v is int || v is long || v is short || v is decimal || v is double || v is float);
                sb.Append("<Cell><Data ss:Type=\"").Append(isNumber ? "Number" : "String").Append("\">")
                  .Append(SecurityElement.Escape(v == DBNull.Value ? "" : ReportLayout.Format(v))).Append("</Data></Cell>");
            }
            sb.Append("</Row>\n");
        }
    }
}
