// Stand-in for Steema TeeChart's vector canvases (SVG, VML, XAML, Flex, PostScript): one
// Graphics3DVec subclass that writes each shape in the plainest form of the chosen dialect.
using System;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Security;
using System.Text;

namespace Steema.TeeChart.Drawing
{
  public class Graphics3DMarkup : Graphics3DVec
  {
    public Graphics3DMarkup(Stream stream, Chart c, CanvasType kind, int width, int height) : base(c)
    {
      swFromStream = new StreamWriter(stream, new UTF8Encoding(false));
      iCanvasType = kind;
      switch (kind)
      {
        case CanvasType.SVG:
          AddToStream("<?xml version=\"1.0\" encoding=\"UTF-8\"?>");
          AddToStream($"<svg xmlns=\"http://www.w3.org/2000/svg\" width=\"{width}\" height=\"{height}\" viewBox=\"0 0 {width} {height}\">"); break;
        case CanvasType.VML:
          AddToStream("<html xmlns:v=\"urn:schemas-microsoft-com:vml\">");
          AddToStream("<head><style>v\\:* { behavior: url(#default#VML); }</style></head><body>");
          AddToStream($"<v:group style=\"position:absolute;left:0;top:0;width:{width}px;height:{height}px\" coordsize=\"{width},{height}\">"); break;
        case CanvasType.XAML:
          AddToStream($"<Canvas xmlns=\"http://schemas.microsoft.com/winfx/2006/xaml/presentation\" Width=\"{width}\" Height=\"{height}\">"); break;
        case CanvasType.Flex:
          AddToStream("<?xml version=\"1.0\" encoding=\"UTF-8\"?>");
          AddToStream($"<Graphic xmlns=\"http://ns.adobe.com/fxg/2008\" version=\"2.0\" viewWidth=\"{width}\" viewHeight=\"{height}\">"); break;
        case CanvasType.PostScript:
          AddToStream("%!PS-Adobe-3.0 EPSF-3.0");
          AddToStream($"%%BoundingBox: 0 0 {width} {height}");
          AddToStream("%%EndComments");
          AddToStream($"0 {height} translate 1 -1 scale 1 setlinejoin"); break;
        default: throw new ArgumentException("not a markup canvas: " + kind);
      }
    }

    string Num(double v) => FloatToStr(v);
    static string Esc(string s) => SecurityElement.Escape(s ?? "");
    static string Hex(Color c) => "#" + c.R.ToString("X2") + c.G.ToString("X2") + c.B.ToString("X2");
    string Opacity(Color c) => Num(c.A / 255.0);
    string Rgb(Color c) => Num(c.R / 255.0) + " " + Num(c.G / 255.0) + " " + Num(c.B / 255.0) + " setrgbcolor";

    static Color Mid(Color a, Color b) => Color.FromArgb((a.A + b.A) / 2, (a.R + b.R) / 2, (a.G + b.G) / 2, (a.B + b.B) / 2);
    Color? FillColor(ChartBrush b)
    {
      if (b.Gradient.Visible) return Mid(b.Gradient.StartColor, b.Gradient.EndColor);
      if (!b.Visible) return null;
      return b.Transparency > 0 ? Color.FromArgb(b.Color.A * (100 - b.Transparency) / 100, b.Color) : b.Color;
    }

    // Fill/stroke attributes of a shape for the XML dialects.
    string Paint(Color? fill, bool stroke)
    {
      var sb = new StringBuilder();
      switch (iCanvasType)
      {
        case CanvasType.SVG:
          sb.Append(fill.HasValue ? $" fill=\"{Hex(fill.Value)}\"" + (fill.Value.A < 255 ? $" fill-opacity=\"{Opacity(fill.Value)}\"" : "") : " fill=\"none\"");
          if (stroke) sb.Append($" stroke=\"{Hex(Pen.Color)}\" stroke-width=\"{Pen.Width}\"" + (Pen.Style != System.Drawing.Drawing2D.DashStyle.Solid ? " stroke-dasharray=\"4,2\"" : ""));
          break;
        case CanvasType.VML:
          sb.Append(fill.HasValue ? $" filled=\"true\" fillcolor=\"{Hex(fill.Value)}\"" : " filled=\"false\"");
          sb.Append(stroke ? $" stroked=\"true\" strokecolor=\"{Hex(Pen.Color)}\" strokeweight=\"{Pen.Width}px\"" : " stroked=\"false\"");
          break;
        case CanvasType.XAML:
          if (fill.HasValue) sb.Append($" Fill=\"#{fill.Value.ToArgb():X8}\"");
          if (stroke) sb.Append($" Stroke=\"#{Pen.Color.ToArgb():X8}\" StrokeThickness=\"{Pen.Width}\"");
          break;
      }
      return sb.ToString();
    }

    // FXG puts fill and stroke in child elements.
    string FxgBody(Color? fill, bool stroke) =>
      (fill.HasValue ? $"<fill><SolidColor color=\"{Hex(fill.Value)}\" alpha=\"{Opacity(fill.Value)}\"/></fill>" : "") +
      (stroke ? $"<stroke><SolidColorStroke color=\"{Hex(Pen.Color)}\" weight=\"{Pen.Width}\"/></stroke>" : "");

    void PsPaint(Color? fill, bool stroke)
    {
      if (fill.HasValue) AddToStream((stroke ? "gsave " : "") + Rgb(fill.Value) + " fill" + (stroke ? " grestore" : ""));
      if (stroke) AddToStream(Rgb(Pen.Color) + " " + Pen.Width + " setlinewidth " +
        (Pen.Style != System.Drawing.Drawing2D.DashStyle.Solid ? "[4 2] 0 setdash " : "[] 0 setdash ") + "stroke");
    }

    void Shape(Point[] p, bool closed, Color? fill, bool stroke)
    {
      if (p.Length < 2 || (!fill.HasValue && !stroke)) return;
      string pts = string.Join(" ", p.Select(q => PointToStr(q)));
      switch (iCanvasType)
      {
        case CanvasType.SVG:
          AddToStream($"<{(closed ? "polygon" : "polyline")} points=\"{pts}\"{Paint(fill, stroke)}/>"); break;
        case CanvasType.VML:
          AddToStream($"<v:polyline points=\"{pts}{(closed ? " " + PointToStr(p[0]) : "")}\"{Paint(fill, stroke)}/>"); break;
        case CanvasType.XAML:
          AddToStream($"<{(closed ? "Polygon" : "Polyline")} Points=\"{pts}\"{Paint(fill, stroke)}/>"); break;
        case CanvasType.Flex:
          AddToStream($"<Path data=\"M {string.Join(" L ", p.Select(q => q.X + " " + q.Y))}{(closed ? " Z" : "")}\">{FxgBody(fill, stroke)}</Path>"); break;
        case CanvasType.PostScript:
          AddToStream("newpath " + p[0].X + " " + p[0].Y + " moveto " +
            string.Join(" ", p.Skip(1).Select(q => q.X + " " + q.Y + " lineto")) + (closed ? " closepath" : ""));
          PsPaint(fill, stroke); break;
      }
    }

    public override void LineTo(int x, int y)
    {
      Shape(new[] { new Point(fx, fy), new Point(x, y) }, false, null, Pen.Visible);
      MoveTo(x, y);
    }

    protected override void InternalRect(ChartBrush b, Rectangle r, bool UsePen, bool IsRound) =>
      Shape(new[] { new Point(r.Left, r.Top), new Point(r.Right, r.Top), new Point(r.Right, r.Bottom), new Point(r.Left, r.Bottom) },
        true, FillColor(b), UsePen && Pen.Visible);

    public override void Polygon(params Point[] p) => Shape(p, true, FillColor(Brush), Pen.Visible);
    public override void Polyline(params Point[] p) { Shape(p, false, null, Pen.Visible); if (p.Length > 0) MoveTo(p[p.Length - 1]); }

    public override void Arc(int x1, int y1, int x2, int y2, float startAngle, float sweepAngle)
    {
      var r = Utils.FromLTRB(x1, y1, x2, y2);
      int n = Math.Max(2, (int)Math.Ceiling(Math.Abs(sweepAngle) / 5) + 1);
      var p = new Point[n];
      for (int i = 0; i < n; i++)
      {
        double a = Utils.Deg2Rad(startAngle + sweepAngle * i / (n - 1));
        p[i] = new Point(Utils.Round(r.X + r.Width / 2.0 * (1 + Math.Cos(a))), Utils.Round(r.Y + r.Height / 2.0 * (1 + Math.Sin(a))));
      }
      Shape(p, false, null, Pen.Visible);
    }

    public override void Ellipse(int x1, int y1, int x2, int y2)
    {
      var r = Utils.FromLTRB(x1, y1, x2, y2);
      Color? fill = FillColor(Brush);
      bool stroke = Pen.Visible;
      if (!fill.HasValue && !stroke) return;
      double cx = r.X + r.Width / 2.0, cy = r.Y + r.Height / 2.0;
      string box = $"Width=\"{r.Width}\" Height=\"{r.Height}\"";
      switch (iCanvasType)
      {
        case CanvasType.SVG:
          AddToStream($"<ellipse cx=\"{Num(cx)}\" cy=\"{Num(cy)}\" rx=\"{Num(r.Width / 2.0)}\" ry=\"{Num(r.Height / 2.0)}\"{Paint(fill, stroke)}/>"); break;
        case CanvasType.VML:
          AddToStream($"<v:oval style=\"position:absolute;left:{r.X}px;top:{r.Y}px;width:{r.Width}px;height:{r.Height}px\"{Paint(fill, stroke)}/>"); break;
        case CanvasType.XAML:
          AddToStream($"<Ellipse Canvas.Left=\"{r.X}\" Canvas.Top=\"{r.Y}\" {box}{Paint(fill, stroke)}/>"); break;
        case CanvasType.Flex:
          AddToStream($"<Ellipse x=\"{r.X}\" y=\"{r.Y}\" width=\"{r.Width}\" height=\"{r.Height}\">{FxgBody(fill, stroke)}</Ellipse>"); break;
        case CanvasType.PostScript:
          if (r.Width <= 0 || r.Height <= 0) return;
          AddToStream($"newpath matrix currentmatrix {Num(cx)} {Num(cy)} translate {Num(r.Width / 2.0)} {Num(r.Height / 2.0)} scale 0 0 1 0 360 arc closepath setmatrix");
          PsPaint(fill, stroke); break;
      }
    }

    protected override void DoText(int x, int y, string text, double degangle, Color c)
    {
      if (string.IsNullOrEmpty(text)) return;
      double px = Font.SizeFloat / FontDPI();
      string family = Esc(Font.Name), weight = Font.Bold ? "bold" : "normal", style = Font.Italic ? "italic" : "normal";
      int w = TextWidth(text);
      int left = TextAlign == StringAlignment.Center ? x - w / 2 : TextAlign == StringAlignment.Far ? x - w : x;
      switch (iCanvasType)
      {
        case CanvasType.SVG:
          string anchor = TextAlign == StringAlignment.Center ? "middle" : TextAlign == StringAlignment.Far ? "end" : "start";
          string rot = degangle != 0 ? $" transform=\"rotate({Num(-degangle)} {x} {y})\"" : "";
          AddToStream($"<text x=\"{x}\" y=\"{Num(y + px * 0.85)}\" font-family=\"{family}\" font-size=\"{Num(px)}\" font-weight=\"{weight}\" font-style=\"{style}\" fill=\"{Hex(c)}\" text-anchor=\"{anchor}\"{rot}>{Esc(text)}</text>");
          break;
        case CanvasType.VML:
          AddToStream($"<div style=\"position:absolute;left:{left}px;top:{y}px;white-space:nowrap;font-family:{family};font-size:{Num(px)}px;font-weight:{weight};font-style:{style};color:{Hex(c)}\">{Esc(text)}</div>");
          break;
        case CanvasType.XAML:
          string xr = degangle != 0 ? $"><TextBlock.RenderTransform><RotateTransform Angle=\"{Num(-degangle)}\"/></TextBlock.RenderTransform></TextBlock>" : "/>";
          AddToStream($"<TextBlock Canvas.Left=\"{left}\" Canvas.Top=\"{y}\" FontFamily=\"{family}\" FontSize=\"{Num(px)}\" FontWeight=\"{(Font.Bold ? "Bold" : "Normal")}\" FontStyle=\"{(Font.Italic ? "Italic" : "Normal")}\" Foreground=\"#{c.ToArgb():X8}\" Text=\"{Esc(text)}\"{xr}");
          break;
        case CanvasType.Flex:
          AddToStream($"<RichText x=\"{left}\" y=\"{y}\" fontFamily=\"{family}\" fontSize=\"{Num(px)}\" fontWeight=\"{weight}\" fontStyle=\"{style}\" color=\"{Hex(c)}\"{(degangle != 0 ? $" rotation=\"{Num(-degangle)}\"" : "")}><content>{Esc(text)}</content></RichText>");
          break;
        case CanvasType.PostScript:
          string ps = text.Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)");
          string font = "/Helvetica" + (Font.Bold ? "-Bold" : "") + (Font.Italic ? (Font.Bold ? "Oblique" : "-Oblique") : "");
          string shift = TextAlign == StringAlignment.Center ? " dup stringwidth pop 2 div neg 0 rmoveto" : TextAlign == StringAlignment.Far ? " dup stringwidth pop neg 0 rmoveto" : "";
          AddToStream($"gsave {Rgb(c)} {font} findfont {Num(px)} scalefont setfont {x} {y} translate 1 -1 scale {Num(degangle)} rotate 0 {Num(-px * 0.8)} moveto ({ps}){shift} show grestore");
          break;
      }
    }

    public override void ShowImage(Graphics g)
    {
      switch (iCanvasType)
      {
        case CanvasType.SVG: AddToStream("</svg>"); break;
        case CanvasType.VML: AddToStream("</v:group>"); AddToStream("</body></html>"); break;
        case CanvasType.XAML: AddToStream("</Canvas>"); break;
        case CanvasType.Flex: AddToStream("</Graphic>"); break;
        case CanvasType.PostScript: AddToStream("showpage"); AddToStream("%%EOF"); break;
      }
      base.ShowImage(g);
    }
  }
}
