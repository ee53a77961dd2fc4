// Stand-in for Steema TeeChart (.NET): chart tools. Each tool is a Component in the chart's Tools
// collection; mouse tools react to the TChart's mouse events, the painter draws the visible ones.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Steema.TeeChart.Drawing;
using Steema.TeeChart.Styles;

namespace Steema.TeeChart.Tools
{
    /// <summary>
    /// Imitates the chart-tool classes. Every Tool goes into a chart's ToolsCollection, which sets
    /// the tool's Chart and invalidates the chart on each add, remove or clear, and a tool repaints
    /// its chart through Changed. Adding a tool that another chart holds first removes it from that
    /// chart's list. Mouse-driven tools override the DoMouse and DoClick hooks. Selector hit-tests
    /// series, axes, legend, titles and then the back wall. CursorTool and Magnify follow the
    /// pointer, while Magnify's wheel and AxisScroll's drag rescale axes through SetMinMax.
    /// AxisScroll keeps a dragging flag and the last point between down, move and up. The other
    /// tools only hold settings.
    /// </summary>
    public enum AnnotationPositions { LeftTop, LeftBottom, RightTop, RightBottom, BottomLeft = LeftBottom, BottomRight = RightBottom, TopLeft = LeftTop, TopRight = RightTop }
    public enum CursorToolStyles { Horizontal, Vertical, Both, Scope }
    public enum ScopeCursorStyle { Empty, Box, Crosshair, Lines }
    public enum AxisBreakStyle { None, Line, Wavy }

    [ToolboxItem(false), DesignTimeVisible(false)]
    public class Tool : Component
    {
        bool active = true;
        public Tool() { }
        public Tool(Chart c) { c?.Tools.Add(this); }
        [Browsable(false)] public Chart Chart { get; internal set; }
        public bool Active { get => active; set { active = value; Changed(); } }
        [Browsable(false)] public object Tag { get; set; }
        [Browsable(false)] public virtual string Description => GetType().Name;
        public override string ToString() => Description;
        protected void Changed() => Chart?.Invalidate();
        // Mouse handling; true from DoMouseDown stops the chart from starting a zoom drag.
        protected internal virtual bool DoMouseDown(MouseEventArgs e) => false;
        protected internal virtual void DoMouseMove(MouseEventArgs e) { }
        protected internal virtual void DoMouseUp(MouseEventArgs e) { }
        protected internal virtual void DoMouseWheel(MouseEventArgs e) { }
        protected internal virtual void DoClick(MouseEventArgs e) { }
    }

    public class ToolsCollection : IEnumerable<Tool>
    {
        readonly List<Tool> list = new List<Tool>();
        readonly Chart chart;
        public ToolsCollection(Chart c) { chart = c; }
        public int Count => list.Count;
        public Tool this[int index] => list[index];
        public int Add(Tool t)
        {
            if (!list.Contains(t)) { t.Chart?.Tools.Remove(t); t.Chart = chart; list.Add(t); chart.Invalidate(); }
            return list.IndexOf(t);
        }
        public void Remove(Tool t) { if (list.Remove(t)) { t.Chart = null; chart.Invalidate(); } }
        public void RemoveAt(int index) => Remove(list[index]);
        public void Clear() { foreach (var t in list) t.Chart = null; list.Clear(); chart.Invalidate(); }
        public int IndexOf(Tool t) => list.IndexOf(t);
        [Browsable(false)] public IEnumerable<Tool> Active => list.Where(t => t.Active).ToList();
        public IEnumerator<Tool> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class Callout : TeeBase
    {
        public Callout() { Brush = new ChartBrush { Color = Color.Black }; Arrow = new ChartPen { Color = Color.Black }; }
        public bool Visible { get; set; } = true;
        public ArrowHeadStyles ArrowHead { get; set; }
        public ArrowHeadDirection ArrowHeadDirection { get; set; }
        public int ArrowHeadSize { get; set; } = 8;
        public ChartBrush Brush { get; }
        public ChartPen Arrow { get; }
        public int Distance { get; set; }
        public bool Draw3D { get; set; }
        public int XPosition { get; set; }
        public int YPosition { get; set; }
        public int ZPosition { get; set; }
    }

    // A text box in a corner of the chart or at Left/Top (PositionUnits).
    public class Annotation : Tool
    {
        public Annotation() : this(null) { }
        public Annotation(Chart c) : base(c) { Shape = new TextShape(c) { Color = Color.LightYellow }; }
        public TextShape Shape { get; }
        public string Text { get => Shape.Text; set { Shape.Text = value; Changed(); } }
        public AnnotationPositions Position { get; set; }
        public PositionUnits PositionUnits { get; set; } = PositionUnits.Pixels;
        public double Left { get; set; } = double.NaN;
        public double Top { get; set; } = double.NaN;
        public bool AutoSize { get; set; } = true;
        public bool ClipText { get; set; }
        public Callout Callout { get; } = new Callout();
        public StringAlignment TextAlign { get; set; } = StringAlignment.Near;
        public Cursor Cursor { get; set; } = Cursors.Default;
        public override string Description => "Annotation";
    }

    // Click a part of the chart to select it; the painter draws handles around Selection.
    public class Selector : Tool
    {
        public Selector() : this(null) { }
        public Selector(Chart c) : base(c) { Pen = new ChartPen { Color = Color.Black }; Brush = new ChartBrush { Color = Color.Black }; }
        public ChartPen Pen { get; }
        public ChartBrush Brush { get; }
        [Browsable(false)] public Annotation Annotation { get; set; }
        public bool AllowDrag { get; set; } = true;
        public bool AllowResizeChart { get; set; }
        public Cursor Cursor { get; set; } = Cursors.Hand;
        public bool DrawHandles { get; set; } = true;
        public int HandleSize { get; set; } = 3;
        [Browsable(false)] public Series Series { get; set; }
        [Browsable(false)] public object Wall { get; set; }
        // The selected series, axis, legend, title or wall (null when none).
        [Browsable(false)] public object Selection { get; set; }
        public event EventHandler Selected;
        public override string Description => "Selector";
        protected internal override void DoClick(MouseEventArgs e)
        {
            var c = Chart; object sel = null;
            for (int i = c.Series.Count - 1; i >= 0 && sel == null; i--) if (c.Series[i].Clicked(e.X, e.Y) >= 0) sel = c.Series[i];
            sel = sel ?? c.Axes.All.FirstOrDefault(a => a.Clicked(e.X, e.Y));
            if (sel == null && c.Legend.Visible && c.Legend.ShapeBounds.Contains(e.Location)) sel = c.Legend;
            sel = sel ?? new[] { c.Header, c.SubHeader, c.Footer, c.SubFooter }.FirstOrDefault(h => h.Visible && h.ShapeBounds.Contains(e.Location));
            if (sel == null && c.ChartRect.Contains(e.Location)) sel = c.Walls.Back;
            Series = sel as Series; Wall = sel as Walls.Wall; Selection = sel;
            Selected?.Invoke(this, EventArgs.Empty); Changed();
        }
    }

    // Cross-hair lines at XValue/YValue that follow the mouse.
    public class CursorTool : Tool
    {
        public CursorTool() : this(null) { }
        public CursorTool(Chart c) : base(c) { Pen = new ChartPen { Color = Color.Black }; }
        public CursorToolStyles Style { get; set; } = CursorToolStyles.Both;
        public ScopeCursorStyle ScopeStyle { get; set; }
        public int ScopeSize { get; set; } = 10;
        public bool FastCursor { get; set; }
        public bool FollowMouse { get; set; }
        public int HorizSize { get; set; }
        public int VertSize { get; set; }
        public ChartPen Pen { get; }
        [Browsable(false)] public Series Series { get; set; }
        public double XValue { get; set; }
        public double YValue { get; set; }
        public event EventHandler Change;
        public override string Description => "Cursor";
        protected internal override void DoMouseMove(MouseEventArgs e)
        {
            if (!FollowMouse || !Chart.ChartRect.Contains(e.Location)) return;
            XValue = (Series?.GetHorizAxis ?? Chart.Axes.Bottom).CalcPosPoint(e.X);
            YValue = (Series?.GetVertAxis ?? Chart.Axes.Left).CalcPosPoint(e.Y);
            Change?.Invoke(this, EventArgs.Empty); Changed();
        }
    }

    // The series values as a table below the chart.
    public class DataTableTool : Tool
    {
        public DataTableTool() : this(null) { }
        public DataTableTool(Chart c) : base(c) { RowPen = new ChartPen { Color = Color.Gray }; ColumnPen = new ChartPen { Color = Color.Gray }; Font = new ChartFont(); }
        public ChartPen RowPen { get; }
        public ChartPen ColumnPen { get; }
        public ChartFont Font { get; }
        public bool ShowLegendSymbols { get; set; } = true;
        public override string Description => "Data Table";
    }

    // A magnifying glass of Width x Height at Location (follows the mouse); the wheel zooms by WheelZoom percent.
    public class Magnify : Tool
    {
        public Magnify() : this(null) { }
        public Magnify(Chart c) : base(c) { Pen = new ChartPen { Color = Color.Black }; }
        public int Width { get; set; } = 100;
        public int Height { get; set; } = 100;
        public double Factor { get; set; } = 2;
        public bool FollowMouse { get; set; }
        public int WheelZoom { get; set; }
        public ChartPen Pen { get; }
        [Browsable(false)] public Point Location { get; set; } = new Point(-1, -1);
        public override string Description => "Magnify Tool";
        protected internal override void DoMouseMove(MouseEventArgs e) { if (FollowMouse) { Location = e.Location; Changed(); } }
        protected internal override void DoMouseWheel(MouseEventArgs e)
        {
            if (WheelZoom <= 0 || !Chart.ChartRect.Contains(e.Location)) return;
            double f = e.Delta > 0 ? 1 - WheelZoom / 100.0 : 1 / (1 - WheelZoom / 100.0);
            foreach (var a in new[] { Chart.Axes.Left, Chart.Axes.Bottom })
            {
                double c = a.CalcPosPoint(a.Horizontal ? e.X : e.Y), lo = a.Minimum, hi = a.Maximum;
                a.SetMinMax(c - (c - lo) * f, c + (hi - c) * f);
            }
        }
    }

    public class AxisBreak : TeeBase
    {
        public AxisBreak() { }
        public AxisBreak(AxisBreaksTool tool) : base(tool?.Chart) { Tool = tool; }
        [Browsable(false)] public AxisBreaksTool Tool { get; }
        public double StartValue { get; set; }
        public double EndValue { get; set; }
        public bool Enabled { get; set; } = true;
        public AxisBreakStyle Style { get; set; } = AxisBreakStyle.Line;
    }

    // Cuts the ranges of its Breaks out of Axis (see Axis.CalcPosValue); the painter marks each cut.
    public class AxisBreaksTool : Tool
    {
        public AxisBreaksTool() : this(null) { }
        public AxisBreaksTool(Chart c) : base(c) { Pen = new ChartPen { Color = Color.Black }; Brush = new ChartBrush { Color = Color.White }; }
        [Browsable(false)] public Axis Axis { get; set; }
        public List<AxisBreak> Breaks { get; } = new List<AxisBreak>();
        public ChartBrush Brush { get; }
        public ChartPen Pen { get; }
        public int GapSize { get; set; } = 10;
        public override string Description => "Axis Breaks";
    }

    // Drag along Axis to scroll its range.
    public class AxisScroll : Tool
    {
        Point last; bool dragging;
        public AxisScroll() : this(null) { }
        public AxisScroll(Chart c) : base(c) { }
        [Browsable(false)] public Axis Axis { get; set; }
        public bool ScrollInverted { get; set; }
        public override string Description => "Axis Scroll Tool";
        protected internal override bool DoMouseDown(MouseEventArgs e)
        {
            dragging = Axis != null && Axis.AxisRect.Contains(e.Location); last = e.Location; return dragging;
        }
        protected internal override void DoMouseMove(MouseEventArgs e)
        {
            if (!dragging) return;
            double d = Axis.CalcPosPoint(Axis.Horizontal ? e.X : e.Y) - Axis.CalcPosPoint(Axis.Horizontal ? last.X : last.Y);
            if (ScrollInverted) d = -d;
            Axis.SetMinMax(Axis.Minimum - d, Axis.Maximum - d); last = e.Location;
        }
        protected internal override void DoMouseUp(MouseEventArgs e) => dragging = false;
    }

    // A second legend, for one series.
    public class ExtraLegend : Tool
    {
        Legend legend;
        public ExtraLegend() : this(null) { }
        public ExtraLegend(Chart c) : base(c) { }
        public Legend Legend { get { if (legend == null) legend = new Legend(Chart); legend.Chart = Chart; return legend; } }
        [Browsable(false)] public Series Series { get => Legend.Series; set => Legend.Series = value; }
        public override string Description => "Extra Legend";
    }

    // Turns the chart's series and points around: n series of m points become m series of n points.
    public class SeriesTranspose : Tool
    {
        public SeriesTranspose() : this(null) { }
        public SeriesTranspose(Chart c) : base(c) { }
        public override string Description => "Transpose Series";
        public void Transpose()
        {
            var src = Chart.Series.ToList(); if (src.Count == 0) return;
            int m = src.Max(s => s.Count); var made = new List<Series>();
            for (int j = 0; j < m; j++)
            {
                var n = (Series)Activator.CreateInstance(src[0].GetType());
                var lab = src.Select(s => s.LabelText(j)).FirstOrDefault(l => !string.IsNullOrEmpty(l));
                n.Title = lab ?? src[0].FormatValue(j < src[0].Count ? src[0].NotMandatory[j] : j);
                for (int i = 0; i < src.Count; i++) n.Add(j < src[i].Count ? src[i].Mandatory[j] : double.NaN, src[i].TitleOrName);
                made.Add(n);
            }
            Chart.Series.Clear();
            foreach (var n in made) Chart.Series.Add(n);
        }
    }

    // Small charts drawn inside the chart.
    public class SubChartTool : Tool
    {
        public SubChartTool() : this(null) { }
        public SubChartTool(Chart c) : base(c) { Charts = new SubChartCollection(this); }
        public SubChartCollection Charts { get; }
        public override string Description => "SubChart";
    }
    public class SubChartCollection : IEnumerable<TChart>
    {
        readonly List<TChart> list = new List<TChart>(); readonly SubChartTool tool;
        public SubChartCollection(SubChartTool t) { tool = t; }
        public int Count => list.Count;
        public TChart this[int index] => list[index];
        // A new sub chart named name, placed at the next free spot (Left/Top/Width/Height in chart pixels).
        public TChart AddChart(string name)
        {
            var c = new TChart { Name = name, Left = 20 + list.Count * 30, Top = 20 + list.Count * 30, Width = 160, Height = 110 };
            c.Header.Text = name; c.Legend.Visible = false; c.Aspect.View3D = false;
            list.Add(c); tool.Chart?.Invalidate(); return c;
        }
        public IEnumerator<TChart> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }
}
