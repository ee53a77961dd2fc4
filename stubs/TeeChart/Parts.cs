// Stand-in for Steema TeeChart (.NET): chart parts with a frame (Shape, TextShape, Bevel, Shadow),
// titles, legend, panel, walls, aspect and zoom. The drawing layer (Drawing/) reads them.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using Steema.TeeChart.Styles;

namespace Steema.TeeChart.Drawing
{
    public enum BevelStyles { None, Lowered, Raised }
    public enum ImageMode { Normal, Stretch, Tile, Center }
    public enum TextFormat { Normal, Html }

    // Base of every chart object that can be found by the chart it belongs to.
    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class TeeBase
    {
        [Browsable(false)] public Chart Chart { get; internal set; }
        public TeeBase() { }
        public TeeBase(Chart c) { Chart = c; }
        protected void Changed() => Chart?.Invalidate();
    }

    public class Bevel : TeeBase
    {
        public Color ColorOne { get; set; } = Color.White;
        public Color ColorTwo { get; set; } = Color.Gray;
        public BevelStyles Inner { get; set; }
        public BevelStyles Outer { get; set; }
        public int Width { get; set; } = 1;
        // ARGB hex text ("FFFFFFFF") as written by the designer.
        [Browsable(false)] public string StringColorOne { get => Hex(ColorOne); set => ColorOne = FromHex(value); }
        [Browsable(false)] public string StringColorTwo { get => Hex(ColorTwo); set => ColorTwo = FromHex(value); }
        static string Hex(Color c) => c.ToArgb().ToString("X8");
        static Color FromHex(string s) => Color.FromArgb(int.Parse(s, NumberStyles.HexNumber));
    }

    public class Shadow : TeeBase
    {
        public bool Visible { get; set; }
        public Color Color { get; set; } = Color.DarkGray;
        public int Width { get; set; } = 3;
        public int Height { get; set; } = 3;
    }

    // A framed, filled rectangle part. The painter writes ShapeBounds when it lays the part out.
    public class Shape : TeeBase
    {
        bool visible = true, transparent;
        public Shape() : this(null) { }
        public Shape(Chart c) : base(c)
        {
            Bevel = new Bevel { Chart = c }; Shadow = new Shadow { Chart = c };
            Brush = new ChartBrush { Color = Color.White }; Pen = new ChartPen { Color = Color.Black };
        }
        public Bevel Bevel { get; }
        public Shadow Shadow { get; }
        public ChartBrush Brush { get; set; }
        public ChartPen Pen { get; set; }
        [Browsable(false)] public Gradient Gradient => Brush.Gradient;
        public Color Color { get => Brush.Color; set { Brush.Color = value; Changed(); } }
        public bool Visible { get => visible; set { visible = value; Changed(); } }
        public bool Transparent { get => transparent; set { transparent = value; Changed(); } }
        public Rectangle ShapeBounds { get; set; }
        public int Left { get => ShapeBounds.Left; set => ShapeBounds = new Rectangle(value, ShapeBounds.Top, ShapeBounds.Width, ShapeBounds.Height); }
        public int Top { get => ShapeBounds.Top; set => ShapeBounds = new Rectangle(ShapeBounds.Left, value, ShapeBounds.Width, ShapeBounds.Height); }
        public int Right { get => ShapeBounds.Right; set => ShapeBounds = Rectangle.FromLTRB(ShapeBounds.Left, ShapeBounds.Top, value, ShapeBounds.Bottom); }
        public int Bottom { get => ShapeBounds.Bottom; set => ShapeBounds = Rectangle.FromLTRB(ShapeBounds.Left, ShapeBounds.Top, ShapeBounds.Right, value); }
        [Browsable(false)] public int Width { get => ShapeBounds.Width; set => Right = Left + value; }
        [Browsable(false)] public int Height { get => ShapeBounds.Height; set => Bottom = Top + value; }
    }

    // A shape that shows text lines in a font.
    public class TextShape : Shape
    {
        string[] lines = new string[0];
        public TextShape() : this(null) { }
        public TextShape(Chart c) : base(c) { Font = new ChartFont(); }
        public ChartFont Font { get; set; }
        public string[] Lines { get => lines; set { lines = value ?? new string[0]; Changed(); } }
        public string Text { get => string.Join("\n", lines); set => Lines = string.IsNullOrEmpty(value) ? new string[0] : value.Replace("\r\n", "\n").Split('\n'); }
        public StringAlignment TextAlign { get; set; } = StringAlignment.Center;
        public TextFormat TextFormat { get; set; }
        public int Angle { get; set; }
    }
}

namespace Steema.TeeChart
{
    using Steema.TeeChart.Drawing;

    public enum LegendAlignments { Left, Right, Top, Bottom }
    public enum LegendStyles { Auto, Series, Values, LastValues, Palette }
    public enum PositionUnits { Pixels, Percent }

    // Header, SubHeader, Footer and SubFooter.
    public class Header : TextShape
    {
        public Header(Chart c, bool top) : base(c) { IsTop = top; Transparent = true; }
        [Browsable(false)] public bool IsTop { get; }
        public bool AdjustFrame { get; set; } = true;
        public string Caption { get => Text; set => Text = value; }
    }

    public class LegendTitle : TextShape { public LegendTitle(Chart c) : base(c) { Visible = false; Transparent = true; } }

    // One row of a legend as the painter shows it.
    public class LegendItem
    {
        public string Text; public Color Color; public Series Series; public int ValueIndex;
        public override string ToString() => Text;
    }

    public class Legend : TextShape
    {
        LegendAlignments alignment = LegendAlignments.Right; LegendStyles style;
        public Legend(Chart c) : base(c) { Title = new LegendTitle(c); Shadow.Visible = true; }
        public LegendAlignments Alignment { get => alignment; set { alignment = value; Changed(); } }
        public LegendStyles LegendStyle { get => style; set { style = value; Changed(); } }
        public LegendTitle Title { get; }
        public bool CustomPosition { get; set; }
        public bool ResizeChart { get; set; } = true;
        public bool CheckBoxes { get; set; }
        public bool Inverted { get; set; }
        // The series whose values are listed (Values/Palette/LastValues styles); null = first visible one.
        [Browsable(false)] public Series Series { get; set; }

        // The rows to show, worked out from LegendStyle and the chart's series.
        public List<LegendItem> GetItems()
        {
            var items = new List<LegendItem>();
            if (Chart == null) return items;
            var shown = Chart.Series.Where(s => s.ShowInLegend).ToList();
            var st = style;
            if (st == LegendStyles.Auto) st = shown.Count > 1 && Series == null ? LegendStyles.Series : LegendStyles.Values;
            if (st == LegendStyles.Series)
                foreach (var s in shown) items.Add(new LegendItem { Text = s.TitleOrName, Color = s.Color, Series = s, ValueIndex = -1 });
            else if (st == LegendStyles.LastValues)
                foreach (var s in Series != null ? new List<Series> { Series } : shown)
                    items.Add(new LegendItem { Text = ((s.Count > 0 ? s.FormatValue(s.Mandatory[s.Count - 1]) : "") + " " + s.TitleOrName).Trim(), Color = s.Color, Series = s, ValueIndex = s.Count - 1 });
            else
            {
                var s = Series ?? shown.FirstOrDefault(x => x.Active);
                if (s != null)
                    for (int i = 0; i < s.Count; i++)
                    {
                        string lab = s.LabelText(i), val = s.FormatValue(s.Mandatory[i]);
                        items.Add(new LegendItem { Text = st == LegendStyles.Palette || lab == "" ? val : val + " " + lab, Color = s.ValueColor(i), Series = s, ValueIndex = i });
                    }
            }
            if (Inverted) items.Reverse();
            return items;
        }
    }

    public class ChartPanel : Shape
    {
        public ChartPanel(Chart c) : base(c) { Bevel.Outer = BevelStyles.Raised; Brush.Color = Color.FromArgb(240, 240, 240); }
        public double MarginLeft { get; set; } = 3;
        public double MarginTop { get; set; } = 4;
        public double MarginRight { get; set; } = 3;
        public double MarginBottom { get; set; } = 4;
        public PanelMarginUnits MarginUnits { get; set; }
        public Image Image { get; set; }
        public ImageMode ImageMode { get; set; }
    }
    public enum PanelMarginUnits { Percent, Pixels }

    /// <summary>
    /// In this stub only View3D calls Changed, so setting Chart3DPercent, Orthogonal, Elevation,
    /// Rotation or SmoothingMode does not repaint the chart until something else invalidates it,
    /// unlike TeeChart, whose aspect setters invalidate the chart when a value changes.
    /// </summary>
    public class Aspect : TeeBase
    {
        bool view3D = true;
        public Aspect(Chart c) : base(c) { }
        public bool View3D { get => view3D; set { view3D = value; Changed(); } }
        public int Chart3DPercent { get; set; } = 15;
        public bool Orthogonal { get; set; } = true;
        public int Elevation { get; set; } = 345;
        public int Rotation { get; set; } = 345;
        public System.Drawing.Drawing2D.SmoothingMode SmoothingMode { get; set; } = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
    }

    public enum ZoomDirections { Horizontal, Vertical, Both }

    // Mouse zoom: drag a rectangle right-down to zoom in, left-up to undo.
    public class Zoom : TeeBase
    {
        public Zoom(Chart c) : base(c) { Pen = new ChartPen { Color = Color.Black }; }
        public bool Allow { get; set; } = true;
        public ZoomDirections Direction { get; set; } = ZoomDirections.Both;
        public int MinPixels { get; set; } = 16;
        public ChartPen Pen { get; }
        [Browsable(false)] public bool Zoomed { get; private set; }
        // The rectangle being dragged (painter shows it), empty when none.
        [Browsable(false)] public Rectangle DragRect { get; internal set; }

        public void ZoomRect(Rectangle r)
        {
            foreach (var a in Chart.Axes.All)
            {
                if (a.IsDepthAxis || a.Horizontal && Direction == ZoomDirections.Vertical || !a.Horizontal && Direction == ZoomDirections.Horizontal) continue;
                double v1 = a.CalcPosPoint(a.Horizontal ? r.Left : r.Top), v2 = a.CalcPosPoint(a.Horizontal ? r.Right : r.Bottom);
                a.SetMinMax(Math.Min(v1, v2), Math.Max(v1, v2));
            }
            Zoomed = true; Changed();
        }
        public void Undo()
        {
            foreach (var a in Chart.Axes.All) a.Automatic = true;
            Zoomed = false; Changed();
        }
    }
}

namespace Steema.TeeChart.Walls
{
    using Steema.TeeChart.Drawing;

    public class Wall : Shape
    {
        public Wall(Chart c) : base(c) { }
        public int Size { get; set; }
        public ImageMode ImageMode { get; set; } = ImageMode.Stretch;
        public bool AutoHide { get; set; }
    }
    public class BackWall : Wall { public BackWall(Chart c) : base(c) { Brush.Color = Color.White; } }
    public class LeftWall : Wall { public LeftWall(Chart c) : base(c) { Brush.Color = Color.FromArgb(255, 255, 128); } }
    public class BottomWall : Wall { public BottomWall(Chart c) : base(c) { Brush.Color = Color.White; } }
    public class RightWall : Wall { public RightWall(Chart c) : base(c) { Brush.Color = Color.Silver; Visible = false; } }

    public class ChartWalls : TeeBase
    {
        bool visible = true;
        public ChartWalls(Chart c) : base(c) { Back = new BackWall(c); Left = new LeftWall(c); Bottom = new BottomWall(c); Right = new RightWall(c); }
        public BackWall Back { get; }
        public LeftWall Left { get; }
        public BottomWall Bottom { get; }
        public RightWall Right { get; }
        public bool Visible { get => visible; set { visible = value; Changed(); } }
        public bool View3D { get; set; } = true;
    }
}
