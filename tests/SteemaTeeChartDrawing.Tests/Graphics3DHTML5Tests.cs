// Tests of part 002: the HTML5 canvas page that Graphics3DHTML5 writes, alone and with the chart painter.
using System.Drawing;
using System.Drawing.Drawing2D;
using System.IO;
using System.Text;
using NUnit.Framework;
using Steema.TeeChart;
using Steema.TeeChart.Drawing;
using Steema.TeeChart.Styles;

namespace SteemaTeeChartDrawing.Tests
{
  [TestFixture]
  public class Graphics3DHTML5Tests
  {
    static Chart NewChart()
    {
      var c = new Chart { Width = 400, Height = 300 };
      c.Aspect.View3D = false;
      c.Legend.Visible = false;
      c.Header.Visible = false;
      return c;
    }

    static string Paint(Chart c)
    {
      var sb = new StringBuilder();
      var g = new Graphics3DHTML5(sb, c);
      ChartPainter.Paint(c, g, new Rectangle(0, 0, c.Width, c.Height));
      g.ShowImage(null);
      return sb.ToString();
    }

    static string Rgb(Color c) => $"rgb({c.R}, {c.G}, {c.B})";

    [Test]
    public void StreamPageIsUtf16WithCanvasOfChartSizeAndRectangleCalls()
    {
      var chart = new Chart { Width = 320, Height = 200 };
      var ms = new MemoryStream();
      var g = new Graphics3DHTML5(ms, chart)
      {
        Brush = new ChartBrush(Color.Red),
        Pen = new ChartPen(Color.Blue) { Width = 2 }
      };
      g.Rectangle(new Rectangle(10, 20, 30, 40));
      g.ShowImage(null);

      string page = Encoding.Unicode.GetString(ms.ToArray()).TrimStart('\uFEFF');
      StringAssert.StartsWith("<html>", page);
      StringAssert.Contains("ctx.fillStyle = \"rgb(255, 0, 0)\";\n ctx.fillRect(10, 20, 30, 40);", page);
      StringAssert.Contains("ctx.strokeStyle = \"rgb(0, 0, 255)\";\n ctx.lineWidth = 2;\n ctx.strokeRect(10, 20, 30, 40);", page);
      StringAssert.Contains("<canvas id=\"canvas\" width=\"320\" height=\"200\">", page);
      Assert.That(page.IndexOf("fillRect"), Is.LessThan(page.IndexOf("</script>")));
      StringAssert.EndsWith("</html>\n", page);
    }

    [Test]
    public void LineToStrokesFromCurrentPositionAndDashesByPenStyle()
    {
      var sb = new StringBuilder();
      var g = new Graphics3DHTML5(sb, new Chart()) { Pen = new ChartPen(Color.Green) };
      g.MoveTo(5, 6);
      g.LineTo(50, 60);
      g.Pen.Style = DashStyle.Dash;
      g.LineTo(70, 80);

      string s = sb.ToString();
      StringAssert.Contains(" ctx.moveTo(5,6);\n ctx.lineTo(50,60);\n ctx.strokeStyle = \"rgb(0, 128, 0)\";", s);
      StringAssert.Contains(" ctx.moveTo(50,60);\n ctx.dashedLineTo(50,60, 70,80, [4,1]);", s);
    }

    [Test]
    public void EllipseTallerThanWideStaysInItsBoundsAndAlphaIsItsOpacity()
    {
      var sb = new StringBuilder();
      var g = new Graphics3DHTML5(sb, new Chart())
      {
        Brush = new ChartBrush(Color.FromArgb(51, 255, 0, 0)),
        Pen = new ChartPen(Color.Transparent)
      };
      g.Ellipse(10, 20, 30, 60);

      string s = sb.ToString();
      StringAssert.Contains(" ctx.fillStyle = \"rgba(255, 0, 0, 0.2)\";", s);
      StringAssert.Contains(" ctx.translate(20,40);\n ctx.scale(1,2);\n ctx.beginPath();\n ctx.arc(0,0,10,0,Math.PI*2,true);", s);
      StringAssert.Contains(" ctx.strokeStyle = \"rgba(255, 255, 255, 0)\";", s);
    }

    [Test]
    public void PainterRotatesTheLeftAxisTitleAboutItsPosition()
    {
      var chart = NewChart();
      chart.Axes.Left.Title.Text = "Werte";
      new Line(chart).Add(0, 1);
      string page = Paint(chart);

      StringAssert.Contains(" ctx.rotate(-1.571);\n ctx.fillText(\"Werte\",0,2);\n ctx.restore();", page);
    }

    [Test]
    public void PainterDrawsLineSeriesAcrossTheBackWallInItsColour()
    {
      var chart = NewChart();
      var line = new Line(chart) { Color = Color.FromArgb(10, 20, 30) };
      line.Add(0, 0); line.Add(1, 10); line.Add(2, 5);
      string page = Paint(chart);

      var r = chart.ChartRect;  // laid out by the painter; the axes span it exactly (no rounding here)
      StringAssert.Contains($"ctx.fillStyle = \"rgb(255, 255, 255)\";\n ctx.fillRect({r.Left}, {r.Top}, {r.Width}, {r.Height});", page);
      int midX = (int)System.Math.Round(r.Left + r.Width / 2.0), midY = (int)System.Math.Round(r.Top + r.Height / 2.0);
      StringAssert.Contains($" ctx.moveTo({r.Left},{r.Bottom});\n ctx.lineTo({midX},{r.Top});\n ctx.strokeStyle = \"{Rgb(line.Color)}\";", page);
      StringAssert.Contains($" ctx.moveTo({midX},{r.Top});\n ctx.lineTo({r.Right},{midY});\n ctx.strokeStyle = \"{Rgb(line.Color)}\";", page);
    }

    [Test]
    public void PainterFillsOneRectPerBarFromZeroInTheBarColour()
    {
      var chart = NewChart();
      var bar = new Bar(chart) { Color = Color.FromArgb(200, 100, 50) };
      bar.Add(0, 5); bar.Add(1, 10);
      string page = Paint(chart);

      var r = chart.ChartRect;
      string fill = $"ctx.fillStyle = \"{Rgb(bar.Color)}\";\n ctx.fillRect(";
      var rects = new System.Collections.Generic.List<int[]>();
      for (int at = page.IndexOf(fill); at >= 0; at = page.IndexOf(fill, at + 1))
      {
        int from = at + fill.Length;
        string args = page.Substring(from, page.IndexOf(')', from) - from);
        rects.Add(System.Array.ConvertAll(args.Split(','), a => int.Parse(a.Trim())));
      }
      Assert.That(rects.Count, Is.EqualTo(2));
      foreach (var b in rects) Assert.That(b[1] + b[3], Is.EqualTo(r.Bottom), "bars stand on the zero line");
      Assert.That(rects[1][1], Is.EqualTo(r.Top), "the largest bar reaches the top");
      Assert.That(rects[0][1], Is.EqualTo((int)System.Math.Round(r.Top + r.Height / 2.0)));
      Assert.That(rects[0][0], Is.LessThan(rects[1][0]));
    }
  }
}
