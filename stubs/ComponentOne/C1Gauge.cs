// Stand-in for ComponentOne's C1.Win.C1Gauge, as the busy window (frmBusy) uses it for the progress
// of "write all": a WinForms control drawing its linear gauges, each a bar filled from Minimum to its
// Value in the colour of its first range. Shapes, marks, labels, pointer and their borders, fillings,
// gradients and shadows are kept as plain properties and not drawn.
namespace C1.Win.C1Gauge
{
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;

    public enum C1GaugeBorderStyle { None }
    public enum C1GaugeBrushType { Gradient }
    public enum C1GaugeGradientDirection { Vertical, Horizontal }
    /// <summary>
    /// This enum and the two below it have no members in this stub, so only the default value 0
    /// exists; ComponentOne's versions name their gradient falloffs, alignments and pointer shapes.
    /// </summary>
    public enum C1GaugeGradientFalloff { }
    public enum C1GaugeAlignment { }
    public enum C1GaugePointerShape { }

    public class C1GaugeBorder
    {
        public C1GaugeBorderStyle LineStyle { get; set; }
        public Color Color { get; set; }
        public double Thickness { get; set; }
    }

    public class C1GaugeFilling
    {
        public C1GaugeBrushType BrushType { get; set; }
        public Color Color { get; set; }
        public Color Color2 { get; set; }
        public double Opacity { get; set; } = 1;
        public double Opacity2 { get; set; } = 1;
    }

    public class C1GaugeGradient
    {
        public C1GaugeGradientDirection Direction { get; set; }
        public C1GaugeGradientFalloff Falloff { get; set; }
        public double Focus { get; set; }
    }

    public class C1GaugeShadow
    {
        public Color Color { get; set; }
        public double Opacity { get; set; }
        public bool Visible { get; set; }
    }

    public class C1GaugeViewport
    {
        public double AspectRatio { get; set; }
    }

    public abstract class C1GaugeBaseShape
    {
        public string Name { get; set; }
        public C1GaugeBorder Border { get; } = new C1GaugeBorder();
        public C1GaugeFilling Filling { get; } = new C1GaugeFilling();
        public C1GaugeGradient Gradient { get; } = new C1GaugeGradient();
        public bool HitTestable { get; set; } = true;
    }

    public class C1GaugeSegment : C1GaugeBaseShape
    {
        public double InnerRadius { get; set; }
        public double OuterRadius { get; set; }
        public double SweepAngle { get; set; }
    }

    public class C1GaugeRectangle : C1GaugeBaseShape
    {
        public double CenterPointX { get; set; }
        public double CornerRadius { get; set; }
        public double Width { get; set; }
        public double Height { get; set; }
    }

    /// <summary>Something drawn along the axis; Location and Width are percents of the gauge's height.</summary>
    public abstract class C1GaugeDecorator
    {
        public C1GaugeBorder Border { get; } = new C1GaugeBorder();
        public C1GaugeFilling Filling { get; } = new C1GaugeFilling();
        public C1GaugeGradient Gradient { get; } = new C1GaugeGradient();
        public C1GaugeShadow Shadow { get; } = new C1GaugeShadow();
        public double Location { get; set; }
        public double Width { get; set; }
        public double Length { get; set; }
        public long ViewTag { get; set; }
        public bool Visible { get; set; } = true;
    }

    public class C1GaugeRange : C1GaugeDecorator
    {
        public int ToPointerIndex { get; set; }
    }

    public class C1GaugeMarks : C1GaugeDecorator
    {
        public double Interval { get; set; }
    }

    public class C1GaugeSingleMark : C1GaugeDecorator
    {
        public double OrthogonalOffset { get; set; }
        public int PointerIndex { get; set; }
    }

    public class C1GaugeLabels : C1GaugeDecorator
    {
        public C1GaugeAlignment Alignment { get; set; }
        public Color Color { get; set; }
        public double FontSize { get; set; }
        public double Interval { get; set; }
    }

    public class C1GaugeSingleLabel : C1GaugeDecorator
    {
        public Color Color { get; set; }
        public double FontSize { get; set; }
        public double OrthogonalOffset { get; set; }
        public int PointerIndex { get; set; }
    }

    public class C1GaugePointer
    {
        public C1GaugeAlignment Alignment { get; set; }
        public C1GaugeBorder Border { get; } = new C1GaugeBorder();
        public C1GaugeFilling Filling { get; } = new C1GaugeFilling();
        public C1GaugeGradient Gradient { get; } = new C1GaugeGradient();
        public C1GaugeShadow Shadow { get; } = new C1GaugeShadow();
        public bool FlipShape { get; set; }
        public double Length { get; set; }
        public double Offset { get; set; }
        public C1GaugePointerShape Shape { get; set; }
        public bool Visible { get; set; } = true;
        public double Width { get; set; }
    }

    public abstract class C1GaugeBase
    {
        internal C1Gauge Owner { get; set; }

        public string Name { get; set; }
        public long ViewTag { get; set; }

        internal abstract void Draw(Graphics graphics, Rectangle bounds);
    }

    /// <summary>A horizontal axis from AxisStart over AxisLength (fractions of the width), filled from Minimum up to Value.</summary>
    public class C1LinearGauge : C1GaugeBase
    {
        double value;

        public double Minimum { get; set; }
        public double Maximum { get; set; } = 100;
        public double AxisStart { get; set; }
        public double AxisLength { get; set; } = 1;
        public List<C1GaugeBaseShape> FaceShapes { get; } = new List<C1GaugeBaseShape>();
        public List<C1GaugeBaseShape> CoverShapes { get; } = new List<C1GaugeBaseShape>();
        public List<C1GaugeDecorator> Decorators { get; } = new List<C1GaugeDecorator>();
        public C1GaugePointer Pointer { get; } = new C1GaugePointer();
        public C1GaugeViewport Viewport { get; } = new C1GaugeViewport();

        public double Value
        {
            get { return value; }
            set { this.value = value; Owner?.Invalidate(); }
        }

        internal override void Draw(Graphics graphics, Rectangle bounds)
        {
            var range = Decorators.Find(d => d is C1GaugeRange && d.Visible);
            double location = range?.Location ?? 50, width = range?.Width ?? 50;
            var axis = new RectangleF(
                bounds.Left + (float)(AxisStart * bounds.Width), bounds.Top + (float)((location - width / 2) / 100 * bounds.Height),
                (float)(AxisLength * bounds.Width), (float)(width / 100 * bounds.Height));
            double span = Maximum - Minimum;
            double share = span > 0 ? Math.Max(0, Math.Min(1, (value - Minimum) / span)) : 0;
            using (var fill = new SolidBrush(range != null && range.Filling.Color.A > 0 ? range.Filling.Color : SystemColors.Highlight))
                graphics.FillRectangle(fill, axis.X, axis.Y, (float)(share * axis.Width), axis.Height);
            graphics.DrawRectangle(SystemPens.ControlDark, axis.X, axis.Y, axis.Width, axis.Height);
        }
    }

    public class C1GaugeCollection : Collection<C1GaugeBase>
    {
        readonly C1Gauge owner;

        internal C1GaugeCollection(C1Gauge owner) { this.owner = owner; }

        public void AddRange(C1GaugeBase[] gauges) { foreach (var gauge in gauges) Add(gauge); }

        protected override void InsertItem(int index, C1GaugeBase item)
        {
            base.InsertItem(index, item);
            item.Owner = owner;
            owner.Invalidate();
        }
    }

    /// <summary>The control that draws its gauges over its whole client area.</summary>
    public class C1Gauge : Control, ISupportInitialize
    {
        public C1Gauge()
        {
            Gauges = new C1GaugeCollection(this);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public C1GaugeCollection Gauges { get; }
        public long ViewTag { get; set; }

        public void BeginInit() { }
        public void EndInit() { }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var gauge in Gauges) gauge.Draw(e.Graphics, ClientRectangle);
        }
    }
}
