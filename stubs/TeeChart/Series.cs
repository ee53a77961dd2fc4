// Stand-in for Steema TeeChart (.NET): series with their data (value lists, labels, colours), marks,
// pointer, axis assignment, functions/data sources and ChangeType; the series collection.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using Steema.TeeChart.Drawing;

namespace Steema.TeeChart.Styles
{
    /// <summary>
    /// Keeps each series' points as parallel lists: one ValueList per kind of value in ValuesLists,
    /// plus Labels and Colors, which AddValues, Delete and AssignValues keep in step. A write
    /// through a ValueList indexer or Value, and any add, delete or clear, calls DataChanged.
    /// DataChanged makes every other series in the same chart whose DataSource holds this one
    /// refill itself through CheckDataSource, then invalidates the chart; the recalculating flag
    /// keeps a refill from starting another on the same series. SeriesCollection.Add attaches a
    /// series, gives it the first unused palette colour when it has none, and refills it from its
    /// source. ChangeType builds a series of another class and copies the data and settings into
    /// it, swapping X and Y when the mandatory list differs. It then points the collection, other
    /// series' data sources and three kinds of tool at the new object.
    /// </summary>
    public enum ValueListOrder { None, Ascending, Descending }
    public enum VerticalAxis { Left, Right, Both, Custom }
    public enum HorizontalAxis { Top, Bottom, Both, Custom }
    public enum ArrowHeadStyles { None, Line, Solid }
    public enum ArrowHeadDirection { Normal, Inverted }
    public enum MarksStyles { Value, Percent, Label, LabelPercent, LabelValue, XValue, XY }
    public enum PointerStyles { Rectangle, Circle, Triangle, DownTriangle, Cross, Diamond, Star, Nothing }
    // How the painter draws a series; each style class maps to one kind.
    public enum SeriesKind { Line, Area, Points, Bubble, Bar, HorizBar, HorizLine, HorizArea, Pie, Polar, Candle, HighLow, Error, Gantt, Arrow, Shape, Box, Surface, Points3D, Funnel, Text }

    // One list of numbers of a series (X, Y, Z, Radius ...). Writes notify the series.
    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class ValueList : IEnumerable<double>
    {
        internal List<double> v = new List<double>();
        public ValueList(Series s, string name) { Series = s; Name = name; }
        [Browsable(false)] public Series Series { get; }
        public string Name { get; set; }
        public bool DateTime { get; set; }
        /// <summary>
        /// Order is only stored: AddValues appends each point at the end. TeeChart keeps XValues
        /// ascending by default and inserts each added point at its sorted place, so code that adds
        /// X values out of order sees a different point order here.
        /// </summary>
        public ValueListOrder Order { get; set; }
        public int Count => v.Count;
        public double this[int index] { get => v[index]; set { v[index] = value; Series?.DataChanged(); } }
        [Browsable(false)] public double[] Value { get => v.ToArray(); set { v = new List<double>(value ?? new double[0]); Series?.DataChanged(); } }
        public double Maximum => v.Count == 0 ? 0 : v.Max();
        public double Minimum => v.Count == 0 ? 0 : v.Min();
        public double Total => v.Sum();
        public double First => v.Count == 0 ? 0 : v[0];
        public double Last => v.Count == 0 ? 0 : v[v.Count - 1];
        public double Range => Maximum - Minimum;
        public IEnumerator<double> GetEnumerator() => v.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => v.GetEnumerator();
        public override string ToString() => Name;
    }

    public class SeriesMarks : TextShape
    {
        public SeriesMarks(Chart c) : base(c) { Visible = false; Brush.Color = Color.LightYellow; Arrow = new ChartPen { Color = Color.White }; }
        public MarksStyles Style { get; set; }
        public ChartPen Arrow { get; }
        public int ArrowLength { get; set; } = 8;
        public bool Clip { get; set; }
    }

    public class SeriesPointer : TeeBase
    {
        bool visible;
        public SeriesPointer(Chart c) : base(c) { Brush = new ChartBrush(); Pen = new ChartPen { Color = Color.Black }; }
        public bool Visible { get => visible; set { visible = value; Changed(); } }
        public PointerStyles Style { get; set; }
        public int HorizSize { get; set; } = 4;
        public int VertSize { get; set; } = 4;
        public ChartBrush Brush { get; }
        public ChartPen Pen { get; }
        public Color Color { get => Brush.Color; set => Brush.Color = value; }
    }

    [DefaultProperty("Title")]
    public class Series
    {
        internal static readonly Color[] Palette = {
            Color.FromArgb(68,102,163), Color.FromArgb(243,156,53), Color.FromArgb(241,76,20), Color.FromArgb(78,151,168),
            Color.FromArgb(43,64,107), Color.FromArgb(29,123,99), Color.FromArgb(179,8,14), Color.FromArgb(244,195,0),
            Color.FromArgb(78,91,163), Color.FromArgb(163,68,139), Color.FromArgb(119,166,52), Color.FromArgb(102,102,102) };
        internal Chart chart;
        string title = ""; bool active = true, showInLegend = true; Color color = Color.Empty;
        VerticalAxis vertAxis; HorizontalAxis horizAxis = HorizontalAxis.Bottom;
        Functions.Function function; object dataSource;

        public Series() : this((Chart)null) { }
        public Series(Chart c)
        {
            XValues = new ValueList(this, "X"); YValues = new ValueList(this, "Y");
            ValuesLists = new List<ValueList> { XValues, YValues };
            Marks = new SeriesMarks(c); Pointer = new SeriesPointer(c);
            Brush = new ChartBrush(); Pen = new ChartPen { Color = Color.Black };
            c?.Series.Add(this);
        }

        [Browsable(false)] public Chart Chart { get => chart; set { if (value == chart) return; chart?.Series.Remove(this); value?.Series.Add(this); } }
        [Browsable(false)] public Chart ParentChart => chart;
        public string Title { get => title; set { title = value ?? ""; chart?.OnSeriesListChanged(); } }
        public string Name { get; set; } = "";
        [Browsable(false)] public string TitleOrName => title != "" ? title : Name != "" ? Name : "Series" + (chart?.Series.IndexOf(this) ?? 0);
        public override string ToString() => TitleOrName;
        public static explicit operator string(Series s) => s?.ToString();
        [Browsable(false)] public virtual string Description => GetType().Name;

        public Color Color { get => color; set { color = value; Brush.Color = value; Pointer.Brush.Color = value; Changed(); } }
        public bool ColorEach { get; set; }
        public bool Active { get => active; set { active = value; chart?.OnSeriesListChanged(); } }
        public bool Visible { get => Active; set => Active = value; }
        public bool ShowInLegend { get => showInLegend; set { showInLegend = value; Changed(); } }
        public SeriesMarks Marks { get; }
        public SeriesPointer Pointer { get; }
        public ChartBrush Brush { get; }
        public ChartPen Pen { get; }
        [Browsable(false)] public ChartPen LinePen => Pen;
        [Browsable(false)] public object Tag { get; set; }
        public string ValueFormat { get; set; } = "#,##0.###";
        public string PercentFormat { get; set; } = "##0.## %";
        public Cursor Cursor { get; set; } = Cursors.Default;

        public VerticalAxis VertAxis { get => vertAxis; set { vertAxis = value; Changed(); } }
        public HorizontalAxis HorizAxis { get => horizAxis; set { horizAxis = value; Changed(); } }
        [Browsable(false)] public Axis CustomVertAxis { get; set; }
        [Browsable(false)] public Axis CustomHorizAxis { get; set; }
        [Browsable(false)] public Axis GetVertAxis => chart == null ? null : vertAxis == VerticalAxis.Right ? chart.Axes.Right : vertAxis == VerticalAxis.Custom && CustomVertAxis != null ? CustomVertAxis : chart.Axes.Left;
        [Browsable(false)] public Axis GetHorizAxis => chart == null ? null : horizAxis == HorizontalAxis.Top ? chart.Axes.Top : horizAxis == HorizontalAxis.Custom && CustomHorizAxis != null ? CustomHorizAxis : chart.Axes.Bottom;
        internal bool OnAxis(Axis a)
        {
            if (a.IsDepthAxis) return false;
            if (a.Horizontal) return a == GetHorizAxis || horizAxis == HorizontalAxis.Both && (a == chart.Axes.Top || a == chart.Axes.Bottom);
            return a == GetVertAxis || vertAxis == VerticalAxis.Both && (a == chart.Axes.Left || a == chart.Axes.Right);
        }

        // ---- data ----
        public ValueList XValues { get; }
        public ValueList YValues { get; }
        [Browsable(false)] public virtual ValueList ZValues => null;
        [Browsable(false)] public List<ValueList> ValuesLists { get; }
        [Browsable(false)] public List<string> Labels { get; } = new List<string>();
        public string LabelText(int index) => index >= 0 && index < Labels.Count ? Labels[index] ?? "" : "";
        [Browsable(false)] public List<Color> Colors { get; } = new List<Color>();
        [Browsable(false)] public ValueList Mandatory => YMandatory ? YValues : XValues;
        [Browsable(false)] public ValueList NotMandatory => YMandatory ? XValues : YValues;
        [Browsable(false)] public virtual bool YMandatory => true;
        [Browsable(false)] public virtual bool HasZValues => false;
        [Browsable(false)] public virtual bool UseAxis => true;
        [Browsable(false)] public virtual SeriesKind Kind => SeriesKind.Line;
        // Bars and areas start from zero, so axes include it.
        [Browsable(false)] public virtual bool IncludesOrigin => false;
        [Browsable(false)] public int Count => XValues.Count;
        protected ValueList AddList(string name) { var l = new ValueList(this, name); ValuesLists.Add(l); return l; }
        protected ValueList List(string name) => ValuesLists.First(l => l.Name == name);

        // Adds one point: values[k] goes to ValuesLists[k]; lists beyond the given values get the mandatory value.
        public int AddValues(double[] values, string label, Color color)
        {
            double m = values.Length > (YMandatory ? 1 : 0) ? values[YMandatory ? 1 : 0] : 0;
            for (int k = 0; k < ValuesLists.Count; k++) ValuesLists[k].v.Add(k < values.Length ? values[k] : m);
            Labels.Add(label ?? ""); Colors.Add(color);
            DataChanged();
            return Count - 1;
        }
        double Next => Count == 0 ? 0 : (YMandatory ? XValues : YValues).Last + 1;
        public int Add() => AddNull();
        public int AddNull() => Add(double.NaN);
        public int Add(double value) => YMandatory ? Add(Next, value) : Add(value, Next);
        public int Add(double x, double y) => AddValues(new[] { x, y }, "", Color.Empty);
        public int Add(double x, double y, string label) => AddValues(new[] { x, y }, label, Color.Empty);
        public int Add(double x, double y, Color color) => AddValues(new[] { x, y }, "", color);
        public int Add(double x, double y, string label, Color color) => AddValues(new[] { x, y }, label, color);
        public int Add(double value, string label) => YMandatory ? Add(Next, value, label) : Add(value, Next, label);
        public int Add(double value, string label, Color color) => YMandatory ? Add(Next, value, label, color) : Add(value, Next, label, color);
        public int Add(DateTime x, double y) { XValues.DateTime = true; return Add(x.ToOADate(), y); }
        public int Add(DateTime x, double y, string label) { XValues.DateTime = true; return Add(x.ToOADate(), y, label); }
        public int Add(DateTime x, double y, string label, Color color) { XValues.DateTime = true; return Add(x.ToOADate(), y, label, color); }
        public void Add(double[] values) { foreach (var d in values) Add(d); }
        public void Add(double[] xs, double[] ys) { for (int i = 0; i < Math.Min(xs.Length, ys.Length); i++) Add(xs[i], ys[i]); }
        public int AddXY(double x, double y) => Add(x, y);
        public int AddXY(double x, double y, string label, Color color) => Add(x, y, label, color);
        public int AddY(double y) => Add(y);
        public void Delete(int index)
        {
            foreach (var l in ValuesLists) l.v.RemoveAt(index);
            if (index < Labels.Count) Labels.RemoveAt(index); if (index < Colors.Count) Colors.RemoveAt(index); DataChanged();
        }
        public void Clear() { ClearNoNotify(); DataChanged(); }
        void ClearNoNotify() { foreach (var l in ValuesLists) l.v.Clear(); Labels.Clear(); Colors.Clear(); }
        public bool IsNull(int index) => double.IsNaN(Mandatory[index]);
        public double MaxXValue() => Finite(XValues).DefaultIfEmpty().Max();
        public double MinXValue() => Finite(XValues).DefaultIfEmpty().Min();
        public virtual double MaxYValue() => Finite(YValues).DefaultIfEmpty().Max();
        public virtual double MinYValue() => Finite(YValues).DefaultIfEmpty().Min();
        public double MaxZValue() => ZValues == null ? 0 : Finite(ZValues).DefaultIfEmpty().Max();
        public double MinZValue() => ZValues == null ? 0 : Finite(ZValues).DefaultIfEmpty().Min();
        static IEnumerable<double> Finite(ValueList l) => l.Where(d => !double.IsNaN(d) && !double.IsInfinity(d));

        // The colour of one point: its own, a palette colour (ColorEach) or the series colour.
        public Color ValueColor(int index)
        {
            var c = index < Colors.Count ? Colors[index] : Color.Empty;
            return !c.IsEmpty ? c : ColorEach || Kind == SeriesKind.Pie ? Palette[index % Palette.Length] : Color;
        }
        public string FormatValue(double v) => double.IsNaN(v) ? "" : v.ToString(ValueFormat, CultureInfo.CurrentCulture);
        // The text of a mark or legend row for one point, by Marks.Style.
        public string ValueMarkText(int i)
        {
            double v = Mandatory[i]; string lab = LabelText(i);
            double tot = Mandatory.Where(d => !double.IsNaN(d)).Sum(Math.Abs);
            string pct = tot == 0 ? "" : (Math.Abs(v) / tot).ToString(PercentFormat, CultureInfo.CurrentCulture);
            switch (Marks.Style)
            {
                case MarksStyles.Percent: return pct;
                case MarksStyles.Label: return lab != "" ? lab : FormatValue(v);
                case MarksStyles.LabelPercent: return (lab + " " + pct).Trim();
                case MarksStyles.LabelValue: return (lab + " " + FormatValue(v)).Trim();
                case MarksStyles.XValue: return FormatValue(NotMandatory[i]);
                case MarksStyles.XY: return FormatValue(XValues[i]) + " " + FormatValue(YValues[i]);
                default: return FormatValue(v);
            }
        }

        // ---- screen positions (valid after the chart was painted) ----
        public int CalcXPos(int index) => GetHorizAxis.CalcPosValue(XValues[index]);
        public int CalcYPos(int index) => GetVertAxis.CalcPosValue(YValues[index]);
        public int CalcXPosValue(double v) => GetHorizAxis.CalcPosValue(v);
        public int CalcYPosValue(double v) => GetVertAxis.CalcPosValue(v);
        // The index of the point at (x, y), or -1. Points within a few pixels, lines between points, bars by column.
        public virtual int Clicked(int x, int y)
        {
            if (chart == null || !active || !UseAxis) return -1;
            int best = -1; double bd = Math.Max(5, Pointer.HorizSize + 1);
            var pts = Enumerable.Range(0, Count).Where(i => !IsNull(i)).Select(i => new { i, p = new Point(CalcXPos(i), CalcYPos(i)) }).ToList();
            foreach (var q in pts)
            {
                double d = Math.Sqrt(Math.Pow(q.p.X - x, 2) + Math.Pow(q.p.Y - y, 2));
                if (d <= bd) { bd = d; best = q.i; }
            }
            if (best >= 0) return best;
            if (Kind == SeriesKind.Bar || Kind == SeriesKind.HorizBar)
            {
                int w = Math.Max(4, (Kind == SeriesKind.Bar ? GetHorizAxis.IAxisSize : GetVertAxis.IAxisSize) / Math.Max(1, Count * 3));
                foreach (var q in pts)
                {
                    int z = Kind == SeriesKind.Bar ? CalcYPosValue(0) : CalcXPosValue(0);
                    var r = Kind == SeriesKind.Bar ? Rectangle.FromLTRB(q.p.X - w, Math.Min(q.p.Y, z), q.p.X + w, Math.Max(q.p.Y, z))
                                                   : Rectangle.FromLTRB(Math.Min(q.p.X, z), q.p.Y - w, Math.Max(q.p.X, z), q.p.Y + w);
                    if (r.Contains(x, y)) return q.i;
                }
            }
            else if (Kind == SeriesKind.Line || Kind == SeriesKind.Area || Kind == SeriesKind.HorizLine)
                for (int k = 1; k < pts.Count; k++)
                {
                    Point a = pts[k - 1].p, b = pts[k].p;
                    double len2 = Math.Pow(b.X - a.X, 2) + Math.Pow(b.Y - a.Y, 2);
                    double t = len2 == 0 ? 0 : Math.Max(0, Math.Min(1, ((x - a.X) * (b.X - a.X) + (y - a.Y) * (b.Y - a.Y)) / len2));
                    if (Math.Sqrt(Math.Pow(a.X + t * (b.X - a.X) - x, 2) + Math.Pow(a.Y + t * (b.Y - a.Y) - y, 2)) <= 3) return pts[t < 0.5 ? k - 1 : k].i;
                }
            return -1;
        }

        // ---- functions and data sources ----
        public Functions.Function Function
        {
            get => function;
            set { if (function != null) function.Series = null; function = value; if (value != null) value.Series = this; CheckDataSource(); }
        }
        [Browsable(false)] public object DataSource { get => dataSource; set { dataSource = value; CheckDataSource(); } }
        internal IEnumerable<Series> SourceSeries =>
            dataSource is Series s ? new[] { s } : dataSource is IEnumerable e && !(dataSource is string) ? e.OfType<Series>() : Enumerable.Empty<Series>();
        bool recalculating;
        // Fills this series again from its DataSource: through Function when one is set, else as a copy.
        public void CheckDataSource()
        {
            if (recalculating) return;
            var src = SourceSeries.Where(s => s != this).ToList();
            if (src.Count == 0 && function == null) return;
            recalculating = true;
            try
            {
                ClearNoNotify();
                if (function != null) { if (src.Count > 0) function.AddPoints(src); }
                else AssignValues(src[0]);
            }
            finally { recalculating = false; }
            DataChanged();
        }
        public void RefreshSeries() => CheckDataSource();
        // Copies the points of another series (lists matched by name, else X and Y).
        public void AssignValues(Series src)
        {
            ClearNoNotify();
            for (int i = 0; i < src.Count; i++)
            {
                var vals = ValuesLists.Select(l => (src.ValuesLists.FirstOrDefault(m => m.Name == l.Name) ?? (l == XValues ? src.XValues : src.YValues))[i]).ToArray();
                for (int k = 0; k < vals.Length; k++) ValuesLists[k].v.Add(vals[k]);
                Labels.Add(i < src.Labels.Count ? src.Labels[i] : ""); Colors.Add(i < src.Colors.Count ? src.Colors[i] : Color.Empty);
            }
            XValues.DateTime = src.XValues.DateTime; YValues.DateTime = src.YValues.DateTime;
        }

        // Called after any change of the data: recalculates series fed by this one and repaints.
        internal void DataChanged()
        {
            if (chart == null || recalculating) return;
            foreach (var t in chart.Series.ToList()) if (t != this && t.SourceSeries.Contains(this)) t.CheckDataSource();
            chart.Invalidate();
        }
        protected void Changed() => chart?.Invalidate();

        // Sample data for previews (gallery): deterministic pseudo random values.
        public virtual void FillSampleValues(int count)
        {
            Clear(); var r = new Random(count * 7 + GetType().Name.Length);
            double v = 50 + r.Next(50);
            for (int i = 0; i < count; i++) { v = Math.Max(5, v + r.Next(-25, 26)); if (YMandatory) Add(i, v); else Add(v, i); }
        }
        // Variant n of the style (gallery sub-selection): marks, point colours, pointers.
        public virtual void ApplySubStyle(int n)
        {
            Marks.Visible = (n & 1) != 0; ColorEach = (n & 2) != 0; Pointer.Visible = (n & 4) != 0 || PointerDefault; Changed();
        }
        protected virtual bool PointerDefault => false;

        // Replaces s in its chart by a new series of type newType that keeps data, title, colour and settings.
        public static void ChangeType(ref Series s, Type newType)
        {
            if (s == null || newType == null || s.GetType() == newType) return;
            var n = (Series)Activator.CreateInstance(newType);
            n.title = s.title; n.Name = s.Name; n.color = s.color; n.Brush.Color = s.color; n.Pointer.Brush.Color = s.color;
            n.active = s.active; n.showInLegend = s.showInLegend; n.Tag = s.Tag; n.ColorEach = s.ColorEach;
            n.vertAxis = s.vertAxis; n.horizAxis = s.horizAxis; n.CustomVertAxis = s.CustomVertAxis; n.CustomHorizAxis = s.CustomHorizAxis;
            n.Marks.Visible = s.Marks.Visible; n.Marks.Style = s.Marks.Style;
            n.AssignValues(s);
            if (n.YMandatory != s.YMandatory) // horizontal <-> vertical styles: the value moves to the other list
            {
                for (int i = 0; i < n.Count; i++) { double t = n.XValues.v[i]; n.XValues.v[i] = n.YValues.v[i]; n.YValues.v[i] = t; }
                bool dt = n.XValues.DateTime; n.XValues.DateTime = n.YValues.DateTime; n.YValues.DateTime = dt;
            }
            n.function = s.function; if (n.function != null) n.function.Series = n; n.dataSource = s.dataSource;
            var c = s.chart;
            if (c != null)
            {
                c.Series.ReplaceAt(c.Series.IndexOf(s), n);
                foreach (var t in c.Series) if (t.dataSource == s) t.dataSource = n;
                    else if (t.dataSource is object[] arr) for (int k = 0; k < arr.Length; k++) if (arr[k] == s) arr[k] = n;
                foreach (var t in c.Tools)
                {
                    if (t is Tools.ExtraLegend el && el.Series == s) el.Series = n;
                    if (t is Tools.CursorTool ct && ct.Series == s) ct.Series = n;
                    if (t is Tools.Selector se && se.Series == s) { se.Series = n; se.Selection = n; }
                }
            }
            s = n;
        }
    }
}

namespace Steema.TeeChart
{
    using Steema.TeeChart.Styles;

    // The chart's series, in drawing order.
    public class SeriesCollection : IEnumerable<Series>
    {
        readonly List<Series> list = new List<Series>();
        readonly Chart chart;
        public SeriesCollection(Chart c) { chart = c; }
        public int Count => list.Count;
        public Series this[int index] { get => list[index]; set => ReplaceAt(index, value); }
        public Series Add(Series s)
        {
            if (s == null || list.Contains(s)) return s;
            s.chart?.Series.Remove(s);
            s.chart = chart; SetChart(s);
            if (s.Color.IsEmpty) s.Color = NextColor();
            list.Add(s); chart.OnSeriesListChanged(); s.CheckDataSource();
            return s;
        }
        static void SetChart(Series s) { var c = s.chart; s.Marks.Chart = c; s.Pointer.Chart = c; }
        Color NextColor()
        {
            var used = list.Select(x => x.Color).ToList();
            return Series.Palette.FirstOrDefault(p => !used.Contains(p)) is Color c && !c.IsEmpty ? c : Series.Palette[list.Count % Series.Palette.Length];
        }
        internal void ReplaceAt(int index, Series n)
        {
            var old = list[index]; old.chart = null;
            n.chart?.Series.Remove(n);
            n.chart = chart; SetChart(n); list[index] = n; chart.OnSeriesListChanged();
        }
        public void Insert(int index, Series s) { Add(s); list.Remove(s); list.Insert(index, s); chart.OnSeriesListChanged(); }
        public void Remove(Series s)
        {
            if (!list.Remove(s)) return;
            s.chart = null; chart.OnSeriesListChanged();
        }
        public void RemoveAt(int index) => Remove(list[index]);
        public void Clear() { foreach (var s in list) s.chart = null; list.Clear(); chart.OnSeriesListChanged(); }
        public void RemoveAllSeries() => Clear();
        public int IndexOf(Series s) => list.IndexOf(s);
        public bool Contains(Series s) => list.Contains(s);
        public void Exchange(int a, int b) { var t = list[a]; list[a] = list[b]; list[b] = t; chart.OnSeriesListChanged(); }
        public void MoveUp(Series s) { int i = IndexOf(s); if (i > 0) Exchange(i, i - 1); }
        public void MoveDown(Series s) { int i = IndexOf(s); if (i >= 0 && i < Count - 1) Exchange(i, i + 1); }
        public IEnumerator<Series> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class NotifySeriesEventArgs : EventArgs
    {
        public NotifySeriesEventArgs(Series s) { Series = s; }
        public Series Series { get; }
    }
}
