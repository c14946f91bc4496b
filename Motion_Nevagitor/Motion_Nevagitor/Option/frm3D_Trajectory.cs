/*
 * Plots an axis card's command positions as a 3D point cloud drawn into a bitmap behind the form.
 * A timer reads the X, Y and Z command positions each tick, stores a point when any of them has
 * changed, applies a held Turn button and redraws. Render asks SetupMatrices for a 2×4 projection
 * built from the view angles, the axis ranges and the free client area, then projects the axes and
 * every stored point. Load must create the bitmap and read the ranges before the combo boxes set
 * the color, point size and view, since each of those redraws.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Imaging;

namespace Motion_Nevagitor.Option
{
    public partial class frm3D_Trajectory : System.Windows.Forms.Form
    {
        private List<int[]> points = new List<int[]>();     // command positions X, Y, Z, one per change
        /// <summary>
        /// Position stored last; it starts at 0, 0, 0, so a card sitting at the origin adds no
        /// point until an axis moves.
        /// </summary>
        private int[] last = new int[3];
        private double[] angle = new double[3];             // view rotation about X, Y, Z in degrees
        private double[] range = new double[6];             // X min, X max, Y min, Y max, Z min, Z max
        private double[] matrix;                            // screen x and y rows: 3 factors and an offset each
        private int view_step = -1;                         // Tag of the view button held, -1 for none
        private Color cmd_color;
        private float point_size;
        private Point mouse_last;
        private Bitmap surface;
        // Rotations of CB_view's items: XY, XZ, YZ, 3D.
        private static readonly double[][] views = { new double[] { 0, 0, 0 }, new double[] { -90, 0, 0 }, new double[] { -90, 0, -90 }, new double[] { -60, 0, -35 } };

        public frm3D_Trajectory()
        {
            InitializeComponent();
        }

        private bool checkDirectX()
        {
            return false;
        }

        private void frm3D_Trajectory_Load(System.Object sender, System.EventArgs e)
        {
            // The surface and ranges come first because the combo boxes selected next each redraw,
            // and the projection divides by the ranges.
            OnCreateDevice(sender, e);
            OnCreateVertexBuffer(sender, e);
            CreateInputEvent();
        }

        private void CreateInputEvent()
        {
            this.MouseMove += new MouseEventHandler(form_MouseMove);
        }

        /// <summary>
        /// Dragging with the left button turns the view: sideways about Z, up and down about X.
        /// </summary>
        private void form_MouseMove(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                // One degree per pixel: a drag 30 pixels to the right adds 30 to the Z angle.
                angle[2] += e.X - mouse_last.X;
                angle[0] += e.Y - mouse_last.Y;
                Render();
            }
            // Updated on every move, pressed or not, so a new drag starts from the cursor's place
            // and the view does not jump.
            mouse_last = e.Location;
        }

        /// <summary>
        /// The drawing surface is a bitmap shown as the form's background.
        /// </summary>
        public void OnCreateDevice(object sender, EventArgs e)
        {
            // Sized once to the client area; Render draws here and Invalidate shows the result,
            // because the form repaints its background image.
            surface = new Bitmap(ClientSize.Width, ClientSize.Height);
            this.DoubleBuffered = true;
            this.BackgroundImageLayout = ImageLayout.None;
            this.BackgroundImage = surface;
            OnResetDevice(sender, e);
        }

        public void OnResetDevice(object sender, EventArgs e)
        {
            // Reading the range boxes also does the first Render.
            btn_set_range_Click(sender, e);
        }

        public void OnCreateVertexBuffer(object sender, EventArgs e)
        {
            // Setting index 0 on a box with no selection raises its SelectedIndexChanged, which
            // loads the color, the point size and the view angles.
            CB_cmdcolor.SelectedIndex = 0;
            CB_cmd_point_size.SelectedIndex = 0;
            CB_view.SelectedIndex = 0;
        }

        private void Render()
        {
            // Ticks can come before Load has made the surface.
            if (surface == null)
                return;
            SetupMatrices();
            // Maps a world position to a pixel with the two rows of matrix. The axes below run
            // through world zero, so with a range such as 100..200 an axis line can fall outside
            // the drawing area.
            PointF P(double x, double y, double z) => new PointF((float)(matrix[0] * x + matrix[1] * y + matrix[2] * z + matrix[3]), (float)(matrix[4] * x + matrix[5] * y + matrix[6] * z + matrix[7]));
            using (Graphics g = Graphics.FromImage(surface))
            using (SolidBrush b = new SolidBrush(cmd_color))
            {
                g.Clear(BackColor);
                g.DrawLine(Pens.Gray, P(range[0], 0, 0), P(range[1], 0, 0));
                g.DrawLine(Pens.Gray, P(0, range[2], 0), P(0, range[3], 0));
                g.DrawLine(Pens.Gray, P(0, 0, range[4]), P(0, 0, range[5]));
                g.DrawString("X", Font, Brushes.Gray, P(range[1], 0, 0));
                g.DrawString("Y", Font, Brushes.Gray, P(0, range[3], 0));
                g.DrawString("Z", Font, Brushes.Gray, P(0, 0, range[5]));
                foreach (int[] p in points)
                {
                    PointF s = P(p[0], p[1], p[2]);
                    // Each point is a filled circle point_size pixels wide, centered on its
                    // projection.
                    g.FillEllipse(b, s.X - point_size / 2, s.Y - point_size / 2, point_size, point_size);
                }
            }
            Invalidate();
        }

        /// <summary>
        /// Builds the projection: each range maps to -1..1, then turns about Z, Y and X in that
        /// order, and the result is scaled into the area left of the settings panel and below the
        /// buttons, +Y upward. Depth is dropped.
        /// </summary>
        private void SetupMatrices()
        {
            double a = angle[0] * Math.PI / 180, b = angle[1] * Math.PI / 180, c = angle[2] * Math.PI / 180;
            double[] r = { Math.Cos(b) * Math.Cos(c), -Math.Cos(b) * Math.Sin(c), Math.Sin(b),
                Math.Cos(a) * Math.Sin(c) + Math.Sin(a) * Math.Sin(b) * Math.Cos(c), Math.Cos(a) * Math.Cos(c) - Math.Sin(a) * Math.Sin(b) * Math.Sin(c), -Math.Sin(a) * Math.Cos(b) };
            int w = panel_setting.Visible ? panel_setting.Left : ClientSize.Width;
            // The -1..1 cube spans 2k, which is the shorter side divided by 1.2, leaving a margin;
            // the top 40 pixels stay free for the buttons. Example: width 600 and height 440 give
            // k = 400 / 2.4 ≈ 166.7 and a center at 300, 240.
            double k = Math.Min(w, ClientSize.Height - 40) / 2.4;
            matrix = new double[] { 0, 0, 0, w / 2, 0, 0, 0, 40 + (ClientSize.Height - 40) / 2 };
            for (int i = 0; i < 3; i++)
            {
                // s scales the range to a width of 2 and mid is its center. For X from -100 to 100
                // in the XY view, s = 0.01, so x = 100 lands at 300 + 166.7 ≈ 466.7.
                double s = 2 / (range[2 * i + 1] - range[2 * i]), mid = (range[2 * i + 1] + range[2 * i]) / 2;
                matrix[i] = k * s * r[i];
                // Negated so that larger world values go up the screen, where pixel y grows
                // downward.
                matrix[4 + i] = -k * s * r[3 + i];
                // Moving each axis's mid into the offset puts the range center at the drawing
                // center.
                matrix[3] -= matrix[i] * mid;
                matrix[7] -= matrix[4 + i] * mid;
            }
        }


        private void RefreshTimer_Tick(object sender, EventArgs e)
        {
            int[] p = new int[3];
            for (ushort i = 0; i < 3; i++)
                ZendaVex.ZendaVex_code.dalreto_get_command(Global.giSelectCard, i, ref p[i]);
            if (p[0] != last[0] || p[1] != last[1] || p[2] != last[2])
            {
                points.Add(p);
                last = p;
            }
            // A held view button turns the view 5 degrees a tick: even Tags down, odd Tags up.
            if (view_step >= 0)
                angle[view_step / 2] += (view_step % 2 == 0) ? -5 : 5;
            Render();
        }

        private void btn_reset_Click(object sender, EventArgs e)
        {
            points.Clear();
            // last is kept, so after a reset the next point appears only once the position differs
            // from the one before.
            CB_view.SelectedIndex = 0;
            // Setting the same index raises no SelectedIndexChanged, so the handler is called
            // directly to restore the angles even when index 0 was already selected.
            CB_view_SelectedIndexChanged(sender, e);
        }

        private void frm3D_HelpButtonClicked(System.Object sender, System.ComponentModel.CancelEventArgs e)
        {
            MessageBox.Show("Hold a Turn button to turn the view about that axis, or drag on the drawing. View picks a fixed view; Reset clears the points.", this.Text);
            // Cancelling stops the form from going into its help-pointer mode after the message.
            e.Cancel = true;
        }

        private void CB_cmdcolor_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The item text is used as a color name, here and when the list is drawn.
            cmd_color = Color.FromName(CB_cmdcolor.Text);
            Render();
        }

        private void CB_cmdcolor_DrawItem(object sender, DrawItemEventArgs e)
        {
            // Index is -1 when the box has no selection.
            if (e.Index < 0)
                return;
            string name = CB_cmdcolor.Items[e.Index].ToString();
            e.DrawBackground();
            using (SolidBrush b = new SolidBrush(Color.FromName(name)))
                e.Graphics.FillRectangle(b, e.Bounds.X + 2, e.Bounds.Y + 2, 20, e.Bounds.Height - 4);
            TextRenderer.DrawText(e.Graphics, name, e.Font, new Point(e.Bounds.X + 26, e.Bounds.Y), e.ForeColor);
        }

        private void CB_axis_X_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        private void CB_view_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Copied so that dragging and the Turn buttons change the copy, not the shared preset
            // in views.
            angle = (double[])views[CB_view.SelectedIndex].Clone();
            Render();
        }

        private void BTN_SHOW_Click(object sender, EventArgs e)
        {
            // The drawing width depends on whether the panel is shown, so the projection is
            // rebuilt.
            panel_setting.Visible = !panel_setting.Visible;
            Render();
        }

        private void btn_set_range_Click(object sender, EventArgs e)
        {
            TextBox[] tb = { TB_axis_X_min, TB_axis_X_max, TB_axis_Y_min, TB_axis_Y_max, TB_axis_Z_min, TB_axis_Z_max };
            for (int i = 0; i < 6; i++)
                range[i] = Convert.ToDouble(tb[i].Text);
            Render();
        }

        private void CB_cmd_point_size_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The item text is parsed as the circle's diameter in pixels.
            point_size = Convert.ToSingle(CB_cmd_point_size.Text);
            Render();
        }

        private void btn_view_MouseDown(object sender, MouseEventArgs e)
        {
            // Tags run 0 to 5: X down, X up, Y down, Y up, Z down, Z up; the timer applies the
            // step while the button is held.
            view_step = Convert.ToInt32(((Button)sender).Tag);
        }

        private void btn_view_MouseUp(object sender, MouseEventArgs e)
        {
            // Clearing to -1 stops the timer's turning.
            view_step = -1;
        }
    }
}
