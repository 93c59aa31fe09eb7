// Stand-in for ComponentArt.Charting (not served): WebChart renders its series as a plain HTML table,
// one row per data row: the x value, then each series' y value (DefineValuePath "series:x|y" -> column);
// the X axis' first annotation gets one AxisLabel per row, and edits to those labels show in the table.
// Styling members (coordinate system, styles, view, frame) are kept and ignored.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Web;
using System.Web.UI;
using W = System.Web.UI.WebControls;

namespace ComponentArt.Charting
{
    public enum AxisOrientation { X, Y, Z, XAxis = 0, YAxis = 1, ZAxis = 2 }
    public enum AxisLinePositionKind { FromLineAxisMax, FromPlaneAxisMin, MaxValue, MinValue }
    public enum GradientKind { None, Horizontal, Vertical, DiagonalRight, DiagonalLeft, Center, HorizontalCenter, VerticalCenter, DiagonalRightCenter, DiagonalLeftCenter }
    public enum LegendPositionKind { Bottom, BottomCenter, TopRight }
    public enum TickMarkKind { Centered, Inner, Inside, Outer, Outside }

    public class ChartObject { public bool Visible { get; set; } = true; }
    public class NamedObjectBase : ChartObject { public string Name { get; set; } }

    public class CollectionWithType : ArrayList { }
    public class NamedCollection<T> : CollectionWithType where T : NamedObjectBase
    {
        public new T this[int i] => (T)base[i];
        public T this[string name] => this.Cast<T>().FirstOrDefault(x => x.Name == name);
    }

    public class SeriesBase : NamedObjectBase { }
    public class Series : SeriesBase
    {
        public string LegendText { get; set; }
        public Hashtable Parameters { get; } = new Hashtable();
    }

    public class AxisLabel { public string Text { get; set; } }
    public class AxisAnnotation : NamedObjectBase
    {
        public List<AxisLabel> Labels { get; } = new List<AxisLabel>();
        public AxisOrientation AlternateAxisOrientation { get; set; }
        public double LiftZ { get; set; }
        public AxisLinePositionKind PositionKind { get; set; }
        public string TickMarkStyleName { get; set; }
        public bool Rotate { get; set; }
    }

    public class Axis
    {
        public Axis() { }
        // A chart's own axes start with one annotation per edge, named like "X@Ymin".
        internal Axis(string a, string b, string c)
        {
            foreach (var n in new[] { b + "min", b + "max", c + "min", c + "max" }) AxisAnnotations.Add(new AxisAnnotation { Name = a + "@" + n });
        }
        public AxisAnnotationCollection AxisAnnotations { get; } = new AxisAnnotationCollection();
    }
    public class Grid : NamedObjectBase
    {
        public AxisOrientation AxisOrientation { get; set; }
        public AxisOrientation AxisOrientation2 { get; set; }
        public string LineStyleName { get; set; }
    }
    public class StripSet : NamedObjectBase
    {
        public AxisOrientation AxisOrientation { get; set; }
        public int Layer { get; set; }
    }
    public class CoordinatePlane
    {
        public GridCollection Grids { get; } = new GridCollection();
        public StripSetCollection StripSets { get; } = new StripSetCollection();
    }
    public class CoordinateSystem
    {
        public CoordinatePlane PlaneXY { get; set; } = new CoordinatePlane();
        public CoordinatePlane PlaneYZ { get; set; } = new CoordinatePlane();
        public CoordinatePlane PlaneZX { get; set; } = new CoordinatePlane();
        public Axis XAxis { get; set; } = new Axis("X", "Y", "Z");
        public Axis YAxis { get; set; } = new Axis("Y", "X", "Z");
        public Axis ZAxis { get; set; } = new Axis("Z", "X", "Y");
    }

    public class GradientStyle : NamedObjectBase { public GradientKind GradientKind { get; set; } }
    public class TickMarkStyle : NamedObjectBase
    {
        public TickMarkKind Kind { get; set; }
        public double Length { get; set; }
        public string LineStyleName { get; set; }
    }
    public class LineStyle2D : NamedObjectBase { public Color Color { get; set; } }

    public class Legend : ChartObject
    {
        public Color BackColor { get; set; }
        public Color BorderColor { get; set; }
        public Font Font { get; set; }
        public Color FontColor { get; set; }
        public LegendPositionKind LegendPosition { get; set; }
    }
    public class ChartFrame
    {
        public Font Font { get; set; }
        public Color FrameColor { get; set; }
    }
    public class Margins { public double Bottom { get; set; } }
    public class Vector3D { public Vector3D(string s) { } }
    public class Mapping
    {
        public double Perspective { get; set; }
        public Vector3D ViewDirection { get; set; }
        public Margins Margins { get; } = new Margins();
    }

    public class SeriesCollection : NamedCollection<Series> { }
    public class AxisAnnotationCollection : NamedCollection<AxisAnnotation> { }
    public class GridCollection : NamedCollection<Grid> { }
    public class StripSetCollection : NamedCollection<StripSet> { }
    public class GradientStyleCollection : NamedCollection<GradientStyle> { }
    public class TickMarkStyleCollection : NamedCollection<TickMarkStyle> { }
    public class LineStyle2DCollection : NamedCollection<LineStyle2D> { }

    public class WebChart : W.WebControl
    {
        readonly Dictionary<string, string> paths = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        public object DataSource { get; set; }
        public SeriesCollection Series { get; } = new SeriesCollection();
        public CoordinateSystem CoordinateSystem { get; set; } = new CoordinateSystem();
        public Legend Legend { get; set; } = new Legend();
        public Mapping View { get; set; } = new Mapping();
        public ChartFrame Frame { get; set; } = new ChartFrame();
        /// <summary>
        /// RenderAreaMap, SaveImageOnDisk and RenderingPrecision are only stored. This stub writes
        /// no image and no clickable area map, whereas the real WebChart draws the chart as an
        /// image.
        /// </summary>
        public bool RenderAreaMap { get; set; }
        public Color BackGradientEndingColor { get; set; }
        public GradientKind BackGradientKind { get; set; }
        public GradientStyleCollection GradientStyles { get; } = new GradientStyleCollection();
        public LineStyle2DCollection LineStyles2D { get; } = new LineStyle2DCollection();
        public TickMarkStyleCollection TickMarkStyles { get; } = new TickMarkStyleCollection();
        public string MainStyle { get; set; }
        public double RenderingPrecision { get; set; }
        public bool SaveImageOnDisk { get; set; }
        public string SelectedPaletteName { get; set; }

        protected override HtmlTextWriterTag TagKey => HtmlTextWriterTag.Div;

        public void DefineValuePath(string path, string column) => paths[path] = column;

        string Path(Series s, string axis) => paths.TryGetValue(s.Name + ":" + axis, out var c) ? c : null;

        static string Val(object o, string f) => f == null ? "" : Convert.ToString(o is System.Data.DataRow r ? r[f] : DataBinder.Eval(o, f));

        // The table of the last binding, kept across postbacks: a heading row, then one row per data row.
        protected override void OnDataBinding(EventArgs e)
        {
            base.OnDataBinding(e);
            var series = Series.Cast<Series>().ToList();
            var x = series.Select(s => Path(s, "x")).FirstOrDefault(p => p != null);
            var rows = new ArrayList { new[] { "" }.Concat(series.Select(s => s.LegendText ?? s.Name)).ToArray() };
            var src = DataSource as IEnumerable ?? (DataSource as IListSource)?.GetList() ?? new object[0];
            foreach (var o in src)
                rows.Add(new[] { Val(o, x) }.Concat(series.Select(s => Val(o, Path(s, "y")))).ToArray());
            foreach (AxisAnnotation a in CoordinateSystem.XAxis.AxisAnnotations)
            {
                a.Labels.Clear();
                a.Labels.AddRange(rows.Cast<string[]>().Skip(1).Select(r => new AxisLabel { Text = r[0] }));
            }
            ViewState["t"] = rows;
        }

        protected override void RenderContents(HtmlTextWriter w)
        {
            var rows = (ArrayList)ViewState["t"] ?? new ArrayList();
            var a = CoordinateSystem.XAxis.AxisAnnotations;
            var labels = a.Count > 0 && a[0].Labels.Count == rows.Count - 1 ? a[0].Labels : null;
            w.Write("<table>");
            for (int i = 0; i < rows.Count; i++)
            {
                var r = (string[])rows[i];
                string c = i == 0 ? "th" : "td";
                w.Write("<tr><" + c + ">" + HttpUtility.HtmlEncode(i > 0 && labels != null ? labels[i - 1].Text : r[0]) + "</" + c + ">" +
                    string.Concat(r.Skip(1).Select(v => "<" + c + ">" + HttpUtility.HtmlEncode(v) + "</" + c + ">")) + "</tr>");
            }
            w.Write("</table>");
        }
    }
}
