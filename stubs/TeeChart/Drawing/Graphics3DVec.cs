// Stand-in for Steema TeeChart (Steema.TeeChart.Drawing.Graphics3DVec): the base of the vector
// outputs, which write each drawing call as text to a StreamWriter or a StringBuilder.
using System;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Text;

namespace Steema.TeeChart.Drawing
{
  public abstract class Graphics3DVec : Graphics3D
  {
    protected StreamWriter swFromStream;
    protected StringBuilder sbStream;
    protected CanvasType iCanvasType;

    protected Graphics3DVec(Chart c) : base(c) { }

    public CanvasType CanvasType => iCanvasType;

    protected void AddToStream(string s)
    {
      if (sbStream != null) sbStream.Append(s).Append('\n');
      else swFromStream?.Write(s + "\n");
    }

    protected virtual string FloatToStr(double value) => value.ToString("0.###", CultureInfo.InvariantCulture);
    protected string PointToStr(int x, int y) => x.ToString(CultureInfo.InvariantCulture) + "," + y.ToString(CultureInfo.InvariantCulture);
    protected string PointToStr(Point p) => PointToStr(p.X, p.Y);
    protected string PointToStr(PointDouble p) => FloatToStr(p.X) + "," + FloatToStr(p.Y);

    protected static Rectangle PolygonRect(Point[] p)
    {
      if (p.Length == 0) return System.Drawing.Rectangle.Empty;
      int l = p[0].X, t = p[0].Y, r = l, b = t;
      foreach (var q in p) { l = Math.Min(l, q.X); t = Math.Min(t, q.Y); r = Math.Max(r, q.X); b = Math.Max(b, q.Y); }
      return System.Drawing.Rectangle.FromLTRB(l, t, r, b);
    }

    // Points per pixel at 96 dpi: a font of Size points is Size / FontDPI() pixels high.
    protected double FontDPI() => 72.0 / 96.0;

    // Ends the output: the writer is flushed (subclasses write their closing text first).
    public override void ShowImage(Graphics g) => swFromStream?.Flush();
  }
}
