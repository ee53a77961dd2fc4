// Example for part 002: builds a chart with a line and a bar series and writes it as an HTML5
// canvas page through Graphics3DHTML5 and the chart painter.
// Usage: mono Graphics3DHTML5Example.exe [output.html]   (default: chart.html)
using System;
using System.Drawing;
using System.IO;
using Steema.TeeChart;
using Steema.TeeChart.Drawing;
using Steema.TeeChart.Styles;

static class Program
{
  static int Main(string[] args)
  {
    string path = args.Length > 0 ? args[0] : "chart.html";
    var chart = new Chart { Width = 640, Height = 400 };
    chart.Header.Text = "Umsatz und Kosten 2024";
    chart.Aspect.View3D = false;

    var sales = new Bar(chart) { Title = "Umsatz", Color = Color.SteelBlue };
    var costs = new Line(chart) { Title = "Kosten", Color = Color.OrangeRed };
    string[] months = { "Jan", "Feb", "Mar", "Apr", "Mai", "Jun" };
    double[] s = { 120, 135, 128, 150, 171, 160 }, c = { 90, 98, 105, 101, 117, 125 };
    for (int i = 0; i < months.Length; i++) { sales.Add(i, s[i], months[i]); costs.Add(i, c[i], months[i]); }
    costs.Pointer.Visible = true;
    chart.Axes.Left.Title.Text = "Tsd. EUR";

    using (var file = File.Create(path))
    {
      var g = new Graphics3DHTML5(file, chart);
      ChartPainter.Paint(chart, g, new Rectangle(0, 0, chart.Width, chart.Height));
      g.ShowImage(null);  // closes the page and flushes the writer
    }
    Console.WriteLine("written " + Path.GetFullPath(path));
    return 0;
  }
}
