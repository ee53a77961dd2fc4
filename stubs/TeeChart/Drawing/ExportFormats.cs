// Stand-in for Steema TeeChart (Steema.TeeChart.Export image formats): each format paints the chart
// through ChartPainter, on a bitmap (GDI+) or on a Graphics3DMarkup vector canvas, and saves it.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Forms;
using Steema.TeeChart.Drawing;

namespace Steema.TeeChart.Export
{
  public abstract class ImageExportFormat
  {
    int width, height;
    protected ImageExportFormat(Chart c) { Chart = c; }

    public Chart Chart { get; }
    // Zero means the chart's own size (400 x 300 when the chart has none yet).
    public int Width { get => width > 0 ? width : Chart.Width > 0 ? Chart.Width : 400; set => width = value; }
    public int Height { get => height > 0 ? height : Chart.Height > 0 ? Chart.Height : 300; set => height = value; }
    protected Rectangle Bounds => new Rectangle(0, 0, Width, Height);

    public abstract void Save(Stream stream);
    public void Save(string fileName)
    {
      using (var f = File.Create(fileName)) Save(f);
    }
  }

  public class BitmapFormat : ImageExportFormat
  {
    public BitmapFormat(Chart c) : base(c) { }
    protected virtual ImageFormat Format => ImageFormat.Bmp;

    // A new picture of the chart at Width x Height; the caller disposes it.
    public Bitmap Bitmap
    {
      get
      {
        var bmp = new Bitmap(Width, Height);
        using (var g = Graphics.FromImage(bmp))
        using (var g3 = new Graphics3DGdiPlus(Chart, g))
          ChartPainter.Paint(Chart, g3, Bounds);
        return bmp;
      }
    }

    public override void Save(Stream stream)
    {
      using (var bmp = Bitmap) bmp.Save(stream, Format);
    }

    // Not disposed: Mono's clipboard keeps this very object (a disposed one made GetImage throw).
    public void CopyToClipboard() => Clipboard.SetImage(Bitmap);
  }

  public class PNGFormat : BitmapFormat { public PNGFormat(Chart c) : base(c) { } protected override ImageFormat Format => ImageFormat.Png; }
  public class JPEGFormat : BitmapFormat { public JPEGFormat(Chart c) : base(c) { } protected override ImageFormat Format => ImageFormat.Jpeg; }
  public class GIFFormat : BitmapFormat { public GIFFormat(Chart c) : base(c) { } protected override ImageFormat Format => ImageFormat.Gif; }
  public class TIFFFormat : BitmapFormat { public TIFFFormat(Chart c) : base(c) { } protected override ImageFormat Format => ImageFormat.Tiff; }

  // An enhanced metafile recorded through GDI+; where GDI+ cannot record one (libgdiplus under Mono
  // writes nothing), the picture is written as PNG instead.
  public class EMFFormat : ImageExportFormat
  {
    public EMFFormat(Chart c) : base(c) { }

    public override void Save(Stream stream)
    {
      var ms = new MemoryStream();
      try
      {
        using (var refBmp = new Bitmap(1, 1))
        using (var refG = Graphics.FromImage(refBmp))
        {
          IntPtr hdc = refG.GetHdc();
          Metafile mf;
          try { mf = new Metafile(ms, hdc, Bounds, MetafileFrameUnit.Pixel, EmfType.EmfPlusDual); }
          finally { refG.ReleaseHdc(hdc); }
          using (mf)
          using (var g = Graphics.FromImage(mf))
          using (var g3 = new Graphics3DGdiPlus(Chart, g))
            ChartPainter.Paint(Chart, g3, Bounds);
        }
      }
      catch (Exception) { ms.SetLength(0); }
      if (ms.Length > 0) ms.WriteTo(stream);
      else new PNGFormat(Chart) { Width = Width, Height = Height }.Save(stream);
    }
  }

  // The vector formats: the chart drawn through a Graphics3DMarkup canvas of one dialect.
  public abstract class VectorFormat : ImageExportFormat
  {
    protected VectorFormat(Chart c) : base(c) { }
    protected abstract CanvasType Kind { get; }

    public override void Save(Stream stream)
    {
      var g = new Graphics3DMarkup(stream, Chart, Kind, Width, Height);
      ChartPainter.Paint(Chart, g, Bounds);
      g.ShowImage(null);
    }
  }

  public class SVGFormat : VectorFormat { public SVGFormat(Chart c) : base(c) { } protected override CanvasType Kind => CanvasType.SVG; }
  public class VMLFormat : VectorFormat { public VMLFormat(Chart c) : base(c) { } protected override CanvasType Kind => CanvasType.VML; }
  public class XAMLFormat : VectorFormat { public XAMLFormat(Chart c) : base(c) { } protected override CanvasType Kind => CanvasType.XAML; }
  public class FlexFormat : VectorFormat { public FlexFormat(Chart c) : base(c) { } protected override CanvasType Kind => CanvasType.Flex; }
  // Encapsulated PostScript with vector commands (saved as .eps or .ps).
  public class PostScriptFormat : VectorFormat { public PostScriptFormat(Chart c) : base(c) { } protected override CanvasType Kind => CanvasType.PostScript; }

  // A one-page PDF (PDFsharp) with the chart picture, scaled to fit inside 1 cm margins.
  public class PDFFormat : ImageExportFormat
  {
    public PDFFormat(Chart c) : base(c) { }
    public bool Landscape { get; set; } = true;

    public override void Save(Stream stream)
    {
      var png = new MemoryStream();
      new PNGFormat(Chart) { Width = Width, Height = Height }.Save(png);
      png.Position = 0;
      using (var doc = new PdfSharp.Pdf.PdfDocument())
      {
        var page = doc.AddPage();
        page.Size = PdfSharp.PageSize.A4;
        page.Orientation = Landscape ? PdfSharp.PageOrientation.Landscape : PdfSharp.PageOrientation.Portrait;
        using (var xg = PdfSharp.Drawing.XGraphics.FromPdfPage(page))
        using (var img = PdfSharp.Drawing.XImage.FromStream(png))
        {
          double margin = 28.35, aw = page.Width.Point - 2 * margin, ah = page.Height.Point - 2 * margin;
          double scale = Math.Min(aw / Width, ah / Height);
          xg.DrawImage(img, margin, margin, Width * scale, Height * scale);
        }
        doc.Save(stream, false);
      }
    }
  }
}
