/*
 * Converts chart drawing calls into an HTML page whose script replays them on a 2D canvas. The
 * constructor writes the page head, a dashed-line helper and the opening of a draw() function.
 * Each shape, line or text call then appends canvas statements inside that function. ShowImage
 * closes the function and the page, and adds a canvas element sized to the chart whose onload runs
 * draw(). Clipping, image, pixel, region and Bezier calls emit nothing.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.IO;
using System.Text;
using System.Drawing.Design;
using System.Drawing.Text;
using System.Globalization;

namespace Steema.TeeChart.Drawing
{
  /// <summary>
  /// Graphics3D helper class to draw in HTML5 format (client side Canvas).
  /// </summary>
	public class Graphics3DHTML5 : Graphics3DVec
	{
    /// <summary>
    /// Numbers gradient variables so each one gets its own script name. It is incremented before it
    /// is used, so the first name is gradient1.
    /// </summary>
    private int iGradientCount=0;
    /// <summary>
    /// Writes through a StreamWriter using UTF-16 (Encoding.Unicode). The page header is emitted at
    /// once by initVars, so output starts as soon as the object is built.
    /// </summary>
    public Graphics3DHTML5(Stream istream,Chart c):base(c)
    {
      swFromStream = new StreamWriter(istream, Encoding.Unicode);
      initVars();
    }

		/// <summary>
		/// Appends output to the caller's StringBuilder. Like the stream constructor, it writes the
		/// page header immediately.
		/// </summary>
		public Graphics3DHTML5(StringBuilder istream,Chart c) : base(c)
		{
      sbStream = istream;
      initVars();
    }
    /// <summary>
    /// The header must come before any drawing statement, because those statements only run inside
    /// the draw() function that InitStrings opens.
    /// </summary>
    void initVars()
    {
      iCanvasType = CanvasType.HTML5;
      InitStrings();			
		}

    /// <summary>
    /// Formats the x, y, width, height argument list used by fillRect and strokeRect.
    /// </summary>
    string HTMLRect(System.Drawing.Rectangle r)
    {
      return r.Left.ToString() + ", " + 
              r.Top.ToString() + ", " + 
              r.Width.ToString() + ", " + 
              r.Height.ToString();
    }

    /// <summary>
    /// Each call sets the fill colour, alignment, baseline and font again, so text never depends on
    /// state left by earlier calls. The pixel size is the font size divided by FontDPI(), then
    /// rounded.
    /// </summary>
    protected override void DoText(int x, int y, string text, 
                                   double degangle, System.Drawing.Color c)
    {
      AddToStream(" ctx.fillStyle = \"" + HTML5Color(c) + "\";" );

      switch(TextAlign)
      {
        case StringAlignment.Center:  AddToStream(" ctx.textAlign = \"center\";");break;
        case StringAlignment.Far:    AddToStream(" ctx.textAlign = \"right\";");break;
        case StringAlignment.Near:   AddToStream(" ctx.textAlign = \"left\";");break;
      }
      AddToStream(" ctx.textBaseline = \"top\";" ); 

      AddToStream(" ctx.font = \"" + 
                    HTMLFontStyle() + 
                    Utils.Round(Font.Size / FontDPI()) + "px " + 
                    Font.Name + "\";");

      // For rotated text, the origin is moved to the anchor and rotated, and the text is drawn
      // near (0,0). save/restore limits that transform to this one string.
      if (degangle != 0)
      {
        AddToStream(" ctx.save();");
        AddToStream(" ctx.translate(" + PointToStr(x, y) + ");");
        // The angle is negated because a positive canvas rotation turns clockwise on screen. A
        // positive degangle therefore tilts the text counterclockwise.
        AddToStream(" ctx.rotate(" + FloatToStr(-Utils.Deg2Rad(degangle)) + ");");
        // The y offset of 2 is in the rotated frame, so it shifts the text along the rotated
        // vertical. The unrotated branch adds the same 2 pixels to y.
        AddToStream(" ctx.fillText(\"" + JSString(text) + "\"," + PointToStr(0, 2) + ");");
        AddToStream(" ctx.restore();");
      }
      else
        AddToStream(" ctx.fillText(\"" + JSString(text) + "\"," + PointToStr(x, y+2) + ");");
    }

    /// <summary>
    /// Makes text safe inside a double-quoted JavaScript literal. Null becomes an empty string.
    /// </summary>
    string JSString(string s)
    {
      if (s == null)
        return "";
      // Backslashes are escaped first so the backslashes added by the later replacements are not
      // doubled. Turning "</" into "<\/" keeps the text from closing the surrounding script
      // element.
      return s.Replace("\\", "\\\\")
              .Replace("\"", "\\\"")
              .Replace("\r", "\\r")
              .Replace("\n", "\\n")
              .Replace("</", "<\\/");
    }

    /// <summary>
    /// Builds the CSS font prefix, for example "bold italic ", which goes in front of the size in
    /// ctx.font.
    /// </summary>
    string HTMLFontStyle()
    {
      string stemp="";
      if (Font.Bold)
        stemp = stemp + "bold ";
      if (Font.Italic)
        stemp = stemp + "italic ";
      return stemp;
    } 

    /// <summary>
    /// The fill style is set first, as a gradient or a solid colour, and is then used by fill or
    /// fillRect. Nothing is emitted unless this object's Brush or Pen is visible, even though the
    /// fill itself comes from b.
    /// </summary>
    protected override void InternalRect(ChartBrush b, System.Drawing.Rectangle r, 
                                          bool UsePen, bool IsRound)
    {
      if ((Brush.Visible) || (Pen.Visible))
      {
        if (b.GradientVisible)
          AddGradient(b.Gradient, r);
        else
        if (b.Visible)
          AddBrush(b);

        // A rounded rectangle is traced as one path. It starts on the left edge 8 px below the
        // top, runs down, and goes round each corner with a quadratic curve whose control point is
        // the corner itself. The 8 px offset is fixed whatever the rectangle's size.
        if (IsRound)
        {
          int x1 = r.Left,
              y1 = r.Top,
              x2 = r.Right,
              y2 = r.Bottom,
              radius=8, 
              roff = 8;

          AddToStream(" ctx.beginPath();" );

          AddToStream(" ctx.moveTo(" + PointToStr(x1,	y1 + roff)+ ");" ); 
          AddToStream(" ctx.lineTo(" + PointToStr(x1,y2 - roff) + ");" ); 
          AddToStream(" ctx.quadraticCurveTo(" + x1 + "," + y2 + "," + (x1 + radius) +  "," + y2 + ");" ); 
          AddToStream(" ctx.lineTo(" + PointToStr(x2- radius, y2) + ");" );
          AddToStream(" ctx.quadraticCurveTo(" + x2 + "," + y2 + "," + x2 + "," + (y2 - roff) + ");" ); 

          AddToStream(" ctx.lineTo(" + PointToStr(x2,y1 + roff) + ");" );
          AddToStream(" ctx.quadraticCurveTo(" + x2 + "," + y1 + "," + (x2 - radius ) + "," +  y1 + ");" );

          AddToStream(" ctx.lineTo(" + PointToStr(x1 + radius , y1) + ");" );
          AddToStream(" ctx.quadraticCurveTo(" + x1 + "," + y1 + "," + x1 + "," + (y1 + roff) + ");" ); 

          // The rounded path is filled only for a visible solid brush. The square branch also
          // fills when only a gradient is visible.
          if (b.Visible)
            AddToStream(" ctx.fill();" ); 

          if (UsePen)
          {
            // AddPen sets the stroke colour and width only when the pen is visible. Otherwise
            // stroke() uses whatever stroke style the context already holds.
            AddPen();
            AddToStream(" ctx.stroke();" ); 
          }
        }
        else
        {
          if ((b.GradientVisible) || (b.Visible))
            AddToStream(" ctx.fillRect(" + HTMLRect(r) + ");");

          if (UsePen) 
          {
            AddPen();
            AddToStream(" ctx.strokeRect(" + HTMLRect(r) + ");");
          }
        }
      }
    }

    private void AddPen()
    {
      if (Pen.Visible)
      {
        AddToStream(" ctx.strokeStyle = \"" + HTML5Color(Pen.Color) + "\";" );
        AddToStream(" ctx.lineWidth = " + Pen.Width.ToString() + ";");
      }
    }

    /// <summary>
    /// Opens html, head and script, defines the dashedLineTo helper, then starts draw() and
    /// declares canvas and ctx. Every later statement refers to these variables.
    /// </summary>
    private void InitStrings()
    {
      AddToStream("<html>");
      AddToStream(" <head>");
      AddToStream("  <script type=\"application/javascript\">");
      AddDashedLine();
      AddToStream("function draw() {");
      AddToStream(" var canvas = document.getElementById(\"canvas\");" );
      AddToStream(" var ctx = canvas.getContext(\"2d\");" );
    }

    /// <summary>
    /// Emits a JavaScript method added to CanvasRenderingContext2D.prototype. It steps from the
    /// start point toward the end point by the lengths in pattern, alternating lineTo and moveTo to
    /// draw dashes and gaps. Each coordinate is capped at its end value, so the last step stops
    /// exactly on the target.
    /// </summary>
    private void AddDashedLine()
    {
      AddToStream("// Copyright Jane Doe: http://blog.example/2010/09/07/html-5-canvas-and-dashed-lines/");
      AddToStream("CanvasRenderingContext2D.prototype.dashedLineTo = function (fromX, fromY, toX, toY, pattern) {");
      AddToStream("// Our growth rate for our line can be one of the following:");
      AddToStream("//   (+,+), (+,-), (-,+), (-,-)");
      AddToStream("// Because of this, our algorithm needs to understand if the x-coord and");
      AddToStream("// y-coord should be getting smaller or larger and properly cap the values");
      AddToStream("// based on (x,y).");
      AddToStream("  var lt = function (a, b) { return a <= b; };");
      AddToStream("  var gt = function (a, b) { return a >= b; };");
      AddToStream("  var capmin = function (a, b) { return Math.min(a, b); };");
      AddToStream("  var capmax = function (a, b) { return Math.max(a, b); };");
      AddToStream("");
      AddToStream("  var checkX = { thereYet: gt, cap: capmin };");
      AddToStream("  var checkY = { thereYet: gt, cap: capmin };");
      AddToStream("");

      AddToStream("  if (fromY - toY > 0) {");
      AddToStream("    checkY.thereYet = lt;");
      AddToStream("    checkY.cap = capmax;");
      AddToStream("  }");
      AddToStream("  if (fromX - toX > 0) {");
      AddToStream("    checkX.thereYet = lt;");
      AddToStream("    checkX.cap = capmax;");
      AddToStream("  }");
      AddToStream("");
      AddToStream("");

      AddToStream("  var offsetX = fromX;");
      AddToStream("  var offsetY = fromY;");
      AddToStream("  var idx = 0, dash = true;");
      AddToStream("  while (!(checkX.thereYet(offsetX, toX) && checkY.thereYet(offsetY, toY))) {");
      AddToStream("    var ang = Math.atan2(toY - fromY, toX - fromX);");
      AddToStream("    var len = pattern[idx];");
      AddToStream("");
      AddToStream("    offsetX = checkX.cap(toX, offsetX + (Math.cos(ang) * len));");
      AddToStream("    offsetY = checkY.cap(toY, offsetY + (Math.sin(ang) * len));");
      AddToStream("");
      AddToStream("    if (dash) this.lineTo(offsetX, offsetY);");
      AddToStream("    else this.moveTo(offsetX, offsetY);");
      AddToStream("");
      AddToStream("    idx = (idx + 1) % pattern.length;");
      AddToStream("    dash = !dash;");
      AddToStream("  }");
      AddToStream("};");
    }

    /// <summary>
    /// Sets a solid fill colour only when the brush is visible. If it is hidden, the previous
    /// fillStyle stays in effect.
    /// </summary>
    private void AddBrush(ChartBrush b)
    {
      if (b.Visible)
        AddToStream(" ctx.fillStyle = \"" + 
                    HTML5Color(b.Color) + 
                    "\";" );
    }

    /// <summary>
    /// Declares a gradient from the start to the end colour along the rectangle's diagonal,
    /// horizontal or vertical axis. Horizontal and vertical gradients put 0 on the unused axis,
    /// which a linear gradient ignores along that axis.
    /// </summary>
    private void AddGradient(Gradient AGradient, Rectangle Rect)
    {
      if (!AGradient.Style.Visible)
        switch(AGradient.Direction)
        {
          case LinearGradientMode.BackwardDiagonal: AddLinearGradient(Rect.Right, Rect.Top, Rect.Left, Rect.Bottom, AGradient.StartColor, AGradient.EndColor);break;
          case LinearGradientMode.ForwardDiagonal:  AddLinearGradient(Rect.Left, Rect.Top, Rect.Right, Rect.Bottom, AGradient.StartColor, AGradient.EndColor);break;
          case LinearGradientMode.Horizontal:       AddLinearGradient(Rect.Left, 0, Rect.Right, 0, AGradient.StartColor, AGradient.EndColor);break;
          case LinearGradientMode.Vertical:         AddLinearGradient(0, Rect.Top, 0, Rect.Bottom, AGradient.StartColor, AGradient.EndColor);break;
        }

      // Selects the gradient variable with the current counter value. When the switch has run,
      // that is the one AddLinearGradient just declared.
      AddToStream(" ctx.fillStyle=gradient" + iGradientCount.ToString() + ";" );
    }

    /// <summary>
    /// Declares a new gradientN variable with colour stops at 0 and 1. The counter increment makes
    /// N unique within the page.
    /// </summary>
    private void AddLinearGradient(int x1, int y1, int x2, int y2, System.Drawing.Color color1, System.Drawing.Color color2)
    {
      iGradientCount++;

      AddToStream(" var gradient" + iGradientCount.ToString() + " = ctx.createLinearGradient(" + 
         HTMLBounds(x1, y1, x2, y2) + ");");


      AddToStream(" gradient" + iGradientCount.ToString() + ".addColorStop(0,\"" + 
                  HTML5Color(color1) + "\");");

      AddToStream(" gradient" + iGradientCount.ToString() + ".addColorStop(1,\"" + 
                  HTML5Color(color2) + "\");");
    }

    /// <summary>
    /// Uses the invariant culture so the decimal separator is always a point; a comma would split a
    /// JavaScript argument list. The "0.###" format keeps at most three decimals, so 0.50196
    /// becomes "0.502" and 2.0 becomes "2".
    /// </summary>
    protected override string FloatToStr(double value)
    {
      return value.ToString("0.###",CultureInfo.InvariantCulture.NumberFormat );
    }

    /// <summary>
    /// Opaque colours become rgb(). Any other alpha becomes rgba() with alpha scaled to 0–1. For
    /// example, A = 128 gives 128/255, written as "0.502".
    /// </summary>
    private string HTML5Color(Color color)
    {
      string s="";
      if (color.A == 255)
        s = "rgb(" + color.R.ToString() + ", " + color.G.ToString() + ", " + color.B.ToString() + ")";
      else
        s = "rgba(" + color.R.ToString() + ", " + color.G.ToString() + ", " + 
               color.B.ToString() + ", " + FloatToStr(color.A / 255.0) + ")";
      return s; 
    }

    /// <summary>
    /// Formats the start and end points passed to createLinearGradient.
    /// </summary>
    string HTMLBounds(int left,int top,int right,int bottom)
    {
      return left.ToString() + ", " + 
             top.ToString() + ", " +
             right.ToString() + ", " +
             bottom.ToString();
    }

    /// <summary>
    /// Closes draw() and the head, then adds a body that calls draw() on load and a canvas the size
    /// of the chart. This must be the last call that writes output; anything added afterwards would
    /// fall outside the script.
    /// </summary>
    public override void ShowImage(Graphics g)
    {
      AddToStream("}");
      AddToStream("  </script>");
      AddToStream(" </head>");
      AddToStream(" <body onload=\"draw()\">");
 
      // The text inside the canvas element is shown only by browsers that cannot render a canvas.
      AddToStream("   <canvas id=\"canvas\" width=\"" + Chart.Width.ToString() +
                   "\" height=\"" + Chart.Height.ToString() +
                   "\">This browser does not support HTML5 Canvas</canvas>" );

      AddToStream(" </body>");
      AddToStream("</html>");

      base.ShowImage(g);
    }

    /// <summary>
    /// Strokes an elliptical arc: it translates to the rectangle centre, scales y when the
    /// rectangle is not square, and calls ctx.arc. Nothing is drawn when the width is zero or the
    /// pen is hidden.
    /// </summary>
    public override void Arc(int x1, int y1, int x2, int y2, 
                           float startAngle, float sweepAngle)
    {
      if ((x2 != x1) && (Pen.Visible))
      {
        Rectangle rect=Utils.FromLTRB(x1,y1,x2,y2);
        // The circle is drawn with the half-width as radius, then scaled vertically by
        // height/width. For example, width 100 and height 50 give radius 50 and scale 0.5,
        // which is a 50 by 25 ellipse.
        double tmpRadio=rect.Width/2.0;

        AddToStream(" ctx.save();" );
        AddToStream(" ctx.translate(" + 
                     PointToStr((rect.X + (int)(rect.Width/2.0)), (rect.Y + (int)(rect.Height/2.0))) +");" );
        if (rect.Width!=rect.Height)
          AddToStream(" ctx.scale(1," + FloatToStr(((double)rect.Height)/((double)rect.Width)) + ");" );

        AddToStream(" ctx.beginPath();" );
        // ctx.arc takes start and end angles, so the end is computed as start plus sweep, both in
        // radians. For example, start 90 and sweep 180 give about 1.571 and 4.712.
        AddToStream(" ctx.arc(0, 0, " + FloatToStr(tmpRadio) + 
           ", " + FloatToStr(Utils.Deg2Rad(startAngle)) + 
           ", " + FloatToStr(Utils.Deg2Rad(sweepAngle)+Utils.Deg2Rad(startAngle)) +
           ",  false);");

        if (Pen.Visible)
        {
          AddPen();
          AddToStream(" ctx.stroke();" );
        }

        // restore undoes the translate and scale, so later shapes are not distorted.
        AddToStream(" ctx.restore();" );
      }
    }

    /// <summary>
    /// Turns the two extra points into angles with CalcArcAngles and passes the results to the
    /// angle-based Arc as start and sweep.
    /// </summary>
    public override void Arc(int x1,int y1,int x2,int y2,int x3,int y3,int x4,int y4) 
    {
      if (Pen.Visible) 
      {
        double s,e;
        CalcArcAngles(x1,y1,x2,y2,x3,y3,x4,y4,out s,out e);
        Arc(x1,y1,x2,y2,(float)s,(float)e);
      }
    }

    /// <summary>
    /// Builds a six-point polygon around a box projected from depth minZ to maxZ, returned as a
    /// GDI+ Region. Where two projected corners compete for a slot, the higher one (smaller Y) or
    /// the more rightward one (larger X) is kept, so the outline encloses the box.
    /// </summary>
    protected override System.Drawing.Region AddRightRegion(Rectangle rect, int minZ, int maxZ)
    {
      Point[] tmpPoints = new Point[6];

      tmpPoints[0] = Calc3DPoint((int)(rect.Left), 
                                  (int)(rect.Bottom), minZ);

      tmpPoints[1] = Calc3DPoint((int)(rect.Left), 
                                  (int)(rect.Top), minZ);
      
      Point tmpPoint = Calc3DPoint((int)(rect.Left), 
                                    (int)(rect.Top), maxZ);

      Point tmpPoint2 = Calc3DPoint((int)(rect.Right), 
                                     (int)(rect.Top), minZ);

      tmpPoints[2] = (tmpPoint2.Y < tmpPoint.Y) ? tmpPoint2 : tmpPoint;

      tmpPoints[3] = Calc3DPoint((int)(rect.Right), 
                                  (int)(rect.Top), maxZ);

      tmpPoint = Calc3DPoint((int)(rect.Right), 
                              (int)(rect.Bottom), maxZ);

      tmpPoint2 = Calc3DPoint((int)(rect.Right), 
                               (int)(rect.Top), minZ);

      tmpPoints[4] = (tmpPoint2.X > tmpPoint.X) ? tmpPoint2 : tmpPoint;

      tmpPoints[5] = Calc3DPoint((int)(rect.Right), 
                                  (int)(rect.Bottom), minZ);

      // When the front bottom-right corner projects to the left of the front bottom-left one,
      // point 0 moves to that X. It is raised to the top-front-right corner's Y if that is higher.
      if (tmpPoints[5].X < tmpPoints[0].X)
      {
        tmpPoints[0].X = tmpPoints[5].X; 
        if (tmpPoint2.Y < tmpPoints[0].Y)
          tmpPoints[0].Y = tmpPoint2.Y;
      }

      GraphicsPath tmpPath = new GraphicsPath();
      tmpPath.AddPolygon(tmpPoints);
      return new Region(tmpPath);
    }

    /// <summary>
    /// Emits nothing, so region fills leave no trace in the canvas script.
    /// </summary>
    public override void FillRegion(System.Drawing.Brush brush, System.Drawing.Region region) 
    {
    }

    /// <summary>
    /// Draws a full ellipse in the same way as Arc: translate to the centre, scale y by
    /// height/width, then draw a circle of radius width/2. A zero width draws nothing.
    /// </summary>
    public override void Ellipse(int x1, int y1, int x2, int y2)
    {
      if (x2!=x1)
      {
        if ((Brush.Gradient.Visible) || (Brush.Visible) || (Pen.Visible))
        {
          Rectangle rect=Utils.FromLTRB(x1,y1,x2,y2);
          double tmpRadio=rect.Width/2.0;

          // Without a visible gradient, AddBrush is called even for a hidden brush. It then emits
          // nothing, and the fill below is skipped.
          if (Brush.Gradient.Visible)
            AddGradient(Brush.Gradient, rect);
          else
            AddBrush(Brush);
          
          AddToStream(" ctx.save();" );
          AddToStream(" ctx.translate(" + 
                       PointToStr((rect.X + (int)(rect.Width/2.0)),
                      (rect.Y + (int)(rect.Height/2.0))) +");" );
          if (rect.Width!=rect.Height)
            AddToStream(" ctx.scale(1," + FloatToStr(((double)rect.Height)/((double)rect.Width)) + ");" );

          AddToStream(" ctx.beginPath();" );
          AddToStream(" ctx.arc(0,0," + 
                       FloatToStr(tmpRadio) + 
                       ",0,Math.PI*2,true);");

          if ((Brush.Gradient.Visible) || (Brush.Visible))
            AddToStream(" ctx.fill();" ); 

          if (Pen.Visible)
          {
            AddPen();
            AddToStream(" ctx.stroke();" ); 
          }
          
          AddToStream(" ctx.restore();" );
        }
      }
    }

    /// <summary>
    /// These overrides emit nothing: transparent ellipses, background erasing and images do not
    /// appear in the output.
    /// </summary>
    protected internal override void TransparentEllipse(int x1, int y1,
                                                        int x2, int y2)
    {
    }

    public override void EraseBackground(int left, int top, 
                                          int right, int bottom)
    {
    }

    public override void Draw(int x, int y, System.Drawing.Image image)
    {
    }

    public override void Draw(System.Drawing.Rectangle destRect,
                              System.Drawing.Rectangle srcRect,
                              System.Drawing.Image image, bool transparent)
    {
    }

    /// <summary>
    /// Traces the points as one closed path. The explicit line back to p[0] closes the outline for
    /// stroke. The array must have at least one point.
    /// </summary>
    public override void Polygon(params PointDouble[] p)
    {
      if ((Brush.Visible) || (Pen.Visible))
      {
        AddToStream(" ctx.beginPath();" );
        AddToStream(" ctx.moveTo(" + PointToStr(p[0]) + ");" ); 
        for(int t=1;t<p.Length;t++)
          AddToStream(" ctx.lineTo(" + PointToStr(p[t]) + ");" ); 

        AddToStream(" ctx.lineTo(" + PointToStr(p[0]) + ");" ); 

        // The gradient bounds come from the rounded points' bounding rectangle, so the gradient
        // spans the polygon.
        if ((Brush.Visible) || (Brush.GradientVisible))
        {
          if (Brush.Gradient.Visible)
            AddGradient(Brush.Gradient, PolygonRect(PointDouble.Round(p)));
          else
            AddBrush(Brush);

          AddToStream(" ctx.fill();" ); 
        }

        if (Pen.Visible)
        {
          AddPen();
          AddToStream(" ctx.stroke();" ); 
        }
      }
    }

    /// <summary>
    /// Same path as the PointDouble overload, using integer points directly for the gradient
    /// bounds.
    /// </summary>
    public override void Polygon(params System.Drawing.Point[] p)
    {
      if ((Brush.Visible) || (Pen.Visible))
      {
        AddToStream(" ctx.beginPath();" );
        AddToStream(" ctx.moveTo(" + PointToStr(p[0]) + ");" ); 
        for(int t=1;t<p.Length;t++)
          AddToStream(" ctx.lineTo(" + PointToStr(p[t]) + ");" ); 

        AddToStream(" ctx.lineTo(" + PointToStr(p[0]) + ");" ); 

        if ((Brush.Visible) || (Brush.GradientVisible))
        {
          if (Brush.Gradient.Visible)
            AddGradient(Brush.Gradient, PolygonRect(p));
          else
            AddBrush(Brush);

          AddToStream(" ctx.fill();" ); 
        }

        if (Pen.Visible)
        {
          AddPen();
          AddToStream(" ctx.stroke();" ); 
        }
      }
    }

    /// <summary>
    /// None of the clipping overrides emit anything, so clipped areas are drawn in full in the
    /// generated page.
    /// </summary>
    public override void ClipEllipse(System.Drawing.Rectangle r)
    {
    }

    public override void ClipPolygon(params System.Drawing.Point[] p)
    {
    }

    public override void ClipRectangle(System.Drawing.Rectangle r)
    {
    }

    public override void SetClipRegion(System.Drawing.Region region)
    {
    }

    public override void SetClipRegion(System.Drawing.Region region, bool intersect)
    {
    }

    public override void DrawPath(System.Drawing.Pen pen,
                                  System.Drawing.Drawing2D.GraphicsPath path)
    {
    }

    /// <summary>
    /// Draws each segment through LineTo, so the pen's dash style applies to every segment. At
    /// least one point is required.
    /// </summary>
    public override void Polyline(params Point[] p)
    {
      MoveTo(p[0]);

      for(int t=1;t<p.Length;t++)
        LineTo(p[t].X,p[t].Y);
    }

    public override void UnClip()
    {
    }

    public override void ClearClipRegions()
    {
    }

    /// <summary>
    /// Draws with the current font colour through the same path as other text.
    /// </summary>
    public override void RotateLabel(int x, int y, string text, double rotDegree)
    {
      DoText(x,y,text,rotDegree, Font.Color);
    }

    public override void Pixel(int x, int y, int z, System.Drawing.Color color)
    {
    }

    /// <summary>
    /// Draws from the pen position (fx, fy), held by the base class, to (x, y) as its own path.
    /// MoveTo then updates that position so that successive LineTo calls chain. When the pen is
    /// hidden, nothing is emitted and the position is not updated.
    /// </summary>
    public override void LineTo(int x, int y)
    {
      if (Pen.Visible)
      {
        AddToStream(" ctx.beginPath();" );
        AddToStream(" ctx.moveTo(" + PointToStr(fx, fy) + ");" ); 

        // Dash styles call the emitted dashedLineTo helper with a list of segment lengths in
        // pixels. For example, "4,1" draws 4 px and skips 1 px; any other style draws a plain
        // lineTo.
        switch(Pen.Style)
        {   
          case DashStyle.Dash: AddDash("4,1",x,y);break;
          case DashStyle.DashDot: AddDash("4,1,2,1",x,y);break;
          case DashStyle.DashDotDot: AddDash("4,1,2,1,2,1",x,y);break;
          case DashStyle.Dot: AddDash("2,1",x,y);break;
          default:AddToStream(" ctx.lineTo(" + PointToStr(x, y) + ");" ); break;
        }

        AddPen();
        AddToStream(" ctx.stroke();" ); 

        MoveTo(x, y);
      }
    }

    /// <summary>
    /// The pattern string is placed inside a JavaScript array literal, so it must be
    /// comma-separated numbers.
    /// </summary>
    private void AddDash(string pattern,int x, int y)
    {
      AddToStream(" ctx.dashedLineTo(" + PointToStr(fx, fy) + ", " + 
                    PointToStr(x, y) + ", [" +
                    pattern + "]);");
    }

    /// <summary>
    /// Emits nothing; Bezier curves and image preparation have no canvas output.
    /// </summary>
    public override void DrawBeziers(params System.Drawing.Point[] p)
    {
    }

    public override void PrepareDrawImage()
    {
    }
	}
}
