// Stand-in for Steema TeeChart (.NET): export (images via the drawing layer's formats, chart templates
// as XML, series data as text/XML/HTML) and template import.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Xml.Linq;
using Steema.TeeChart.Styles;

namespace Steema.TeeChart.Export
{
    public class Exports
    {
        readonly Chart chart; ImageExport image; TemplateExport template;
        public Exports(Chart c) { chart = c; }
        public ImageExport Image => image ?? (image = new ImageExport(chart));
        public TemplateExport Template => template ?? (template = new TemplateExport(chart));
        /// <summary>
        /// Each read of Data builds a new DataExport, so options set through one access (for
        /// example Data.Text.IncludeIndex = true) are gone by the next access, and a following
        /// Data.Text.Save uses the defaults again; TeeChart keeps a single DataExport, so setting
        /// options through Data and then calling Save through Data works there.
        /// </summary>
        public DataExport Data => new DataExport(chart);
    }

    // The picture formats; each has Width/Height and Save(path).
    public class ImageExport
    {
        readonly Chart c;
        BitmapFormat bmp; PNGFormat png; JPEGFormat jpeg; GIFFormat gif; TIFFFormat tiff; EMFFormat emf; SVGFormat svg;
        VMLFormat vml; XAMLFormat xaml; FlexFormat flex; PDFFormat pdf; PostScriptFormat ps;
        public ImageExport(Chart c) { this.c = c; }
        public BitmapFormat Bitmap => bmp ?? (bmp = new BitmapFormat(c));
        public PNGFormat PNG => png ?? (png = new PNGFormat(c));
        public JPEGFormat JPEG => jpeg ?? (jpeg = new JPEGFormat(c));
        public GIFFormat GIF => gif ?? (gif = new GIFFormat(c));
        public TIFFFormat TIFF => tiff ?? (tiff = new TIFFFormat(c));
        public EMFFormat EMF => emf ?? (emf = new EMFFormat(c));
        public EMFFormat Metafile => EMF;
        public SVGFormat SVG => svg ?? (svg = new SVGFormat(c));
        public VMLFormat VML => vml ?? (vml = new VMLFormat(c));
        public XAMLFormat XAML => xaml ?? (xaml = new XAMLFormat(c));
        public FlexFormat Flex => flex ?? (flex = new FlexFormat(c));
        public PDFFormat PDF => pdf ?? (pdf = new PDFFormat(c));
        public PostScriptFormat PostScript => ps ?? (ps = new PostScriptFormat(c));
        public PostScriptFormat EPS => PostScript;
    }

    // Saves the whole chart (with data when IncludeData) as an XML template.
    public class TemplateExport
    {
        readonly Chart chart;
        public TemplateExport(Chart c) { chart = c; }
        public bool IncludeData { get; set; } = true;
        public void Save(string fileName) { using (var f = File.Create(fileName)) Save(f); }
        public void Save(Stream stream) => Template.Write(chart, IncludeData).Save(stream);
        public override string ToString() => Template.Write(chart, IncludeData).ToString();
    }

    /// <summary>
    /// Only Text, XML and HTML formats exist in this stub; TeeChart's DataExport also offers an
    /// Excel format.
    /// </summary>
    public class DataExport
    {
        readonly Chart chart;
        public DataExport(Chart c) { chart = c; Text = new TextExportFormat(c); XML = new XMLExportFormat(c); HTML = new HTMLExportFormat(c); }
        public TextExportFormat Text { get; }
        public XMLExportFormat XML { get; }
        public HTMLExportFormat HTML { get; }
    }

    // Series data as a table: a row per point index, per series one column per value list.
    public abstract class DataExportFormat
    {
        protected readonly Chart chart;
        protected DataExportFormat(Chart c) { chart = c; }
        public Series Series { get; set; }
        public bool IncludeHeader { get; set; } = true;
        public bool IncludeIndex { get; set; }
        public bool IncludeLabels { get; set; } = true;
        public bool IncludeSeriesTitle { get; set; } = true;
        public bool IncludeColors { get; set; }
        protected List<Series> List => Series != null ? new List<Series> { Series } : chart.Series.ToList();
        protected static string Num(ValueList l, int i) => i >= l.Count || double.IsNaN(l[i]) ? "" : l.DateTime ? DateTime.FromOADate(l[i]).ToString(CultureInfo.InvariantCulture) : l[i].ToString("R", CultureInfo.InvariantCulture);
        protected List<string> Header()
        {
            var h = new List<string>();
            if (IncludeIndex) h.Add("Index");
            if (IncludeLabels) h.Add("Text");
            foreach (var s in List) foreach (var l in s.ValuesLists) h.Add(IncludeSeriesTitle ? s.TitleOrName + " " + l.Name : l.Name);
            if (IncludeColors) h.Add("Color");
            return h;
        }
        protected List<string> Row(int i)
        {
            var r = new List<string>(); var first = List.FirstOrDefault(s => i < s.Count);
            if (IncludeIndex) r.Add(i.ToString(CultureInfo.InvariantCulture));
            if (IncludeLabels) r.Add(first != null ? first.LabelText(i) : "");
            foreach (var s in List) foreach (var l in s.ValuesLists) r.Add(Num(l, i));
            if (IncludeColors) r.Add(first != null ? ColorTranslator.ToHtml(first.ValueColor(i)) : "");
            return r;
        }
        protected int Rows => List.Select(s => s.Count).DefaultIfEmpty(0).Max();
        public abstract string AsString();
        public void Save(string fileName) => File.WriteAllText(fileName, AsString(), Encoding.UTF8);
        public void Save(Stream stream) { var b = Encoding.UTF8.GetBytes(AsString()); stream.Write(b, 0, b.Length); }
    }
    public class TextExportFormat : DataExportFormat
    {
        public TextExportFormat(Chart c) : base(c) { }
        public string TextDelimiter { get; set; } = "\t";
        public string TextLineSeparator { get; set; } = Environment.NewLine;
        public string TextQuotes { get; set; } = "";
        public override string AsString()
        {
            var lines = new List<string>();
            if (IncludeHeader) lines.Add(string.Join(TextDelimiter, Header().Select(q => TextQuotes + q + TextQuotes)));
            for (int i = 0; i < Rows; i++) lines.Add(string.Join(TextDelimiter, Row(i).Select(q => TextQuotes + q + TextQuotes)));
            return string.Join(TextLineSeparator, lines) + TextLineSeparator;
        }
    }
    public class XMLExportFormat : DataExportFormat
    {
        public XMLExportFormat(Chart c) : base(c) { }
        public override string AsString()
        {
            var root = new XElement("chart");
            foreach (var s in List)
            {
                var xs = new XElement("series", IncludeSeriesTitle ? new XAttribute("title", s.TitleOrName) : null, new XAttribute("type", s.GetType().Name));
                var pts = new XElement("points");
                for (int i = 0; i < s.Count; i++)
                {
                    var p = new XElement("point");
                    if (IncludeIndex) p.Add(new XAttribute("index", i));
                    if (IncludeLabels && s.LabelText(i) != "") p.Add(new XAttribute("text", s.LabelText(i)));
                    if (IncludeColors) p.Add(new XAttribute("color", ColorTranslator.ToHtml(s.ValueColor(i))));
                    foreach (var l in s.ValuesLists) p.Add(new XAttribute(l.Name, Num(l, i)));
                    pts.Add(p);
                }
                xs.Add(pts); root.Add(xs);
            }
            return new XDocument(new XDeclaration("1.0", "utf-8", null), root).ToString();
        }
    }
    public class HTMLExportFormat : DataExportFormat
    {
        public HTMLExportFormat(Chart c) : base(c) { }
        public override string AsString()
        {
            var t = new XElement("table", new XAttribute("border", 1));
            if (IncludeHeader) t.Add(new XElement("tr", Header().Select(h => new XElement("th", h))));
            for (int i = 0; i < Rows; i++) t.Add(new XElement("tr", Row(i).Select(v => new XElement("td", v))));
            return t.ToString();
        }
    }

    // The XML form of a chart: every browsable simple property of its parts, series (with data), axes and tools.
    internal static class Template
    {
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        static bool Simple(Type t) => t.IsPrimitive || t.IsEnum || t == typeof(string) || t == typeof(Color) || t == typeof(decimal);
        static bool Part(Type t) => t.IsClass && t != typeof(string) && (t.Namespace ?? "").StartsWith("Steema.TeeChart")
            && !typeof(Chart).IsAssignableFrom(t) && !typeof(TChart).IsAssignableFrom(t) && !typeof(Series).IsAssignableFrom(t) && !typeof(Axis).IsAssignableFrom(t);
        static IEnumerable<PropertyInfo> Props(object o) => o.GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance)
            .Where(p => p.GetIndexParameters().Length == 0 && p.GetCustomAttribute<BrowsableAttribute>()?.Browsable != false && !typeof(Functions.Function).IsAssignableFrom(p.PropertyType))
            .Where(p => p.Name != "Minimum" && p.Name != "Maximum" && p.Name != "Automatic" && p.Name != "AutomaticMinimum" && p.Name != "AutomaticMaximum");
        static string Str(object v) => v is Color c ? c.ToArgb().ToString("X8") : v is IFormattable f ? f.ToString(v is double || v is float ? "R" : null, Inv) : v.ToString();
        static object Parse(Type t, string s) =>
            t == typeof(Color) ? Color.FromArgb(int.Parse(s, NumberStyles.HexNumber)) : t.IsEnum ? Enum.Parse(t, s) : t == typeof(string) ? s : Convert.ChangeType(s, t, Inv);

        static XElement Props(string name, object o, int depth = 0)
        {
            var e = new XElement(name);
            if (o == null || depth > 4) return e;
            foreach (var p in Props(o))
                try
                {
                    if (Simple(p.PropertyType) && p.CanWrite && p.GetSetMethod() != null) { var v = p.GetValue(o); if (v != null) e.Add(new XAttribute(p.Name, Str(v))); }
                    else if (Part(p.PropertyType)) { var v = p.GetValue(o); if (v != null) e.Add(Props(p.Name, v, depth + 1)); }
                }
                catch (Exception) { }
            return e;
        }
        static void Apply(XElement e, object o, int depth = 0)
        {
            if (e == null || o == null || depth > 4) return;
            foreach (var p in Props(o))
                try
                {
                    if (Simple(p.PropertyType) && p.CanWrite && p.GetSetMethod() != null) { var a = e.Attribute(p.Name); if (a != null) p.SetValue(o, Parse(p.PropertyType, a.Value)); }
                    else if (Part(p.PropertyType) && e.Element(p.Name) != null) Apply(e.Element(p.Name), p.GetValue(o), depth + 1);
                }
                catch (Exception) { }
        }

        static XElement With(XElement e, params object[] content) { e.Add(content); return e; }

        public static XDocument Write(Chart c, bool data)
        {
            var x = new XElement("Chart", new XAttribute("IncludeData", data));
            foreach (var n in new[] { "Aspect", "Legend", "Header", "SubHeader", "Footer", "SubFooter", "Panel", "Walls", "Zoom" })
                x.Add(Props(n, typeof(Chart).GetProperty(n).GetValue(c)));
            var axes = new XElement("Axes");
            foreach (var a in c.Axes.All)
                axes.Add(With(Props("Axis", a), new XAttribute("Kind", a.Kind), new XAttribute("AutoMin", a.AutomaticMinimum), new XAttribute("AutoMax", a.AutomaticMaximum),
                    new XAttribute("Min", Str(a.AutomaticMinimum ? 0.0 : a.Minimum)), new XAttribute("Max", Str(a.AutomaticMaximum ? 0.0 : a.Maximum))));
            x.Add(axes);
            var list = c.Series.ToList(); var axList = c.Axes.All.ToList();
            foreach (var s in list)
            {
                var e = Props("Series", s);
                e.Add(new XAttribute("Type", s.GetType().FullName));
                if (s.Tag != null) e.Add(new XAttribute("Tag", s.Tag.ToString()));
                if (s.CustomVertAxis != null) e.Add(new XAttribute("CustomVertAxis", axList.IndexOf(s.CustomVertAxis)));
                if (s.CustomHorizAxis != null) e.Add(new XAttribute("CustomHorizAxis", axList.IndexOf(s.CustomHorizAxis)));
                if (s.Function != null) e.Add(With(Props("Function", s.Function), new XAttribute("Type", s.Function.GetType().FullName)));
                var src = s.SourceSeries.Select(q => list.IndexOf(q)).Where(i => i >= 0).ToList();
                if (src.Count > 0) e.Add(new XElement("Source", string.Join(";", src)));
                if (data)
                {
                    var d = new XElement("Data", new XAttribute("Count", s.Count));
                    foreach (var l in s.ValuesLists)
                        d.Add(new XElement("List", new XAttribute("Name", l.Name), new XAttribute("DateTime", l.DateTime), new XAttribute("Order", l.Order), string.Join(";", l.Select(v => v.ToString("R", Inv)))));
                    if (s.Labels.Any(t => t != "")) d.Add(new XElement("Labels", s.Labels.Select(t => new XElement("L", t))));
                    if (s.Colors.Any(k => !k.IsEmpty)) d.Add(new XElement("Colors", string.Join(";", s.Colors.Select(k => k.IsEmpty ? "" : Str(k)))));
                    e.Add(d);
                }
                x.Add(e);
            }
            foreach (var t in c.Tools)
            {
                var e = Props("Tool", t); e.Add(new XAttribute("Type", t.GetType().FullName));
                if (t.Tag != null) e.Add(new XAttribute("Tag", t.Tag.ToString()));
                var ax = (t as Tools.AxisScroll)?.Axis ?? (t as Tools.AxisBreaksTool)?.Axis;
                if (ax != null) e.Add(new XAttribute("Axis", axList.IndexOf(ax)));
                var ser = (t as Tools.ExtraLegend)?.Series ?? (t as Tools.CursorTool)?.Series;
                if (ser != null) e.Add(new XAttribute("Series", list.IndexOf(ser)));
                if (t is Tools.AxisBreaksTool bt) foreach (var b in bt.Breaks) e.Add(Props("Break", b));
                x.Add(e);
            }
            return new XDocument(new XElement("TeeChartTemplate", new XAttribute("Version", 1), x));
        }

        static Type Find(string name) => typeof(Chart).Assembly.GetType(name, false);

        public static void Read(Chart c, XDocument doc)
        {
            var x = doc.Root?.Element("Chart") ?? throw new InvalidDataException("Not a chart template.");
            bool repaint = c.AutoRepaint; c.AutoRepaint = false;
            try
            {
                c.Tools.Clear(); c.Series.Clear(); c.Axes.Custom.Clear();
                foreach (var n in new[] { "Aspect", "Legend", "Header", "SubHeader", "Footer", "SubFooter", "Panel", "Walls", "Zoom" })
                    Apply(x.Element(n), typeof(Chart).GetProperty(n).GetValue(c));
                var axEls = x.Element("Axes")?.Elements("Axis").ToList() ?? new List<XElement>();
                foreach (var ae in axEls)
                {
                    var kind = (AxisKind)Enum.Parse(typeof(AxisKind), (string)ae.Attribute("Kind"));
                    var a = kind == AxisKind.Custom ? Axes.CreateNewAxis(c) : c.Axes.All.ElementAt((int)kind);
                    Apply(ae, a);
                    a.Automatic = true;
                    if (!(bool)ae.Attribute("AutoMin")) a.Minimum = double.Parse((string)ae.Attribute("Min"), Inv);
                    if (!(bool)ae.Attribute("AutoMax")) a.Maximum = double.Parse((string)ae.Attribute("Max"), Inv);
                }
                var axList = c.Axes.All.ToList(); var made = new List<Tuple<Series, XElement>>();
                foreach (var se in x.Elements("Series"))
                {
                    var t = Find((string)se.Attribute("Type")); if (t == null) continue;
                    var s = (Series)Activator.CreateInstance(t);
                    c.Series.Add(s); Apply(se, s);
                    if (se.Attribute("Tag") != null) s.Tag = (string)se.Attribute("Tag");
                    if (se.Attribute("CustomVertAxis") != null) s.CustomVertAxis = axList.ElementAtOrDefault((int)se.Attribute("CustomVertAxis"));
                    if (se.Attribute("CustomHorizAxis") != null) s.CustomHorizAxis = axList.ElementAtOrDefault((int)se.Attribute("CustomHorizAxis"));
                    var d = se.Element("Data");
                    if (d != null)
                    {
                        int n = (int)d.Attribute("Count");
                        foreach (var le in d.Elements("List"))
                        {
                            var l = s.ValuesLists.FirstOrDefault(v => v.Name == (string)le.Attribute("Name")); if (l == null) continue;
                            l.DateTime = (bool)le.Attribute("DateTime"); l.Order = (ValueListOrder)Enum.Parse(typeof(ValueListOrder), (string)le.Attribute("Order"));
                            l.v = le.Value == "" ? new List<double>() : le.Value.Split(';').Select(v => double.Parse(v, Inv)).ToList();
                        }
                        foreach (var l in s.ValuesLists) while (l.v.Count < n) l.v.Add(0);
                        var labs = d.Element("Labels")?.Elements("L").Select(v => v.Value).ToList() ?? new List<string>();
                        var cols = ((string)d.Element("Colors") ?? "").Split(';').Select(v => v == "" ? Color.Empty : (Color)Parse(typeof(Color), v)).ToList();
                        for (int i = 0; i < n; i++) { s.Labels.Add(i < labs.Count ? labs[i] : ""); s.Colors.Add(i < cols.Count ? cols[i] : Color.Empty); }
                    }
                    made.Add(Tuple.Create(s, se));
                }
                foreach (var m in made)
                {
                    var s = m.Item1; var fe = m.Item2.Element("Function");
                    var src = ((string)m.Item2.Element("Source") ?? "").Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries).Select(i => c.Series.ElementAtOrDefault(int.Parse(i))).Where(q => q != null).ToArray();
                    var ft = fe == null ? null : Find((string)fe.Attribute("Type"));
                    if (ft != null) { var f = (Functions.Function)Activator.CreateInstance(ft); Apply(fe, f); s.Function = f; }
                    if (src.Length > 0) s.DataSource = src.Length == 1 ? (object)src[0] : src;
                }
                foreach (var te in x.Elements("Tool"))
                {
                    var t = Find((string)te.Attribute("Type")); if (t == null) continue;
                    var tool = (Tools.Tool)Activator.CreateInstance(t);
                    c.Tools.Add(tool); Apply(te, tool);
                    if (te.Attribute("Tag") != null) tool.Tag = (string)te.Attribute("Tag");
                    var ax = te.Attribute("Axis") == null ? null : axList.ElementAtOrDefault((int)te.Attribute("Axis"));
                    var ser = te.Attribute("Series") == null ? null : c.Series.ElementAtOrDefault((int)te.Attribute("Series"));
                    if (tool is Tools.AxisScroll sc) sc.Axis = ax;
                    if (tool is Tools.ExtraLegend el) el.Series = ser;
                    if (tool is Tools.CursorTool ct) ct.Series = ser;
                    if (tool is Tools.AxisBreaksTool bt)
                    {
                        bt.Axis = ax;
                        foreach (var be in te.Elements("Break")) { var b = new Tools.AxisBreak(bt); Apply(be, b); bt.Breaks.Add(b); }
                    }
                }
            }
            finally { c.AutoRepaint = repaint; c.Invalidate(); }
        }
    }
}

namespace Steema.TeeChart
{
    public class ChartImport
    {
        public ChartImport(Chart c) { Template = new TemplateImport(c); }
        public TemplateImport Template { get; }
    }

    // Loads a template written by Export.Template into the chart, replacing its series, axes and tools.
    public class TemplateImport
    {
        readonly Chart chart;
        public TemplateImport(Chart c) { chart = c; }
        public void Load(string fileName) { using (var f = File.OpenRead(fileName)) Load(f); }
        public void Load(Stream stream) => global::Steema.TeeChart.Export.Template.Read(chart, XDocument.Load(stream));
    }
}
