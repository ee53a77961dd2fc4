// Stand-in for Excel (and Word) as the host of the add-in, doing the host's part and no more: opens a CSV
// workbook in the Excel stand-in, creates ChartvizerOffice.AddinModule as Excel would, raises the Add-in
// Express host events and shows one window: the sheet as a grid, the ribbon tabs as a menu bar (one menu per
// group), the enabled task panes docked by their Position.
// Usage: ExcelHost [book.csv] [--script actions.txt] [--word]
// Script actions, one a line: select B2:D20 | click <AddinModule field> [text or item index] | save [file] | quit
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using AddinExpress.MSO;
using AddinExpress.WD;
using AddinExpress.XL;
using Excel = Microsoft.Office.Interop.Excel;

namespace ExcelHost
{
    static class Program
    {
        [STAThread]
        static int Main(string[] args)
        {
            string csv = null, script = null;
            bool word = false;
            for (int i = 0; i < args.Length; i++)
                if (args[i] == "--script" && i + 1 < args.Length) script = args[++i];
                else if (args[i] == "--word") word = true;
                else csv = args[i];
            Application.EnableVisualStyles();
            Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException);
            Application.ThreadException += (s, e) => Console.Error.WriteLine("host: " + e.Exception);

            var xl = new Excel.Application();
            if (csv != null) xl.Workbooks.Open(csv); else xl.Workbooks.Add();
            // Office creates the add-in from its ProgId, which names the class, with the class's own constructor.
            var type = Assembly.Load("ChartvizerOffice").GetType("ChartvizerOffice.AddinModule", true);
            var module = (ADXAddinModule)Activator.CreateInstance(type);
            module.HostType = word ? HostAppType.ohaWord : HostAppType.ohaExcel;
            module.HostApplication = word ? (object)new WordApp() : xl;
            Host.Try("AddinInitialize", module.RaiseAddinInitialize);
            Application.Run(new Host(module, xl, word, script));
            Host.Try("unload", module.Dispose);
            return 0;
        }
    }

    class WordApp : Microsoft.Office.Interop.Word._Application { }

    // Task panes docked at one side: a tab per pane, hidden panes without a tab.
    class Dock
    {
        public ADXExcelTaskPanePosition Pos;
        public TabControl Tabs = new TabControl { Dock = DockStyle.Fill };
        public Panel Holder = new Panel();
        public Splitter Split = new Splitter();
        public List<TabPage> Pages = new List<TabPage>();
        public int Mode = -1;
        public bool Vertical => Pos == ADXExcelTaskPanePosition.Top || Pos == ADXExcelTaskPanePosition.Bottom;
    }

    class Host : Form
    {
        readonly ADXAddinModule module;
        readonly Excel.Application xl;
        readonly bool word;
        readonly string script;
        readonly MenuStrip menu = new MenuStrip();
        readonly DataGridView grid = new DataGridView();
        readonly ToolStripComboBox sheets = new ToolStripComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Width = 260 };
        readonly ToolStripLabel status = new ToolStripLabel();
        readonly Dictionary<ADXExcelTaskPanePosition, Dock> docks = new Dictionary<ADXExcelTaskPanePosition, Dock>();
        readonly List<ADXTaskPaneForm> panes = new List<ADXTaskPaneForm>();
        readonly Dictionary<object, string> names = new Dictionary<object, string>();
        List<Excel.Worksheet> sheetList = new List<Excel.Worksheet>();
        Excel.Worksheet shown;
        bool syncing, pending;

        public static void Try(string what, Action a)
        {
            try { a(); }
            catch (Exception ex) { Console.Error.WriteLine(what + ": " + ex); }
        }

        public Host(ADXAddinModule module, Excel.Application xl, bool word, string script)
        {
            this.module = module; this.xl = xl; this.word = word; this.script = script;
            Text = word ? "Word" : "Excel";
            Size = new Size(1280, 900);
            // Field names of the module's components, for captions the resources leave empty and for the script.
            for (var t = module.GetType(); t != null && t != typeof(ADXAddinModule); t = t.BaseType)
                foreach (var f in t.GetFields(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.DeclaredOnly))
                    if (f.GetValue(module) is System.ComponentModel.Component c && !names.ContainsKey(c)) names[c] = f.Name.TrimStart('_');

            Controls.Add(word ? new RichTextBox { Dock = DockStyle.Fill } : (Control)grid);
            if (word)
            {
                foreach (var m in module.ComponentsOf<ADXWordTaskPanesManager>())
                    foreach (var item in m.Items.Where(i => i.Enabled))
                        Try(item.TaskPaneClassName, () => AddPane(item.TaskPaneInstance, item.Position));
            }
            else
            {
                SetupGrid();
                foreach (var m in module.ComponentsOf<ADXExcelTaskPanesManager>())
                {
                    m.ADXError += (s, e) => Console.Error.WriteLine("task pane: " + e.ADXError);
                    Try("ADXInitialize", m.RaiseADXInitialize);
                    foreach (var item in m.Items.Where(i => i.Enabled))
                        if (item.TaskPaneInstance is ADXExcelTaskPane p) AddPane(p, item.Position);
                }
            }
            foreach (var pos in new[] { ADXExcelTaskPanePosition.Left, ADXExcelTaskPanePosition.Right, ADXExcelTaskPanePosition.Bottom, ADXExcelTaskPanePosition.Top })
                if (docks.TryGetValue(pos, out var d))
                {
                    d.Split.Dock = d.Holder.Dock = d.Vertical ? (pos == ADXExcelTaskPanePosition.Top ? DockStyle.Top : DockStyle.Bottom)
                        : pos == ADXExcelTaskPanePosition.Left ? DockStyle.Left : DockStyle.Right;
                    d.Holder.Controls.Add(d.Tabs);
                    Controls.Add(d.Split);
                    Controls.Add(d.Holder);
                }
            var bottom = new ToolStrip { Dock = DockStyle.Bottom, GripStyle = ToolStripGripStyle.Hidden };
            if (!word) bottom.Items.AddRange(new ToolStripItem[] { new ToolStripLabel("Sheet:"), sheets, new ToolStripSeparator() });
            bottom.Items.Add(status);
            Controls.Add(bottom);
            Controls.Add(menu);
            MainMenuStrip = menu;
            BuildMenus();
            foreach (var tab in module.ComponentsOf<ADXRibbonTab>())
                tab.Activated += (s, e) => menu.Items.OfType<ToolStripMenuItem>().FirstOrDefault(i => ((ADXRibbonTab)s).Controls.Contains(i.Tag as ADXRibbonCustomControl))?.Select();
            if (word) return;

            sheets.SelectedIndexChanged += (s, e) => { if (!syncing && sheets.SelectedIndex >= 0) Try("sheet", sheetList[sheets.SelectedIndex].Activate); };
            xl.Changed += (s, e) => { if (!pending) { pending = true; BeginInvoke((Action)RefreshSheet); } };
            xl.SelectionChanged += (ws, r) =>
            {
                SyncGrid(r);
                foreach (var ev in module.ComponentsOf<ADXExcelAppEvents>()) Try("SheetSelectionChange", () => ev.RaiseSheetSelectionChange(ws, r));
            };
            xl.AfterSave += wb =>
            {
                foreach (var ev in module.ComponentsOf<ADXExcelAppEvents>()) Try("WorkbookAfterSave", () => ev.RaiseWorkbookAfterSave(wb, true));
            };
            RefreshSheet();
        }

        Excel.Worksheet Sheet => xl.ActiveSheet as Excel.Worksheet;

        static string ColName(int c)
        {
            var s = "";
            for (; c > 0; c = (c - 1) / 26) s = (char)('A' + (c - 1) % 26) + s;
            return s;
        }

        void AddPane(ADXTaskPaneForm pane, ADXExcelTaskPanePosition pos)
        {
            if (!docks.TryGetValue(pos, out var d)) docks[pos] = d = new Dock { Pos = pos };
            pane.TopLevel = false;
            pane.FormBorderStyle = FormBorderStyle.None;
            pane.Dock = DockStyle.Fill;
            var page = new TabPage(string.IsNullOrEmpty(pane.Text) ? pane.GetType().Name : pane.Text) { Tag = pane };
            page.Controls.Add(pane);
            d.Pages.Add(page);
            panes.Add(pane);
            pane.RegionStateChanged += (s, e) => Relayout();
        }

        // Shows the tabs of the panes that are not hidden; sizes a side by its panes' states.
        void Relayout()
        {
            foreach (var d in docks.Values)
            {
                var want = d.Pages.Where(p => ((ADXTaskPaneForm)p.Tag).RegionState != ADXRegionState.Hidden).ToList();
                if (!d.Tabs.TabPages.Cast<TabPage>().SequenceEqual(want))
                {
                    d.Tabs.TabPages.Clear();
                    d.Tabs.TabPages.AddRange(want.ToArray());
                }
                d.Holder.Visible = d.Split.Visible = want.Count > 0;
                var states = want.Select(p => ((ADXTaskPaneForm)p.Tag).RegionState).ToList();
                int mode = states.Contains(ADXRegionState.Maximized) ? 2 : states.All(s => s == ADXRegionState.Minimized) ? 0 : 1;
                if (mode != d.Mode)
                {
                    d.Mode = mode;
                    double f = mode == 2 ? 0.7 : mode == 1 ? (d.Vertical ? 0.42 : 0.27) : 0;
                    int size = Math.Max(28, (int)((d.Vertical ? ClientSize.Height : ClientSize.Width) * f));
                    if (d.Vertical) d.Holder.Height = size; else d.Holder.Width = size;
                }
                var active = want.FirstOrDefault(p => ((ADXTaskPaneForm)p.Tag).Active);
                if (active != null) d.Tabs.SelectedTab = active;
            }
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            Relayout();
            foreach (var p in panes)
                if (p.RegionState != ADXRegionState.Hidden) Try(p.GetType().Name, p.ShowPane);
        }

        protected override void OnShown(EventArgs e)
        {
            base.OnShown(e);
            Try("AddinStartupComplete", module.RaiseAddinStartupComplete);
            if (script != null) RunScript();
        }

        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            base.OnFormClosing(e);
            if (!word)
                foreach (Excel.Workbook wb in xl.Workbooks)
                    foreach (var ev in module.ComponentsOf<ADXExcelAppEvents>())
                        if (!ev.RaiseWorkbookBeforeClose(wb)) { e.Cancel = true; return; }
            Try("AddinBeginShutdown", module.RaiseAddinBeginShutdown);
        }

        // ---- the worksheet grid ----
        void SetupGrid()
        {
            grid.Dock = DockStyle.Fill;
            grid.VirtualMode = true;
            grid.AllowUserToAddRows = grid.AllowUserToDeleteRows = false;
            grid.RowHeadersWidth = 60;
            grid.SelectionMode = DataGridViewSelectionMode.CellSelect;
            grid.CellValueNeeded += (s, e) => e.Value = Sheet?.GetValue(e.RowIndex + 1, e.ColumnIndex + 1);
            grid.CellValuePushed += (s, e) => Try("edit", () => Sheet?.SetValue(e.RowIndex + 1, e.ColumnIndex + 1,
                e.Value is string t && double.TryParse(t, NumberStyles.Float, CultureInfo.CurrentCulture, out var d) ? d : e.Value));
            grid.CellFormatting += (s, e) =>
            {
                var c = Sheet?.GetColor(e.RowIndex + 1, e.ColumnIndex + 1);
                if (c != null) e.CellStyle.BackColor = ColorTranslator.FromOle(c.Value);
            };
            grid.CellToolTipTextNeeded += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0) e.ToolTipText = Sheet?.GetComment(e.RowIndex + 1, e.ColumnIndex + 1) ?? ""; };
            grid.RowPostPaint += (s, e) => TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), grid.Font,
                new Rectangle(e.RowBounds.Left, e.RowBounds.Top, grid.RowHeadersWidth, e.RowBounds.Height), grid.RowHeadersDefaultCellStyle.ForeColor);
            // The sheet's pictures at their cells (Excel's Range.Left/Top count 48 pt a column, 15 pt a row), in their own size.
            grid.Paint += (s, e) =>
            {
                if (Sheet == null || grid.RowCount == 0) return;
                e.Graphics.IntersectClip(Rectangle.FromLTRB(grid.RowHeadersWidth, grid.ColumnHeadersHeight,
                    grid.ClientSize.Width - SystemInformation.VerticalScrollBarWidth, grid.ClientSize.Height - SystemInformation.HorizontalScrollBarHeight));
                foreach (Excel.Shape p in Sheet.Shapes)
                {
                    int c = Math.Min((int)(p.Left / 48), grid.ColumnCount - 1), r = (int)(p.Top / 15);
                    float x = grid.RowHeadersWidth - grid.HorizontalScrollingOffset + grid.Columns.Cast<DataGridViewColumn>().Take(c).Sum(k => k.Width) + (p.Left - c * 48) / 48 * grid.Columns[c].Width;
                    float y = grid.ColumnHeadersHeight + (r - grid.FirstDisplayedScrollingRowIndex + (p.Top - r * 15) / 15) * grid.RowTemplate.Height;
                    if (p.Image != null) e.Graphics.DrawImage(p.Image, x, y, p.Width * 4 / 3, p.Height * 4 / 3);
                }
            };
            // Excel reports a selection once the mouse is released.
            grid.SelectionChanged += (s, e) => { if (!syncing && MouseButtons == MouseButtons.None) CommitSelection(); };
            // A right-click inside Excel's selection keeps it (the grid has moved its own to the clicked cell).
            grid.MouseUp += (s, e) =>
            {
                if (syncing) return;
                var h = grid.HitTest(e.X, e.Y);
                if (e.Button == MouseButtons.Right && xl.Selection is Excel.Range cur && cur.Worksheet == Sheet && cur.Areas.Cast<Excel.Range>().Any(a =>
                    h.RowIndex >= a.Row - 1 && h.RowIndex < a.Row - 1 + a.Rows.Count && h.ColumnIndex >= a.Column - 1 && h.ColumnIndex < a.Column - 1 + a.Columns.Count)) SyncGrid(cur);
                else CommitSelection();
            };
            grid.ContextMenuStrip = new ContextMenuStrip();
            grid.ContextMenuStrip.Opening += (s, e) =>
            {
                var items = grid.ContextMenuStrip.Items;
                foreach (var x in items.Cast<ToolStripItem>().ToList()) x.Dispose();
                items.Clear();
                foreach (var cm in module.ComponentsOf<ADXRibbonContextMenu>().Where(m => m.Visible && m.ContextMenuNames.Contains("Excel.ContextMenuCell")))
                    foreach (var c in cm.Controls) Add(items, c);
                e.Cancel = items.Count == 0;
            };
        }

        // Sheet list, grid size and contents follow the workbook.
        void RefreshSheet()
        {
            pending = false;
            var all = xl.Workbooks.Cast<Excel.Workbook>().SelectMany(b => b.Worksheets.Cast<Excel.Worksheet>()).ToList();
            var ws = Sheet;
            syncing = true;
            if (!all.SequenceEqual(sheetList))
            {
                sheetList = all;
                sheets.Items.Clear();
                sheets.Items.AddRange(all.Select(x => x.Parent.Name + " - " + x.Name).ToArray());
            }
            sheets.SelectedIndex = sheetList.IndexOf(ws);
            syncing = false;
            Text = (xl.ActiveWorkbook?.Name ?? "") + " - Excel";
            if (ws == null) { grid.RowCount = 0; return; }
            int rows = Math.Max(ws.UsedRowCount + 50, 200), cols = Math.Max(ws.UsedColumnCount + 5, 26);
            if (ws != shown || rows > grid.RowCount || cols > grid.ColumnCount)
            {
                grid.ColumnCount = Math.Max(cols, ws == shown ? grid.ColumnCount : 0);
                for (int c = 0; c < grid.ColumnCount; c++) { grid.Columns[c].HeaderText = ColName(c + 1); grid.Columns[c].SortMode = DataGridViewColumnSortMode.NotSortable; }
                grid.RowCount = Math.Max(rows, ws == shown ? grid.RowCount : 0);
                if (ws != shown) { shown = ws; SyncGrid(xl.Selection as Excel.Range); }
            }
            grid.Invalidate();
        }

        void CommitSelection()
        {
            var ws = Sheet;
            var cells = grid.SelectedCells.Cast<DataGridViewCell>().ToList();
            if (ws == null || cells.Count == 0) return;
            int r1 = cells.Min(c => c.RowIndex) + 1, r2 = cells.Max(c => c.RowIndex) + 1, c1 = cells.Min(c => c.ColumnIndex) + 1, c2 = cells.Max(c => c.ColumnIndex) + 1;
            var addr = ColName(c1) + r1 + (r1 == r2 && c1 == c2 ? "" : ":" + ColName(c2) + r2);
            if (xl.Selection is Excel.Range cur && cur.Worksheet == ws && cur.Address(false, false) == addr) return;
            Try("select", () => xl.Selection = ws.Range(addr));
        }

        // Shows Excel's selection in the grid.
        void SyncGrid(Excel.Range r)
        {
            if (r == null) return;
            if (r.Worksheet != shown) RefreshSheet();
            if (r.Worksheet != shown) return;
            syncing = true;
            grid.ClearSelection();
            foreach (Excel.Range a in r.Areas)
                for (int i = a.Row; i < a.Row + a.Rows.Count && i <= grid.RowCount; i++)
                    for (int j = a.Column; j < a.Column + a.Columns.Count && j <= grid.ColumnCount; j++) grid[j - 1, i - 1].Selected = true;
            syncing = false;
            status.Text = r.Address(false, false);
        }

        // ---- the ribbon as a menu bar ----
        void BuildMenus()
        {
            menu.Items.Clear();
            var file = new ToolStripMenuItem("File");
            if (!word)
            {
                file.DropDownItems.Add("Open...", null, (s, e) =>
                {
                    using (var dlg = new OpenFileDialog { Filter = "CSV (*.csv;*.txt)|*.csv;*.txt|*.*|*.*" })
                        if (dlg.ShowDialog(this) == DialogResult.OK) Try("open", () => xl.Workbooks.Open(dlg.FileName));
                });
                file.DropDownItems.Add("Save", null, (s, e) => Save(null));
                file.DropDownItems.Add("Save as...", null, (s, e) =>
                {
                    using (var dlg = new SaveFileDialog { Filter = "CSV (*.csv)|*.csv", FileName = xl.ActiveWorkbook?.Name })
                        if (dlg.ShowDialog(this) == DialogResult.OK) Save(dlg.FileName);
                });
            }
            file.DropDownItems.Add("Exit", null, (s, e) => Close());
            menu.Items.Add(file);
            if (word) return;
            var tabs = module.ComponentsOf<ADXRibbonTab>().Where(t => t.Visible).ToList();
            foreach (var tab in tabs)
            {
                if (tabs.Count > 1) menu.Items.Add(new ToolStripLabel("[" + Caption(tab) + "]"));
                foreach (var g in tab.Controls.Where(g => g.Visible))
                {
                    var mi = new ToolStripMenuItem(Caption(g), g.GetImage()) { Tag = g };
                    mi.DropDownItems.Add("...");
                    // Built each time it opens, so it shows the controls' current state.
                    mi.DropDownOpening += (s, e) =>
                    {
                        foreach (var x in mi.DropDownItems.Cast<ToolStripItem>().ToList()) x.Dispose();
                        mi.DropDownItems.Clear();
                        foreach (var c in g.Controls) Add(mi.DropDownItems, c);
                        if (mi.DropDownItems.Count == 0) mi.DropDownItems.Add(new ToolStripMenuItem("(empty)") { Enabled = false });
                    };
                    menu.Items.Add(mi);
                }
            }
        }

        string Caption(ADXRibbonCustomControl c) =>
            !string.IsNullOrEmpty(c.Caption) ? c.Caption : names.TryGetValue(c, out var n) ? n : c.Id;

        // One ribbon control as menu entries; a click raises the control's own event.
        void Add(ToolStripItemCollection into, ADXRibbonCustomControl c)
        {
            if (!c.Visible) return;
            var cap = Caption(c);
            var tip = (names.TryGetValue(c, out var n) ? n : c.Id) + (string.IsNullOrEmpty(c.ScreenTip) ? "" : ": " + c.ScreenTip);
            switch (c)
            {
                case ADXRibbonBox _:
                    foreach (var k in c.Controls) Add(into, k);
                    return;
                case ADXRibbonMenuSeparator _:
                    into.Add(new ToolStripSeparator());
                    return;
                case ADXRibbonLabel _:
                    into.Add(new ToolStripLabel(cap));
                    return;
                case ADXRibbonCustomComboBox cb:
                    // The caption and the text; a click asks for the text (Mono can't paint a ToolStripTextBox).
                    var box = new ToolStripMenuItem(cap.TrimEnd(':') + ": [" + cb.Text + "]", c.GetImage()) { ToolTipText = tip, Enabled = cb.Enabled };
                    box.Click += (s, e) => { var t = AskText(cap.TrimEnd(':'), cb); if (t != null) Fire(cb, () => cb.PerformChange(t)); };
                    into.Add(box);
                    return;
            }
            var mi = new ToolStripMenuItem(cap, c.GetImage()) { Enabled = c.Enabled, ToolTipText = tip };
            switch (c)
            {
                case ADXRibbonDropDown dd:
                    for (int i = 0; i < dd.Items.Count; i++)
                    {
                        int k = i;
                        var sub = new ToolStripMenuItem(Caption(dd.Items[i])) { Checked = i == dd.SelectedItemIndex };
                        sub.Click += (s, e) => Fire(dd, () => dd.PerformAction(k));
                        mi.DropDownItems.Add(sub);
                    }
                    if (dd.Items.Count == 0) mi.DropDownItems.Add(new ToolStripMenuItem("(empty)") { Enabled = false });
                    break;
                case ADXRibbonSplitButton sb:
                    var self = new ToolStripMenuItem(cap, c.GetImage()) { Checked = sb.ToggleButton && sb.Pressed, ToolTipText = tip };
                    self.Click += (s, e) => Fire(sb, sb.PerformClick);
                    mi.DropDownItems.AddRange(new ToolStripItem[] { self, new ToolStripSeparator() });
                    foreach (var k in c.Controls)
                        if (k is ADXRibbonMenu m && m.Visible) foreach (var x in m.Controls) Add(mi.DropDownItems, x);
                        else Add(mi.DropDownItems, k);
                    break;
                case ADXRibbonMenu _:
                    foreach (var k in c.Controls) Add(mi.DropDownItems, k);
                    if (mi.DropDownItems.Count == 0) mi.Enabled = false;
                    break;
                default:
                    mi.Checked = (c is ADXRibbonCheckBox || c.ToggleButton) && c.Pressed;
                    mi.Click += (s, e) => Fire(c, c.PerformClick);
                    break;
            }
            into.Add(mi);
        }

        // The text of an edit box, or of a combo box with its items to pick from; null when cancelled.
        string AskText(string caption, ADXRibbonCustomComboBox cb)
        {
            using (var dlg = new Form { Text = caption, FormBorderStyle = FormBorderStyle.FixedDialog, MinimizeBox = false, MaximizeBox = false, ShowInTaskbar = false, StartPosition = FormStartPosition.CenterParent, ClientSize = new Size(320, 70) })
            {
                var box = new ComboBox { Text = cb.Text, Bounds = new Rectangle(10, 10, 300, 24) };
                if (cb is ADXRibbonComboBox list) box.Items.AddRange(list.Items.Select(Caption).ToArray());
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Bounds = new Rectangle(150, 40, 75, 24) };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Bounds = new Rectangle(235, 40, 75, 24) };
                dlg.Controls.AddRange(new Control[] { box, ok, cancel });
                dlg.AcceptButton = ok; dlg.CancelButton = cancel;
                return dlg.ShowDialog(this) == DialogResult.OK ? box.Text : null;
            }
        }

        void Fire(ADXRibbonCustomControl c, Action a)
        {
            status.Text = names.TryGetValue(c, out var n) ? n : c.Id;
            Try(status.Text, a);
            grid.Invalidate();
        }

        void Save(string file)
        {
            var wb = xl.ActiveWorkbook;
            if (wb != null) Try("save", () => { if (file == null) wb.Save(); else wb.SaveAs(file); });
        }

        // ---- host actions from --script ----
        // One step per timer tick on the UI thread (no await, which would put the thread's culture back), so a
        // step leaves the add-in as a menu click does.
        void RunScript() => RunScript(new Queue<string>(File.ReadAllLines(script)));
        void RunScript(Queue<string> lines)
        {
            while (lines.Count > 0)
            {
                var line = lines.Dequeue().Trim();
                if (line.Length == 0 || line.StartsWith("#")) continue;
                Console.WriteLine("> " + line);
                int sp = line.IndexOf(' ');
                string cmd = (sp < 0 ? line : line.Substring(0, sp)).ToLowerInvariant(), arg = sp < 0 ? "" : line.Substring(sp + 1).Trim();
                try
                {
                    switch (cmd)
                    {
                        case "select": xl.Selection = Sheet.Range(arg); break;
                        case "click": ClickControl(arg); break;
                        case "save": Save(arg.Length == 0 ? null : arg); break;
                        case "quit": Close(); return;
                        default: throw new ArgumentException("unknown action");
                    }
                }
                catch (Exception ex) { Console.Error.WriteLine("script: " + line + ": " + ex.Message); }
                var next = new Timer { Interval = 100 };
                next.Tick += (s, e) => { next.Dispose(); RunScript(lines); };
                next.Start();
                return;
            }
        }

        // click <field> [text for an edit box | item index for a drop-down]
        void ClickControl(string arg)
        {
            int sp = arg.IndexOf(' ');
            string name = sp < 0 ? arg : arg.Substring(0, sp), val = sp < 0 ? null : arg.Substring(sp + 1);
            var c = names.FirstOrDefault(kv => string.Equals(kv.Value, name, StringComparison.OrdinalIgnoreCase)).Key as ADXRibbonCustomControl
                ?? throw new ArgumentException("no ribbon control " + name);
            switch (c)
            {
                case ADXRibbonCustomComboBox cb: Fire(c, () => cb.PerformChange(val ?? cb.Text)); break;
                case ADXRibbonDropDown dd: Fire(c, () => dd.PerformAction(int.Parse(val ?? "0"))); break;
                default: Fire(c, c.PerformClick); break;
            }
        }
    }
}
