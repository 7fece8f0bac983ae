// Stands in for GMap.NET (core and WindowsForms): a map control that projects latitude/longitude
// with the web Mercator projection and draws its overlays' markers, routes and polygons on a plain
// background. Map tiles are not fetched; dragging pans, the wheel zooms.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace GMap.NET
{
    public struct PointLatLng
    {
        public PointLatLng(double lat, double lng) { Lat = lat; Lng = lng; }
        public double Lat { get; set; }
        public double Lng { get; set; }
        public override string ToString() => $"{{Lat={Lat}, Lng={Lng}}}";
    }

    public enum MouseWheelZoomType { MousePositionAndCenter, MousePositionWithoutCenter, ViewCenter }

    public delegate void MapZoomChanged();

    namespace MapProviders
    {
        public abstract class GMapProvider
        {
            public abstract string Name { get; }
        }

        public class GoogleMapProvider : GMapProvider
        {
            public static readonly GoogleMapProvider Instance = new GoogleMapProvider();
            public override string Name => "GoogleMap";
        }
    }
}

namespace GMap.NET.WindowsForms
{
    using GMap.NET.MapProviders;

    public enum HelperLineOptions { DontShow, ShowAlways, ShowOnModifierKey }
    public enum ScaleModes { Integer, Fractional, Dynamic }

    /// <summary>
    /// Font is stored but never read in this stub, which shows a marker's tooltip text through a
    /// plain WinForms ToolTip beside the cursor, whereas GMap.NET draws the tooltip itself while
    /// painting the map, in this font.
    /// </summary>
    public class GMapToolTip
    {
        public Font Font { get; set; } = SystemFonts.DefaultFont;
    }

    public abstract class GMapMarker
    {
        protected GMapMarker(PointLatLng pos) { Position = pos; }
        public PointLatLng Position { get; set; }
        public string ToolTipText { get; set; }
        public GMapToolTip ToolTip { get; set; } = new GMapToolTip();
        public GMapOverlay Overlay { get; internal set; }
        public abstract void OnRender(Graphics g, Point local);
    }

    public class GMapRoute
    {
        public GMapRoute(IEnumerable<PointLatLng> points, string name)
        {
            Points = new List<PointLatLng>(points);
            Name = name;
        }
        public string Name { get; }
        public List<PointLatLng> Points { get; }
        public Pen Stroke { get; set; } = new Pen(Color.FromArgb(144, Color.MidnightBlue), 5);

        // Length of the route in kilometres (great-circle distance between consecutive points).
        public double Distance
        {
            get
            {
                double d = 0;
                for (int i = 1; i < Points.Count; i++) d += Haversine(Points[i - 1], Points[i]);
                return d;
            }
        }

        static double Haversine(PointLatLng a, PointLatLng b)
        {
            const double r = 6371.0;
            double dLat = (b.Lat - a.Lat) * Math.PI / 180, dLng = (b.Lng - a.Lng) * Math.PI / 180;
            double h = Math.Sin(dLat / 2) * Math.Sin(dLat / 2) +
                       Math.Cos(a.Lat * Math.PI / 180) * Math.Cos(b.Lat * Math.PI / 180) * Math.Sin(dLng / 2) * Math.Sin(dLng / 2);
            return 2 * r * Math.Asin(Math.Min(1, Math.Sqrt(h)));
        }
    }

    public class GMapPolygon
    {
        public GMapPolygon(List<PointLatLng> points, string name)
        {
            Points = points;
            Name = name;
        }
        public string Name { get; }
        public List<PointLatLng> Points { get; }
        public Pen Stroke { get; set; } = new Pen(Color.FromArgb(155, Color.MidnightBlue), 5);
        public Brush Fill { get; set; } = new SolidBrush(Color.FromArgb(62, Color.AliceBlue));
    }

    public class GMapOverlay
    {
        public GMapOverlay(string id)
        {
            Id = id;
            Markers.CollectionChanged += (s, e) =>
            {
                foreach (var m in Markers) m.Overlay = this;
                Control?.Invalidate();
            };
            Routes.CollectionChanged += (s, e) => Control?.Invalidate();
            Polygons.CollectionChanged += (s, e) => Control?.Invalidate();
        }
        public string Id { get; }
        public GMapControl Control { get; internal set; }
        public ObservableCollection<GMapMarker> Markers { get; } = new ObservableCollection<GMapMarker>();
        public ObservableCollection<GMapRoute> Routes { get; } = new ObservableCollection<GMapRoute>();
        public ObservableCollection<GMapPolygon> Polygons { get; } = new ObservableCollection<GMapPolygon>();

        public void Clear()
        {
            Markers.Clear();
            Routes.Clear();
            Polygons.Clear();
        }
    }

    public class GMapControl : UserControl
    {
        const int TileSize = 256;
        double zoom = 2;
        PointLatLng position;
        Point? dragFrom;
        readonly ToolTip tip = new ToolTip();
        GMapMarker tipMarker;

        public GMapControl()
        {
            DoubleBuffered = true;
            BackColor = Color.WhiteSmoke;
            Overlays.CollectionChanged += (s, e) =>
            {
                foreach (var o in Overlays) o.Control = this;
                Invalidate();
            };
        }

        public event MapZoomChanged OnMapZoomChanged;

        public ObservableCollection<GMapOverlay> Overlays { get; } = new ObservableCollection<GMapOverlay>();
        /// <summary>
        /// Map tiles are never fetched or drawn in this stub: MapProvider, EmptyTileColor,
        /// GrayScaleMode, NegativeMode, Bearing, ShowTileGridLines and the tile settings are only
        /// stored, whereas GMap.NET loads tiles from the provider and applies these settings when
        /// it renders them; here only polygons, routes and markers are painted over the background
        /// colour.
        /// </summary>
        public GMapProvider MapProvider { get; set; }
        public float Bearing { get; set; }
        public bool CanDragMap { get; set; } = true;
        public Color EmptyTileColor { get; set; } = Color.Navy;
        public bool GrayScaleMode { get; set; }
        public bool NegativeMode { get; set; }
        public HelperLineOptions HelperLineOption { get; set; }
        public int LevelsKeepInMemory { get; set; }
        public bool MarkersEnabled { get; set; } = true;
        public bool PolygonsEnabled { get; set; } = true;
        public bool RoutesEnabled { get; set; } = true;
        public int MaxZoom { get; set; } = 17;
        public int MinZoom { get; set; } = 2;
        public bool MouseWheelZoomEnabled { get; set; } = true;
        public MouseWheelZoomType MouseWheelZoomType { get; set; }
        public int RetryLoadTile { get; set; }
        public ScaleModes ScaleMode { get; set; }
        public Color SelectedAreaFillColor { get; set; }
        public bool ShowTileGridLines { get; set; }

        public double Zoom
        {
            get => zoom;
            set
            {
                double z = Math.Max(MinZoom, Math.Min(MaxZoom, value));
                if (ScaleMode == ScaleModes.Integer) z = Math.Round(z);
                if (z == zoom) return;
                zoom = z;
                Invalidate();
                OnMapZoomChanged?.Invoke();
            }
        }

        public PointLatLng Position
        {
            get => position;
            set { position = value; Invalidate(); }
        }

        double WorldSize => TileSize * Math.Pow(2, zoom);

        // Web Mercator: world pixel coordinates of a point at the current zoom.
        PointF ToWorld(PointLatLng p)
        {
            double lat = Math.Max(-85.05112878, Math.Min(85.05112878, p.Lat));
            double x = (p.Lng + 180) / 360 * WorldSize;
            double s = Math.Sin(lat * Math.PI / 180);
            double y = (0.5 - Math.Log((1 + s) / (1 - s)) / (4 * Math.PI)) * WorldSize;
            return new PointF((float)x, (float)y);
        }

        PointLatLng FromWorld(double x, double y)
        {
            double lng = x / WorldSize * 360 - 180;
            double n = Math.PI - 2 * Math.PI * y / WorldSize;
            double lat = 180 / Math.PI * Math.Atan(Math.Sinh(n));
            return new PointLatLng(lat, lng);
        }

        public Point FromLatLngToLocal(PointLatLng p)
        {
            var c = ToWorld(position);
            var w = ToWorld(p);
            return new Point((int)Math.Round(w.X - c.X + Width / 2.0), (int)Math.Round(w.Y - c.Y + Height / 2.0));
        }

        public PointLatLng FromLocalToLatLng(int x, int y)
        {
            var c = ToWorld(position);
            return FromWorld(c.X + x - Width / 2.0, c.Y + y - Height / 2.0);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            foreach (var o in Overlays.ToList())
            {
                if (PolygonsEnabled)
                    foreach (var poly in o.Polygons.Where(p => p.Points.Count > 1))
                    {
                        var pts = poly.Points.Select(FromLatLngToLocal).ToArray();
                        if (poly.Fill != null) g.FillPolygon(poly.Fill, pts);
                        if (poly.Stroke != null) g.DrawPolygon(poly.Stroke, pts);
                    }
                if (RoutesEnabled)
                    foreach (var r in o.Routes.Where(r => r.Points.Count > 1))
                        g.DrawLines(r.Stroke ?? Pens.Blue, r.Points.Select(FromLatLngToLocal).ToArray());
                if (MarkersEnabled)
                    foreach (var m in o.Markers) m.OnRender(g, FromLatLngToLocal(m.Position));
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (CanDragMap && e.Button == MouseButtons.Left) dragFrom = e.Location;
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            dragFrom = null;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (dragFrom.HasValue && (e.Location != dragFrom.Value))
            {
                var c = ToWorld(position);
                position = FromWorld(c.X - (e.X - dragFrom.Value.X), c.Y - (e.Y - dragFrom.Value.Y));
                dragFrom = e.Location;
                Invalidate();
                return;
            }
            var hit = Overlays.SelectMany(o => o.Markers).LastOrDefault(m =>
            {
                var p = FromLatLngToLocal(m.Position);
                return Math.Abs(p.X - e.X) <= 8 && Math.Abs(p.Y - e.Y) <= 8;
            });
            if (hit != tipMarker)
            {
                tipMarker = hit;
                if (hit != null && !string.IsNullOrEmpty(hit.ToolTipText)) tip.Show(hit.ToolTipText, this, e.X + 10, e.Y + 10);
                else tip.Hide(this);
            }
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            if (!MouseWheelZoomEnabled) return;
            if (MouseWheelZoomType != MouseWheelZoomType.ViewCenter) position = FromLocalToLatLng(e.X, e.Y);
            Zoom = zoom + Math.Sign(e.Delta);
        }
    }
}

namespace GMap.NET.WindowsForms.Markers
{
    public enum GMarkerGoogleType
    {
        none, arrow, blue, blue_small, blue_dot, blue_pushpin, brown_small, gray_small, green, green_small,
        green_dot, green_pushpin, green_big_go, yellow, yellow_small, yellow_dot, yellow_big_pause, yellow_pushpin,
        lightblue, lightblue_dot, lightblue_pushpin, orange, orange_small, orange_dot, pink, pink_dot, purple,
        purple_small, purple_dot, purple_pushpin, red, red_small, red_dot, red_pushpin, red_big_stop, black_small, white_small
    }

    public class GMarkerGoogle : GMapMarker
    {
        public GMarkerGoogle(PointLatLng p, GMarkerGoogleType type) : base(p) { Type = type; }
        public GMarkerGoogle(PointLatLng p, Bitmap bitmap) : base(p) { Bitmap = bitmap; }

        public GMarkerGoogleType Type { get; }
        public Bitmap Bitmap { get; }

        /// <summary>
        /// Without a bitmap, this stub draws a circle coloured after the first part of the type
        /// name (red when that is not a known colour), raised on a stem for pushpin and big types,
        /// whereas GMap.NET draws the bundled Google marker icon for the type.
        /// </summary>
        public override void OnRender(Graphics g, Point local)
        {
            if (Bitmap != null)
            {
                g.DrawImage(Bitmap, local.X - Bitmap.Width / 2, local.Y - Bitmap.Height);
                return;
            }
            string name = Type.ToString();
            var color = Color.FromName(name.Split('_')[0]);
            if (!color.IsKnownColor) color = Color.Red;
            int r = name.Contains("small") || name.Contains("dot") ? 5 : 8;
            using (var b = new SolidBrush(color))
            {
                if (name.Contains("pushpin") || name.Contains("big"))
                    g.DrawLine(Pens.Black, local.X, local.Y, local.X, local.Y - 2 * r);
                int cy = name.Contains("pushpin") || name.Contains("big") ? local.Y - 2 * r : local.Y;
                g.FillEllipse(b, local.X - r, cy - r, 2 * r, 2 * r);
                g.DrawEllipse(Pens.Black, local.X - r, cy - r, 2 * r, 2 * r);
            }
        }
    }
}
