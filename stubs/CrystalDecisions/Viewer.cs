// Stands in for the Crystal Reports WinForms viewer (CrystalDecisions.Windows.Forms.CrystalReportViewer): a scrolling control
// that shows the pages of the report set as ReportSource, drawn by the same renderer as the PDF export.
using System.Drawing;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    public enum ToolPanelViewType { None = 0, GroupTree = 1, ParameterPanel = 2 }

    public class CrystalReportViewer : UserControl
    {
        readonly FlowLayoutPanel pages = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true, FlowDirection = FlowDirection.TopDown, WrapContents = false, BackColor = Color.Gray };
        object reportSource;

        public CrystalReportViewer() { Controls.Add(pages); }

        public object ReportSource
        {
            get { return reportSource; }
            set { reportSource = value; ShowReport(); }
        }
        public int ActiveViewIndex { get; set; }
        public bool ShowLogo { get; set; } = true;
        public bool ShowCloseButton { get; set; } = true;
        public bool EnableDrillDown { get; set; } = true;
        public ToolPanelViewType ToolPanelView { get; set; } = ToolPanelViewType.GroupTree;
        public int PageCount => pages.Controls.Count;

        public override void Refresh() { ShowReport(); base.Refresh(); }

        void ShowReport()
        {
            // each old page's box is disposed before its image: a box left alive may still paint (a modal dialog's Enabled change calls Refresh)
            for (int i = pages.Controls.Count - 1; i >= 0; i--) { var c = pages.Controls[i]; var img = (c as PictureBox)?.Image; c.Dispose(); img?.Dispose(); }
            pages.Controls.Clear();
            var r = reportSource as ReportDocument;
            if (r == null) return;
            foreach (var bmp in PdfRenderer.Bitmaps(r))
                pages.Controls.Add(new PictureBox { Image = bmp, Size = bmp.Size, Margin = new Padding(8) });
        }
    }
}
