// Stand-in for Steema TeeChart's chart drawing: lays out and paints a Chart model through any
// Graphics3D (screen, images, vector formats, HTML5). Plain 2D with an oblique depth for 3D walls
// and bars; it writes back the laid-out positions (ChartRect, axis pixels, ShapeBounds) that mouse
// handling and Series.CalcXPos use.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using Steema.TeeChart.Styles;
using Steema.TeeChart.Tools;

namespace Steema.TeeChart.Drawing
{
  public static class ChartPainter
  {
    [ThreadStatic] static bool magnifying;

    public static void Paint(Chart chart, Graphics3D g, Rectangle bounds)
    {
      chart.ChartBounds = bounds;
      g.PrepareDrawImage();
      // Panel
      var panel = chart.Panel;
      if (!panel.Transparent)
      {
        g.Pen = NoPen; g.Brush = panel.Brush;
        g.Rectangle(bounds);
        if (panel.Image != null) g.Draw(bounds, new Rectangle(Point.Empty, panel.Image.Size), panel.Image, false);
        Bevel(g, panel.Bevel, bounds);
      }
      panel.ShapeBounds = bounds;
      bool px = panel.MarginUnits == PanelMarginUnits.Pixels;
      var r = Rectangle.FromLTRB(
        bounds.Left + Margin(panel.MarginLeft, bounds.Width, px), bounds.Top + Margin(panel.MarginTop, bounds.Height, px),
        bounds.Right - Margin(panel.MarginRight, bounds.Width, px), bounds.Bottom - Margin(panel.MarginBottom, bounds.Height, px));

      r = Title(g, chart.Header, r, true);
      r = Title(g, chart.SubHeader, r, true);
      r = Title(g, chart.Footer, r, false);
      r = Title(g, chart.SubFooter, r, false);

      var legend = chart.Legend;
      var items = legend.Visible ? legend.GetItems() : new List<LegendItem>();
      Rectangle lr = Rectangle.Empty;
      if (items.Count > 0)
      {
        lr = LayoutLegend(g, legend, items, r);
        if (legend.ResizeChart && !legend.CustomPosition)
          switch (legend.Alignment)
          {
            case LegendAlignments.Left: r = Rectangle.FromLTRB(lr.Right + 8, r.Top, r.Right, r.Bottom); break;
            case LegendAlignments.Right: r = Rectangle.FromLTRB(r.Left, r.Top, lr.Left - 8, r.Bottom); break;
            case LegendAlignments.Top: r = Rectangle.FromLTRB(r.Left, lr.Bottom + 6, r.Right, r.Bottom); break;
            default: r = Rectangle.FromLTRB(r.Left, r.Top, r.Right, lr.Top - 6); break;
          }
      }

      var table = chart.Tools.Active.OfType<DataTableTool>().FirstOrDefault();
      var tableSeries = chart.Series.Where(s => s.Active && s.UseAxis && s.Count > 0).ToList();
      int rowH = 0;
      if (table != null && tableSeries.Count > 0)
      {
        g.Font = table.Font; rowH = g.TextHeight("Wg") + 2;
        r.Height -= rowH * (tableSeries.Count + 1) + 4;
      }

      bool anyAxisSeries = chart.Series.Any(s => s.Active && s.UseAxis);
      bool anySeries = chart.Series.Any(s => s.Active);
      var axes = chart.Axes.Visible && (anyAxisSeries || !anySeries)
        ? chart.Axes.All.Where(a => a.Visible && !a.IsDepthAxis && (a.AssociatedSeries.Any() || !anySeries && (a == chart.Axes.Left || a == chart.Axes.Bottom))).ToList()
        : new List<Axis>();

      // Room for the axes outside the plot area (custom axes sit inside it).
      int depth = chart.Aspect.View3D && anyAxisSeries ? Math.Min(40, Math.Max(0, r.Width * chart.Aspect.Chart3DPercent / 200)) : 0;
      int left = 0, right = 0, top = depth / 2, bottom = 0;
      foreach (var a in axes.Where(a => !a.IsCustom))
      {
        int need = AxisThickness(g, a, a.Horizontal ? r.Width : r.Height);
        if (a.Horizontal) { if (a.OtherSide) top = Math.Max(top, need + depth / 2); else bottom = need; }
        else if (a.OtherSide) right = need + depth / 2; else left = need;
      }
      if (!axes.Any(a => !a.Horizontal)) left = Math.Max(left, 4);
      var cr = Rectangle.FromLTRB(r.Left + left, r.Top + top, r.Right - right - depth / 2, r.Bottom - bottom);
      if (cr.Width < 10 || cr.Height < 10) cr = new Rectangle(cr.X, cr.Y, Math.Max(10, cr.Width), Math.Max(10, cr.Height));
      chart.ChartRect = cr;
      foreach (var a in chart.Axes.All) PlaceAxis(a, cr);

      // Walls
      var walls = chart.Walls;
      if (anyAxisSeries || !anySeries)
      {
        if (walls.Visible && depth > 0)
        {
          Point p(int x, int y, int z) => g.Calc3DPoint(x, y, z);
          if (walls.Left.Visible) Wall(g, walls.Left, p(cr.Left, cr.Top, 0), p(cr.Left, cr.Top, depth), p(cr.Left, cr.Bottom, depth), p(cr.Left, cr.Bottom, 0));
          if (walls.Bottom.Visible) Wall(g, walls.Bottom, p(cr.Left, cr.Bottom, 0), p(cr.Left, cr.Bottom, depth), p(cr.Right, cr.Bottom, depth), p(cr.Right, cr.Bottom, 0));
          if (walls.Right.Visible) Wall(g, walls.Right, p(cr.Right, cr.Top, 0), p(cr.Right, cr.Top, depth), p(cr.Right, cr.Bottom, depth), p(cr.Right, cr.Bottom, 0));
        }
        var back = walls.Back;
        var br = new Rectangle(g.Calc3DPoint(cr.Left, cr.Top, depth), cr.Size);
        back.ShapeBounds = cr;
        if (walls.Visible && back.Visible && !back.Transparent)
        {
          g.Brush = back.Brush; g.Pen = back.Pen;
          g.Rectangle(br);
          if (back.Brush.Image != null) g.Draw(br, new Rectangle(Point.Empty, back.Brush.Image.Size), back.Brush.Image, false);
        }
      }

      foreach (var a in axes) DrawAxis(g, chart, a, depth);
      if (table != null && tableSeries.Count > 0) DataTable(g, chart, table, tableSeries, rowH);

      chart.DoBeforeDrawSeries(g);
      g.ClipRectangle(Rectangle.Inflate(cr, 1, 1));
      var visible = chart.Series.Where(s => s.Active && s.Count > 0).ToList();
      foreach (var s in visible.Where(s => s.UseAxis)) DrawSeries(g, chart, s, depth);
      g.UnClip();
      foreach (var s in visible.Where(s => !s.UseAxis)) DrawSeries(g, chart, s, depth);
      foreach (var s in visible.Where(s => s.Marks.Visible && s.UseAxis)) Marks(g, s);
      foreach (var b in chart.Tools.Active.OfType<AxisBreaksTool>()) AxisBreaks(g, chart, b);

      if (items.Count > 0) DrawLegend(g, legend, items, lr);
      Tools(g, chart, bounds);
      if (!chart.Zoom.DragRect.IsEmpty) { g.Pen = chart.Zoom.Pen; g.Brush = NoBrush; g.Rectangle(chart.Zoom.DragRect); }
    }

    // ---- helpers for pens, brushes and shapes ----
    static ChartPen NoPen => new ChartPen { Visible = false };
    static ChartBrush NoBrush => new ChartBrush { Visible = false };
    static ChartPen PenOf(Color c, int w = 1, DashStyle st = DashStyle.Solid) => new ChartPen(c) { Width = w, Style = st };
    static ChartBrush BrushOf(Color c) => new ChartBrush(c);
    static ChartBrush BrushLike(ChartBrush b, Color c)
    {
      var n = new ChartBrush(c) { Style = b.Style, Transparency = b.Transparency, Image = b.Image };
      n.Gradient.Visible = b.Gradient.Visible; n.Gradient.StartColor = b.Gradient.StartColor; n.Gradient.EndColor = b.Gradient.EndColor; n.Gradient.Direction = b.Gradient.Direction;
      return n;
    }
    static Color Darker(Color c, double f = 0.75) => Color.FromArgb(c.A, (int)(c.R * f), (int)(c.G * f), (int)(c.B * f));
    static int Margin(double v, int size, bool pixels) => pixels ? (int)v : (int)(size * v / 100.0);

    static void Bevel(Graphics3D g, Bevel b, Rectangle r)
    {
      if (b.Outer == BevelStyles.None) return;
      Color tl = b.Outer == BevelStyles.Raised ? b.ColorOne : b.ColorTwo, brc = b.Outer == BevelStyles.Raised ? b.ColorTwo : b.ColorOne;
      for (int i = 0; i < Math.Max(1, b.Width); i++)
      {
        int l = r.Left + i, t = r.Top + i, rr = r.Right - 1 - i, bb = r.Bottom - 1 - i;
        g.Pen = PenOf(tl); g.Line(l, bb, l, t); g.LineTo(rr, t);
        g.Pen = PenOf(brc); g.LineTo(rr, bb); g.LineTo(l, bb);
      }
    }

    // A framed shape: shadow, fill and frame unless Transparent.
    static void Frame(Graphics3D g, Shape s, Rectangle r)
    {
      s.ShapeBounds = r;
      if (s.Transparent) return;
      if (s.Shadow.Visible)
      {
        g.Pen = NoPen; g.Brush = BrushOf(s.Shadow.Color);
        g.Rectangle(new Rectangle(r.X + s.Shadow.Width, r.Y + s.Shadow.Height, r.Width, r.Height));
      }
      g.Brush = s.Brush; g.Pen = s.Pen;
      g.Rectangle(r);
      Bevel(g, s.Bevel, r);
    }

    static Rectangle Title(Graphics3D g, TextShape t, Rectangle r, bool top)
    {
      if (!t.Visible || t.Lines.Length == 0 || t.Lines.All(string.IsNullOrEmpty)) { t.ShapeBounds = Rectangle.Empty; return r; }
      g.Font = t.Font;
      int lh = g.TextHeight("Wg"), h = lh * t.Lines.Length + 4, w = t.Lines.Max(l => g.TextWidth(l)) + 8;
      int y = top ? r.Top : r.Bottom - h;
      int x = t.TextAlign == StringAlignment.Near ? r.Left : t.TextAlign == StringAlignment.Far ? r.Right - w : r.Left + (r.Width - w) / 2;
      var box = new Rectangle(x, y, w, h);
      Frame(g, t, box);
      g.Font = t.Font; g.TextAlign = StringAlignment.Center;
      for (int i = 0; i < t.Lines.Length; i++) g.TextOut(box.Left + w / 2, y + 2 + i * lh, t.Lines[i]);
      return top ? Rectangle.FromLTRB(r.Left, y + h + 4, r.Right, r.Bottom) : Rectangle.FromLTRB(r.Left, r.Top, r.Right, y - 4);
    }

    // ---- legend ----
    const int Sym = 14;
    static Rectangle LayoutLegend(Graphics3D g, Legend lg, List<LegendItem> items, Rectangle r)
    {
      g.Font = lg.Font;
      int lh = Math.Max(g.TextHeight("Wg"), Sym) + 2, cb = lg.CheckBoxes ? Sym + 4 : 0;
      int titleH = lg.Title.Visible && lg.Title.Text != "" ? lg.Title.Lines.Length * lh : 0;
      bool vertical = lg.Alignment == LegendAlignments.Left || lg.Alignment == LegendAlignments.Right;
      int itemW = items.Max(i => g.TextWidth(i.Text)) + Sym + cb + 12;
      int w, h;
      if (vertical) { w = Math.Max(itemW, TitleWidth(g, lg)) + 8; h = items.Count * lh + titleH + 8; }
      else
      {
        int perRow = Math.Max(1, (r.Width - 8) / itemW), rows = (items.Count + perRow - 1) / perRow;
        w = Math.Min(items.Count, perRow) * itemW + 8; h = rows * lh + titleH + 8;
      }
      if (lg.CustomPosition && !lg.ShapeBounds.IsEmpty) return new Rectangle(lg.ShapeBounds.Location, new Size(w, h));
      switch (lg.Alignment)
      {
        case LegendAlignments.Left: return new Rectangle(r.Left, r.Top + 4, w, h);
        case LegendAlignments.Right: return new Rectangle(r.Right - w, r.Top + 4, w, h);
        case LegendAlignments.Top: return new Rectangle(r.Left + (r.Width - w) / 2, r.Top, w, h);
        default: return new Rectangle(r.Left + (r.Width - w) / 2, r.Bottom - h, w, h);
      }
    }
    static int TitleWidth(Graphics3D g, Legend lg)
    {
      if (!lg.Title.Visible || lg.Title.Text == "") return 0;
      g.Font = lg.Title.Font; int w = lg.Title.Lines.Max(l => g.TextWidth(l)); g.Font = lg.Font; return w;
    }

    static void DrawLegend(Graphics3D g, Legend lg, List<LegendItem> items, Rectangle box)
    {
      Frame(g, lg, box);
      g.Font = lg.Font;
      int lh = Math.Max(g.TextHeight("Wg"), Sym) + 2, cb = lg.CheckBoxes ? Sym + 4 : 0, y = box.Top + 4;
      if (lg.Title.Visible && lg.Title.Text != "")
      {
        g.Font = lg.Title.Font; g.TextAlign = StringAlignment.Center;
        foreach (var l in lg.Title.Lines) { g.TextOut(box.Left + box.Width / 2, y, l); y += lh; }
        g.Font = lg.Font;
      }
      bool vertical = lg.Alignment == LegendAlignments.Left || lg.Alignment == LegendAlignments.Right;
      int itemW = items.Max(i => g.TextWidth(i.Text)) + Sym + cb + 12, x = box.Left + 4;
      g.TextAlign = StringAlignment.Near;
      foreach (var it in items)
      {
        if (!vertical && x + itemW > box.Right) { x = box.Left + 4; y += lh; }
        int sx = x;
        if (cb > 0)
        {
          g.Pen = PenOf(Color.Black); g.Brush = BrushOf(Color.White);
          g.Rectangle(new Rectangle(sx, y + 1, Sym - 2, Sym - 2));
          if (it.Series != null && it.Series.Active) { g.Line(sx + 2, y + 7, sx + 5, y + 10); g.LineTo(sx + 10, y + 3); }
          sx += cb;
        }
        g.Pen = PenOf(Color.Black); g.Brush = BrushOf(it.Color);
        var s = it.Series;
        if (s != null && (s.Kind == SeriesKind.Line || s.Kind == SeriesKind.HorizLine) && it.ValueIndex < 0)
        {
          g.Pen = PenOf(it.Color, Math.Max(2, s.Pen.Width)); g.Line(sx, y + Sym / 2, sx + Sym, y + Sym / 2);
          if (s.Pointer.Visible) Pointer(g, s, sx + Sym / 2, y + Sym / 2, it.Color);
        }
        else g.Rectangle(new Rectangle(sx, y + 1, Sym, Sym - 2));
        g.Font = lg.Font; g.TextOut(sx + Sym + 4, y, it.Text);
        if (vertical) y += lh; else x += itemW;
      }
    }

    // ---- axes ----
    static bool ShowsLabels(Axis a) => a.Labels.Visible;
    static bool ShowsTitle(Axis a) => a.Title.Visible && a.Title.Text != "";

    static int AxisThickness(Graphics3D g, Axis a, int length)
    {
      int n = a.TickLength + 3;
      if (ShowsLabels(a))
      {
        g.Font = a.Labels.Font;
        var labels = a.GetLabels(length);
        n += a.Horizontal ? g.TextHeight("Wg") : labels.Select(l => g.TextWidth(l.Value)).DefaultIfEmpty(0).Max() + 2;
      }
      if (ShowsTitle(a)) { g.Font = a.Title.Font; n += g.TextHeight("Wg") * a.Title.Lines.Length + 4; }
      return n;
    }

    static void PlaceAxis(Axis a, Rectangle cr)
    {
      int len = a.Horizontal ? cr.Width : cr.Height, from = a.Horizontal ? cr.Left : cr.Top;
      bool pct = a.StartEndPositionUnits == PositionUnits.Percent;
      a.IStartPos = from + (int)(pct ? len * a.StartPosition / 100 : a.StartPosition);
      a.IEndPos = pct ? from + (int)(len * a.EndPosition / 100) : from + len - (int)a.EndPosition;
      if (a.IEndPos <= a.IStartPos) a.IEndPos = a.IStartPos + 1;
      int across = a.Horizontal ? cr.Height : cr.Width;
      int rel = a.IsCustom || a.RelativePosition != 0 ? (int)(a.PositionUnits == PositionUnits.Percent ? across * a.RelativePosition / 100 : a.RelativePosition) : 0;
      a.Position = a.Horizontal ? (a.OtherSide ? cr.Top + rel : cr.Bottom - rel) : (a.OtherSide ? cr.Right - rel : cr.Left + rel);
    }

    static void DrawAxis(Graphics3D g, Chart chart, Axis a, int depth)
    {
      var cr = chart.ChartRect;
      int len = a.IEndPos - a.IStartPos, tick = a.TickLength, dir = a.OtherSide ? 1 : -1; // dir: away from the plot
      if (a.Horizontal) dir = -dir;
      var labels = a.GetLabels(len);
      g.Font = a.Labels.Font;
      int th = g.TextHeight("Wg"), maxW = 0, lastP = int.MinValue / 2, lastW = 0;
      bool standard = !a.IsCustom && a.RelativePosition == 0;
      foreach (var l in labels)
      {
        int p = a.CalcPosValue(l.Key);
        if (p < a.IStartPos - 1 || p > a.IEndPos + 1) continue;
        if (a.Grid.Visible && standard)
        {
          g.Pen = a.Grid;
          if (a.Horizontal) g.Line(p + depth / 2, cr.Top - depth / 2, p + depth / 2, cr.Bottom - depth / 2);
          else g.Line(cr.Left + depth / 2, p - depth / 2, cr.Right + depth / 2, p - depth / 2);
        }
        if (a.Ticks.Visible)
        {
          g.Pen = a.Ticks;
          if (a.Horizontal) g.Line(p, a.Position, p, a.Position - dir * tick); else g.Line(a.Position, p, a.Position + dir * tick, p);
        }
        if (!ShowsLabels(a) || string.IsNullOrEmpty(l.Value)) continue;
        g.Font = a.Labels.Font;
        int w = g.TextWidth(l.Value);
        maxW = Math.Max(maxW, w);
        if (a.Horizontal)
        {
          if (Math.Abs(p - lastP) < (w + lastW) / 2 + 4) continue;  // would overlap the previous label
          lastP = p; lastW = w;
          g.TextAlign = StringAlignment.Center;
          g.TextOut(p, a.OtherSide ? a.Position - tick - 2 - th : a.Position + tick + 2, l.Value);
        }
        else
        {
          g.TextAlign = a.OtherSide ? StringAlignment.Near : StringAlignment.Far;
          g.TextOut(a.OtherSide ? a.Position + tick + 3 : a.Position - tick - 3, p - th / 2, l.Value);
        }
      }
      if (a.AxisPen.Visible)
      {
        g.Pen = a.AxisPen;
        if (a.Horizontal) g.Line(a.IStartPos, a.Position, a.IEndPos, a.Position); else g.Line(a.Position, a.IStartPos, a.Position, a.IEndPos);
      }
      int extent = tick + 3 + (ShowsLabels(a) ? (a.Horizontal ? th : maxW) : 0);
      if (ShowsTitle(a))
      {
        g.Font = a.Title.Font; g.TextAlign = StringAlignment.Center;
        int tth = g.TextHeight("Wg"), mid = (a.IStartPos + a.IEndPos) / 2;
        if (a.Horizontal) g.TextOut(mid, a.OtherSide ? a.Position - extent - tth - 2 : a.Position + extent + 2, a.Title.Text);
        else
        {
          int x = a.OtherSide ? a.Position + extent + 2 + tth : a.Position - extent - 2 - tth;
          g.RotateLabel(x, mid, a.Title.Text, a.OtherSide ? 270 : 90);
        }
        extent += tth + 4;
      }
      a.Title.ShapeBounds = Rectangle.Empty;
      a.AxisRect = a.Horizontal
        ? Rectangle.FromLTRB(a.IStartPos, a.OtherSide ? a.Position - extent : a.Position - 2, a.IEndPos, a.OtherSide ? a.Position + 2 : a.Position + extent)
        : Rectangle.FromLTRB(a.OtherSide ? a.Position - 2 : a.Position - extent, a.IStartPos, a.OtherSide ? a.Position + extent : a.Position + 2, a.IEndPos);
    }

    // ---- series ----
    static Point Pt(Series s, int i) => new Point(s.CalcXPos(i), s.CalcYPos(i));

    static void DrawSeries(Graphics3D g, Chart chart, Series s, int depth)
    {
      switch (s.Kind)
      {
        case SeriesKind.Bar: case SeriesKind.HorizBar: Bars(g, chart, s, depth); break;
        case SeriesKind.Area: case SeriesKind.HorizArea: Area(g, s); break;
        case SeriesKind.Points: case SeriesKind.Points3D: PointsOnly(g, s); break;
        case SeriesKind.Bubble: Bubbles(g, s); break;
        case SeriesKind.Pie: Pie(g, chart, (Pie)s); break;
        case SeriesKind.Funnel: Funnel(g, chart, s); break;
        case SeriesKind.Polar: Polar(g, chart, s); break;
        case SeriesKind.Candle: Candles(g, chart, (OHLC)s); break;
        case SeriesKind.HighLow: HighLows(g, (HighLow)s); break;
        case SeriesKind.Error: Errors(g, chart, (ErrorBar)s, depth); break;
        case SeriesKind.Gantt: Gantts(g, chart, (Gantt)s); break;
        case SeriesKind.Arrow: Arrows(g, s); break;
        case SeriesKind.Shape: ShapeSeries(g, (Styles.Shape)s); break;
        case SeriesKind.Box: BoxPlot(g, s); break;
        case SeriesKind.Surface: Surface(g, s); break;
        case SeriesKind.Text: Org(g, chart, s); break;
        default: Lines(g, s); break;
      }
    }

    // Runs of non-null points (a null value breaks a line), with steps for Stairs.
    static List<List<Point>> Runs(Series s)
    {
      var runs = new List<List<Point>>(); List<Point> cur = null;
      bool stairs = s is CustomPoint cp && cp.Stairs;
      for (int i = 0; i < s.Count; i++)
      {
        if (s.IsNull(i)) { cur = null; continue; }
        if (cur == null) runs.Add(cur = new List<Point>());
        var p = Pt(s, i);
        if (stairs && cur.Count > 0) cur.Add(s.YMandatory ? new Point(p.X, cur[cur.Count - 1].Y) : new Point(cur[cur.Count - 1].X, p.Y));
        cur.Add(p);
      }
      return runs;
    }

    static void Lines(Graphics3D g, Series s)
    {
      if (s.Pen.Visible)
        foreach (var run in Runs(s))
        {
          if (run.Count < 2) continue;
          if (s.ColorEach)
            for (int k = 1; k < run.Count; k++) { g.Pen = PenOf(s.ValueColor(k), Math.Max(1, s.Pen.Width), s.Pen.Style); g.Line(run[k - 1].X, run[k - 1].Y, run[k].X, run[k].Y); }
          else { g.Pen = PenOf(s.Color, Math.Max(1, s.Pen.Width), s.Pen.Style); g.Polyline(run.ToArray()); }
        }
      if (s.Pointer.Visible) PointsOnly(g, s);
    }

    static void PointsOnly(Graphics3D g, Series s)
    {
      for (int i = 0; i < s.Count; i++) if (!s.IsNull(i)) { var p = Pt(s, i); Pointer(g, s, p.X, p.Y, s.ValueColor(i)); }
    }

    static void Pointer(Graphics3D g, Series s, int x, int y, Color c)
    {
      var pt = s.Pointer;
      if (pt.Style == PointerStyles.Nothing) return;
      int w = Math.Max(1, pt.HorizSize), h = Math.Max(1, pt.VertSize);
      g.Brush = BrushLike(pt.Brush, c); g.Pen = pt.Pen;
      switch (pt.Style)
      {
        case PointerStyles.Circle: g.Ellipse(x - w, y - h, x + w, y + h); break;
        case PointerStyles.Triangle: g.Polygon(new Point(x, y - h), new Point(x + w, y + h), new Point(x - w, y + h)); break;
        case PointerStyles.DownTriangle: g.Polygon(new Point(x, y + h), new Point(x + w, y - h), new Point(x - w, y - h)); break;
        case PointerStyles.Diamond: g.Polygon(new Point(x, y - h), new Point(x + w, y), new Point(x, y + h), new Point(x - w, y)); break;
        case PointerStyles.Cross: g.Pen = PenOf(c); g.Line(x - w, y, x + w, y); g.Line(x, y - h, x, y + h); break;
        case PointerStyles.Star:
          g.Pen = PenOf(c); g.Line(x - w, y, x + w, y); g.Line(x, y - h, x, y + h); g.Line(x - w, y - h, x + w, y + h); g.Line(x - w, y + h, x + w, y - h); break;
        default: g.Rectangle(new Rectangle(x - w, y - h, 2 * w, 2 * h)); break;
      }
    }

    static void Area(Graphics3D g, Series s)
    {
      bool vert = s.YMandatory;
      var axis = vert ? s.GetVertAxis : s.GetHorizAxis;
      int baseLine = axis.CalcPosValue(Math.Max(Math.Min(0, axis.Maximum), axis.Minimum));
      foreach (var run in Runs(s))
      {
        if (run.Count < 2) continue;
        var poly = new List<Point>(run);
        if (vert) { poly.Add(new Point(run[run.Count - 1].X, baseLine)); poly.Add(new Point(run[0].X, baseLine)); }
        else { poly.Add(new Point(baseLine, run[run.Count - 1].Y)); poly.Add(new Point(baseLine, run[0].Y)); }
        g.Pen = NoPen; g.Brush = BrushLike(s.Brush, s.Color);
        g.Polygon(poly.ToArray());
        if (s.Pen.Visible) { g.Pen = s.Pen; g.Polyline(run.ToArray()); }
      }
      if (s.Pointer.Visible) PointsOnly(g, s);
    }

    static void Bubbles(Graphics3D g, Series s)
    {
      var rad = ((Bubble)s).RadiusValues;
      for (int i = 0; i < s.Count; i++)
      {
        if (s.IsNull(i)) continue;
        var p = Pt(s, i); int r = Math.Max(2, s.GetVertAxis.CalcSizeValue(Math.Abs(rad[i])));
        g.Brush = BrushLike(s.Pointer.Brush, s.ValueColor(i)); g.Pen = s.Pointer.Pen;
        g.Ellipse(p.X - r, p.Y - r, p.X + r, p.Y + r);
      }
    }

    // The pixel width of one category slot: the smallest gap between neighbouring positions.
    static int Slot(Series s, bool vert)
    {
      var axis = vert ? s.GetHorizAxis : s.GetVertAxis;
      var pos = Enumerable.Range(0, s.Count).Select(i => vert ? s.CalcXPos(i) : s.CalcYPos(i)).Distinct().OrderBy(v => v).ToList();
      int slot = Math.Abs(axis.IAxisSize) / Math.Max(1, s.Count);
      for (int k = 1; k < pos.Count; k++) slot = Math.Min(slot, pos[k] - pos[k - 1]);
      return Math.Max(2, slot);
    }

    static void Box3D(Graphics3D g, Rectangle r, ChartBrush b, ChartPen pen, int depth)
    {
      g.Brush = b; g.Pen = pen;
      if (depth > 0)
      {
        int z = Math.Max(2, depth * 2 / 3);
        Point p(int x, int y, int zz) => g.Calc3DPoint(x, y, zz);
        g.Brush = BrushLike(b, Darker(b.Color, 0.85));
        g.Polygon(p(r.Left, r.Top, 0), p(r.Left, r.Top, z), p(r.Right, r.Top, z), p(r.Right, r.Top, 0));
        g.Brush = BrushLike(b, Darker(b.Color, 0.7));
        g.Polygon(p(r.Right, r.Top, 0), p(r.Right, r.Top, z), p(r.Right, r.Bottom, z), p(r.Right, r.Bottom, 0));
        g.Brush = b;
      }
      g.Rectangle(r);
    }

    // Where the bars of s sit in their slot: offset from the point's position, width, the series
    // drawn together with s and how they combine (side by side or stacked).
    static (int off, int each, List<Series> group, MultiBars mode) BarLayout(Chart chart, Series s)
    {
      var bar = s as CustomBar;
      var mode = bar?.MultiBar ?? MultiBars.Side;
      var group = chart.Series.Where(o => o.Active && o.Kind == s.Kind && o.Count > 0 && (o as CustomBar)?.MultiBar == mode).ToList();
      int n = mode == MultiBars.Side ? group.Count : 1, idx = mode == MultiBars.Side ? group.IndexOf(s) : 0;
      int width = Math.Max(1, group.DefaultIfEmpty(s).Min(o => Slot(o, s.YMandatory)) * (bar?.BarWidthPercent ?? 70) / 100), each = Math.Max(1, width / Math.Max(1, n));
      return (-width / 2 + idx * each, each, group, mode);
    }

    static void Bars(Graphics3D g, Chart chart, Series s, int depth)
    {
      bool vert = s.YMandatory;
      var (off, each, group, mode) = BarLayout(chart, s);
      var valueAxis = vert ? s.GetVertAxis : s.GetHorizAxis;
      for (int i = 0; i < s.Count; i++)
      {
        if (s.IsNull(i)) continue;
        double v = s.Mandatory[i], from = 0;
        if (mode == MultiBars.Stacked || mode == MultiBars.Stacked100)
        {
          double total = 0;
          foreach (var o in group) if (i < o.Count && !o.IsNull(i)) total += Math.Abs(o.Mandatory[i]);
          foreach (var o in group.TakeWhile(o => o != s)) if (i < o.Count && !o.IsNull(i)) from += o.Mandatory[i];
          if (mode == MultiBars.Stacked100 && total != 0) { from = from * 100 / total; v = v * 100 / total; }
        }
        double lo = Math.Max(Math.Min(from, valueAxis.Maximum), valueAxis.Minimum);
        if (mode != MultiBars.Stacked && mode != MultiBars.Stacked100 && valueAxis.Logarithmic) lo = valueAxis.Minimum;
        int a = valueAxis.CalcPosValue(lo), b = valueAxis.CalcPosValue(from + v);
        int c = (vert ? s.CalcXPos(i) : s.CalcYPos(i)) + off;
        var r = vert ? Rectangle.FromLTRB(c, Math.Min(a, b), c + each, Math.Max(a, b)) : Rectangle.FromLTRB(Math.Min(a, b), c, Math.Max(a, b), c + each);
        Box3D(g, r, BrushLike(s.Brush, s.ValueColor(i)), s.Pen, depth);
      }
    }

    static void Errors(Graphics3D g, Chart chart, ErrorBar s, int depth)
    {
      if (s.IncludesOrigin) Bars(g, chart, s, depth);
      var (off, each, _, _) = BarLayout(chart, s);
      int w = Math.Max(3, s.IncludesOrigin ? each / 4 : Slot(s, true) / 4), shift = s.IncludesOrigin ? off + each / 2 : 0;
      g.Pen = PenOf(s.IncludesOrigin ? Color.Black : s.Color, Math.Max(1, s.Pen.Width));
      for (int i = 0; i < s.Count; i++)
      {
        if (s.IsNull(i)) continue;
        // The bar always reaches both above and below each value by the absolute error; TeeChart's
        // error series can draw only the top, the bottom or a sideways half, depending on its
        // error style.
        int x = s.CalcXPos(i) + shift, t = s.CalcYPosValue(s.YValues[i] + Math.Abs(s.ErrorValues[i])), b = s.CalcYPosValue(s.YValues[i] - Math.Abs(s.ErrorValues[i]));
        g.Line(x, t, x, b); g.Line(x - w, t, x + w, t); g.Line(x - w, b, x + w, b);
      }
    }

    static void Candles(Graphics3D g, Chart chart, OHLC s)
    {
      // Every OHLC series is drawn here as candlesticks with a black wick, and no other candle
      // style is ever drawn; TeeChart's Candle series can also draw bars, open-close ticks or a
      // line, depending on its style.
      int w = Math.Max(2, Slot(s, true) / 3);
      var candle = s as Candle;
      for (int i = 0; i < s.Count; i++)
      {
        int x = s.CalcXPos(i), o = s.CalcYPosValue(s.OpenValues[i]), c = s.CalcYPosValue(s.CloseValues[i]);
        bool up = s.CloseValues[i] >= s.OpenValues[i];
        g.Pen = PenOf(Color.Black);
        g.Line(x, s.CalcYPosValue(s.HighValues[i]), x, s.CalcYPosValue(s.LowValues[i]));
        g.Brush = BrushOf(candle != null ? (up ? candle.UpCloseColor : candle.DownCloseColor) : s.ValueColor(i));
        g.Rectangle(Rectangle.FromLTRB(x - w, Math.Min(o, c), x + w, Math.Max(o, c) + 1));
      }
    }

    static void HighLows(Graphics3D g, HighLow s)
    {
      var hi = Enumerable.Range(0, s.Count).Select(i => new Point(s.CalcXPos(i), s.CalcYPosValue(s.HighValues[i]))).ToArray();
      var lo = Enumerable.Range(0, s.Count).Select(i => new Point(s.CalcXPos(i), s.CalcYPosValue(s.LowValues[i]))).ToArray();
      g.Pen = PenOf(s.Color, Math.Max(1, s.Pen.Width));
      for (int i = 0; i < s.Count; i++) g.Line(hi[i].X, hi[i].Y, lo[i].X, lo[i].Y);
      if (s.Count > 1) { g.Polyline(hi); g.Polyline(lo); }
    }

    static void Gantts(Graphics3D g, Chart chart, Gantt s)
    {
      int h = Math.Max(3, Slot(s, false) * 2 / 3);
      for (int i = 0; i < s.Count; i++)
      {
        int y = s.CalcYPos(i), x0 = s.CalcXPos(i), x1 = s.CalcXPosValue(s.EndValues[i]);
        g.Brush = BrushLike(s.Brush, s.ValueColor(i)); g.Pen = s.Pen;
        g.Rectangle(Rectangle.FromLTRB(Math.Min(x0, x1), y - h / 2, Math.Max(x0, x1), y + h / 2));
        int next = (int)s.NextTasks[i];
        if (next >= 0 && next < s.Count && next != i)
        {
          g.Pen = PenOf(Color.Black);
          g.Line(Math.Max(x0, x1), y, s.CalcXPos(next), y); g.LineTo(s.CalcXPos(next), s.CalcYPos(next));
        }
      }
    }

    static void ArrowLine(Graphics3D g, Point a, Point b, int size)
    {
      g.Line(a.X, a.Y, b.X, b.Y);
      double ang = Math.Atan2(b.Y - a.Y, b.X - a.X);
      Point Head(double d) => new Point(b.X - (int)(size * Math.Cos(ang + d)), b.Y - (int)(size * Math.Sin(ang + d)));
      g.Polygon(b, Head(0.4), Head(-0.4));
    }

    static void Arrows(Graphics3D g, Series s)
    {
      var ex = s.ValuesLists.First(l => l.Name == "EndX"); var ey = s.ValuesLists.First(l => l.Name == "EndY");
      int size = (s as Arrow)?.ArrowHeight ?? 8;
      for (int i = 0; i < s.Count; i++)
      {
        g.Pen = PenOf(s.ValueColor(i), Math.Max(1, s.Pen.Width)); g.Brush = BrushOf(s.ValueColor(i));
        ArrowLine(g, Pt(s, i), new Point(s.CalcXPosValue(ex[i]), s.CalcYPosValue(ey[i])), size);
      }
    }

    static void ShapeSeries(Graphics3D g, Styles.Shape s)
    {
      if (s.Count < 2) return;
      var r = Utils.FromLTRB(s.CalcXPosValue(s.X0), s.CalcYPosValue(s.Y0), s.CalcXPosValue(s.X1), s.CalcYPosValue(s.Y1));
      g.Brush = s.Transparent ? NoBrush : BrushLike(s.Brush, s.Color); g.Pen = s.Pen;
      int cx = r.Left + r.Width / 2, cy = r.Top + r.Height / 2;
      switch (s.Style)
      {
        case ShapeStyles.Circle: g.Ellipse(r); break;
        case ShapeStyles.Triangle: case ShapeStyles.Pyramid: g.Polygon(new Point(cx, r.Top), new Point(r.Right, r.Bottom), new Point(r.Left, r.Bottom)); break;
        case ShapeStyles.InvertTriangle: case ShapeStyles.InvertPyramid: g.Polygon(new Point(cx, r.Bottom), new Point(r.Right, r.Top), new Point(r.Left, r.Top)); break;
        case ShapeStyles.Diamond: g.Polygon(new Point(cx, r.Top), new Point(r.Right, cy), new Point(cx, r.Bottom), new Point(r.Left, cy)); break;
        case ShapeStyles.VertLine: g.Line(cx, r.Top, cx, r.Bottom); break;
        case ShapeStyles.HorizLine: g.Line(r.Left, cy, r.Right, cy); break;
        case ShapeStyles.Line: g.Line(r.Left, r.Bottom, r.Right, r.Top); break;
        case ShapeStyles.Cross: g.Line(cx, r.Top, cx, r.Bottom); g.Line(r.Left, cy, r.Right, cy); break;
        // Star is drawn as a plain diagonal cross in this stub, while TeeChart's Shape series
        // draws a star outline for this style.
        case ShapeStyles.DiagCross: case ShapeStyles.Star: g.Line(r.Left, r.Top, r.Right, r.Bottom); g.Line(r.Left, r.Bottom, r.Right, r.Top); break;
        default: g.Rectangle(r); break;
      }
      if (s.Text.Lines.Length > 0)
      {
        g.Font = s.Text.Font; g.TextAlign = StringAlignment.Center;
        int lh = g.TextHeight("Wg"), y = cy - lh * s.Text.Lines.Length / 2;
        foreach (var l in s.Text.Lines) { g.TextOut(cx, y, l); y += lh; }
      }
    }

    static void BoxPlot(Graphics3D g, Series s)
    {
      var v = s.Mandatory.Where(d => !double.IsNaN(d)).OrderBy(d => d).ToList();
      if (v.Count == 0) return;
      double Q(double f) { double k = f * (v.Count - 1); int i = (int)k; return i + 1 < v.Count ? v[i] + (k - i) * (v[i + 1] - v[i]) : v[i]; }
      bool vert = s.YMandatory;
      var va = vert ? s.GetVertAxis : s.GetHorizAxis; var pa = vert ? s.GetHorizAxis : s.GetVertAxis;
      int c = pa.CalcPosValue(((Box)s).Position), w = Math.Max(6, Math.Abs(pa.IAxisSize) / 10);
      // The whiskers run to the smallest and largest value, so this stub marks no outliers;
      // TeeChart's Box series ends the whiskers at a multiple of the interquartile range and draws
      // the points beyond it as mild or extreme outlier pointers.
      int q1 = va.CalcPosValue(Q(0.25)), q3 = va.CalcPosValue(Q(0.75)), med = va.CalcPosValue(Q(0.5)), lo = va.CalcPosValue(v[0]), hi = va.CalcPosValue(v[v.Count - 1]);
      Point P(int along, int across) => vert ? new Point(across, along) : new Point(along, across);
      g.Pen = s.Pen;
      g.Line(P(lo, c).X, P(lo, c).Y, P(q1, c).X, P(q1, c).Y); g.Line(P(hi, c).X, P(hi, c).Y, P(q3, c).X, P(q3, c).Y);
      g.Line(P(lo, c - w / 2).X, P(lo, c - w / 2).Y, P(lo, c + w / 2).X, P(lo, c + w / 2).Y);
      g.Line(P(hi, c - w / 2).X, P(hi, c - w / 2).Y, P(hi, c + w / 2).X, P(hi, c + w / 2).Y);
      g.Brush = BrushLike(s.Brush, s.Color);
      g.Polygon(P(q1, c - w), P(q3, c - w), P(q3, c + w), P(q1, c + w));
      g.Line(P(med, c - w).X, P(med, c - w).Y, P(med, c + w).X, P(med, c + w).Y);
    }

    // 3D data seen from the front: one line per Z value, coloured along the palette.
    static void Surface(Graphics3D g, Series s)
    {
      var z = s.ZValues;
      if (z == null) { Lines(g, s); return; }
      // Each distinct Z value becomes one coloured polyline seen from the front; TeeChart's
      // Surface series instead fills a coloured grid of cells between neighbouring points.
      var zs = z.Distinct().OrderBy(d => d).ToList();
      for (int k = 0; k < zs.Count; k++)
      {
        var pts = Enumerable.Range(0, s.Count).Where(i => z[i] == zs[k] && !s.IsNull(i)).OrderBy(i => s.XValues[i]).Select(i => Pt(s, i)).ToArray();
        var col = Series.Palette[k % Series.Palette.Length];
        g.Pen = PenOf(col, Math.Max(1, s.Pen.Width));
        if (pts.Length > 1) g.Polyline(pts);
        foreach (var p in pts) if (s.Pointer.Visible) Pointer(g, s, p.X, p.Y, col);
      }
    }

    // ---- series without axes: inside the chart rectangle ----
    static Rectangle Square(Rectangle r, int pad)
    {
      int d = Math.Max(10, Math.Min(r.Width, r.Height) - 2 * pad);
      return new Rectangle(r.Left + (r.Width - d) / 2, r.Top + (r.Height - d) / 2, d, d);
    }

    static List<Series> Siblings(Chart chart, Series s) => chart.Series.Where(o => o.Active && !o.UseAxis && o.Count > 0).ToList();
    static Rectangle Cell(Chart chart, Series s)
    {
      var sib = Siblings(chart, s); int n = sib.Count, i = sib.IndexOf(s), cr = chart.ChartRect.Width / Math.Max(1, n);
      return new Rectangle(chart.ChartRect.Left + i * cr, chart.ChartRect.Top, cr, chart.ChartRect.Height);
    }

    static void Pie(Graphics3D g, Chart chart, Pie s)
    {
      var cell = Cell(chart, s);
      int pad = s.Marks.Visible ? Math.Min(40, cell.Width / 6) : 4;
      var r = s.Circled ? Square(cell, pad) : Rectangle.Inflate(cell, -pad, -pad);
      double total = s.Mandatory.Where(d => !double.IsNaN(d)).Sum(Math.Abs), angle = -90 + s.RotationAngle;
      if (total <= 0) return;
      g.Pen = s.Pen;
      for (int i = 0; i < s.Count; i++)
      {
        if (s.IsNull(i)) continue;
        double sweep = 360 * Math.Abs(s.Mandatory[i]) / total;
        g.Brush = BrushLike(s.Brush, s.ValueColor(i));
        // Slices are always flat here, even when the chart's Aspect.View3D is on; TeeChart draws a
        // pie with depth in 3D view.
        g.Pie(r, angle, sweep);
        if (s.Marks.Visible)
        {
          double mid = Utils.Deg2Rad(angle + sweep / 2);
          int mx = r.Left + r.Width / 2 + (int)((r.Width / 2 + 12) * Math.Cos(mid)), my = r.Top + r.Height / 2 + (int)((r.Height / 2 + 12) * Math.Sin(mid));
          Mark(g, s, s.ValueMarkText(i), mx, my, Math.Cos(mid) >= 0 ? StringAlignment.Near : StringAlignment.Far);
          g.Pen = s.Pen;
        }
        angle += sweep;
      }
      if (s.DonutPercent > 0)
      {
        var hole = Rectangle.Inflate(r, -r.Width * s.DonutPercent / 200, -r.Height * s.DonutPercent / 200);
        g.Brush = chart.Panel.Brush; g.Ellipse(hole);
      }
    }

    static void Funnel(Graphics3D g, Chart chart, Series s)
    {
      var r = Rectangle.Inflate(Cell(chart, s), -8, -8);
      double max = s.Mandatory.Where(d => !double.IsNaN(d)).Select(Math.Abs).DefaultIfEmpty(0).Max();
      if (max <= 0) return;
      int h = r.Height / s.Count, cx = r.Left + r.Width / 2;
      g.Pen = s.Pen; g.Font = s.Marks.Font; g.TextAlign = StringAlignment.Center;
      for (int i = 0; i < s.Count; i++)
      {
        int w0 = (int)(r.Width * Math.Abs(s.Mandatory[i]) / max / 2), w1 = i + 1 < s.Count ? (int)(r.Width * Math.Abs(s.Mandatory[i + 1]) / max / 2) : w0 / 2;
        int y = r.Top + i * h;
        g.Brush = BrushLike(s.Brush, s.ValueColor(i));
        g.Polygon(new Point(cx - w0, y), new Point(cx + w0, y), new Point(cx + w1, y + h), new Point(cx - w1, y + h));
        g.Font = s.Marks.Font; g.TextOut(cx, y + h / 2 - g.TextHeight("Wg") / 2, s.ValueMarkText(i));
      }
    }

    // X is the angle (degrees, counter-clockwise from the right), Y the distance from the centre.
    static void Polar(Graphics3D g, Chart chart, Series s)
    {
      var r = Square(chart.ChartRect, 16);  // all polar series share one circle
      double max = chart.Series.Where(o => o.Active && o.Kind == SeriesKind.Polar).SelectMany(o => o.YValues.Where(d => !double.IsNaN(d))).DefaultIfEmpty(1).Max();
      if (max <= 0) max = 1;
      int cx = r.Left + r.Width / 2, cy = r.Top + r.Height / 2;
      if (Siblings(chart, s).FirstOrDefault(o => o.Kind == SeriesKind.Polar) == s)
      {
        g.Brush = chart.Walls.Back.Brush; g.Pen = PenOf(Color.Gray);
        g.Ellipse(r);
        g.Pen = PenOf(Color.Silver, 1, DashStyle.Dot); g.Brush = NoBrush;
        for (int k = 1; k < 4; k++) g.Ellipse(Rectangle.Inflate(r, -r.Width * k / 8, -r.Height * k / 8));
        double inc = (s as CustomPolar)?.AngleIncrement ?? 30;
        for (double a = 0; a < 360 && inc > 0; a += inc)
          g.Line(cx, cy, cx + (int)(r.Width / 2 * Math.Cos(Utils.Deg2Rad(a))), cy - (int)(r.Height / 2 * Math.Sin(Utils.Deg2Rad(a))));
      }
      var pts = Enumerable.Range(0, s.Count).Where(i => !s.IsNull(i)).Select(i =>
        new Point(cx + (int)(r.Width / 2 * s.YValues[i] / max * Math.Cos(Utils.Deg2Rad(s.XValues[i]))), cy - (int)(r.Height / 2 * s.YValues[i] / max * Math.Sin(Utils.Deg2Rad(s.XValues[i]))))).ToList();
      if (pts.Count > 1)
      {
        g.Pen = PenOf(s.Color, Math.Max(1, s.Pen.Width));
        if ((s as CustomPolar)?.CloseCircle ?? true) pts.Add(pts[0]);
        g.Polyline(pts.ToArray());
      }
      if (s.Pointer.Visible) foreach (var p in pts) Pointer(g, s, p.X, p.Y, s.Color);
    }

    // Organisation chart: each item under its superior (SuperiorValues), one row per level.
    static void Org(Graphics3D g, Chart chart, Series s)
    {
      var sup = s.ValuesLists.FirstOrDefault(l => l.Name == "Superior");
      if (sup == null) return;
      int Level(int i) { int l = 0; for (int j = (int)sup[i]; j >= 0 && j < s.Count && l < s.Count; j = (int)sup[j]) l++; return l; }
      var levels = Enumerable.Range(0, s.Count).GroupBy(Level).OrderBy(x => x.Key).ToList();
      var cell = Cell(chart, s); var boxes = new Rectangle[s.Count];
      int rowH = cell.Height / Math.Max(1, levels.Count);
      g.Font = s.Marks.Font; int th = g.TextHeight("Wg");
      foreach (var lv in levels)
      {
        var list = lv.ToList(); int colW = cell.Width / list.Count;
        for (int k = 0; k < list.Count; k++)
        {
          int w = Math.Min(colW - 6, g.TextWidth(s.Labels[list[k]]) + 12);
          boxes[list[k]] = new Rectangle(cell.Left + k * colW + (colW - w) / 2, cell.Top + lv.Key * rowH + (rowH - th - 8) / 2, w, th + 8);
        }
      }
      g.Pen = PenOf(Color.Black);
      for (int i = 0; i < s.Count; i++)
      {
        int j = (int)sup[i];
        if (j >= 0 && j < s.Count) g.Line(boxes[i].Left + boxes[i].Width / 2, boxes[i].Top, boxes[j].Left + boxes[j].Width / 2, boxes[j].Bottom);
      }
      for (int i = 0; i < s.Count; i++)
      {
        g.Brush = BrushLike(s.Brush, s.ValueColor(i)); g.Pen = PenOf(Color.Black); g.Rectangle(boxes[i]);
        g.Font = s.Marks.Font; g.TextAlign = StringAlignment.Center; g.TextOut(boxes[i].Left + boxes[i].Width / 2, boxes[i].Top + 4, s.Labels[i]);
      }
    }

    // ---- marks ----
    static void Mark(Graphics3D g, Series s, string text, int x, int y, StringAlignment align)
    {
      if (string.IsNullOrEmpty(text)) return;
      var m = s.Marks;
      g.Font = m.Font;
      int w = g.TextWidth(text) + 6, h = g.TextHeight("Wg") + 2;
      int left = align == StringAlignment.Near ? x : align == StringAlignment.Far ? x - w : x - w / 2;
      var box = new Rectangle(left, y - h / 2, w, h);
      if (!m.Transparent) { g.Brush = m.Brush; g.Pen = m.Pen; g.Rectangle(box); }
      g.Font = m.Font; g.TextAlign = StringAlignment.Center;
      g.TextOut(box.Left + w / 2, box.Top + 1, text);
    }

    static void Marks(Graphics3D g, Series s)
    {
      var m = s.Marks;
      for (int i = 0; i < s.Count; i++)
      {
        if (s.IsNull(i)) continue;
        var p = Pt(s, i);
        bool up = s.Mandatory[i] >= 0;
        if (m.Arrow.Visible && m.ArrowLength > 0) { g.Pen = m.Arrow; g.Line(p.X, p.Y, p.X, p.Y + (up ? -m.ArrowLength : m.ArrowLength)); }
        g.Font = m.Font;
        int h = g.TextHeight("Wg") + 2;
        Mark(g, s, s.ValueMarkText(i), p.X, p.Y + (up ? -m.ArrowLength - h / 2 : m.ArrowLength + h / 2), StringAlignment.Center);
      }
    }

    // ---- tools ----
    static void AxisBreaks(Graphics3D g, Chart chart, AxisBreaksTool t)
    {
      var a = t.Axis; if (a == null) return;
      var cr = chart.ChartRect; int gap = Math.Max(2, t.GapSize);
      foreach (var b in t.Breaks.Where(b => b.Enabled && b.EndValue > b.StartValue && b.StartValue > a.Minimum && b.StartValue < a.Maximum))
      {
        int p = a.CalcPosValue(b.StartValue);
        var r = a.Horizontal ? new Rectangle(p - gap / 2, cr.Top, gap, cr.Height) : new Rectangle(cr.Left, p - gap / 2, cr.Width, gap);
        g.Pen = NoPen; g.Brush = t.Brush; g.Rectangle(r);
        if (b.Style == AxisBreakStyle.None) continue;
        g.Pen = t.Pen;
        if (a.Horizontal) { g.Line(r.Left, r.Top, r.Left, r.Bottom); g.Line(r.Right, r.Top, r.Right, r.Bottom); }
        else { g.Line(r.Left, r.Top, r.Right, r.Top); g.Line(r.Left, r.Bottom, r.Right, r.Bottom); }
      }
    }

    static void DataTable(Graphics3D g, Chart chart, DataTableTool t, List<Series> list, int rowH)
    {
      var cr = chart.ChartRect; var axis = chart.Axes.Bottom;
      var first = list[0]; int y = cr.Bottom + AxisThickness(g, axis, cr.Width) + 2;
      g.Font = t.Font;
      int labelW = list.Max(s => g.TextWidth(s.TitleOrName)) + (t.ShowLegendSymbols ? Sym + 6 : 4);
      var rect = Rectangle.FromLTRB(cr.Left - labelW, y, cr.Right, y + rowH * (list.Count + 1));
      g.Pen = t.RowPen;
      for (int k = 0; k <= list.Count + 1; k++) g.Line(rect.Left, y + k * rowH, rect.Right, y + k * rowH);
      g.Pen = t.ColumnPen; g.Line(rect.Left, rect.Top, rect.Left, rect.Bottom); g.Line(cr.Left, rect.Top, cr.Left, rect.Bottom); g.Line(rect.Right, rect.Top, rect.Right, rect.Bottom);
      g.TextAlign = StringAlignment.Center;
      for (int i = 0; i < first.Count; i++)
      {
        int x = first.CalcXPos(i);
        if (x < cr.Left || x > cr.Right) continue;
        g.Font = t.Font; g.TextOut(x, y + 1, i < first.Labels.Count && first.Labels[i] != "" ? first.Labels[i] : first.FormatValue(first.NotMandatory[i]));
        for (int k = 0; k < list.Count; k++) if (i < list[k].Count) g.TextOut(x, y + (k + 1) * rowH + 1, list[k].FormatValue(list[k].Mandatory[i]));
      }
      g.TextAlign = StringAlignment.Near;
      for (int k = 0; k < list.Count; k++)
      {
        int x = rect.Left + 2, ty = y + (k + 1) * rowH;
        if (t.ShowLegendSymbols) { g.Pen = PenOf(Color.Black); g.Brush = BrushOf(list[k].Color); g.Rectangle(new Rectangle(x, ty + 2, Sym, rowH - 4)); x += Sym + 4; }
        g.Font = t.Font; g.TextOut(x, ty + 1, list[k].TitleOrName);
      }
    }

    static void Tools(Graphics3D g, Chart chart, Rectangle bounds)
    {
      var cr = chart.ChartRect;
      foreach (var tool in chart.Tools.Active)
        switch (tool)
        {
          case Annotation an when an.Text != "":
            var sh = an.Shape; g.Font = sh.Font;
            int lh = g.TextHeight("Wg"), w = sh.Lines.Max(l => g.TextWidth(l)) + 10, h = lh * sh.Lines.Length + 6;
            if (!an.AutoSize && sh.ShapeBounds.Width > 0) { w = sh.ShapeBounds.Width; h = sh.ShapeBounds.Height; }
            int x, y;
            if (!double.IsNaN(an.Left) && !double.IsNaN(an.Top))
            {
              bool pct = an.PositionUnits == PositionUnits.Percent;
              x = bounds.Left + (int)(pct ? bounds.Width * an.Left / 100 : an.Left); y = bounds.Top + (int)(pct ? bounds.Height * an.Top / 100 : an.Top);
            }
            else
            {
              bool rightSide = an.Position == AnnotationPositions.RightTop || an.Position == AnnotationPositions.RightBottom;
              bool bottomSide = an.Position == AnnotationPositions.LeftBottom || an.Position == AnnotationPositions.RightBottom;
              x = rightSide ? bounds.Right - w - 10 : bounds.Left + 10; y = bottomSide ? bounds.Bottom - h - 10 : bounds.Top + 10;
            }
            var box = new Rectangle(x, y, w, h);
            var co = an.Callout;
            if (co.Visible && (co.XPosition != 0 || co.YPosition != 0))
            { g.Pen = co.Arrow; g.Brush = co.Brush; ArrowLine(g, new Point(box.Left + w / 2, box.Top + h / 2), new Point(co.XPosition, co.YPosition), co.ArrowHead == ArrowHeadStyles.None ? 0 : co.ArrowHeadSize); }
            Frame(g, sh, box);
            g.Font = sh.Font; g.TextAlign = an.TextAlign;
            int tx = an.TextAlign == StringAlignment.Near ? x + 5 : an.TextAlign == StringAlignment.Far ? box.Right - 5 : x + w / 2;
            for (int i = 0; i < sh.Lines.Length; i++) g.TextOut(tx, y + 3 + i * lh, sh.Lines[i]);
            break;
          case CursorTool ct:
            var ha = ct.Series?.GetHorizAxis ?? chart.Axes.Bottom; var va = ct.Series?.GetVertAxis ?? chart.Axes.Left;
            int cx = ha.CalcPosValue(ct.XValue), cy = va.CalcPosValue(ct.YValue);
            g.Pen = ct.Pen;
            if (ct.Style == CursorToolStyles.Scope)
            {
              int sz = Math.Max(2, ct.ScopeSize); g.Brush = NoBrush;
              if (ct.ScopeStyle != ScopeCursorStyle.Crosshair) g.Rectangle(new Rectangle(cx - sz, cy - sz, 2 * sz, 2 * sz));
              if (ct.ScopeStyle != ScopeCursorStyle.Box) { g.Line(cx - 2 * sz, cy, cx + 2 * sz, cy); g.Line(cx, cy - 2 * sz, cx, cy + 2 * sz); }
              break;
            }
            if (ct.Style != CursorToolStyles.Horizontal && cx >= cr.Left && cx <= cr.Right)
            { int hs = ct.VertSize > 0 ? ct.VertSize : cr.Height; g.Line(cx, cr.Top + (cr.Height - hs) / 2, cx, cr.Top + (cr.Height + hs) / 2); }
            if (ct.Style != CursorToolStyles.Vertical && cy >= cr.Top && cy <= cr.Bottom)
            { int ws = ct.HorizSize > 0 ? ct.HorizSize : cr.Width; g.Line(cr.Left + (cr.Width - ws) / 2, cy, cr.Left + (cr.Width + ws) / 2, cy); }
            break;
          case Selector sel when sel.DrawHandles && sel.Selection != null:
            var sb = sel.Selection is Shape sp ? sp.ShapeBounds : sel.Selection is Axis ax ? ax.AxisRect
              : sel.Selection is Series ss && ss.Chart == chart && ss.Count > 0 && ss.UseAxis ? Bounds(Enumerable.Range(0, ss.Count).Where(i => !ss.IsNull(i)).Select(i => Pt(ss, i))) : cr;
            if (sb.IsEmpty) break;
            g.Pen = sel.Pen; g.Brush = sel.Brush; int hz = Math.Max(2, sel.HandleSize);
            foreach (var p in new[] { sb.Location, new Point(sb.Right, sb.Top), new Point(sb.Left, sb.Bottom), new Point(sb.Right, sb.Bottom),
              new Point(sb.Left + sb.Width / 2, sb.Top), new Point(sb.Left + sb.Width / 2, sb.Bottom), new Point(sb.Left, sb.Top + sb.Height / 2), new Point(sb.Right, sb.Top + sb.Height / 2) })
              g.Rectangle(new Rectangle(p.X - hz, p.Y - hz, 2 * hz, 2 * hz));
            break;
          case ExtraLegend el:
            var lg = el.Legend; var its = lg.GetItems();
            if (!lg.Visible || its.Count == 0) break;
            var lr = LayoutLegend(g, lg, its, Rectangle.Inflate(cr, -10, -10));
            if (!lg.CustomPosition) lr = new Rectangle(cr.Right - lr.Width - 10, cr.Top + 10, lr.Width, lr.Height);
            DrawLegend(g, lg, its, lr);
            break;
          case SubChartTool sub:
            foreach (var tc in sub.Charts) Paint(tc.Chart, g, new Rectangle(bounds.Left + tc.Left, bounds.Top + tc.Top, tc.Width, tc.Height));
            break;
          case Magnify mg when mg.Location.X >= 0 && mg.Width > 0 && mg.Height > 0 && !magnifying:
            // The chart painted again, enlarged by Factor around Location, shown inside the lens.
            var lens = new Rectangle(mg.Location.X - mg.Width / 2, mg.Location.Y - mg.Height / 2, mg.Width, mg.Height);
            using (var bmp = new Bitmap(mg.Width, mg.Height))
            {
              using (var bg = Graphics.FromImage(bmp))
              {
                bg.TranslateTransform(mg.Width / 2f, mg.Height / 2f); bg.ScaleTransform((float)mg.Factor, (float)mg.Factor);
                bg.TranslateTransform(-mg.Location.X, -mg.Location.Y);
                magnifying = true;
                try { Paint(chart, new Graphics3DGdiPlus(chart, bg), bounds); } finally { magnifying = false; }
                // Clears the corners outside the round lens, so no clip is needed when it is drawn.
                bg.ResetTransform(); bg.CompositingMode = CompositingMode.SourceCopy;
                using (var corners = new GraphicsPath())
                using (var clear = new SolidBrush(Color.Transparent))
                {
                  corners.AddRectangle(new Rectangle(0, 0, mg.Width, mg.Height)); corners.AddEllipse(0, 0, mg.Width, mg.Height);
                  bg.FillPath(clear, corners);
                }
              }
              g.Draw(lens, new Rectangle(0, 0, mg.Width, mg.Height), bmp, true);
            }
            g.Pen = mg.Pen; g.Brush = NoBrush; g.Ellipse(lens);
            break;
        }
    }

    static Rectangle Bounds(IEnumerable<Point> pts)
    {
      var l = pts.ToList(); if (l.Count == 0) return Rectangle.Empty;
      return Rectangle.FromLTRB(l.Min(p => p.X), l.Min(p => p.Y), l.Max(p => p.X), l.Max(p => p.Y));
    }

    static void Wall(Graphics3D g, Walls.Wall w, params Point[] p)
    {
      if (w.Transparent) return;
      g.Brush = w.Brush; g.Pen = w.Pen; g.Polygon(p);
    }
  }
}
