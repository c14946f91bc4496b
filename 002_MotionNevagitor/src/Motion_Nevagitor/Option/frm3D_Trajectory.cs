using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing.Imaging;

namespace Motion_Nevagitor.Option
{
    public partial class frm3D_Trajectory : System.Windows.Forms.Form
    {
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
        }

        private void CreateInputEvent()
        {
        }

        private void form_MouseMove(object sender, MouseEventArgs e)
        {
        }

        public void OnCreateDevice(object sender, EventArgs e)
        {
        }

        public void OnResetDevice(object sender, EventArgs e)
        {
        }

        public void OnCreateVertexBuffer(object sender, EventArgs e)
        {
        }

        private void Render()
        {
        }

        private void SetupMatrices()
        {
        }


        /// <summary>
        /// InitializeComponent enables the timer, so ticks start once the message loop runs, before
        /// and regardless of Load.
        /// </summary>
        private void RefreshTimer_Tick(object sender, EventArgs e)
        {
        }

        private void btn_reset_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Setting e.Cancel to true keeps the pointer out of help mode.
        /// </summary>
        private void frm3D_HelpButtonClicked(System.Object sender, System.ComponentModel.CancelEventArgs e)
        {
        }

        private void CB_cmdcolor_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// The colour list is owner-drawn, so its items appear only as this handler draws them.
        /// </summary>
        private void CB_cmdcolor_DrawItem(object sender, DrawItemEventArgs e)
        {
        }

        private void CB_axis_X_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        private void CB_view_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        private void BTN_SHOW_Click(object sender, EventArgs e)
        {
        }

        private void btn_set_range_Click(object sender, EventArgs e)
        {
        }

        private void CB_cmd_point_size_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// All six view-stepping buttons share this handler. Each button's Tag tells them apart: X
        /// dec/inc are "0"/"1", Y are "2"/"3", Z are "4"/"5".
        /// </summary>
        private void btn_view_MouseDown(object sender, MouseEventArgs e)
        {
        }

        private void btn_view_MouseUp(object sender, MouseEventArgs e)
        {
        }
    }
}
