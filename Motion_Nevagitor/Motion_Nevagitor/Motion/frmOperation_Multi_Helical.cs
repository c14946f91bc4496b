/*
 * Edits the helical-move settings of the selected card, then starts or stops that move. Settings
 * live in per-card arrays on Global, indexed by Global.giSelectCard. showform copies them into the
 * controls, and TB_TextChanged copies every box back whenever one is edited. Global.hardwaresel
 * picks the route: 1 or 2 use the ZendaVex arc call with end coordinates, and 3 uses the PCI_M314
 * helical call with depth and pitch. Each start branch, and the stop, also writes the matching
 * call text into TB_SHOW.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Motion_Nevagitor.Motion
{
    public partial class frmOperation_Multi_Helical : Form
    {
        /// <summary>
        /// Set to 1 while showform fills the boxes. Each Text assignment raises TB_TextChanged,
        /// which would otherwise re-parse every box, some still holding the previous card's values,
        /// and write them into the newly selected card's arrays.
        /// </summary>
        int OnShowForm = 0;

        public frmOperation_Multi_Helical()
        {
            InitializeComponent();
        }

        private void frmOperation_Multi_Helical_Load(object sender, EventArgs e)
        {
            // Label positions follow Global.rc3264bit; any value other than "32" or "64" keeps the
            // designer positions.
            if (Global.rc3264bit == "32")
            {
                LB_First_center.Location = new Point(3, 86);
                LB_First_End.Location = new Point(14, 117);
                LB_Second_center.Location = new Point(263, 85);
                LB_Second_End.Location = new Point(275, 116);
            }
            else
            {
                if (Global.rc3264bit == "64")
                {
                    LB_First_center.Location = new Point(3, 91);
                    LB_First_End.Location = new Point(14, 125);
                    LB_Second_center.Location = new Point(261, 91);
                    LB_Second_End.Location = new Point(273, 125);
                }
            }

            // Route 3 reuses TB_distA_end and TB_distB_end for depth and pitch, so it hides the
            // third-axis box and relabels them. Other hardwaresel values keep the designer
            // settings.
            if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
            {
                TB_distC.Visible = true;
                LBL_distC.Visible = true;
            }
            else if (Global.hardwaresel == 3)
            {
                TB_distC.Visible = false;
                LBL_distC.Visible = false;
                LB_First_End.Text = "Depth";
                LB_Second_End.Text = "Pitch";
            }
            showform();
        }

        void showform()
        {
            OnShowForm = 1;
            SelectCard_label.Text = "Card" + Global.giSelectCard;

            TB_distA_center.Text = Convert.ToString(Global.Helical_FirstAxis_Center[Global.giSelectCard]);
            TB_distB_center.Text = Convert.ToString(Global.Helical_SecondAxis_Center[Global.giSelectCard]);
            TB_distC.Text = Convert.ToString(Global.Helical_ThirdAxis_End[Global.giSelectCard]);

            // The stored direction must be 0 or 1, the two list items, or setting SelectedIndex
            // throws. The SelectedIndexChanged it raises writes the same value back.
            CB_dir.SelectedIndex = Global.Helical_Direction[Global.giSelectCard];
            TB_startvel.Text = Convert.ToString(Global.Helical_StartVel[Global.giSelectCard]);
            TB_maxvel.Text = Convert.ToString(Global.Helical_MaxVel[Global.giSelectCard]);
            TB_tacc.Text = Convert.ToString(Global.Helical_Tacc[Global.giSelectCard]);
            TB_tdec.Text = Convert.ToString(Global.Helical_Tdec[Global.giSelectCard]);

            // For a hardwaresel outside 1 to 3, the end boxes keep whatever text they already had.
            if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
            {
                TB_distA_end.Text = Convert.ToString(Global.Helical_FirstAxis_End[Global.giSelectCard]);
                TB_distB_end.Text = Convert.ToString(Global.Helical_SecondAxis_End[Global.giSelectCard]);
            }
            else if (Global.hardwaresel == 3)
            {
                TB_distA_end.Text = Convert.ToString(Global.m314_Helical_Depth[Global.giSelectCard]);
                TB_distB_end.Text = Convert.ToString(Global.m314_Helical_Pitch[Global.giSelectCard]);
            }

            OnShowForm = 0;
        }

        /// <summary>
        /// The card changes first, so showform then loads that card's stored values.
        /// </summary>
        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_inc();
            showform();
        }

        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform();
        }

        /// <summary>
        /// Not guarded by OnShowForm, because it only stores the index it was given.
        /// </summary>
        private void CB_dir_SelectedIndexChanged(object sender, EventArgs e)
        {
            Global.Helical_Direction[Global.giSelectCard] = (UInt16)CB_dir.SelectedIndex;
        }

        /// <summary>
        /// Any edit re-parses all the boxes, not only the sender, and the Tag values play no part
        /// here. On a failed parse, the assignments before the bad box stay and the rest are
        /// skipped. For example, clearing TB_maxvel stores the centers, third-axis end and start
        /// velocity, keeps the old max velocity, times and ends, and shows the message.
        /// </summary>
        private void TB_TextChanged(object sender, EventArgs e)
        {
            if (OnShowForm == 0)
            {
                try
                {
                    Global.Helical_FirstAxis_Center[Global.giSelectCard] = double.Parse(TB_distA_center.Text);
                    Global.Helical_SecondAxis_Center[Global.giSelectCard] = double.Parse(TB_distB_center.Text);
                    Global.Helical_ThirdAxis_End[Global.giSelectCard] = double.Parse(TB_distC.Text);

                    Global.Helical_StartVel[Global.giSelectCard] = double.Parse(TB_startvel.Text);
                    Global.Helical_MaxVel[Global.giSelectCard] = double.Parse(TB_maxvel.Text);
                    Global.Helical_Tacc[Global.giSelectCard] = double.Parse(TB_tacc.Text);
                    Global.Helical_Tdec[Global.giSelectCard] = double.Parse(TB_tdec.Text);

                    if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
                    {
                        Global.Helical_FirstAxis_End[Global.giSelectCard] = double.Parse(TB_distA_end.Text);
                        Global.Helical_SecondAxis_End[Global.giSelectCard] = double.Parse(TB_distB_end.Text);
                    }
                    else if (Global.hardwaresel == 3)
                    {
                        // Route 3 parses these with int.Parse, so "1.5" here fails even though the
                        // message asks for a float.
                        Global.m314_Helical_Depth[Global.giSelectCard] = int.Parse(TB_distA_end.Text);
                        Global.m314_Helical_Pitch[Global.giSelectCard] = int.Parse(TB_distB_end.Text);
                    }
                }
                catch
                {
                    MessageBox.Show("Float Number required");
                }
            }
        }

        /// <summary>
        /// Reads the stored Global values, not the boxes. These match the screen only up to the
        /// last parse that succeeded.
        /// </summary>
        private void btn_go_Click(object sender, EventArgs e)
        {
            if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
            {
                // Passes the arc center and end on the first two axes, the third-axis end, the
                // direction, the start and max velocities, and the acceleration and deceleration
                // times.
                ZendaVex.ZendaVex_code.dalreto_start_tr_arc_xyz(
                    Global.giSelectCard,
                    Global.Helical_FirstAxis_Center[Global.giSelectCard],
                    Global.Helical_SecondAxis_Center[Global.giSelectCard],
                    Global.Helical_FirstAxis_End[Global.giSelectCard],
                    Global.Helical_SecondAxis_End[Global.giSelectCard],
                    Global.Helical_ThirdAxis_End[Global.giSelectCard],
                    (short)Global.Helical_Direction[Global.giSelectCard],
                    Global.Helical_StartVel[Global.giSelectCard],
                    Global.Helical_MaxVel[Global.giSelectCard],
                    Global.Helical_Tacc[Global.giSelectCard],
                    Global.Helical_Tdec[Global.giSelectCard]);

                // Same arguments, so TB_SHOW shows the call text that matches the move just
                // started.
                TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_tr_arc_xyz_txt(
                    Global.giSelectCard,
                    Global.Helical_FirstAxis_Center[Global.giSelectCard],
                    Global.Helical_SecondAxis_Center[Global.giSelectCard],
                    Global.Helical_FirstAxis_End[Global.giSelectCard],
                    Global.Helical_SecondAxis_End[Global.giSelectCard],
                    Global.Helical_ThirdAxis_End[Global.giSelectCard],
                    (short)Global.Helical_Direction[Global.giSelectCard],
                    Global.Helical_StartVel[Global.giSelectCard],
                    Global.Helical_MaxVel[Global.giSelectCard],
                    Global.Helical_Tacc[Global.giSelectCard],
                    Global.Helical_Tdec[Global.giSelectCard]);
            }
            else if (Global.hardwaresel == 3)
            {
                // Axis order 0, 1, 2, handed to the call as a reference to its first element.
                ushort[] MyOrder = { 0, 1, 2 };

                // The centers and velocities are cut to int by the casts, so a center of 12.7
                // becomes 12 and a start velocity of 99.9 becomes 99. Tacc and Tdec stay double.
                PCI_M314.CPCI_M314.CS_m314_start_tr_heli_xy(
                    Global.giSelectCard,
                    ref MyOrder[0],
                    (int)Global.Helical_FirstAxis_Center[Global.giSelectCard],
                    (int)Global.Helical_SecondAxis_Center[Global.giSelectCard],
                    Global.m314_Helical_Depth[Global.giSelectCard],
                    Global.m314_Helical_Pitch[Global.giSelectCard],
                    (short)Global.Helical_Direction[Global.giSelectCard],
                    (int)Global.Helical_StartVel[Global.giSelectCard],
                    (int)Global.Helical_MaxVel[Global.giSelectCard],
                    Global.Helical_Tacc[Global.giSelectCard],
                    Global.Helical_Tdec[Global.giSelectCard]);

                TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.CS_m314_start_tr_heli_xy_txt(
                    Global.giSelectCard,
                    ref MyOrder[0],
                    (int)Global.Helical_FirstAxis_Center[Global.giSelectCard],
                    (int)Global.Helical_SecondAxis_Center[Global.giSelectCard],
                    Global.m314_Helical_Depth[Global.giSelectCard],
                    Global.m314_Helical_Pitch[Global.giSelectCard],
                    (short)Global.Helical_Direction[Global.giSelectCard],
                    (int)Global.Helical_StartVel[Global.giSelectCard],
                    (int)Global.Helical_MaxVel[Global.giSelectCard],
                    Global.Helical_Tacc[Global.giSelectCard],
                    Global.Helical_Tdec[Global.giSelectCard]);
            }
        }

        /// <summary>
        /// Reloads each time the form is activated, so the boxes follow the current
        /// Global.giSelectCard and its stored values.
        /// </summary>
        private void frmOperation_Multi_Helical_Activated(object sender, EventArgs e)
        {
            showform();
        }

        private void btn_stop_Click(object sender, EventArgs e)
        {
            // Calls the ZendaVex stop with the selected card and 0 whatever Global.hardwaresel is,
            // then shows the matching call text.
            ZendaVex.ZendaVex_code.dalreto_emg_stop(Global.giSelectCard, 0);
            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_emg_stop_txt(Global.giSelectCard, 0);
        }
    }
}
