// Stand-in for Microsoft.Office.Interop.Excel: an in-memory Excel. Application, workbooks, sheets and ranges
// over a sparse cell grid (value, fill colour, comment per cell). Workbooks are opened from and saved as CSV
// text. Failures are COMExceptions with Excel's HRESULT, as the interop assembly raises them.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;

namespace Microsoft.Office.Interop.Excel
{
    /// <summary>
    /// Simulates Excel in memory. An application holds workbooks, each workbook holds sheets, and
    /// each sheet keeps a sparse dictionary of cells keyed by row and column. Ranges are lists of
    /// rectangles that read and write through that dictionary. Most edits store through Put, which
    /// drops a cell left with no value, colour or note, and then call Touch, which clears Saved and
    /// raises the application's Changed event. Workbooks load from and save to delimited text only.
    /// </summary>
    public enum XlReferenceStyle { xlA1 = 1, xlR1C1 = -4150 }

    static class Xl
    {
        public const int MaxRows = 1048576, MaxCols = 16384, Down = -4121, Right = -4161;
        public static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        public static COMException Fail(string m) => new COMException(m, unchecked((int)0x800A03EC));
        public static bool None(object o) => o == null || o is System.Reflection.Missing;
        public static int Int(object o) => Convert.ToInt32(o, Inv);
        public static string ColName(int c)
        {
            var s = "";
            for (; c > 0; c = (c - 1) / 26) s = (char)('A' + (c - 1) % 26) + s;
            return s;
        }
        public static string Sheet(string book, string sheet)
        {
            var s = "[" + book + "]" + sheet;
            return (book + sheet).All(ch => char.IsLetterOrDigit(ch) || ch == '_' || ch == '.') ? s : "'" + s.Replace("'", "''") + "'";
        }
    }

    // A rectangle of cells, 1-based and inclusive.
    struct Box
    {
        public int R1, C1, R2, C2;
        public Box(int r1, int c1, int r2, int c2)
        {
            R1 = Math.Min(r1, r2); R2 = Math.Max(r1, r2); C1 = Math.Min(c1, c2); C2 = Math.Max(c1, c2);
            if (R1 < 1 || C1 < 1 || R2 > Xl.MaxRows || C2 > Xl.MaxCols) throw Xl.Fail("Application-defined or object-defined error");
        }
        public int H => R2 - R1 + 1;
        public int W => C2 - C1 + 1;
        public bool WholeRows => C1 == 1 && C2 == Xl.MaxCols;
        public bool WholeCols => R1 == 1 && R2 == Xl.MaxRows;
    }

    // The Excel application. Besides the Excel members it has three plain events for the host program:
    // Changed (cells, sheets, workbooks or activation changed), SelectionChanged and AfterSave.
    public class _Application
    {
        internal Workbook active;
        public _Application() { Workbooks = new Workbooks(this); }
        public Workbooks Workbooks { get; }
        public Workbook ActiveWorkbook => active;
        public object ActiveSheet => active?.ActiveSheet;
        public Window ActiveWindow => active?.Window;
        public Sheets Worksheets => (active ?? throw Xl.Fail("No workbook is open")).Worksheets;
        public object Selection
        {
            get => (active?.ActiveSheet as _Worksheet)?.selection;
            // Excel's Application.Selection is read-only. This stub also accepts a Range here and
            // selects it.
            set => ((Range)value).Select();
        }
        public Core.COMAddIns COMAddIns { get; } = new Core.COMAddIns();
        public event EventHandler Changed;
        public event Action<Worksheet, Range> SelectionChanged;
        public event Action<Workbook> AfterSave;
        internal void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
        internal void OnSelection(Worksheet ws, Range r) => SelectionChanged?.Invoke(ws, r);
        internal void OnSaved(Workbook wb) => AfterSave?.Invoke(wb);
    }

    public class Application : _Application
    {
        public Application() { }
    }

    public class Window
    {
        readonly Workbook wb;
        internal Window(Workbook w) { wb = w; }
        public object ActiveSheet => wb.ActiveSheet;
        public object Selection => wb.active?.selection;
        public bool DisplayGridlines { get; set; } = true;
        public bool DisplayHeadings { get; set; } = true;
    }

    public class Workbooks : IEnumerable
    {
        readonly _Application app;
        internal readonly List<Workbook> list = new List<Workbook>();
        int made;
        internal Workbooks(_Application a) { app = a; }
        internal string NextName() => "Book" + ++made;
        public int Count => list.Count;
        public Workbook this[object Index]
        {
            get
            {
                var w = Index is string s ? list.FirstOrDefault(b => string.Equals(b.Name, s, StringComparison.OrdinalIgnoreCase))
                    : Xl.Int(Index) is int i && i >= 1 && i <= list.Count ? list[i - 1] : null;
                return w ?? throw new COMException("Invalid index.", unchecked((int)0x8002000B));
            }
        }
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();

        /// <summary>
        /// Template is ignored, so every new workbook gets one blank sheet. Excel builds the
        /// workbook from the given template file or type.
        /// </summary>
        public Workbook Add(object Template = null)
        {
            var wb = new Workbook(app);
            wb.Activate();
            return wb;
        }

        // Opens a CSV (comma, semicolon or tab separated) text file as a workbook with one sheet.
        public Workbook Open(string Filename)
        {
            // Only delimited text opens here, and Load refuses zipped workbooks. Excel also reads
            // its own workbook formats such as .xlsx.
            var full = System.IO.Path.GetFullPath(Filename);
            var open = list.FirstOrDefault(b => string.Equals(b.FullName, full, StringComparison.OrdinalIgnoreCase));
            if (open == null)
            {
                if (!File.Exists(full)) throw Xl.Fail("'" + Filename + "' could not be found.");
                open = new Workbook(app);
                open.Load(full);
            }
            open.Activate();
            return open;
        }
    }

    public interface _Workbook { void Activate(); }

    public class Workbook : _Workbook
    {
        internal readonly _Application app;
        internal readonly Sheets sheets;
        internal Worksheet active;
        internal readonly Window Window;
        char sep = ',';

        internal Workbook(_Application a)
        {
            app = a;
            Name = a.Workbooks.NextName();
            Window = new Window(this);
            sheets = new Sheets(this);
            active = sheets.Add();
            Saved = true;
            a.Workbooks.list.Add(this);
            a.OnChanged();
        }

        public _Application Application => app;
        public string Name { get; private set; }
        public string Path { get; private set; } = "";
        public string FullName => Path == "" ? Name : System.IO.Path.Combine(Path, Name);
        public bool Saved { get; set; }
        public Sheets Sheets => sheets;
        public Sheets Worksheets => sheets;
        public object ActiveSheet => active;

        public void Activate()
        {
            app.active = this;
            app.OnChanged();
        }

        public void Save() => SaveAs();

        // Writes the active sheet as CSV text; without a file name to FullName (a new workbook goes to Documents).
        public void SaveAs(object Filename = null, object FileFormat = null)
        {
            // FileFormat is ignored, and only the active sheet is written, as delimited text.
            // Excel writes the requested format and, for workbook formats, keeps every sheet.
            var file = Xl.None(Filename) ? (Path != "" ? FullName : System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), Name + ".csv")) : Filename.ToString();
            file = System.IO.Path.GetFullPath(file);
            var sb = new StringBuilder();
            int rows = active.UsedRowCount, cols = active.UsedColumnCount;
            for (int r = 1; r <= rows; r++)
            {
                for (int c = 1; c <= cols; c++)
                {
                    if (c > 1) sb.Append(sep);
                    sb.Append(Field(active.GetValue(r, c)));
                }
                sb.Append("\r\n");
            }
            File.WriteAllText(file, sb.ToString(), new UTF8Encoding(false));
            Name = System.IO.Path.GetFileName(file);
            Path = System.IO.Path.GetDirectoryName(file);
            Saved = true;
            app.OnChanged();
            app.OnSaved(this);
        }

        public void Close(object SaveChanges = null, object Filename = null)
        {
            // Without SaveChanges, an edited workbook is closed and its changes are dropped. Excel
            // asks the user whether to save them unless alerts are turned off.
            if (!Xl.None(SaveChanges) && Convert.ToBoolean(SaveChanges)) SaveAs(Xl.None(Filename) ? null : Filename);
            app.Workbooks.list.Remove(this);
            if (app.active == this) app.active = app.Workbooks.list.LastOrDefault();
            app.OnChanged();
        }

        string Field(object v)
        {
            string s;
            switch (v)
            {
                case null: return "";
                case double d: return d.ToString("R", Xl.Inv);
                case bool b: return b ? "TRUE" : "FALSE";
                case DateTime t: s = t.ToString(t.TimeOfDay == TimeSpan.Zero ? "yyyy-MM-dd" : "yyyy-MM-dd HH:mm:ss", Xl.Inv); break;
                default: s = Convert.ToString(v, Xl.Inv); break;
            }
            return s.IndexOfAny(new[] { sep, '"', '\r', '\n' }) < 0 ? s : "\"" + s.Replace("\"", "\"\"") + "\"";
        }

        internal void Load(string file)
        {
            var bytes = File.ReadAllBytes(file);
            if (bytes.Length > 1 && bytes[0] == 'P' && bytes[1] == 'K')
                throw Xl.Fail("'" + file + "' is a zipped workbook; this Excel reads CSV text files only.");
            string t;
            // Bytes are decoded as UTF-8, falling back to Latin-1. Excel reads a CSV without a
            // byte order mark in the system code page.
            try { t = new UTF8Encoding(false, true).GetString(bytes).TrimStart('\uFEFF'); }
            catch (DecoderFallbackException) { t = Encoding.GetEncoding("iso-8859-1").GetString(bytes); }

            var first = t.Split('\n')[0];
            // The separator is guessed from the first line as the most frequent of comma,
            // semicolon and tab. Excel takes it from the regional list separator instead.
            sep = new[] { ',', ';', '\t' }.OrderByDescending(ch => first.Count(x => x == ch)).First();
            var ws = active;
            ws.Rename(Clean(System.IO.Path.GetFileNameWithoutExtension(file)));
            int row = 1, col = 1;
            bool q = false;
            var f = new StringBuilder();
            for (int i = 0; i <= t.Length; i++)
            {
                char ch = i < t.Length ? t[i] : '\n';
                if (q)
                {
                    if (ch != '"') f.Append(ch);
                    else if (i + 1 < t.Length && t[i + 1] == '"') { f.Append('"'); i++; }
                    else q = false;
                }
                else if (ch == '"') q = true;
                else if (ch == sep || ch == '\n' || ch == '\r')
                {
                    ws.Put(row, col, Parse(f.ToString()));
                    f.Clear();
                    if (ch == sep) col++;
                    else
                    {
                        if (ch == '\r' && i + 1 < t.Length && t[i + 1] == '\n') i++;
                        row++; col = 1;
                    }
                }
                else f.Append(ch);
            }
            Name = System.IO.Path.GetFileName(file);
            Path = System.IO.Path.GetDirectoryName(file);
            Saved = true;
        }

        // Numbers in invariant culture; in a semicolon file also with a decimal comma ("1,5"). Anything else stays text.
        object Parse(string s)
        {
            var n = s.Trim();
            if (sep == ';' && n.Contains(",") && !n.Contains(".")) n = n.Replace(',', '.');
            if (n.Any(char.IsDigit) && double.TryParse(n, NumberStyles.Float, Xl.Inv, out var d)) return d;
            return s.Length == 0 ? null : s;
        }

        static string Clean(string s)
        {
            s = new string(s.Select(ch => @"\/?*[]:".IndexOf(ch) >= 0 ? '_' : ch).ToArray()).Trim('\'');
            return s.Length == 0 ? "Sheet1" : s.Length > 31 ? s.Substring(0, 31) : s;
        }
    }

    public class Sheets : IEnumerable
    {
        readonly Workbook wb;
        internal readonly List<Worksheet> list = new List<Worksheet>();
        int made;
        internal Sheets(Workbook w) { wb = w; }
        public int Count => list.Count;
        public Worksheet this[object Index]
        {
            get
            {
                var w = Index is string s ? list.FirstOrDefault(x => string.Equals(x.Name, s, StringComparison.OrdinalIgnoreCase))
                    : Xl.Int(Index) is int i && i >= 1 && i <= list.Count ? list[i - 1] : null;
                return w ?? throw new COMException("Invalid index.", unchecked((int)0x8002000B));
            }
        }
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();

        // New sheets go before the active sheet (or Before/After the given sheet) and become active.
        public Worksheet Add(object Before = null, object After = null, object Count = null, object Type = null)
        {
            // Type is ignored, so only worksheets are added. Excel can also add chart and other
            // sheet types here.
            Worksheet ws = null;
            for (int n = Xl.None(Count) ? 1 : Xl.Int(Count); n > 0; n--)
            {
                string name;
                do name = "Sheet" + ++made; while (list.Any(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase)));
                ws = new Worksheet(wb, name);
                int at = Before is Worksheet b ? list.IndexOf(b) : After is Worksheet a ? list.IndexOf(a) + 1 : wb.active == null ? list.Count : list.IndexOf(wb.active);
                list.Insert(Math.Max(0, at), ws);
                wb.active = ws;
            }
            wb.Saved = false;
            wb.app.OnChanged();
            return ws;
        }
    }

    // A worksheet: sparse cells keyed by row and column. GetValue/SetValue/GetColor/GetComment and
    // UsedRowCount/UsedColumnCount are for the host program.
    public class _Worksheet
    {
        internal sealed class Cell { public object V; public int? Color; public string Note; }
        internal readonly Dictionary<long, Cell> cells = new Dictionary<long, Cell>();
        internal readonly Workbook wb;
        internal Range selection;
        string name;

        internal _Worksheet(Workbook w, string n)
        {
            wb = w; name = n;
            selection = new Range((Worksheet)this, new Box(1, 1, 1, 1));
            Shapes = new Shapes();
        }

        internal static long Key(int r, int c) => ((long)r << 16) | (uint)c;
        internal static int RowOf(long k) => (int)(k >> 16);
        internal static int ColOf(long k) => (int)(k & 0xFFFF);

        internal Cell Get(int r, int c)
        {
            if (!cells.TryGetValue(Key(r, c), out var x)) cells[Key(r, c)] = x = new Cell();
            return x;
        }
        internal void Tidy(int r, int c)
        {
            if (cells.TryGetValue(Key(r, c), out var x) && x.V == null && x.Color == null && x.Note == null) cells.Remove(Key(r, c));
        }
        internal void Put(int r, int c, object v) { Get(r, c).V = v; Tidy(r, c); }
        internal void Touch() { wb.Saved = false; wb.app.OnChanged(); }

        public Workbook Parent => wb;
        public _Application Application => wb.app;
        public Shapes Shapes { get; }
        public bool DisplayPageBreaks { get; set; }

        public string Name
        {
            get => name;
            set
            {
                if (string.IsNullOrEmpty(value) || value.Length > 31 || value.IndexOfAny(@"\/?*[]:".ToCharArray()) >= 0 || value[0] == '\'' || value[value.Length - 1] == '\'')
                    throw Xl.Fail("The sheet name '" + value + "' is not valid.");
                if (wb.sheets.list.Any(s => s != this && string.Equals(s.name, value, StringComparison.OrdinalIgnoreCase)))
                    throw Xl.Fail("That name is already taken. Try a different one.");
                Rename(value);
            }
        }
        internal void Rename(string n) { name = n; Touch(); }

        public object GetValue(int row, int col) => cells.TryGetValue(Key(row, col), out var x) ? x.V : null;
        // The grid's edit: only a value that differs from the cell's marks the workbook changed.
        public void SetValue(int row, int col, object value) { value = Norm(value); if (Equals(value, GetValue(row, col))) return; Put(row, col, value); Touch(); }
        public int? GetColor(int row, int col) => cells.TryGetValue(Key(row, col), out var x) ? x.Color : null;
        public string GetComment(int row, int col) => cells.TryGetValue(Key(row, col), out var x) ? x.Note : null;
        public int UsedRowCount => cells.Count == 0 ? 0 : cells.Keys.Max(RowOf);
        public int UsedColumnCount => cells.Count == 0 ? 0 : cells.Keys.Max(ColOf);

        // Excel keeps numbers as Double; empty text empties the cell.
        internal static object Norm(object v)
        {
            switch (v)
            {
                case null: case DBNull _: return null;
                case string s: return s.Length == 0 ? null : s;
                case double _: case bool _: case DateTime _: return v;
                case char ch: return ch.ToString();
                case Array a: return a.Length == 0 ? null : Norm(a.Cast<object>().First());
                default:
                    if (v is Enum || v is decimal || v.GetType().IsPrimitive) return Convert.ToDouble(v, Xl.Inv);
                    throw new COMException("Type mismatch.", unchecked((int)0x80020005));
            }
        }

        public Range Cells => new Range((Worksheet)this, new Box(1, 1, Xl.MaxRows, Xl.MaxCols));

        public Range UsedRange
        {
            get
            {
                if (cells.Count == 0) return new Range((Worksheet)this, new Box(1, 1, 1, 1));
                return new Range((Worksheet)this, new Box(cells.Keys.Min(RowOf), cells.Keys.Min(ColOf), UsedRowCount, UsedColumnCount));
            }
        }

        // Range("A1:B3"), Range("A:B"), Range("1:3"), Range("A1,C3"), Range(cell1, cell2) with addresses or ranges.
        public Range Range(object Cell1, object Cell2 = null)
        {
            var a = Boxes(Cell1);
            if (Xl.None(Cell2)) return new Range((Worksheet)this, a);
            var b = Boxes(Cell2)[0];
            return new Range((Worksheet)this, new Box(Math.Min(a[0].R1, b.R1), Math.Min(a[0].C1, b.C1), Math.Max(a[0].R2, b.R2), Math.Max(a[0].C2, b.C2)));
        }

        Box[] Boxes(object cell)
        {
            if (cell is Range r)
            {
                if (r.ws != this) throw Xl.Fail("Method 'Range' of object '_Worksheet' failed");
                return r.boxes;
            }
            if (!(cell is string s) || s.Trim().Length == 0) throw Xl.Fail("Method 'Range' of object '_Worksheet' failed");
            return s.Split(',').Select(Area).ToArray();
        }

        Box Area(string s)
        {
            int bang = s.LastIndexOf('!');
            if (bang >= 0)
            {
                var sheet = s.Substring(0, bang).Trim().Trim('\'');
                if (sheet.Contains("]")) sheet = sheet.Substring(sheet.IndexOf(']') + 1);
                if (!string.Equals(sheet.Replace("''", "'"), name, StringComparison.OrdinalIgnoreCase)) throw Xl.Fail("Method 'Range' of object '_Worksheet' failed");
                s = s.Substring(bang + 1);
            }
            var p = s.Split(':');
            if (p.Length > 2) throw Xl.Fail("Method 'Range' of object '_Worksheet' failed");
            Ref(p[0], out int r1, out int c1);
            if (p.Length == 1)
            {
                if (r1 == 0 || c1 == 0) throw Xl.Fail("Method 'Range' of object '_Worksheet' failed");
                return new Box(r1, c1, r1, c1);
            }
            Ref(p[1], out int r2, out int c2);
            if (r1 == 0 && r2 == 0 && c1 > 0 && c2 > 0) return new Box(1, c1, Xl.MaxRows, c2);
            if (c1 == 0 && c2 == 0 && r1 > 0 && r2 > 0) return new Box(r1, 1, r2, Xl.MaxCols);
            if (r1 == 0 || r2 == 0 || c1 == 0 || c2 == 0) throw Xl.Fail("Method 'Range' of object '_Worksheet' failed");
            return new Box(r1, c1, r2, c2);
        }

        static void Ref(string s, out int r, out int c)
        {
            s = s.Trim().Replace("$", "").ToUpperInvariant();
            int i = 0; r = 0; c = 0;
            for (; i < s.Length && s[i] >= 'A' && s[i] <= 'Z'; i++) c = Math.Min(c * 26 + s[i] - 'A' + 1, Xl.MaxCols + 1);
            if ((i < s.Length && (!int.TryParse(s.Substring(i), NumberStyles.None, Xl.Inv, out r) || r < 1)) || c > Xl.MaxCols || r > Xl.MaxRows)
                throw Xl.Fail("Method 'Range' of object '_Worksheet' failed");
        }

        public void Activate()
        {
            wb.active = (Worksheet)this;
            wb.Activate();
        }
        /// <summary>
        /// Replace is ignored, so selecting a sheet never adds it to a group of selected sheets.
        /// Excel does that when Replace is False.
        /// </summary>
        public void Select(object Replace = null) => Activate();

        // Pastes the clipboard: a picture becomes a shape at the destination, text (tab separated) fills cells.
        public void Paste(object Destination = null, object Link = null)
        {
            var at = Destination as Range ?? selection;
            var img = System.Windows.Forms.Clipboard.ContainsImage() ? System.Windows.Forms.Clipboard.GetImage() : null;
            if (img != null)
            {
                Shapes.Add(img, at.Left, at.Top, img.Width * 0.75f, img.Height * 0.75f);
            }
            else if (System.Windows.Forms.Clipboard.ContainsText())
            {
                var lines = System.Windows.Forms.Clipboard.GetText().Replace("\r\n", "\n").TrimEnd('\n').Split('\n');
                for (int i = 0; i < lines.Length; i++)
                {
                    var f = lines[i].Split('\t');
                    for (int j = 0; j < f.Length; j++)
                        Put(at.Row + i, at.Column + j, double.TryParse(f[j], NumberStyles.Float, CultureInfo.CurrentCulture, out var d) ? d : Norm(f[j]));
                }
            }
            else throw Xl.Fail("Paste method of Worksheet class failed");
            Touch();
        }
    }

    public class Worksheet : _Worksheet
    {
        internal Worksheet(Workbook w, string n) : base(w, n) { }
    }

    // One or more rectangular areas of a sheet. Cells/Rows/Columns views differ only in Count and Item.
    public class Range : IEnumerable
    {
        internal readonly Worksheet ws;
        internal readonly Box[] boxes;
        readonly int kind; // 0 cells, 1 rows, 2 columns

        internal Range(Worksheet s, params Box[] b) : this(s, b, 0) { }
        Range(Worksheet s, Box[] b, int k) { ws = s; boxes = b; kind = k; }

        Box B => boxes[0];
        Range Cell(int r, int c) => new Range(ws, new Box(r, c, r, c));

        public Worksheet Worksheet => ws;
        public Worksheet Parent => ws;
        public _Application Application => ws.wb.app;
        public int Row => B.R1;
        public int Column => B.C1;
        public Range Cells => new Range(ws, boxes, 0);
        public Range Rows => new Range(ws, boxes, 1);
        public Range Columns => new Range(ws, boxes, 2);
        public Areas Areas => new Areas(this);
        public Interior Interior => new Interior(this);
        /// <summary>
        /// Top and Left come from a fixed 15-point row height and 48-point column width. Excel
        /// measures the actual heights and widths of the rows above and the columns to the left.
        /// </summary>
        public double Top => (B.R1 - 1) * 15.0;
        public double Left => (B.C1 - 1) * 48.0;

        public int Count => checked((int)boxes.Sum(b => kind == 1 ? b.H : kind == 2 ? b.W : (long)b.H * b.W));

        // Item(row, column) relative to the first area's top left (may reach outside it); Item(n) counts
        // cells row by row, or gives the n-th row/column of a Rows/Columns view.
        public Range this[object RowIndex, object ColumnIndex = null]
        {
            get
            {
                int i = Xl.Int(RowIndex) - 1;
                if (!Xl.None(ColumnIndex)) return Cell(B.R1 + i, B.C1 + Xl.Int(ColumnIndex) - 1);
                if (kind == 1) return new Range(ws, new[] { new Box(B.R1 + i, B.C1, B.R1 + i, B.C2) }, 1);
                if (kind == 2) return new Range(ws, new[] { new Box(B.R1, B.C1 + i, B.R2, B.C1 + i) }, 2);
                return Cell(B.R1 + i / B.W, B.C1 + i % B.W);
            }
        }

        public IEnumerator GetEnumerator()
        {
            foreach (var b in boxes)
                for (int r = b.R1; r <= b.R2; r++)
                    for (int c = b.C1; c <= b.C2; c++) yield return Cell(r, c);
        }

        public Range Offset(object RowOffset = null, object ColumnOffset = null)
        {
            int dr = Xl.None(RowOffset) ? 0 : Xl.Int(RowOffset), dc = Xl.None(ColumnOffset) ? 0 : Xl.Int(ColumnOffset);
            return new Range(ws, boxes.Select(b => new Box(b.R1 + dr, b.C1 + dc, b.R2 + dr, b.C2 + dc)).ToArray());
        }

        public Range Resize(object RowSize = null, object ColumnSize = null)
        {
            int h = Xl.None(RowSize) ? B.H : Xl.Int(RowSize), w = Xl.None(ColumnSize) ? B.W : Xl.Int(ColumnSize);
            if (h < 1 || w < 1) throw Xl.Fail("Application-defined or object-defined error");
            return new Range(ws, new Box(B.R1, B.C1, B.R1 + h - 1, B.C1 + w - 1));
        }

        // One cell gives its value; more cells give a 1-based object[rows, columns] of the first area.
        public object Value { get => Get(false); set => Set(value); }
        public object Value2 { get => Get(true); set => Set(value); }

        object Get(bool two)
        {
            Func<object, object> outv = v => two && v is DateTime t ? t.ToOADate() : v;
            var b = B;
            if (b.H == 1 && b.W == 1) return outv(ws.GetValue(b.R1, b.C1));
            var a = (object[,])Array.CreateInstance(typeof(object), new[] { b.H, b.W }, new[] { 1, 1 });
            for (int r = 0; r < b.H; r++)
                for (int c = 0; c < b.W; c++) a[r + 1, c + 1] = outv(ws.GetValue(b.R1 + r, b.C1 + c));
            return a;
        }

        // An array fills the cells it covers (a 1-D array is one row); cells beyond it get #N/A. A scalar fills every cell.
        void Set(object v)
        {
            var a = v as Array;
            bool single = boxes.Length == 1 && B.H == 1 && B.W == 1;
            foreach (var b in boxes)
                for (int r = 0; r < b.H; r++)
                    for (int c = 0; c < b.W; c++)
                    {
                        object x = v;
                        if (a != null && !single)
                        {
                            // Cells beyond the array get the text "#N/A". Excel puts the #N/A
                            // error value there, which reads back through interop as an Int32
                            // error code, not a string.
                            if (a.Rank == 2) x = r < a.GetLength(0) && c < a.GetLength(1) ? a.GetValue(a.GetLowerBound(0) + r, a.GetLowerBound(1) + c) : "#N/A";
                            else x = c < a.Length ? a.GetValue(a.GetLowerBound(0) + c) : "#N/A";
                        }
                        ws.Put(b.R1 + r, b.C1 + c, _Worksheet.Norm(x));
                    }
            ws.Touch();
        }

        internal void SetColor(int? ole)
        {
            foreach (var b in boxes)
                for (int r = b.R1; r <= b.R2; r++)
                    for (int c = b.C1; c <= b.C2; c++) { ws.Get(r, c).Color = ole; ws.Tidy(r, c); }
            ws.Touch();
        }

        public string Address(bool RowAbsolute = true, bool ColumnAbsolute = true, XlReferenceStyle ReferenceStyle = XlReferenceStyle.xlA1, bool External = false, object RelativeTo = null)
        {
            var rel = RelativeTo as Range;
            int rr = rel?.Row ?? 1, rc = rel?.Column ?? 1;
            bool a1 = ReferenceStyle != XlReferenceStyle.xlR1C1;
            string R(int r) => a1 ? (RowAbsolute ? "$" : "") + r : RowAbsolute ? "R" + r : r == rr ? "R" : "R[" + (r - rr) + "]";
            string C(int c) => a1 ? (ColumnAbsolute ? "$" : "") + Xl.ColName(c) : ColumnAbsolute ? "C" + c : c == rc ? "C" : "C[" + (c - rc) + "]";
            string One(Box b)
            {
                if (b.WholeRows) return R(b.R1) + ":" + R(b.R2);
                if (b.WholeCols) return C(b.C1) + ":" + C(b.C2);
                var s = a1 ? C(b.C1) + R(b.R1) : R(b.R1) + C(b.C1);
                return b.H == 1 && b.W == 1 ? s : s + ":" + (a1 ? C(b.C2) + R(b.R2) : R(b.R2) + C(b.C2));
            }
            var text = string.Join(",", boxes.Select(One));
            return External ? Xl.Sheet(ws.wb.Name, ws.Name) + "!" + text : text;
        }

        public object Select()
        {
            if (ws.wb.app.active != ws.wb || ws.wb.active != ws) throw Xl.Fail("Select method of Range class failed");
            ws.selection = this;
            ws.wb.app.OnSelection(ws, this);
            return true;
        }

        public Comment Comment => ws.GetComment(Row, Column) == null ? null : new Comment(ws, Row, Column);

        public Comment AddComment(object Text = null)
        {
            if (Count != 1 || ws.GetComment(Row, Column) != null) throw Xl.Fail("AddComment method of Range class failed");
            ws.Get(Row, Column).Note = Xl.None(Text) ? "" : Text.ToString();
            ws.Touch();
            return new Comment(ws, Row, Column);
        }

        public void ClearComments()
        {
            foreach (var k in ws.cells.Keys.Where(k => boxes.Any(b => In(b, _Worksheet.RowOf(k), _Worksheet.ColOf(k)))).ToList())
            {
                ws.cells[k].Note = null;
                ws.Tidy(_Worksheet.RowOf(k), _Worksheet.ColOf(k));
            }
            ws.Touch();
        }

        static bool In(Box b, int r, int c) => r >= b.R1 && r <= b.R2 && c >= b.C1 && c <= b.C2;

        // Inserts empty cells over the first area, moving cells below it down (xlShiftDown) or those to its
        // right further right (xlShiftToRight). Without Shift, whole columns and tall areas move right, the rest down.
        public object Insert(object Shift = null, object CopyOrigin = null)
        {
            var b = B;
            int dir;
            // CopyOrigin is ignored, and the inserted cells stay empty. Excel gives them the
            // formatting of neighbouring cells.
            if (Xl.None(Shift)) dir = b.WholeCols || (!b.WholeRows && b.H > b.W) ? Xl.Right : Xl.Down;
            else if (Shift is IConvertible && !(Shift is string)) dir = Xl.Int(Shift);
            else throw new COMException("Type mismatch.", unchecked((int)0x80020005));
            bool down = dir == Xl.Down;
            if (!down && dir != Xl.Right) throw Xl.Fail("Insert method of Range class failed");
            var moved = ws.cells.Where(p =>
            {
                int r = _Worksheet.RowOf(p.Key), c = _Worksheet.ColOf(p.Key);
                return down ? c >= b.C1 && c <= b.C2 && r >= b.R1 : r >= b.R1 && r <= b.R2 && c >= b.C1;
            }).ToList();
            foreach (var p in moved) ws.cells.Remove(p.Key);
            foreach (var p in moved)
            {
                int r = _Worksheet.RowOf(p.Key) + (down ? b.H : 0), c = _Worksheet.ColOf(p.Key) + (down ? 0 : b.W);
                // Cells pushed past the last row or column are dropped silently. Excel refuses an
                // insert that would shift nonblank cells off the sheet.
                if (r <= Xl.MaxRows && c <= Xl.MaxCols) ws.cells[_Worksheet.Key(r, c)] = p.Value;
            }
            ws.Touch();
            return true;
        }
    }

    public class Areas : IEnumerable
    {
        readonly Range r;
        internal Areas(Range r) { this.r = r; }
        public int Count => r.boxes.Length;
        public Range this[int Index] => new Range(r.ws, r.boxes[Index - 1]);
        public IEnumerator GetEnumerator() => r.boxes.Select(b => new Range(r.ws, b)).GetEnumerator();
    }

    // Fill colour of a range, kept per cell as an OLE colour (0xBBGGRR); no fill reads as white.
    public class Interior
    {
        readonly Range r;
        internal Interior(Range r) { this.r = r; }
        public object Color
        {
            // For several cells with different fills, this reads only the top-left cell's colour.
            // Excel returns a null value for a mixed range.
            get => (double)(r.ws.GetColor(r.Row, r.Column) ?? 0xFFFFFF);
            set => r.SetColor(Xl.None(value) ? (int?)null : Xl.Int(value));
        }
    }

    public class Comment
    {
        readonly Worksheet ws;
        readonly int row, col;
        internal Comment(Worksheet s, int r, int c) { ws = s; row = r; col = c; }
        public string Text(object Text = null)
        {
            if (!Xl.None(Text)) { ws.Get(row, col).Note = Text.ToString(); ws.Touch(); }
            return ws.GetComment(row, col);
        }
        public void Delete() { ws.Range(ws.Cells[row, col]).ClearComments(); }
    }

    // Pictures on a sheet, positioned in points.
    public class Shapes : IEnumerable
    {
        internal readonly List<Shape> list = new List<Shape>();
        int made;
        public int Count => list.Count;
        public Shape this[object Index]
        {
            get
            {
                if (Index is string s) return list.FirstOrDefault(x => x.Name == s) ?? throw Xl.Fail("The item with the specified name wasn't found.");
                if (!(Index is IConvertible)) throw new COMException("Type mismatch.", unchecked((int)0x80020005));
                int i = Xl.Int(Index);
                return i >= 1 && i <= list.Count ? list[i - 1] : throw Xl.Fail("The index into the specified collection is out of bounds.");
            }
        }
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();

        internal Shape Add(Image img, double left, double top, double width, double height)
        {
            var s = new Shape(this) { Name = "Picture " + ++made, Image = img, Left = (float)left, Top = (float)top, Width = (float)width, Height = (float)height };
            list.Add(s);
            return s;
        }

        // Width/Height below zero keep the picture's own size (in points at 96 dpi).
        public Shape AddPicture(string Filename, object LinkToFile, object SaveWithDocument, float Left, float Top, float Width = -1, float Height = -1)
        {
            // LinkToFile and SaveWithDocument are ignored, and the picture is always copied into
            // memory with no link to the file. Excel honours both arguments.
            if (!File.Exists(Filename)) throw Xl.Fail("Unable to get the AddPicture property of the Shapes class");
            Image img;
            using (var f = Image.FromFile(Filename)) img = new Bitmap(f);
            return Add(img, Left, Top, Width < 0 ? img.Width * 0.75 : Width, Height < 0 ? img.Height * 0.75 : Height);
        }
    }

    public class Shape
    {
        readonly Shapes owner;
        internal Shape(Shapes s) { owner = s; }
        public string Name { get; set; }
        public float Left { get; set; }
        public float Top { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public Image Image { get; internal set; }
        public void Delete() => owner.list.Remove(this);
    }
}
