// Stand-in for Steema TeeChart (Steema.TeeChart.Drawing): the drawing layer a chart paints through,
// with its pen/brush/font state and the small helper types of that namespace.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Runtime.CompilerServices;

// Graphics3DHTML5 (part 002) overrides a protected internal member, so its assembly must see internals.
[assembly: InternalsVisibleTo("SteemaTeeChartDrawing")]

namespace Steema.TeeChart.Drawing
{
  public enum CanvasType { GDIPlus, HTML5, SVG, VML, XAML, Flex, PostScript }

  [TypeConverter(typeof(ExpandableObjectConverter))]
  public class GradientStyle
  {
    // Visible = a non-linear (radial) style; the plain layer draws linear gradients only.
    public bool Visible { get; set; }
    public override string ToString() => "";
  }

  [TypeConverter(typeof(ExpandableObjectConverter))]
  public class Gradient
  {
    public bool Visible { get; set; }
    public Color StartColor { get; set; } = Color.White;
    public Color EndColor { get; set; } = Color.Silver;
    public LinearGradientMode Direction { get; set; } = LinearGradientMode.Vertical;
    public GradientStyle Style { get; } = new GradientStyle();
    public override string ToString() => "";
  }

  [TypeConverter(typeof(ExpandableObjectConverter))]
  public class ChartPen
  {
    public ChartPen() { }
    public ChartPen(Color c) { Color = c; }
    public bool Visible { get; set; } = true;
    public Color Color { get; set; } = Color.Black;
    public int Width { get; set; } = 1;
    public DashStyle Style { get; set; } = DashStyle.Solid;
    public LineCap EndCap { get; set; } = LineCap.Flat;
    public int Transparency { get; set; }  // percent
    public override string ToString() => "";
  }

  [TypeConverter(typeof(ExpandableObjectConverter))]
  public class ChartBrush
  {
    public ChartBrush() { }
    public ChartBrush(Color c) { Color = c; }
    public bool Visible { get; set; } = true;
    public Color Color { get; set; } = Color.White;
    public Gradient Gradient { get; } = new Gradient();
    [Browsable(false)]
    public bool GradientVisible { get => Gradient.Visible; set => Gradient.Visible = value; }
    public HatchStyle? Style { get; set; }  // null: solid
    public int Transparency { get; set; }  // percent
    public Image Image { get; set; }
    public void LoadImage(string fileName) { using (var i = System.Drawing.Image.FromFile(fileName)) Image = new Bitmap(i); }
    public void ClearImage() { Image = null; }
    public override string ToString() => "";
  }

  [TypeConverter(typeof(ExpandableObjectConverter))]
  public class ChartFont
  {
    public string Name { get; set; } = "Verdana";
    public float SizeFloat { get; set; } = 8;
    [Browsable(false)]
    public int Size { get => (int)Math.Round(SizeFloat); set => SizeFloat = value; }
    public bool Bold { get; set; }
    public bool Italic { get; set; }
    public ChartBrush Brush { get; } = new ChartBrush(Color.Black);
    public Color Color { get => Brush.Color; set => Brush.Color = value; }
    internal Font ToFont() =>
      new Font(Name, SizeFloat > 0 ? SizeFloat : 8, (Bold ? FontStyle.Bold : 0) | (Italic ? FontStyle.Italic : 0), GraphicsUnit.Point);
    public override string ToString() => Name + ", " + SizeFloat.ToString(CultureInfo.InvariantCulture);
  }

  public struct PointDouble
  {
    public double X, Y;
    public PointDouble(double x, double y) { X = x; Y = y; }
    public static Point[] Round(PointDouble[] p)
    {
      var r = new Point[p.Length];
      for (int i = 0; i < p.Length; i++) r[i] = new Point(Utils.Round(p[i].X), Utils.Round(p[i].Y));
      return r;
    }
  }

  public static class Utils
  {
    public static int Round(double v) => (int)Math.Round(v, MidpointRounding.AwayFromZero);
    public static Rectangle FromLTRB(int l, int t, int r, int b) => Rectangle.FromLTRB(Math.Min(l, r), Math.Min(t, b), Math.Max(l, r), Math.Max(t, b));
    public static double Deg2Rad(double d) => d * Math.PI / 180.0;
  }

  // The layer a chart draws through. Coordinates are pixels; y grows downwards; angles are
  // degrees, clockwise on screen (as GDI+ and canvas take them).
  public abstract class Graphics3D : IDisposable
  {
    static readonly Graphics measure = Graphics.FromImage(new Bitmap(1, 1));
    protected int fx, fy;  // current pen position (MoveTo/LineTo)

    protected Graphics3D(Chart c) { Chart = c; }

    public Chart Chart { get; }
    public ChartPen Pen { get; set; } = new ChartPen();
    public ChartBrush Brush { get; set; } = new ChartBrush();
    public ChartFont Font { get; set; } = new ChartFont();
    public StringAlignment TextAlign { get; set; } = StringAlignment.Near;

    public virtual void MoveTo(int x, int y) { fx = x; fy = y; }
    public void MoveTo(Point p) => MoveTo(p.X, p.Y);
    public abstract void LineTo(int x, int y);
    public void Line(int x1, int y1, int x2, int y2) { MoveTo(x1, y1); LineTo(x2, y2); }

    public void Rectangle(Rectangle r) => InternalRect(Brush, r, Pen.Visible, false);
    public void Rectangle(int left, int top, int right, int bottom) => Rectangle(Utils.FromLTRB(left, top, right, bottom));
    public void RoundRectangle(Rectangle r) => InternalRect(Brush, r, Pen.Visible, true);
    protected abstract void InternalRect(ChartBrush b, Rectangle r, bool UsePen, bool IsRound);

    public abstract void Ellipse(int x1, int y1, int x2, int y2);
    public void Ellipse(Rectangle r) => Ellipse(r.Left, r.Top, r.Right, r.Bottom);
    // An ellipse outline only, whatever the brush.
    protected internal virtual void TransparentEllipse(int x1, int y1, int x2, int y2)
    {
      bool v = Brush.Visible, gv = Brush.GradientVisible;
      Brush.Visible = false; Brush.GradientVisible = false;
      try { Ellipse(x1, y1, x2, y2); } finally { Brush.Visible = v; Brush.GradientVisible = gv; }
    }

    public abstract void Polygon(params Point[] p);
    public virtual void Polygon(params PointDouble[] p) => Polygon(PointDouble.Round(p));
    public virtual void Polyline(params Point[] p)
    {
      MoveTo(p[0]);
      for (int t = 1; t < p.Length; t++) LineTo(p[t].X, p[t].Y);
    }
    public virtual void DrawBeziers(params Point[] p) => Polyline(p);

    public abstract void Arc(int x1, int y1, int x2, int y2, float startAngle, float sweepAngle);
    // Arc in the box (x1,y1)-(x2,y2) running counter-clockwise from the ray through (x3,y3) to the ray through (x4,y4).
    public virtual void Arc(int x1, int y1, int x2, int y2, int x3, int y3, int x4, int y4)
    {
      CalcArcAngles(x1, y1, x2, y2, x3, y3, x4, y4, out double s, out double e);
      Arc(x1, y1, x2, y2, (float)s, (float)e);
    }
    // Gives the clockwise start and sweep (degrees) of that arc.
    protected void CalcArcAngles(int x1, int y1, int x2, int y2, int x3, int y3, int x4, int y4, out double start, out double sweep)
    {
      double cx = (x1 + x2) / 2.0, cy = (y1 + y2) / 2.0;
      double a3 = Math.Atan2(y3 - cy, x3 - cx) * 180 / Math.PI, a4 = Math.Atan2(y4 - cy, x4 - cx) * 180 / Math.PI;
      start = a4 < 0 ? a4 + 360 : a4;
      sweep = a3 - a4;
      while (sweep <= 0) sweep += 360;
      while (sweep > 360) sweep -= 360;
    }

    // A pie slice in the box, drawn as a polygon of the centre and points along the arc.
    public virtual void Pie(Rectangle r, double startAngle, double sweepAngle)
    {
      int n = Math.Max(2, (int)Math.Ceiling(Math.Abs(sweepAngle) / 5)) + 1;
      var p = new PointDouble[n + 1];
      double cx = r.X + r.Width / 2.0, cy = r.Y + r.Height / 2.0;
      p[0] = new PointDouble(cx, cy);
      for (int i = 0; i < n; i++)
      {
        double a = Utils.Deg2Rad(startAngle + sweepAngle * i / (n - 1));
        p[i + 1] = new PointDouble(cx + Math.Cos(a) * r.Width / 2.0, cy + Math.Sin(a) * r.Height / 2.0);
      }
      Polygon(p);
    }

    public void TextOut(int x, int y, string text) => DoText(x, y, text, 0, Font.Color);
    public virtual void RotateLabel(int x, int y, string text, double rotDegree) => DoText(x, y, text, rotDegree, Font.Color);
    protected abstract void DoText(int x, int y, string text, double degangle, Color c);

    public virtual int TextWidth(string text)
    {
      using (var f = Font.ToFont()) return (int)Math.Ceiling(measure.MeasureString(text ?? "", f, PointF.Empty, StringFormat.GenericTypographic).Width);
    }
    public virtual int TextHeight(string text)
    {
      using (var f = Font.ToFont()) return (int)Math.Ceiling(f.GetHeight(96));
    }

    // Oblique projection of depth z (pixels) for the 3D look: half of z to the right and up.
    public Point Calc3DPoint(int x, int y, int z) => new Point(x + z / 2, y - z / 2);

    // Clip to the front face of a cube and its right/top sides.
    public void ClipCube(Rectangle r, int minZ, int maxZ) => SetClipRegion(AddRightRegion(r, minZ, maxZ));
    protected virtual Region AddRightRegion(Rectangle rect, int minZ, int maxZ)
    {
      var path = new GraphicsPath();
      path.AddPolygon(new[] { Calc3DPoint(rect.Left, rect.Bottom, minZ), Calc3DPoint(rect.Left, rect.Top, minZ), Calc3DPoint(rect.Left, rect.Top, maxZ),
        Calc3DPoint(rect.Right, rect.Top, maxZ), Calc3DPoint(rect.Right, rect.Bottom, maxZ), Calc3DPoint(rect.Right, rect.Bottom, minZ) });
      return new Region(path);
    }

    public virtual void FillRegion(System.Drawing.Brush brush, Region region) { }
    public virtual void EraseBackground(int left, int top, int right, int bottom) { }
    public virtual void Draw(int x, int y, Image image) { }
    public virtual void Draw(Rectangle destRect, Rectangle srcRect, Image image, bool transparent) { }
    public virtual void DrawPath(System.Drawing.Pen pen, GraphicsPath path) { }
    public virtual void Pixel(int x, int y, int z, Color color) { }
    public virtual void PrepareDrawImage() { }
    public virtual void ShowImage(Graphics g) { }

    public virtual void ClipRectangle(Rectangle r) { }
    public virtual void ClipEllipse(Rectangle r) { }
    public virtual void ClipPolygon(params Point[] p) { }
    public virtual void SetClipRegion(Region region) { }
    public virtual void SetClipRegion(Region region, bool intersect) { }
    public virtual void UnClip() { }
    public virtual void ClearClipRegions() { }

    public virtual void Dispose() { }
  }
}
