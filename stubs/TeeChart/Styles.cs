// Stand-in for Steema TeeChart (.NET): the series styles. Each maps to a SeriesKind the painter draws
// and adds the value lists its style needs (radius, open/high/low, end values, Z ...).
using System;
using System.Drawing;
using Steema.TeeChart.Drawing;

namespace Steema.TeeChart.Styles
{
    /// <summary>
    /// Defines the series styles as Series subclasses that differ mostly by overriding Kind (which
    /// drawing the painter uses), YMandatory (false for horizontal styles, so the value goes to
    /// XValues), IncludesOrigin and UseAxis. Styles that need more numbers call AddList in their
    /// constructor, which appends lists after X and Y. Their Add overloads pass arrays to AddValues
    /// in that same list order; OHLC, for example, passes date, close, open, high, low because
    /// close is YValues. Many classes change only a default, or nothing, and so share their base
    /// style's Kind.
    /// </summary>
    public enum BarStyles { Rectangle, Pyramid, Ellipse, InvPyramid, Cylinder, Cone, Arrow, RectGradient }
    public enum MultiBars { None, Side, Stacked, Stacked100 }

    // Point and line styles.
    public class CustomPoint : Series
    {
        public CustomPoint() : this(null) { }
        public CustomPoint(Chart c) : base(c) { Pointer.Visible = PointerDefault; }
        public bool Stairs { get; set; }
    }
    public class Points : CustomPoint { public Points() : this(null) { } public Points(Chart c) : base(c) { } protected override bool PointerDefault => true; public override SeriesKind Kind => SeriesKind.Points; }
    public class Line : CustomPoint { public Line() : this(null) { } public Line(Chart c) : base(c) { } }
    public class FastLine : CustomPoint { public FastLine() : this(null) { } public FastLine(Chart c) : base(c) { } }
    public class LinePoint : CustomPoint { public LinePoint() : this(null) { } public LinePoint(Chart c) : base(c) { } protected override bool PointerDefault => true; }
    /// <summary>
    /// Kind stays Line and NumBezierPoints is only stored, so the points are drawn as straight
    /// segments. TeeChart's Bezier series draws a smoothed curve instead.
    /// </summary>
    public class Bezier : CustomPoint { public Bezier() : this(null) { } public Bezier(Chart c) : base(c) { } public int NumBezierPoints { get; set; } = 32; }
    public class HorizLine : CustomPoint { public HorizLine() : this(null) { } public HorizLine(Chart c) : base(c) { } public override bool YMandatory => false; public override SeriesKind Kind => SeriesKind.HorizLine; }
    public class Area : CustomPoint { public Area() : this(null) { } public Area(Chart c) : base(c) { } public override SeriesKind Kind => SeriesKind.Area; public override bool IncludesOrigin => true; }
    public class HorizArea : Area { public HorizArea() : this(null) { } public HorizArea(Chart c) : base(c) { } public override bool YMandatory => false; public override SeriesKind Kind => SeriesKind.HorizArea; }
    public class Histogram : CustomPoint { public Histogram() : this(null) { } public Histogram(Chart c) : base(c) { Stairs = true; } public override SeriesKind Kind => SeriesKind.Area; public override bool IncludesOrigin => true; }
    public class HorizHistogram : Histogram { public HorizHistogram() : this(null) { } public HorizHistogram(Chart c) : base(c) { } public override bool YMandatory => false; public override SeriesKind Kind => SeriesKind.HorizArea; }
    public class Map : Area { public Map() : this(null) { } public Map(Chart c) : base(c) { ColorEach = true; } }
    public class Kagi : CustomPoint { public Kagi() : this(null) { } public Kagi(Chart c) : base(c) { Stairs = true; } }
    public class PointFigure : Points { public PointFigure() : this(null) { } public PointFigure(Chart c) : base(c) { Pointer.Style = PointerStyles.Cross; } }
    public class Ternary : Points { public Ternary() : this(null) { } public Ternary(Chart c) : base(c) { } }

    public class Bubble : Points
    {
        public Bubble() : this(null) { }
        public Bubble(Chart c) : base(c) { RadiusValues = AddList("Radius"); Pointer.Style = PointerStyles.Circle; }
        public ValueList RadiusValues { get; }
        public override SeriesKind Kind => SeriesKind.Bubble;
        public int Add(double x, double y, double radius) => AddValues(new[] { x, y, radius }, "", Color.Empty);
        public int Add(double x, double y, double radius, string label, Color color) => AddValues(new[] { x, y, radius }, label, color);
        public override void FillSampleValues(int count) { base.FillSampleValues(count); for (int i = 0; i < Count; i++) RadiusValues.v[i] = 3 + i % 4 * 2; }
    }

    // Bar styles: values from zero.
    public class CustomBar : Series
    {
        public CustomBar() : this(null) { }
        public CustomBar(Chart c) : base(c) { Marks.Visible = false; }
        public BarStyles BarStyle { get; set; }
        public MultiBars MultiBar { get; set; } = MultiBars.Side;
        public int BarWidthPercent { get; set; } = 70;
        public override SeriesKind Kind => YMandatory ? SeriesKind.Bar : SeriesKind.HorizBar;
        public override bool IncludesOrigin => true;
        public override void ApplySubStyle(int n) { base.ApplySubStyle(n & 3); BarStyle = (BarStyles)(n / 4 % 8); }
    }
    public class Bar : CustomBar { public Bar() : this(null) { } public Bar(Chart c) : base(c) { } }
    public class Bar3D : Bar
    {
        public Bar3D() : this(null) { }
        public Bar3D(Chart c) : base(c) { OffsetValues = AddList("Offset"); }
        public ValueList OffsetValues { get; }
        public override void FillSampleValues(int count) { base.FillSampleValues(count); for (int i = 0; i < Count; i++) OffsetValues.v[i] = YValues[i] / 3; }
    }
    public class BarJoin : Bar { public BarJoin() : this(null) { } public BarJoin(Chart c) : base(c) { } }
    public class HorizBar : CustomBar { public HorizBar() : this(null) { } public HorizBar(Chart c) : base(c) { } public override bool YMandatory => false; }
    public class Volume : CustomBar { public Volume() : this(null) { } public Volume(Chart c) : base(c) { BarWidthPercent = 20; } }
    public class Renko : CustomBar { public Renko() : this(null) { } public Renko(Chart c) : base(c) { BarWidthPercent = 100; } }

    public class ErrorBar : CustomBar
    {
        public ErrorBar() : this(null) { }
        public ErrorBar(Chart c) : base(c) { ErrorValues = AddList("Error"); }
        public ValueList ErrorValues { get; }
        public override SeriesKind Kind => SeriesKind.Error;
        public int Add(double x, double y, double error) => AddValues(new[] { x, y, error }, "", Color.Empty);
        public override double MaxYValue() { double m = double.MinValue; for (int i = 0; i < Count; i++) m = Math.Max(m, YValues[i] + Math.Abs(ErrorValues[i])); return Count == 0 ? 0 : m; }
        public override double MinYValue() { double m = double.MaxValue; for (int i = 0; i < Count; i++) m = Math.Min(m, YValues[i] - Math.Abs(ErrorValues[i])); return Count == 0 ? 0 : m; }
        public override void FillSampleValues(int count) { base.FillSampleValues(count); for (int i = 0; i < Count; i++) ErrorValues.v[i] = YValues[i] / 10; }
    }
    public class Error : ErrorBar { public Error() : this(null) { } public Error(Chart c) : base(c) { } public override bool IncludesOrigin => false; }

    // Open/high/low/close styles.
    public class OHLC : Series
    {
        public OHLC() : this(null) { }
        public OHLC(Chart c) : base(c) { OpenValues = AddList("Open"); HighValues = AddList("High"); LowValues = AddList("Low"); }
        public ValueList OpenValues { get; }
        public ValueList HighValues { get; }
        public ValueList LowValues { get; }
        public ValueList CloseValues => YValues;
        public ValueList DateValues => XValues;
        public override SeriesKind Kind => SeriesKind.Candle;
        public int Add(double date, double open, double high, double low, double close) => AddValues(new[] { date, close, open, high, low }, "", Color.Empty);
        public int Add(DateTime date, double open, double high, double low, double close) { XValues.DateTime = true; return Add(date.ToOADate(), open, high, low, close); }
        public override double MaxYValue() => Count == 0 ? 0 : Math.Max(HighValues.Maximum, YValues.Maximum);
        public override double MinYValue() => Count == 0 ? 0 : Math.Min(LowValues.Minimum, YValues.Minimum);
        public override void FillSampleValues(int count)
        {
            Clear(); var r = new Random(count); double v = 100;
            for (int i = 0; i < count; i++) { double o = v, cl = v + r.Next(-10, 11); Add(i, o, Math.Max(o, cl) + r.Next(1, 6), Math.Min(o, cl) - r.Next(1, 6), cl); v = cl; }
        }
    }
    public class Candle : OHLC { public Candle() : this(null) { } public Candle(Chart c) : base(c) { } public Color UpCloseColor { get; set; } = Color.White; public Color DownCloseColor { get; set; } = Color.Red; }
    public class Darvas : OHLC { public Darvas() : this(null) { } public Darvas(Chart c) : base(c) { } }

    public class HighLow : Series
    {
        public HighLow() : this(null) { }
        public HighLow(Chart c) : base(c) { LowValues = AddList("Low"); }
        public ValueList HighValues => YValues;
        public ValueList LowValues { get; }
        public override SeriesKind Kind => SeriesKind.HighLow;
        public int Add(double x, double high, double low) => AddValues(new[] { x, high, low }, "", Color.Empty);
        public override double MinYValue() => Count == 0 ? 0 : Math.Min(LowValues.Minimum, YValues.Minimum);
        public override void FillSampleValues(int count) { base.FillSampleValues(count); for (int i = 0; i < Count; i++) LowValues.v[i] = YValues[i] * 0.7; }
    }

    public class Gantt : Series
    {
        public Gantt() : this(null) { }
        public Gantt(Chart c) : base(c) { EndValues = AddList("End"); NextTasks = AddList("NextTask"); }
        public ValueList StartValues => XValues;
        public ValueList EndValues { get; }
        public ValueList NextTasks { get; }
        public override bool YMandatory => false;
        public override SeriesKind Kind => SeriesKind.Gantt;
        public int Add(double start, double end, double y, string label) => AddValues(new[] { start, y, end, -1 }, label, Color.Empty);
        public int Add(DateTime start, DateTime end, double y, string label) { XValues.DateTime = true; EndValues.DateTime = true; return Add(start.ToOADate(), end.ToOADate(), y, label); }
        public override void FillSampleValues(int count) { Clear(); for (int i = 0; i < count; i++) Add(i * 2, i * 2 + 3, i % 4, "Task " + (i + 1)); }
    }

    public class Arrow : Series
    {
        public Arrow() : this(null) { }
        public Arrow(Chart c) : base(c) { EndXValues = AddList("EndX"); EndYValues = AddList("EndY"); }
        public ValueList StartXValues => XValues;
        public ValueList StartYValues => YValues;
        public ValueList EndXValues { get; }
        public ValueList EndYValues { get; }
        public int ArrowWidth { get; set; } = 8;
        public int ArrowHeight { get; set; } = 8;
        public override SeriesKind Kind => SeriesKind.Arrow;
        public int Add(double x0, double y0, double x1, double y1) => AddValues(new[] { x0, y0, x1, y1 }, "", Color.Empty);
        public override double MaxYValue() => Count == 0 ? 0 : Math.Max(YValues.Maximum, EndYValues.Maximum);
        public override double MinYValue() => Count == 0 ? 0 : Math.Min(YValues.Minimum, EndYValues.Minimum);
        public override void FillSampleValues(int count) { Clear(); var r = new Random(count); for (int i = 0; i < count; i++) Add(i, r.Next(100), i + 1, r.Next(100)); }
    }

    // A single rectangle/ellipse between (X0,Y0) and (X1,Y1).
    public class Shape : Series
    {
        public Shape() : this(null) { }
        public Shape(Chart c) : base(c) { }
        public ShapeStyles Style { get; set; } = ShapeStyles.Rectangle;
        public override SeriesKind Kind => SeriesKind.Shape;
        public double X0 { get => Count > 0 ? XValues[0] : 0; set => SetCorner(0, true, value); }
        public double Y0 { get => Count > 0 ? YValues[0] : 0; set => SetCorner(0, false, value); }
        public double X1 { get => Count > 1 ? XValues[1] : 0; set => SetCorner(1, true, value); }
        public double Y1 { get => Count > 1 ? YValues[1] : 0; set => SetCorner(1, false, value); }
        public Drawing.TextShape Text { get; } = new Drawing.TextShape();
        public Bevel Bevel { get; } = new Bevel();
        public bool Transparent { get; set; }
        void SetCorner(int i, bool x, double v) { while (Count <= i) Add(0, 0); if (x) XValues[i] = v; else YValues[i] = v; }
        public override void FillSampleValues(int count) { Clear(); Add(10, 20); Add(60, 80); }
    }
    public enum ShapeStyles { Rectangle, Circle, VertLine, HorizLine, Triangle, InvertTriangle, Line, Diamond, Cube, Cross, DiagCross, Star, Pyramid, InvertPyramid }

    // Pie styles: one slice per value.
    public class Pie : Series
    {
        public Pie() : this(null) { }
        public Pie(Chart c) : base(c) { Marks.Visible = true; Marks.Style = MarksStyles.LabelPercent; }
        public override bool UseAxis => false;
        public override SeriesKind Kind => SeriesKind.Pie;
        public int RotationAngle { get; set; }
        public bool Circled { get; set; } = true;
        public virtual int DonutPercent { get; set; }
        public override void FillSampleValues(int count) { Clear(); var r = new Random(count); for (int i = 0; i < Math.Min(count, 8); i++) Add(10 + r.Next(50), "Slice " + (i + 1)); }
    }
    public class Donut : Pie { public Donut() : this(null) { } public Donut(Chart c) : base(c) { DonutPercent = 50; } }
    public class Funnel : Pie { public Funnel() : this(null) { } public Funnel(Chart c) : base(c) { Marks.Visible = false; } public override SeriesKind Kind => SeriesKind.Funnel; }
    public class Pyramid : Funnel { public Pyramid() : this(null) { } public Pyramid(Chart c) : base(c) { } }
    public class VolumePipe : Funnel { public VolumePipe() : this(null) { } public VolumePipe(Chart c) : base(c) { } }
    public class OrgSeries : Pie
    {
        public OrgSeries() : this(null) { }
        public OrgSeries(Chart c) : base(c) { Marks.Visible = false; SuperiorValues = AddList("Superior"); }
        public ValueList SuperiorValues { get; }
        public override SeriesKind Kind => SeriesKind.Text;
        public int Add(string text, int superior) => AddValues(new double[] { Count, 1, superior }, text, Color.Empty);
        public override void FillSampleValues(int count) { Clear(); Add("Board", -1); Add("Sales", 0); Add("Production", 0); Add("North", 1); Add("South", 1); }
    }

    // Polar styles: X is the angle in degrees, Y the radius.
    public class CustomPolar : CustomPoint
    {
        public CustomPolar() : this(null) { }
        public CustomPolar(Chart c) : base(c) { }
        public override bool UseAxis => false;
        public override SeriesKind Kind => SeriesKind.Polar;
        public bool CloseCircle { get; set; } = true;
        public double AngleIncrement { get; set; } = 30;
        public override void FillSampleValues(int count) { Clear(); var r = new Random(count); for (int i = 0; i < count; i++) Add(360.0 * i / count, 20 + r.Next(80)); }
    }
    /// <summary>
    /// These polar classes add nothing to CustomPolar, so all of them paint with the Polar kind. In
    /// TeeChart, Radar, Clock, WindRose and Smith are distinct styles with their own drawing.
    /// </summary>
    public class Polar : CustomPolar { public Polar() : this(null) { } public Polar(Chart c) : base(c) { } }
    public class PolarBar : CustomPolar { public PolarBar() : this(null) { } public PolarBar(Chart c) : base(c) { } }
    public class PolarGrid : CustomPolar { public PolarGrid() : this(null) { } public PolarGrid(Chart c) : base(c) { } }
    public class Radar : CustomPolar { public Radar() : this(null) { } public Radar(Chart c) : base(c) { } }
    public class Clock : CustomPolar { public Clock() : this(null) { } public Clock(Chart c) : base(c) { } }
    public class WindRose : CustomPolar { public WindRose() : this(null) { } public WindRose(Chart c) : base(c) { } }
    public class Smith : CustomPolar { public Smith() : this(null) { } public Smith(Chart c) : base(c) { } }

    // Box plots: the Y values are the samples, drawn at Position.
    public class Box : Series
    {
        public Box() : this(null) { }
        public Box(Chart c) : base(c) { }
        public double Position { get; set; }
        public override SeriesKind Kind => SeriesKind.Box;
        public override void FillSampleValues(int count) { Clear(); var r = new Random(count); for (int i = 0; i < count; i++) Add(Position, 20 + r.Next(60)); }
    }
    public class HorizBox : Box { public HorizBox() : this(null) { } public HorizBox(Chart c) : base(c) { } public override bool YMandatory => false; }

    // 3D styles: points (X, Y, Z), drawn against the depth axis.
    public class Custom3D : Series
    {
        public Custom3D() : this(null) { }
        public Custom3D(Chart c) : base(c) { zValues = AddList("Z"); }
        readonly ValueList zValues;
        public override ValueList ZValues => zValues;
        public override bool HasZValues => true;
        public override SeriesKind Kind => SeriesKind.Surface;
        public int Add(double x, double y, double z) => AddValues(new[] { x, y, z }, "", Color.Empty);
        public int Add(double x, double y, double z, string label, Color color) => AddValues(new[] { x, y, z }, label, color);
        public override void FillSampleValues(int count)
        {
            Clear(); int n = Math.Max(3, Math.Min(count, 10));
            for (int x = 0; x < n; x++) for (int z = 0; z < n; z++) Add(x, 50 + 40 * Math.Sin(x / 2.0) * Math.Cos(z / 2.0), z);
        }
    }
    public class Points3D : Custom3D { public Points3D() : this(null) { } public Points3D(Chart c) : base(c) { Pointer.Visible = true; } public override SeriesKind Kind => SeriesKind.Points3D; }
    /// <summary>
    /// Tower uses the Points3D kind here, so its points paint as 3D pointers rather than the
    /// columns TeeChart's Tower series draws.
    /// </summary>
    public class Tower : Custom3D { public Tower() : this(null) { } public Tower(Chart c) : base(c) { } public override SeriesKind Kind => SeriesKind.Points3D; }
    /// <summary>
    /// Surface, TriSurface, ColorGrid, Contour, Waterfall and IsoSurface all keep the Surface kind,
    /// and Contour's NumLevels is only stored. In TeeChart, Contour draws level lines and ColorGrid
    /// a flat grid of coloured cells.
    /// </summary>
    public class Surface : Custom3D { public Surface() : this(null) { } public Surface(Chart c) : base(c) { } }
    public class TriSurface : Custom3D { public TriSurface() : this(null) { } public TriSurface(Chart c) : base(c) { } }
    public class ColorGrid : Custom3D { public ColorGrid() : this(null) { } public ColorGrid(Chart c) : base(c) { } }
    public class Contour : Custom3D { public Contour() : this(null) { } public Contour(Chart c) : base(c) { } public int NumLevels { get; set; } = 10; }
    public class Waterfall : Custom3D { public Waterfall() : this(null) { } public Waterfall(Chart c) : base(c) { } }
    public class IsoSurface : Custom3D { public IsoSurface() : this(null) { } public IsoSurface(Chart c) : base(c) { } }
    public class Vector3D : Custom3D
    {
        public Vector3D() : this(null) { }
        public Vector3D(Chart c) : base(c) { EndXValues = AddList("EndX"); EndYValues = AddList("EndY"); EndZValues = AddList("EndZ"); }
        public ValueList EndXValues { get; }
        public ValueList EndYValues { get; }
        public ValueList EndZValues { get; }
        public override SeriesKind Kind => SeriesKind.Arrow;
        public int Add(double x0, double y0, double z0, double x1, double y1, double z1) => AddValues(new[] { x0, y0, z0, x1, y1, z1 }, "", Color.Empty);
    }
}
