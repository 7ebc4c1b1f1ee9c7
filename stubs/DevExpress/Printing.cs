// Stand-in for the DevExpress WinForms suite, which no registry serves: export options, a plain PDF
// writer (each page drawn as a picture, so every script shows), tabs, the tabbed MDI manager, and
// a stand-in for the report renderer that previews one band per bound row, drawn without a printer.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.IO;
using System.Text;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraPrinting
{
    /// <summary>
    /// This stub only collects the rows of DataSource and draws the detail band's controls as plain
    /// text on page bitmaps, one band per row. Unlike DevExpress, the preview is a scrolling form
    /// of pictures with no toolbar. The tabbed MDI manager draws no tab headers.
    /// </summary>
    public enum TextExportMode { Value, Text }
    public enum TextAlignment { TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight }

    public class CsvExportOptions
    {
        public string Separator { get; set; } = ",";
        public Encoding Encoding { get; set; } = new UTF8Encoding(false);
        public TextExportMode TextExportMode { get; set; }
    }

    public struct PaddingInfo
    {
        /// <summary>
        /// The dpi argument is dropped, while DevExpress keeps it in PaddingInfo's Dpi.
        /// </summary>
        public PaddingInfo(int left, int right, int top, int bottom, float dpi) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
    }

    /// <summary>
    /// Shows pages drawn as pictures one under another (Mono's print preview refuses to run without a
    /// printer); each picture's Text is its page's text.
    /// </summary>
    internal static class PagePreview
    {
        public static void Show(IEnumerable<KeyValuePair<Bitmap, string>> pages)
        {
            using (var dlg = new Form { Text = "Preview", Width = 900, Height = 700, StartPosition = FormStartPosition.CenterScreen })
            {
                var panel = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true, FlowDirection = FlowDirection.TopDown, WrapContents = false, BackColor = Color.Gray };
                foreach (var p in pages)
                    panel.Controls.Add(new PictureBox { Image = p.Key, Text = p.Value, Size = p.Key.Size, Margin = new Padding(10) });
                dlg.Controls.Add(panel);
                dlg.ShowDialog();
                foreach (Control c in panel.Controls) ((PictureBox)c).Image.Dispose();
            }
        }
    }

    /// <summary>Writes pages of text lines as a PDF whose pages are JPEG pictures of the text.</summary>
    internal static class PdfWriter
    {
        public static void Write(string path, List<List<string>> pages)
        {
            const int w = 1240, h = 1754; // A4 at 150 dpi
            var images = new List<byte[]>();
            using (var font = new Font(FontFamily.GenericMonospace, 9))
                foreach (var page in pages)
                    using (var bmp = new Bitmap(w, h))
                    using (var g = Graphics.FromImage(bmp))
                    using (var ms = new MemoryStream())
                    {
                        g.Clear(Color.White);
                        float y = 90;
                        foreach (var line in page) { g.DrawString(line, font, Brushes.Black, 90, y); y += font.GetHeight(g); }
                        bmp.Save(ms, ImageFormat.Jpeg);
                        images.Add(ms.ToArray());
                    }
            using (var fs = File.Create(path))
            {
                var offsets = new List<long>();
                void Text(string s) { var b = Encoding.ASCII.GetBytes(s); fs.Write(b, 0, b.Length); }
                void Obj(string body, byte[] stream = null)
                {
                    offsets.Add(fs.Position);
                    Text($"{offsets.Count} 0 obj\n{body}");
                    if (stream != null) { Text("stream\n"); fs.Write(stream, 0, stream.Length); Text("\nendstream"); }
                    Text("\nendobj\n");
                }
                Text("%PDF-1.4\n");
                int n = images.Count;
                var kids = new StringBuilder();
                for (int i = 0; i < n; i++) kids.Append($"{3 + i * 3} 0 R ");
                Obj("<< /Type /Catalog /Pages 2 0 R >>");
                Obj($"<< /Type /Pages /Kids [{kids}] /Count {n} >>");
                for (int i = 0; i < n; i++)
                {
                    int page = 3 + i * 3;
                    Obj($"<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /XObject << /Im{i} {page + 1} 0 R >> >> /Contents {page + 2} 0 R >>");
                    Obj($"<< /Type /XObject /Subtype /Image /Width {w} /Height {h} /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length {images[i].Length} >>\n", images[i]);
                    var content = Encoding.ASCII.GetBytes($"q 595 0 0 842 0 0 cm /Im{i} Do Q");
                    Obj($"<< /Length {content.Length} >>\n", content);
                }
                long xref = fs.Position;
                Text($"xref\n0 {offsets.Count + 1}\n0000000000 65535 f \n");
                foreach (var o in offsets) Text($"{o:D10} 00000 n \n");
                Text($"trailer\n<< /Size {offsets.Count + 1} /Root 1 0 R >>\nstartxref\n{xref}\n%%EOF\n");
            }
        }
    }
}

namespace DevExpress.XtraPrinting.BarCode
{
    public class BarCodeGeneratorBase { }
    public class Code128Generator : BarCodeGeneratorBase { }
}

namespace DevExpress.Xpo
{
    /// <summary>
    /// This stub loads no objects, while XPO's collection fetches persistent objects from the data
    /// store.
    /// </summary>
    public class XPCollection : Component, ISupportInitialize
    {
        public XPCollection() { }
        public XPCollection(IContainer container) { container.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraTab
{
    public enum ClosePageButtonShowMode { Default, InActiveTabPageHeader, InAllTabPageHeaders, InTabControlHeader }

    public class TabPageChangedEventArgs : EventArgs
    {
        public TabPageChangedEventArgs(XtraTabPage prevPage, XtraTabPage page) { PrevPage = prevPage; Page = page; }
        public XtraTabPage PrevPage { get; }
        public XtraTabPage Page { get; }
    }
    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);

    public class XtraTabPage : TabPage { }

    public class XtraTabPageCollection
    {
        readonly TabControl owner;
        internal XtraTabPageCollection(TabControl owner) { this.owner = owner; }
        public void AddRange(XtraTabPage[] pages) => owner.TabPages.AddRange(pages);
        public void Add(XtraTabPage page) => owner.TabPages.Add(page);
        public int Count => owner.TabPages.Count;
        public XtraTabPage this[int index] => (XtraTabPage)owner.TabPages[index];
    }

    public class XtraTabControl : TabControl, ISupportInitialize
    {
        XtraTabPage previous;
        public XtraTabControl()
        {
            TabPages = new XtraTabPageCollection(this);
            SelectedIndexChanged += (s, e) => { var p = previous; previous = SelectedTabPage; SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs(p, SelectedTabPage)); };
        }
        public new XtraTabPageCollection TabPages { get; }
        public XtraTabPage SelectedTabPage { get => (XtraTabPage)SelectedTab; set => SelectedTab = value; }
        public int SelectedTabPageIndex { get => SelectedIndex; set => SelectedIndex = value; }
        public event TabPageChangedEventHandler SelectedPageChanged;
        public void BeginInit() { }
        public void EndInit() { previous = SelectedTabPage; }
    }
}

namespace DevExpress.XtraTabbedMdi
{
    /// <summary>The MDI children show maximized, one at a time, as tabs would show them.</summary>
    public class XtraTabbedMdiManager : Component, ISupportInitialize
    {
        Form parent;
        public XtraTabbedMdiManager() { }
        public XtraTabbedMdiManager(IContainer container) { container.Add(this); }
        public DevExpress.XtraTab.ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public Form MdiParent
        {
            get => parent;
            set
            {
                parent = value;
                if (value == null) return;
                value.IsMdiContainer = true;
                // No tab strip is added; the manager only makes the form an MDI container and
                // maximizes each child when it becomes active.
                value.MdiChildActivate += (s, e) => { var c = value.ActiveMdiChild; if (c != null && c.WindowState != FormWindowState.Maximized) c.WindowState = FormWindowState.Maximized; };
            }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraReports
{
    public enum ScriptLanguage { CSharp, VisualBasic, JScript }
}

namespace DevExpress.XtraReports.UI
{
    public class XRBinding
    {
        public XRBinding(string propertyName, object dataSource, string dataMember) { PropertyName = propertyName; DataSource = dataSource; DataMember = dataMember; }
        public string PropertyName { get; }
        public object DataSource { get; }
        public string DataMember { get; }
    }

    public class XRControl : Component
    {
        public string Name { get; set; }
        public string Text { get; set; }
        public PointFloat LocationFloat { get; set; }
        public SizeF SizeF { get; set; }
        public DevExpress.XtraPrinting.PaddingInfo Padding { get; set; }
        public DevExpress.XtraPrinting.TextAlignment TextAlignment { get; set; }
        public List<XRBinding> DataBindings { get; } = new List<XRBinding>();
        public List<XRControl> Controls { get; } = new List<XRControl>();
        public void AddRange(XRControl[] controls) => Controls.AddRange(controls);

        /// <summary>The text of this control for one row: its bound column, or its own text.</summary>
        internal string TextFor(DataRow row)
        {
            foreach (var b in DataBindings)
                if (b.PropertyName == "Text" && row != null && row.Table.Columns.Contains(b.DataMember)) return Convert.ToString(row[b.DataMember]);
            return Text;
        }
    }

    public class XRLabel : XRControl { }

    public class XRBarCode : XRControl
    {
        public DevExpress.XtraPrinting.BarCode.BarCodeGeneratorBase Symbology { get; set; }
    }

    public class XRControlCollection : List<XRControl> { }

    public class Band : XRControl
    {
        public new XRControlCollection Controls { get; } = new XRControlCollection();
        public float HeightF { get; set; } = 100;
    }
    public class DetailBand : Band { }
    public class TopMarginBand : Band { }
    public class BottomMarginBand : Band { }

    /// <summary>
    /// Stand-in for the report renderer: the layout file must exist; the preview draws the detail
    /// band once for each row of DataSource, each control at its place with its bound text.
    /// </summary>
    public class XtraReport : Component, ISupportInitialize
    {
        List<DataRow> rows = new List<DataRow>();
        public List<Band> Bands { get; } = new List<Band>();
        public object DataSource { get; set; }
        public string DataMember { get; set; }
        public ScriptLanguage ScriptLanguage { get; set; }
        public string Version { get; set; }
        public string LayoutFile { get; private set; }
        public void BeginInit() { }
        public void EndInit() { }

        public void LoadLayout(string fileName)
        {
            // This stub checks only that the file exists and stores its name; it never reads the
            // layout, so Bands stay as built in code, while DevExpress loads bands and controls
            // from the file.
            if (!File.Exists(fileName)) throw new FileNotFoundException(fileName);
            LayoutFile = fileName;
        }

        public void CreateDocument() => CreateDocument(false);
        public void CreateDocument(bool buildPagesInBackground)
        {
            // Only rows are gathered here, and the background flag is ignored; no page is laid out
            // until the preview asks for one.
            rows = new List<DataRow>();
            var table = DataSource as DataTable ?? (DataSource as DataSet)?.Tables[DataMember ?? ""];
            if (table != null) foreach (DataRow r in table.Rows) rows.Add(r);
        }

        /// <summary>
        /// The pages as pictures (Letter at 100 dpi), each with the texts drawn on it. Drawn here rather
        /// than through a PrintDocument, whose preview under Mono refuses to run without a printer.
        /// </summary>
        internal List<KeyValuePair<Bitmap, string>> Pages()
        {
            // Only the detail band is drawn, and margin bands are skipped. Each row is as tall as
            // the lowest control bottom, at least 10. For example, controls reaching 40 fit 1000 /
            // 40 = 25 rows between the 50 and 1050 margins.
            var detail = Bands.Find(b => b is DetailBand) ?? new DetailBand();
            float height = 10;
            foreach (var c in detail.Controls) height = Math.Max(height, c.LocationFloat.Y + c.SizeF.Height);
            var margins = new Rectangle(50, 50, 750, 1000);
            var pages = new List<KeyValuePair<Bitmap, string>>();
            int next = 0;
            using (var font = new Font(FontFamily.GenericSansSerif, 8))
                do
                {
                    var bmp = new Bitmap(850, 1100);
                    var text = new StringBuilder();
                    using (var g = Graphics.FromImage(bmp))
                    {
                        g.Clear(Color.White);
                        float y = margins.Top;
                        while (next < rows.Count && y + height <= margins.Bottom)
                        {
                            foreach (var c in detail.Controls)
                            {
                                var r = new RectangleF(margins.Left + c.LocationFloat.X, y + c.LocationFloat.Y, c.SizeF.Width, c.SizeF.Height);
                                // A barcode is drawn as a grey box holding its text, not as bars.
                                if (c is XRBarCode) g.DrawRectangle(Pens.Gray, r.X, r.Y, r.Width, r.Height);
                                var t = c.TextFor(rows[next]);
                                g.DrawString(t, font, Brushes.Black, r);
                                text.Append(t).Append(' ');
                            }
                            y += height;
                            g.DrawLine(Pens.LightGray, margins.Left, y - 1, margins.Right, y - 1);
                            text.AppendLine();
                            next++;
                        }
                    }
                    pages.Add(new KeyValuePair<Bitmap, string>(bmp, text.ToString()));
                } while (next < rows.Count);
            return pages;
        }
    }

    public class ReportPrintTool : IDisposable
    {
        public ReportPrintTool(XtraReport report) { Report = report; }
        public ReportPrintTool(XtraReport report, bool createDocument) { Report = report; if (createDocument) report.CreateDocument(); }
        public XtraReport Report { get; }
        /// <summary>The pages one under another; each picture's Text is its page's text, as a screen reader gets it.</summary>
        public void ShowPreviewDialog() => DevExpress.XtraPrinting.PagePreview.Show(Report.Pages());
        public void Dispose() { }
    }
}
