// Stand-in for Steema TeeChart (.NET): axes. Ranges come from the series on each axis unless set;
// the painter writes the pixel extent (IStartPos/IEndPos/Position/AxisRect) and asks for labels.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Linq;
using Steema.TeeChart.Drawing;
using Steema.TeeChart.Styles;

namespace Steema.TeeChart
{
    public enum AxisLabelAlign { Default, Opposite }
    public enum AxisLabelStyle { Auto, None, Value, Mark, Text, PointValue }
    public enum AxisKind { Left, Top, Right, Bottom, Depth, DepthTop, Custom }

    public class AxisTitle : TextShape
    {
        public AxisTitle(Chart c) : base(c) { Transparent = true; }
        public string Caption { get => Text; set => Text = value; }
    }

    public class AxisLabels : TextShape
    {
        public AxisLabels(Chart c) : base(c) { Transparent = true; }
        public AxisLabelAlign Align { get; set; }
        public AxisLabelStyle Style { get; set; }
        public bool Alternate { get; set; }
        public bool Exponent { get; set; }
        public string ValueFormat { get; set; } = "#,##0.###";
        public string DateTimeFormat { get; set; } = "";
        public int Separation { get; set; } = 10;
        public bool OnAxis { get; set; } = true;
    }

    public class Axis : TeeBase
    {
        bool visible = true, autoMin = true, autoMax = true, inverted, logarithmic, horizontal;
        double minimum, maximum, increment;
        public Axis() : this(null, AxisKind.Custom) { }
        public Axis(Chart c) : this(c, AxisKind.Custom) { }
        public Axis(Chart c, AxisKind kind) : base(c)
        {
            Kind = kind; horizontal = kind == AxisKind.Top || kind == AxisKind.Bottom;
            Title = new AxisTitle(c) { Angle = kind == AxisKind.Left || kind == AxisKind.Custom ? 90 : kind == AxisKind.Right ? 270 : 0 };
            Labels = new AxisLabels(c);
            AxisPen = new ChartPen { Color = Color.Black, Width = 2 };
            Grid = new ChartPen { Color = Color.Gray, Style = DashStyle.Dash, Visible = kind == AxisKind.Left || kind == AxisKind.Bottom };
            Ticks = new ChartPen { Color = Color.DarkGray };
            OtherSide = kind == AxisKind.Right || kind == AxisKind.Top;
            if (kind == AxisKind.Depth || kind == AxisKind.DepthTop) visible = false;
        }
        [Browsable(false)] public AxisKind Kind { get; }
        public AxisTitle Title { get; }
        public AxisLabels Labels { get; }
        public ChartPen AxisPen { get; }
        public ChartPen Grid { get; }
        public ChartPen Ticks { get; }
        public int TickLength { get; set; } = 4;
        public bool Visible { get => visible; set { visible = value; Changed(); } }
        public bool Horizontal { get => horizontal; set { horizontal = value; Changed(); } }
        public bool IsDepthAxis { get; set; }
        [Browsable(false)] public bool IsCustom => Kind == AxisKind.Custom;
        public bool OtherSide { get; set; }
        public bool UsePartnerAxis { get; set; }
        public bool LabelsAsSeriesTitles { get; set; }
        public PositionUnits PositionUnits { get; set; } = PositionUnits.Percent;
        public PositionUnits StartEndPositionUnits { get; set; } = PositionUnits.Percent;
        public double RelativePosition { get; set; }
        public double StartPosition { get; set; }
        public double EndPosition { get; set; } = 100;
        public int MinimumOffset { get; set; }
        public int MaximumOffset { get; set; }
        public bool MinimumRound { get; set; }
        public bool MaximumRound { get; set; }
        public double Increment { get => increment; set { increment = Math.Max(0, value); Changed(); } }
        public bool Inverted { get => inverted; set { inverted = value; Changed(); } }
        public bool Logarithmic { get => logarithmic; set { logarithmic = value; Changed(); } }
        public double LogarithmicBase { get; set; } = 10;

        [Browsable(false)] public string Name => new[] { "Left Axis", "Top Axis", "Right Axis", "Bottom Axis", "Depth Axis", "Depth Top Axis" }.ElementAtOrDefault((int)Kind)
            ?? "Custom Axis " + Math.Max(0, Chart?.Axes.Custom.IndexOf(this) ?? 0);
        [Browsable(false)] public string TitleOrName => Title.Text != "" ? Title.Text : Name;
        public override string ToString() => TitleOrName;

        // ---- scale ----
        // Turning Automatic off keeps the range found so far; on again lets the series decide.
        public bool Automatic { get => autoMin && autoMax; set { AutomaticMinimum = value; AutomaticMaximum = value; } }
        public bool AutomaticMinimum { get => autoMin; set { if (!value && autoMin) minimum = Minimum; autoMin = value; Changed(); } }
        public bool AutomaticMaximum { get => autoMax; set { if (!value && autoMax) maximum = Maximum; autoMax = value; Changed(); } }
        public double Minimum { get => autoMin ? AutoRange().Item1 : minimum; set { minimum = value; autoMin = false; Changed(); } }
        public double Maximum { get => autoMax ? AutoRange().Item2 : maximum; set { maximum = value; autoMax = false; Changed(); } }
        public void SetMinMax(double min, double max) { autoMin = autoMax = false; minimum = Math.Min(min, max); maximum = Math.Max(min, max); Changed(); }
        public void AdjustMaxMin() { }

        [Browsable(false)] public IEnumerable<Series> AssociatedSeries =>
            Chart == null ? Enumerable.Empty<Series>() : Chart.Series.Where(s => s.Active && s.UseAxis && s.Count > 0 && (IsDepthAxis ? s.HasZValues : s.OnAxis(this)));
        [Browsable(false)] public bool IsDateTime => AssociatedSeries.Any(s => (Horizontal ? s.XValues : s.YValues).DateTime);

        // The range the series need (with zero for bars, rounding and a margin for a single value).
        public Tuple<double, double> AutoRange()
        {
            double lo = double.MaxValue, hi = double.MinValue;
            if (IsDepthAxis)
                foreach (var s in AssociatedSeries) { lo = Math.Min(lo, s.MinZValue()); hi = Math.Max(hi, s.MaxZValue()); }
            else foreach (var s in AssociatedSeries)
                {
                    bool valueAxis = Horizontal != s.YMandatory;
                    double a = Horizontal ? s.MinXValue() : s.MinYValue(), b = Horizontal ? s.MaxXValue() : s.MaxYValue();
                    if (Horizontal && s is Gantt g) b = Math.Max(b, g.EndValues.Maximum);
                    if (s.IncludesOrigin && valueAxis) { a = Math.Min(a, 0); b = Math.Max(b, 0); }
                    if (!valueAxis && (s.Kind == SeriesKind.Bar || s.Kind == SeriesKind.HorizBar || s.Kind == SeriesKind.Gantt)) { a -= 0.5; b += 0.5; }
                    lo = Math.Min(lo, a); hi = Math.Max(hi, b);
                }
            if (lo > hi) { lo = 0; hi = IsDepthAxis ? 0 : 1; }
            if (lo == hi) { lo -= 1; hi += 1; }
            if (logarithmic && lo <= 0) lo = hi > 1 ? 1 : hi / 10;
            double inc = CalcIncrement(lo, hi, 8);
            if (MinimumRound) lo = Math.Floor(lo / inc) * inc;
            if (MaximumRound) hi = Math.Ceiling(hi / inc) * inc;
            return Tuple.Create(lo, hi);
        }
        static double CalcIncrement(double lo, double hi, int maxLabels)
        {
            double raw = Math.Abs(hi - lo) / Math.Max(1, maxLabels);
            if (raw <= 0 || double.IsNaN(raw) || double.IsInfinity(raw)) return 1;
            double p = Math.Pow(10, Math.Floor(Math.Log10(raw)));
            foreach (var m in new[] { 1, 2, 5, 10 }) if (m * p >= raw) return m * p;
            return 10 * p;
        }

        // ---- pixels: written by the painter ----
        public int IStartPos { get; set; }
        public int IEndPos { get; set; }
        [Browsable(false)] public int IAxisSize => IEndPos - IStartPos;
        // The pixel of the axis line across the axis (x for vertical axes, y for horizontal ones).
        public int Position { get; set; }
        public Rectangle AxisRect { get; set; }

        double Scale(double v) => logarithmic ? (v > 0 ? Math.Log(v) / Math.Log(LogarithmicBase <= 1 ? 10 : LogarithmicBase) : double.NegativeInfinity) : v;
        double Unscale(double v) => logarithmic ? Math.Pow(LogarithmicBase <= 1 ? 10 : LogarithmicBase, v) : v;
        // Removes the ranges of enabled axis breaks, so the values beyond a break move closer.
        double Squeeze(double v)
        {
            double d = 0;
            foreach (var b in Breaks()) d += v >= b.Item2 ? b.Item2 - b.Item1 : v > b.Item1 ? v - b.Item1 : 0;
            return v - d;
        }
        double Unsqueeze(double v)
        {
            foreach (var b in Breaks()) if (v > b.Item1) v += b.Item2 - b.Item1;
            return v;
        }
        IEnumerable<Tuple<double, double>> Breaks() =>
            Chart == null ? Enumerable.Empty<Tuple<double, double>>() :
            Chart.Tools.OfType<Tools.AxisBreaksTool>().Where(t => t.Active && t.Axis == this).SelectMany(t => t.Breaks)
                .Where(b => b.Enabled && b.EndValue > b.StartValue).Select(b => Tuple.Create(b.StartValue, b.EndValue)).OrderBy(b => b.Item1);

        // The pixel for a value along this axis.
        public int CalcPosValue(double value)
        {
            double lo = Scale(Squeeze(Minimum)), hi = Scale(Squeeze(Maximum)), v = Scale(Squeeze(value));
            int p0 = IStartPos + MinimumOffset, p1 = IEndPos - MaximumOffset;
            if (hi == lo || double.IsNaN(v)) return p0;
            double f = (v - lo) / (hi - lo);
            if (Horizontal == inverted) f = 1 - f;
            double px = p0 + f * (p1 - p0);
            return (int)Math.Round(Math.Max(-1e6, Math.Min(1e6, px)));
        }
        public int CalcXPosValue(double value) => CalcPosValue(value);
        public int CalcYPosValue(double value) => CalcPosValue(value);
        public int CalcSizeValue(double value) => Math.Abs(CalcPosValue(value) - CalcPosValue(0));
        // The value for a pixel along this axis.
        public double CalcPosPoint(int pixel)
        {
            double lo = Scale(Squeeze(Minimum)), hi = Scale(Squeeze(Maximum));
            int p0 = IStartPos + MinimumOffset, p1 = IEndPos - MaximumOffset;
            if (p1 == p0) return Minimum;
            double f = (pixel - p0) / (double)(p1 - p0);
            if (Horizontal == inverted) f = 1 - f;
            return Unsqueeze(Unscale(lo + f * (hi - lo)));
        }
        public bool Clicked(int x, int y) => visible && AxisRect.Contains(x, y);

        // ---- labels ----
        public string LabelValue(double v)
        {
            if (IsDateTime)
            {
                string f = Labels.DateTimeFormat != "" ? Labels.DateTimeFormat : Math.Abs(Maximum - Minimum) < 2 ? "g" : "d";
                try { return DateTime.FromOADate(v).ToString(f, CultureInfo.CurrentCulture); } catch (ArgumentException) { return ""; }
            }
            if (Labels.Exponent && Labels.ValueFormat.Contains("E")) return v.ToString("0.0E+0", CultureInfo.CurrentCulture);
            return v.ToString(Labels.ValueFormat, CultureInfo.CurrentCulture);
        }
        // The labels to draw for an axis of the given length in pixels: text labels of the series
        // when they have any (or series titles on the depth axis), else values every Increment.
        public List<KeyValuePair<double, string>> GetLabels(int lengthPixels)
        {
            var res = new List<KeyValuePair<double, string>>();
            double lo = Minimum, hi = Maximum;
            if (IsDepthAxis && Chart != null && (LabelsAsSeriesTitles || !AssociatedSeries.Any()))
            {
                for (int i = 0; i < Chart.Series.Count; i++) res.Add(new KeyValuePair<double, string>(i, Chart.Series[i].TitleOrName));
                return res;
            }
            var withText = AssociatedSeries.FirstOrDefault(s => Horizontal == s.YMandatory && s.Labels.Any(l => !string.IsNullOrEmpty(l)));
            if (withText != null && Labels.Style != AxisLabelStyle.Value)
            {
                var pos = Horizontal ? withText.XValues : withText.YValues;
                for (int i = 0; i < withText.Count; i++) if (pos[i] >= Math.Min(lo, hi) && pos[i] <= Math.Max(lo, hi)) res.Add(new KeyValuePair<double, string>(pos[i], withText.LabelText(i)));
                return res;
            }
            if (logarithmic)
            {
                double b = LogarithmicBase <= 1 ? 10 : LogarithmicBase;
                for (double v = Math.Pow(b, Math.Floor(Math.Log(Math.Max(lo, 1e-300)) / Math.Log(b))); v <= hi && res.Count < 100; v *= b)
                    if (v >= lo) res.Add(new KeyValuePair<double, string>(v, LabelValue(v)));
                return res;
            }
            int max = Math.Max(2, Math.Abs(lengthPixels) / (Horizontal ? 60 : 25));
            double inc = increment > 0 && (hi - lo) / increment <= 1000 ? increment : CalcIncrement(lo, hi, max);
            if (IsDateTime && increment <= 0 && hi - lo > 2) inc = Math.Max(1, Math.Round(inc));
            for (double v = Math.Ceiling(lo / inc - 1e-9) * inc; v <= hi + inc * 1e-9 && res.Count < 1000; v += inc)
                res.Add(new KeyValuePair<double, string>(Math.Abs(v) < inc * 1e-9 ? 0 : v, LabelValue(Math.Abs(v) < inc * 1e-9 ? 0 : v)));
            return res;
        }
    }

    // The chart's axes: Left, Top, Right, Bottom, Depth, DepthTop (indices 0-5) and the custom ones.
    public class Axes : TeeBase, IEnumerable<Axis>
    {
        public Axes(Chart c) : base(c)
        {
            Left = new Axis(c, AxisKind.Left); Top = new Axis(c, AxisKind.Top); Right = new Axis(c, AxisKind.Right);
            Bottom = new Axis(c, AxisKind.Bottom); Depth = new Axis(c, AxisKind.Depth) { IsDepthAxis = true };
            DepthTop = new Axis(c, AxisKind.DepthTop) { IsDepthAxis = true, OtherSide = true };
            Custom = new CustomAxes(c);
        }
        public Axis Left { get; }
        public Axis Top { get; }
        public Axis Right { get; }
        public Axis Bottom { get; }
        public Axis Depth { get; }
        public Axis DepthTop { get; }
        public CustomAxes Custom { get; }
        public bool Visible { get; set; } = true;
        [Browsable(false)] public IEnumerable<Axis> All => new[] { Left, Top, Right, Bottom, Depth, DepthTop }.Concat(Custom);
        public int Count => 6 + Custom.Count;
        public Axis this[int index] => All.ElementAt(index);
        public IEnumerator<Axis> GetEnumerator() => All.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        // A new (vertical) custom axis of the chart.
        public static Axis CreateNewAxis(Chart c) { var a = new Axis(c); c.Axes.Custom.Add(a); return a; }
    }

    public class CustomAxes : TeeBase, IEnumerable<Axis>
    {
        readonly List<Axis> list = new List<Axis>();
        public CustomAxes(Chart c) : base(c) { }
        public int Count => list.Count;
        public Axis this[int index] => list[index];
        public int Add(Axis a) { a.Chart = Chart; list.Add(a); Changed(); return list.Count - 1; }
        public void Remove(Axis a)
        {
            if (!list.Remove(a)) return;
            foreach (var s in Chart.Series)
            {
                if (s.CustomVertAxis == a) { s.CustomVertAxis = null; if (s.VertAxis == VerticalAxis.Custom) s.VertAxis = VerticalAxis.Left; }
                if (s.CustomHorizAxis == a) { s.CustomHorizAxis = null; if (s.HorizAxis == HorizontalAxis.Custom) s.HorizAxis = HorizontalAxis.Bottom; }
            }
            Changed();
        }
        public void RemoveAt(int index) => Remove(list[index]);
        public void Clear() { foreach (var a in list.ToList()) Remove(a); }
        public int IndexOf(Axis a) => list.IndexOf(a);
        public IEnumerator<Axis> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }
}
