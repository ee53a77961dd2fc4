// Stand-in for Steema TeeChart (.NET): series functions. A series whose Function and DataSource are set
// is filled by the function from the source series (recalculated when the sources change).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using Steema.TeeChart.Styles;

namespace Steema.TeeChart.Functions
{
    public enum PeriodStyles { NumPoints, Range }
    public enum PeriodAligns { First, Center, Last }
    public enum TrendStyles { Normal, Logarithmic, Exponential }
    public enum DownSamplingMethod { Average, Max, Min, MinMax, MinMaxFirstLast, MinMaxFirstLastNull }

    [TypeConverter(typeof(ExpandableObjectConverter))]
    public abstract class Function
    {
        double period;
        PeriodStyles periodStyle; PeriodAligns periodAlign = PeriodAligns.Center;
        [Browsable(false)] public Series Series { get; internal set; }
        public double Period { get => period; set { period = Math.Max(0, value); Recalculate(); } }
        public PeriodStyles PeriodStyle { get => periodStyle; set { periodStyle = value; Recalculate(); } }
        public PeriodAligns PeriodAlign { get => periodAlign; set { periodAlign = value; Recalculate(); } }
        public void Recalculate() => Series?.CheckDataSource();
        public override string ToString() => GetType().Name;

        protected void AddXY(double x, double y)
        {
            if (Series.YMandatory) Series.AddValues(new[] { x, y }, "", Color.Empty);
            else Series.AddValues(new[] { y, x }, "", Color.Empty);
        }
        // The source's points as (x, value), nulls left out, in X order.
        protected static List<KeyValuePair<double, double>> Points(Series s, bool keepNulls = false) =>
            Enumerable.Range(0, s.Count).Where(i => keepNulls || !double.IsNaN(s.Mandatory[i]))
                .Select(i => new KeyValuePair<double, double>(s.NotMandatory[i], s.Mandatory[i])).OrderBy(p => p.Key).ToList();

        // Fills Series from the sources. Default: one value per period (all points when Period is 0,
        // drawn from the first to the last X), or per point index across several sources.
        public virtual void AddPoints(IList<Series> sources)
        {
            if (sources.Count > 1)
            {
                var first = sources[0]; int n = sources.Min(s => s.Count);
                for (int i = 0; i < n; i++) AddXY(first.NotMandatory[i], Calculate(sources.Select(s => s.Mandatory[i]).Where(v => !double.IsNaN(v)).ToList(), null));
                return;
            }
            var pts = Points(sources[0]);
            if (pts.Count == 0) return;
            foreach (var g in Groups(pts))
            {
                double v = Calculate(g.Select(p => p.Value).ToList(), g.Select(p => p.Key).ToList());
                if (period <= 0) { AddXY(g[0].Key, v); if (g.Count > 1) AddXY(g[g.Count - 1].Key, v); }
                else AddXY(periodAlign == PeriodAligns.First ? g[0].Key : periodAlign == PeriodAligns.Last ? g[g.Count - 1].Key : (g[0].Key + g[g.Count - 1].Key) / 2, v);
            }
        }
        protected IEnumerable<List<KeyValuePair<double, double>>> Groups(List<KeyValuePair<double, double>> pts)
        {
            if (period <= 0) { yield return pts; yield break; }
            if (periodStyle == PeriodStyles.Range)
            {
                double x0 = pts[0].Key;
                foreach (var g in pts.GroupBy(p => Math.Floor((p.Key - x0) / period))) yield return g.ToList();
            }
            else for (int i = 0, n = Math.Max(1, (int)period); i < pts.Count; i += n) yield return pts.Skip(i).Take(n).ToList();
        }
        // The value of one period from its Y values (and X values when the function needs them).
        protected virtual double Calculate(List<double> ys, List<double> xs) => 0;
        protected static double Mean(IList<double> v) => v.Count == 0 ? 0 : v.Average();
    }

    public class Average : Function { protected override double Calculate(List<double> ys, List<double> xs) => Mean(ys); }
    public class High : Function { protected override double Calculate(List<double> ys, List<double> xs) => ys.Count == 0 ? 0 : ys.Max(); }
    public class Low : Function { protected override double Calculate(List<double> ys, List<double> xs) => ys.Count == 0 ? 0 : ys.Min(); }
    public class Count : Function { protected override double Calculate(List<double> ys, List<double> xs) => ys.Count; }
    public class MedianFunction : Function
    {
        protected override double Calculate(List<double> ys, List<double> xs)
        {
            if (ys.Count == 0) return 0;
            var s = ys.OrderBy(v => v).ToList(); int m = s.Count / 2;
            return s.Count % 2 == 1 ? s[m] : (s[m - 1] + s[m]) / 2;
        }
    }
    public class StdDeviation : Function
    {
        // True: the whole population (divide by N); false: a sample (N - 1).
        public bool Complete { get; set; }
        protected override double Calculate(List<double> ys, List<double> xs) => Math.Sqrt(VarianceFunction.Var(ys, Complete));
    }
    public class VarianceFunction : Function
    {
        public bool Complete { get; set; }
        internal static double Var(List<double> ys, bool complete)
        {
            int n = ys.Count; if (n < 2) return 0;
            double m = ys.Average(), ss = ys.Sum(v => (v - m) * (v - m));
            return ss / (complete ? n : n - 1);
        }
        protected override double Calculate(List<double> ys, List<double> xs) => Var(ys, Complete);
    }

    // Pearson correlation of X and Y of one series, or of the Y values of two series.
    public class CorrelationFunction : Function
    {
        internal static double R(IList<double> a, IList<double> b)
        {
            int n = Math.Min(a.Count, b.Count); if (n < 2) return 0;
            double ma = a.Take(n).Average(), mb = b.Take(n).Average(), sab = 0, saa = 0, sbb = 0;
            for (int i = 0; i < n; i++) { sab += (a[i] - ma) * (b[i] - mb); saa += (a[i] - ma) * (a[i] - ma); sbb += (b[i] - mb) * (b[i] - mb); }
            return saa == 0 || sbb == 0 ? 0 : sab / Math.Sqrt(saa * sbb);
        }
        protected override double Calculate(List<double> ys, List<double> xs) => R(xs, ys);
        public override void AddPoints(IList<Series> sources)
        {
            if (sources.Count < 2) { base.AddPoints(sources); return; }
            var a = sources[0]; var b = sources[1]; int n = Math.Min(a.Count, b.Count);
            if (n == 0) return;
            double r = R(a.Mandatory.Take(n).ToList(), b.Mandatory.Take(n).ToList());
            AddXY(a.NotMandatory.Take(n).Min(), r); AddXY(a.NotMandatory.Take(n).Max(), r);
        }
    }

    public class Cumulative : Function
    {
        public override void AddPoints(IList<Series> sources)
        {
            double sum = 0;
            foreach (var p in Points(sources[0])) { sum += p.Value; AddXY(p.Key, sum); }
        }
    }

    public class MovingAverage : Function
    {
        public override void AddPoints(IList<Series> sources)
        {
            var pts = Points(sources[0]); int n = Math.Max(1, (int)Period);
            for (int i = n - 1; i < pts.Count; i++) AddXY(pts[i].Key, pts.Skip(i - n + 1).Take(n).Average(p => p.Value));
        }
    }

    // Exponential average: e(i) = w * y(i) + (1 - w) * e(i - 1).
    public class ExpAverage : Function
    {
        public double Weight { get; set; } = 0.2;
        public override void AddPoints(IList<Series> sources)
        {
            double e = double.NaN;
            foreach (var p in Points(sources[0])) { e = double.IsNaN(e) ? p.Value : Weight * p.Value + (1 - Weight) * e; AddXY(p.Key, e); }
        }
    }

    // Exponential moving average over Period points (10 when Period is 0).
    public class ExpMovAverage : Function
    {
        public override void AddPoints(IList<Series> sources)
        {
            double a = 2 / ((Period > 0 ? Period : 10) + 1), e = double.NaN;
            foreach (var p in Points(sources[0])) { e = double.IsNaN(e) ? p.Value : a * p.Value + (1 - a) * e; AddXY(p.Key, e); }
        }
    }

    // Least-squares trend over all source points, written at each source X.
    public class TrendFunction : Function
    {
        public TrendStyles TrendStyle { get; set; }
        public override void AddPoints(IList<Series> sources)
        {
            var pts = Points(sources[0]).Where(p => (TrendStyle != TrendStyles.Logarithmic || p.Key > 0) && (TrendStyle != TrendStyles.Exponential || p.Value > 0)).ToList();
            if (pts.Count < 2) return;
            Func<double, double> fx = x => TrendStyle == TrendStyles.Logarithmic ? Math.Log(x) : x;
            Func<double, double> fy = y => TrendStyle == TrendStyles.Exponential ? Math.Log(y) : y;
            var co = new double[2];
            Regression.LinearRegression(pts.Count, pts.Select(p => fx(p.Key)).ToArray(), pts.Select(p => fy(p.Value)).ToArray(), null, ref co);
            foreach (var p in pts)
            {
                double y = co[0] + co[1] * fx(p.Key);
                AddXY(p.Key, TrendStyle == TrendStyles.Exponential ? Math.Exp(y) : y);
            }
        }
    }
    public class ExpTrendFunction : TrendFunction { public ExpTrendFunction() { TrendStyle = TrendStyles.Exponential; } }

    // Linear regression line; LinearRegression fits y = a + b * x.
    public class Regression : TrendFunction
    {
        // result[0] = a (intercept), result[1] = b (slope) of the first n points; fitted (when given) gets a + b * x.
        public static void LinearRegression(int n, double[] x, double[] y, double[] fitted, ref double[] result)
        {
            n = Math.Min(n, Math.Min(x.Length, y.Length));
            double sx = 0, sy = 0, sxx = 0, sxy = 0;
            for (int i = 0; i < n; i++) { sx += x[i]; sy += y[i]; sxx += x[i] * x[i]; sxy += x[i] * y[i]; }
            double d = n * sxx - sx * sx, b = d == 0 ? 0 : (n * sxy - sx * sy) / d, a = n == 0 ? 0 : (sy - b * sx) / n;
            if (result == null || result.Length < 2) result = new double[2];
            result[0] = a; result[1] = b;
            if (fitted != null) for (int i = 0; i < Math.Min(n, fitted.Length); i++) fitted[i] = a + b * x[i];
        }
    }

    // The points where the lines of the first two sources cross.
    public class CrossPoints : Function
    {
        public override void AddPoints(IList<Series> sources)
        {
            if (sources.Count < 2) return;
            var a = Points(sources[0]); var b = Points(sources[1]);
            for (int i = 1; i < a.Count; i++)
                for (int j = 1; j < b.Count; j++)
                {
                    double lo = Math.Max(a[i - 1].Key, b[j - 1].Key), hi = Math.Min(a[i].Key, b[j].Key);
                    if (lo > hi) continue;
                    Func<List<KeyValuePair<double, double>>, int, double, double> at = (l, k, x) =>
                        l[k].Key == l[k - 1].Key ? l[k].Value : l[k - 1].Value + (l[k].Value - l[k - 1].Value) * (x - l[k - 1].Key) / (l[k].Key - l[k - 1].Key);
                    double d0 = at(a, i, lo) - at(b, j, lo), d1 = at(a, i, hi) - at(b, j, hi);
                    if (d0 * d1 > 0 || d0 == d1) continue;
                    double x = lo + (hi - lo) * d0 / (d0 - d1);
                    if (Series.Count > 0 && Math.Abs(Series.NotMandatory.Last - x) < 1e-12) continue;
                    AddXY(x, at(a, i, x));
                }
        }
    }

    // Fewer points: each group of Tolerance points becomes its average, extreme or first/last points.
    public class DownSampling : Function
    {
        public DownSamplingMethod Method { get; set; } = DownSamplingMethod.Average;
        public double Tolerance { get; set; } = 2;
        public int DisplayedPointCount { get; set; }
        public override void AddPoints(IList<Series> sources)
        {
            bool nulls = Method == DownSamplingMethod.MinMaxFirstLastNull;
            var pts = Points(sources[0], nulls);
            int g = DisplayedPointCount > 0 ? Math.Max(1, (int)Math.Ceiling(pts.Count / (double)DisplayedPointCount)) : Math.Max(2, (int)Tolerance);
            for (int i = 0; i < pts.Count; i += g)
            {
                var grp = pts.Skip(i).Take(g).ToList(); var vals = grp.Where(p => !double.IsNaN(p.Value)).ToList();
                if (vals.Count == 0) { if (nulls) AddXY(grp[0].Key, double.NaN); continue; }
                var mn = vals.OrderBy(p => p.Value).First(); var mx = vals.OrderBy(p => p.Value).Last();
                var pick = new List<KeyValuePair<double, double>>();
                switch (Method)
                {
                    case DownSamplingMethod.Average: AddXY(vals.Average(p => p.Key), vals.Average(p => p.Value)); continue;
                    case DownSamplingMethod.Max: pick.Add(mx); break;
                    case DownSamplingMethod.Min: pick.Add(mn); break;
                    case DownSamplingMethod.MinMax: pick.Add(mn); pick.Add(mx); break;
                    default: pick.Add(vals[0]); pick.Add(mn); pick.Add(mx); pick.Add(vals[vals.Count - 1]); break;
                }
                foreach (var p in pick.Distinct().OrderBy(p => p.Key)) AddXY(p.Key, p.Value);
                if (nulls && grp.Count > vals.Count) AddXY(grp.Last().Key, double.NaN);
            }
        }
    }

    // A smooth curve: through the points (Interpolate, Catmull-Rom) or near them (B-spline), Factor steps per segment.
    public class Smoothing : Function
    {
        public bool Interpolate { get; set; } = true;
        public int Factor { get; set; } = 4;
        public override void AddPoints(IList<Series> sources)
        {
            var p = Points(sources[0]); int n = p.Count, f = Math.Max(1, Factor);
            if (n < 3) { foreach (var q in p) AddXY(q.Key, q.Value); return; }
            Func<int, KeyValuePair<double, double>> P = k => p[Math.Max(0, Math.Min(n - 1, k))];
            for (int i = 0; i < n - 1; i++)
                for (int s = 0; s < f || i == n - 2 && s == f; s++)
                {
                    double t = s / (double)f, t2 = t * t, t3 = t2 * t; double[] w;
                    if (Interpolate) w = new[] { (-t3 + 2 * t2 - t) / 2, (3 * t3 - 5 * t2 + 2) / 2, (-3 * t3 + 4 * t2 + t) / 2, (t3 - t2) / 2 };
                    else w = new[] { (1 - t) * (1 - t) * (1 - t) / 6, (3 * t3 - 6 * t2 + 4) / 6, (-3 * t3 + 3 * t2 + 3 * t + 1) / 6, t3 / 6 };
                    double x = 0, y = 0;
                    for (int k = 0; k < 4; k++) { x += w[k] * P(i - 1 + k).Key; y += w[k] * P(i - 1 + k).Value; }
                    AddXY(x, y);
                }
        }
    }

    // Frequencies of the values in NumBins equal bins between the lowest and highest value.
    public class HistogramFunction : Function
    {
        public int NumBins { get; set; } = 10;
        public bool IncludeNulls { get; set; }
        public override void AddPoints(IList<Series> sources)
        {
            var v = Points(sources[0], IncludeNulls).Select(p => double.IsNaN(p.Value) ? 0 : p.Value).ToList();
            if (v.Count == 0) return;
            double lo = v.Min(), hi = v.Max(); int n = Math.Max(1, NumBins); double w = hi > lo ? (hi - lo) / n : 1;
            var c = new int[n];
            foreach (var d in v) c[Math.Min(n - 1, (int)((d - lo) / w))]++;
            for (int i = 0; i < n; i++) AddXY(lo + w * (i + 0.5), c[i]);
        }
    }
}
