// Stands in for Microsoft.VisualBasic.PowerPacks: ShapeContainer, the control that holds and
// paints the shapes of a form, and the OvalShape and LineShape it paints.
using System.Collections.ObjectModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public class ShapeContainer : Control
    {
        public ShapeContainer()
        {
            Shapes = new ShapeCollection(this);
            Dock = DockStyle.Fill;
            DoubleBuffered = true;
        }

        public ShapeCollection Shapes { get; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
            foreach (Shape shape in Shapes)
                if (shape.Visible)
                    shape.Paint(e.Graphics);
        }
    }

    public class ShapeCollection : Collection<Shape>
    {
        private readonly ShapeContainer owner;

        internal ShapeCollection(ShapeContainer owner)
        {
            this.owner = owner;
        }

        public void AddRange(Shape[] shapes)
        {
            foreach (Shape shape in shapes)
                Add(shape);
        }

        protected override void InsertItem(int index, Shape item)
        {
            item.container = owner;
            base.InsertItem(index, item);
            owner.Invalidate();
        }
    }

    public abstract class Shape
    {
        internal ShapeContainer container;
        private bool visible = true;

        public string Name { get; set; }

        public bool Visible
        {
            get { return visible; }
            set { Set(ref visible, value); }
        }

        // Stores a new value and has the container paint again.
        protected void Set<T>(ref T field, T value)
        {
            field = value;
            container?.Invalidate();
        }

        internal abstract void Paint(Graphics g);
    }

    public class OvalShape : Shape
    {
        private Point location;
        private Size size = new Size(75, 23);
        private Color backColor = Color.Transparent;
        private Color fillColor = Color.Transparent;
        private Image backgroundImage;

        public Point Location
        {
            get { return location; }
            set { Set(ref location, value); }
        }

        public Size Size
        {
            get { return size; }
            set { Set(ref size, value); }
        }

        public Color BackColor
        {
            get { return backColor; }
            set { Set(ref backColor, value); }
        }

        public Color FillColor
        {
            get { return fillColor; }
            set { Set(ref fillColor, value); }
        }

        public Image BackgroundImage
        {
            get { return backgroundImage; }
            set { Set(ref backgroundImage, value); }
        }

        // The oval inside Location and Size: BackColor, then FillColor over it, then the image,
        // then the border.
        internal override void Paint(Graphics g)
        {
            Rectangle r = new Rectangle(location, size - new Size(1, 1));
            using (Brush b = new SolidBrush(backColor))
                g.FillEllipse(b, r);
            // FillColor is painted in every case here, because this stub has no FillStyle; in
            // PowerPacks FillColor shows only when FillStyle is Solid, and its default is
            // Transparent.
            using (Brush b = new SolidBrush(fillColor))
                g.FillEllipse(b, r);
            if (backgroundImage != null)
                g.DrawImage(backgroundImage, r);
            // The border here is always a one-pixel WindowText pen; PowerPacks takes it from
            // BorderColor, BorderWidth and BorderStyle instead.
            g.DrawEllipse(SystemPens.WindowText, r);
        }
    }

    public class LineShape : Shape
    {
        private int x1, y1, x2, y2;

        public int X1
        {
            get { return x1; }
            set { Set(ref x1, value); }
        }

        public int Y1
        {
            get { return y1; }
            set { Set(ref y1, value); }
        }

        public int X2
        {
            get { return x2; }
            set { Set(ref x2, value); }
        }

        public int Y2
        {
            get { return y2; }
            set { Set(ref y2, value); }
        }

        internal override void Paint(Graphics g)
        {
            g.DrawLine(SystemPens.WindowText, x1, y1, x2, y2);
        }
    }
}
