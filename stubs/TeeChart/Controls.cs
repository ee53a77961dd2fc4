// Stand-in for Steema TeeChart (.NET): the WinForms helpers around a chart: GalleryPanel (style
// previews), ChartListBox (series list), ChartBook (tabbed charts), Editor (property dialog), Printer.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;
using Steema.TeeChart.Editors;
using Steema.TeeChart.Styles;
using T = Steema.TeeChart.Languages.Texts;

namespace Steema.TeeChart
{
    public delegate void NotifySeriesEventHandler(object sender, NotifySeriesEventArgs e);
    public delegate void EditSeriesEventHandler(ChartListBox sender, Series s);

    // A preview chart of a gallery; any series index gives its (one) style.
    public class GalleryChart : TChart
    {
        public override Series this[int index] => Series[Math.Max(0, Math.Min(index, Series.Count - 1))];
    }

    // Grid of small preview charts, one per series style; click picks a style, double click a variant.
    public class GalleryPanel : Panel
    {
        int numCols = 3, numRows = 2; bool view3D = true; SmoothingMode smooth = SmoothingMode.AntiAlias;
        static readonly Color[][] Palettes = {
            new[] { Color.Red, Color.Green, Color.Yellow, Color.Blue, Color.White, Color.Gray, Color.Fuchsia, Color.Teal },
            new[] { Color.FromArgb(0,81,162), Color.FromArgb(236,129,40), Color.FromArgb(74,148,65), Color.FromArgb(196,50,48), Color.FromArgb(133,96,168), Color.FromArgb(120,86,80) },
            new[] { Color.FromArgb(30,144,255), Color.FromArgb(255,140,0), Color.FromArgb(50,205,50), Color.FromArgb(220,20,60), Color.FromArgb(138,43,226), Color.FromArgb(0,206,209) } };
        public GalleryPanel() { Charts = new GalleryCharts(this); }
        public int NumCols { get => numCols; set { numCols = Math.Max(1, value); Relayout(); } }
        public int NumRows { get => numRows; set { numRows = Math.Max(1, value); Relayout(); } }
        public bool View3D { get => view3D; set { view3D = value; foreach (var c in Charts) c.Aspect.View3D = value; } }
        public SmoothingMode Smooth { get => smooth; set { smooth = value; foreach (var c in Charts) c.Aspect.SmoothingMode = value; } }
        public bool DisplaySub { get; set; } = true;
        [Browsable(false)] public GalleryCharts Charts { get; }
        [Browsable(false)] public TChart SelectedChart { get; private set; }
        public event EventHandler OnChangeChart;
        public event EventHandler OnSubSelected;

        // Adds a preview chart showing sample data in style t.
        public TChart CreateGallerySeries(Type t)
        {
            var c = new GalleryChart { Tag = 0, Cursor = Cursors.Hand };
            c.Legend.Visible = false; c.Zoom.Allow = false; c.Aspect.View3D = view3D; c.Aspect.SmoothingMode = smooth;
            c.Header.Text = t.Name; c.Panel.Bevel.Outer = Drawing.BevelStyles.None; c.Walls.Visible = false;
            foreach (var a in c.Axes.All) { a.Labels.Visible = false; a.Grid.Visible = false; }
            var s = (Series)Activator.CreateInstance(t); c.Series.Add(s); s.FillSampleValues(6);
            c.Click += (o, e) => Select(c);
            c.DoubleClick += (o, e) =>
            {
                if (DisplaySub) { c.Tag = ((int)c.Tag + 1) % 8; foreach (var x in c.Series) x.ApplySubStyle((int)c.Tag); }
                Select(c, false); OnSubSelected?.Invoke(this, EventArgs.Empty);
            };
            Charts.Add(c);
            return c;
        }
        void Select(TChart c, bool raise = true)
        {
            if (SelectedChart != null) SelectedChart.Panel.Bevel.Outer = Drawing.BevelStyles.None;
            SelectedChart = c; c.Panel.Bevel.Outer = Drawing.BevelStyles.Lowered; c.Invalidate();
            if (raise) OnChangeChart?.Invoke(this, EventArgs.Empty);
        }
        // Colours the previews from palette number index.
        public void ApplyPalette(int index)
        {
            var p = Palettes[Math.Abs(index) % Palettes.Length];
            foreach (var c in Charts) for (int i = 0; i < c.Series.Count; i++) c.Series[i].Color = p[i % p.Length];
        }
        // Gives series s the look of variant sub of its style (see Series.ApplySubStyle).
        public void SetSubSelected(Series s, int sub) => s?.ApplySubStyle(sub);
        internal void Relayout()
        {
            if (Charts == null || Charts.Count == 0) return;
            int w = Math.Max(20, ClientSize.Width / numCols), h = Math.Max(20, ClientSize.Height / numRows);
            for (int i = 0; i < Charts.Count; i++) Charts[i].SetBounds(i % numCols * w, i / numCols * h, w, h);
        }
        protected override void OnResize(EventArgs e) { base.OnResize(e); Relayout(); }
    }

    public class GalleryCharts : IEnumerable<TChart>
    {
        readonly List<TChart> list = new List<TChart>(); readonly GalleryPanel panel;
        public GalleryCharts(GalleryPanel p) { panel = p; }
        public int Count => list.Count;
        public TChart this[int index] => list[index];
        public void Add(TChart c) { list.Add(c); panel.Controls.Add(c); panel.Relayout(); }
        public void Clear() { foreach (var c in list) { panel.Controls.Remove(c); c.Dispose(); } list.Clear(); }
        public IEnumerator<TChart> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    // The series of a chart: check box (Active), colour, title; double click renames in place.
    public class ChartListBox : ListBox
    {
        TChart chart; TextBox editor; bool filling;
        public ChartListBox() { DrawMode = DrawMode.OwnerDrawFixed; ItemHeight = 18; IntegralHeight = false; }
        public ChartListBox(IContainer container) : this() { container?.Add(this); }
        public TChart Chart
        {
            get => chart;
            set { if (chart != null) chart.Chart.SeriesListChanged -= ListChanged; chart = value; if (chart != null) chart.Chart.SeriesListChanged += ListChanged; FillItems(); }
        }
        public Series this[int index] => (Series)Items[index];
        public bool AllowAddSeries { get; set; } = true;
        public bool AllowDeleteSeries { get; set; } = true;
        public bool AskDelete { get; set; } = true;
        public bool ShowActiveCheck { get; set; } = true;
        public bool ShowSeriesColor { get; set; } = true;
        /// <summary>
        /// ShowSeriesIcon is stored but OnDrawItem never reads it, so this stub draws no series
        /// icon; TeeChart's ChartListBox draws each series' gallery icon beside its title when it
        /// is true.
        /// </summary>
        public bool ShowSeriesIcon { get; set; } = true;
        public ListBox OtherItems { get; set; }
        public bool MultiSelect { get => SelectionMode != SelectionMode.One; set => SelectionMode = value ? SelectionMode.MultiExtended : SelectionMode.One; }
        [Browsable(false)] public Series SelectedSeries { get => SelectedIndex >= 0 && SelectedIndex < Items.Count ? Items[SelectedIndex] as Series : null; set => SelectedIndex = Items.IndexOf(value); }
        public event NotifySeriesEventHandler ChangeActive;
        public event EditSeriesEventHandler EditSeries;

        void ListChanged(object sender, EventArgs e) { if (!filling) FillItems(); }
        public void FillItems()
        {
            if (filling) return;
            filling = true;
            try
            {
                var sel = SelectedSeries; int idx = SelectedIndex;
                BeginUpdate(); Items.Clear();
                if (chart != null) foreach (var s in chart.Series) Items.Add(s);
                EndUpdate();
                if (Items.Count > 0 && idx >= 0) SelectedIndex = sel != null && Items.Contains(sel) ? Items.IndexOf(sel) : Math.Min(idx, Items.Count - 1);
            }
            finally { filling = false; }
        }
        public void ClearItems() => Items.Clear();
        public void DeleteSeries()
        {
            var s = SelectedSeries; if (s == null || chart == null) return;
            if (AskDelete && MessageBox.Show(T.Get("Delete series ", "Datenreihe löschen: ") + s.TitleOrName + "?", "TeeChart", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return;
            chart.Series.Remove(s);
        }
        // A text box over the selected row to rename its series (Enter or leaving it keeps the text).
        public void ShowEditor()
        {
            var s = SelectedSeries; if (s == null) return;
            if (editor == null)
            {
                editor = new TextBox { BorderStyle = BorderStyle.FixedSingle, Visible = false }; Controls.Add(editor);
                editor.KeyDown += (o, e) => { if (e.KeyCode == Keys.Enter) HideEditor(); else if (e.KeyCode == Keys.Escape) { editor.Tag = null; editor.Visible = false; } };
                editor.Leave += (o, e) => HideEditor();
            }
            var r = GetItemRectangle(SelectedIndex);
            editor.Bounds = new Rectangle(r.Left + 34, r.Top, Math.Max(40, r.Width - 34), r.Height); editor.Text = s.Title != "" ? s.Title : s.TitleOrName;
            editor.Tag = s; editor.Visible = true; editor.Focus(); editor.SelectAll();
        }
        public void HideEditor()
        {
            if (editor == null || !editor.Visible) return;
            editor.Visible = false;
            if (editor.Tag is Series s && editor.Text != s.Title) { s.Title = editor.Text; EditSeries?.Invoke(this, s); }
            editor.Tag = null; Invalidate();
        }
        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index < 0 || e.Index >= Items.Count) return;
            var r = e.Bounds; int x = r.Left + 2;
            if (Items[e.Index] is Series s)
            {
                if (ShowActiveCheck) { ControlPaint.DrawCheckBox(e.Graphics, x, r.Top + 2, 13, 13, s.Active ? ButtonState.Checked : ButtonState.Normal); x += 16; }
                if (ShowSeriesColor) { using (var b = new SolidBrush(s.Color)) e.Graphics.FillRectangle(b, x, r.Top + 4, 12, r.Height - 8); e.Graphics.DrawRectangle(Pens.Black, x, r.Top + 4, 12, r.Height - 8); x += 16; }
            }
            TextRenderer.DrawText(e.Graphics, Items[e.Index].ToString(), e.Font, new Point(x, r.Top + 2), e.ForeColor);
            e.DrawFocusRectangle();
        }
        protected override void OnMouseDown(MouseEventArgs e)
        {
            int i = IndexFromPoint(e.Location);
            if (ShowActiveCheck && i >= 0 && i < Items.Count && e.Button == MouseButtons.Left && e.X - GetItemRectangle(i).Left < 17 && Items[i] is Series s)
            {
                s.Active = !s.Active; Invalidate(GetItemRectangle(i));
                ChangeActive?.Invoke(this, new NotifySeriesEventArgs(s));
            }
            base.OnMouseDown(e);
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Delete && AllowDeleteSeries) DeleteSeries();
            else if (e.KeyCode == Keys.F2) ShowEditor();
        }
    }

    // Tab pages with one chart each.
    public class ChartBook : TabControl
    {
        public TChart AddChart()
        {
            var c = new TChart { Dock = DockStyle.Fill };
            var p = new TabPage("Chart" + (TabPages.Count + 1)); p.Controls.Add(c);
            TabPages.Add(p); SelectedTab = p; return c;
        }
        [Browsable(false)] public TChart CurrentChart => SelectedTab?.Controls.OfType<TChart>().FirstOrDefault();
    }

    // Dialog with a tab per chart part (property grids) plus print and export pages.
    public class Editor : Control
    {
        public Editor() { Visible = false; }
        public Editor(IContainer container) : this() { container?.Add(this); }
        public TChart Chart { get; set; }
        public bool HighLightTabs { get; set; }
        /// <summary>
        /// Options is stored but the dialog built in ShowModal never reads it, so the stub's pages
        /// show the same buttons whatever it holds; in TeeChart the array chooses which series
        /// buttons (Add, Delete, Clone and so on) the editor offers.
        /// </summary>
        public ChartEditorOptions[] Options { get; set; }
        public ChartEditorTabs[] HideTabs { get; set; }
        public ChartEditorTabs DefaultTab { get; set; } = ChartEditorTabs.Chart;
        public string Title { get; set; } = "";
        public event EventHandler CloseEditor;

        public DialogResult ShowModal()
        {
            var c = Chart ?? Parent as TChart ?? throw new InvalidOperationException("Editor.Chart is not set.");
            using (var f = new Form { Text = Title != "" ? Title : T.Get("TeeChart Editor", "TeeChart Editor"), Size = new Size(640, 480), StartPosition = FormStartPosition.CenterScreen, ShowInTaskbar = false })
            {
                var tabs = new TabControl { Dock = DockStyle.Fill };
                foreach (ChartEditorTabs t in Enum.GetValues(typeof(ChartEditorTabs)))
                {
                    if (t != DefaultTab && HideTabs != null && HideTabs.Contains(t) || t == ChartEditorTabs.Paging) continue;
                    var page = new TabPage(t.ToString()) { Tag = t }; page.Controls.Add(PageFor(t, c)); tabs.TabPages.Add(page);
                    if (t == DefaultTab) tabs.SelectedTab = page;
                }
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Dock = DockStyle.Bottom };
                f.Controls.Add(tabs); f.Controls.Add(ok); f.AcceptButton = ok;
                var r = f.ShowDialog(FindForm());
                c.Invalidate(); CloseEditor?.Invoke(this, EventArgs.Empty);
                return r;
            }
        }
        static Control PageFor(ChartEditorTabs t, TChart c)
        {
            switch (t)
            {
                case ChartEditorTabs.Series: return ListAndGrid(c, () => c.Series.Cast<object>(), () => { var s = new Styles.Line(c.Chart); s.FillSampleValues(6); return s; });
                case ChartEditorTabs.DataSeries: return ListAndGrid(c, () => c.Series.Cast<object>());
                case ChartEditorTabs.Axes: return ListAndGrid(c, () => c.Axes.All.Cast<object>());
                case ChartEditorTabs.Tools: return ListAndGrid(c, () => c.Tools.Cast<object>());
                case ChartEditorTabs.Titles: return ListAndGrid(c, () => new object[] { c.Header, c.SubHeader, c.Footer, c.SubFooter });
                case ChartEditorTabs.Walls: return ListAndGrid(c, () => new object[] { c.Walls, c.Walls.Back, c.Walls.Left, c.Walls.Bottom, c.Walls.Right });
                case ChartEditorTabs.Legend: return Grid(c, c.Legend);
                case ChartEditorTabs.Panel: return Grid(c, c.Panel);
                case ChartEditorTabs.General: return ListAndGrid(c, () => new object[] { c.Aspect, c.Zoom });
                case ChartEditorTabs.Print:
                    {
                        var p = new Panel { Dock = DockStyle.Fill };
                        var land = new CheckBox { Text = T.Get("Landscape", "Querformat"), Checked = c.Printer.Landscape, Dock = DockStyle.Top };
                        var pre = new Button { Text = T.Get("Preview...", "Vorschau..."), Dock = DockStyle.Top };
                        var prn = new Button { Text = T.Get("Print", "Drucken"), Dock = DockStyle.Top };
                        land.CheckedChanged += (o, e) => c.Printer.Landscape = land.Checked;
                        pre.Click += (o, e) => c.Printer.Preview(); prn.Click += (o, e) => c.Printer.Print();
                        p.Controls.AddRange(new Control[] { prn, pre, land }); return p;
                    }
                case ChartEditorTabs.Export:
                    {
                        var b = new Button { Text = T.Get("Save picture...", "Bild speichern..."), Dock = DockStyle.Top };
                        b.Click += (o, e) =>
                        {
                            using (var d = new SaveFileDialog { Filter = "PNG (*.png)|*.png" })
                                if (d.ShowDialog() == DialogResult.OK) c.Export.Image.PNG.Save(d.FileName);
                        };
                        return b;
                    }
                default: return Grid(c, c.Chart);
            }
        }
        static PropertyGrid Grid(TChart c, object o)
        {
            var g = new PropertyGrid { Dock = DockStyle.Fill, SelectedObject = o, ToolbarVisible = false };
            g.PropertyValueChanged += (s, e) => c.Invalidate();
            return g;
        }
        // add: the page's "Add" button, a new item for the chart.
        static Control ListAndGrid(TChart c, Func<IEnumerable<object>> items, Func<object> add = null)
        {
            var split = new SplitContainer { Dock = DockStyle.Fill, SplitterDistance = 160 };
            var list = new ListBox { Dock = DockStyle.Fill, IntegralHeight = false };
            foreach (var i in items()) list.Items.Add(i);
            var g = Grid(c, null);
            list.SelectedIndexChanged += (o, e) => g.SelectedObject = list.SelectedItem;
            split.Panel1.Controls.Add(list); split.Panel2.Controls.Add(g);
            if (add != null)
            {
                var b = new Button { Text = T.Get("Add...", "Hinzufügen..."), Dock = DockStyle.Top };
                b.Click += (o, e) => { list.SelectedIndex = list.Items.Add(add()); c.Invalidate(); };
                split.Panel1.Controls.Add(b);
            }
            if (list.Items.Count > 0) list.SelectedIndex = 0;
            return split;
        }
    }

    public enum PrintMarginUnits { Percent, Pixels }

    // Prints the chart on one page inside Margins (percent of the page or hundredths of an inch).
    public class Printer : Drawing.TeeBase
    {
        public Printer(Chart c) : base(c) { }
        public bool Landscape { get; set; }
        public PrintMarginUnits MarginUnits { get; set; } = PrintMarginUnits.Percent;
        public Margins Margins { get; set; } = new Margins(10, 10, 10, 10);
        public string PrinterName { get; set; } = "";
        public PrintDocument Document
        {
            get
            {
                var d = new PrintDocument { DocumentName = "TeeChart" };
                if (PrinterName != "") d.PrinterSettings.PrinterName = PrinterName;
                d.DefaultPageSettings.Landscape = Landscape;
                d.PrintPage += (s, e) => { Chart.Draw(e.Graphics, ChartBounds(e.PageBounds)); e.HasMorePages = false; };
                return d;
            }
        }
        public Rectangle ChartBounds(Rectangle page)
        {
            var m = Margins;
            if (MarginUnits == PrintMarginUnits.Pixels) return Rectangle.FromLTRB(page.Left + m.Left, page.Top + m.Top, page.Right - m.Right, page.Bottom - m.Bottom);
            return Rectangle.FromLTRB(page.Left + page.Width * m.Left / 100, page.Top + page.Height * m.Top / 100,
                                      page.Right - page.Width * m.Right / 100, page.Bottom - page.Height * m.Bottom / 100);
        }
        public void Print() => Document.Print();
        // The system print preview; without a usable printer a page drawn by the chart itself.
        public void Preview()
        {
            try
            {
                // Mono's preview control reports a missing printer in a message box instead of throwing.
                if (PrinterSettings.InstalledPrinters.Count == 0) throw new InvalidPrinterException(new PrinterSettings());
                using (var d = new PrintPreviewDialog { Document = Document, Text = T.Get("Print Preview", "Druckvorschau"), Width = 800, Height = 600 })
                    d.ShowDialog();
            }
            catch (Exception ex) when (ex is InvalidPrinterException || ex is System.ComponentModel.Win32Exception || ex is NotImplementedException || ex is ArgumentException)
            {
                var page = Landscape ? new Rectangle(0, 0, 1100, 850) : new Rectangle(0, 0, 850, 1100);
                var bmp = new Bitmap(page.Width, page.Height);
                using (var g = Graphics.FromImage(bmp)) { g.Clear(Color.White); Chart.Draw(g, ChartBounds(page)); g.DrawRectangle(Pens.Gray, 0, 0, page.Width - 1, page.Height - 1); }
                using (var f = new Form { Text = T.Get("Print Preview", "Druckvorschau"), Size = new Size(700, 800), StartPosition = FormStartPosition.CenterScreen })
                {
                    f.Controls.Add(new PictureBox { Image = bmp, Dock = DockStyle.Fill, SizeMode = PictureBoxSizeMode.Zoom, BackColor = Color.DarkGray });
                    f.ShowDialog();
                }
                bmp.Dispose();
            }
        }
    }
}

namespace Steema.TeeChart.Editors
{
    public enum ChartEditorTabs { Series, DataSeries, General, Axes, Titles, Legend, Panel, Paging, Walls, Chart, Export, Tools, Print, Themes }
    public enum ChartEditorOptions { Add, Delete, Clone, Change, Title, Groups, Print, Export }
}
