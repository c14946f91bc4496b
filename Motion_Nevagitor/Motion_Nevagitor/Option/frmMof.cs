/*
 * Edits and applies motion settings for the selected card, which has four axes, through the shared
 * Global arrays and the M114g driver calls. Per-axis values sit at index card*4+axis and per-card
 * values at index card. showform copies Global into the text boxes, and TB_TextChanged copies
 * every box back into Global. The mode radios and the MPG, JOG and STEP buttons send those values
 * to the card. timer1 polls the card's status to mirror its axis and rate selection on the radios,
 * and shows the command and feedback position of the checked axis.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.PowerPacks;

namespace Motion_Nevagitor.Option
{
    public partial class frmMof : Form
    {
        /// <summary>
        /// Set by BTN_MPG_Click and by any rate radio change; the next timer tick consumes it,
        /// sending the pulser ratio when MPG mode is checked and clearing it in any mode.
        /// </summary>
        private bool bMod = false;
        /// <summary>
        /// Filled by reference on each tick for the checked axis, then shown in LB_CMD and LB_FB.
        /// </summary>
        private int Cmd_t;
        private double Pos_t;
        /// <summary>
        /// Nonzero only while showform runs, so TB_TextChanged skips the writes that filling the
        /// boxes would trigger.
        /// </summary>
        private int OnShowForm = 0;
        /// <summary>
        /// Each array is indexed by axis 0 to 3 and built in frmMof_Load, so handlers that read
        /// them need Load to have run first.
        /// </summary>
        private RadioButton[] RB_Axis_arr;
        private TextBox[] TB_MPG_Axis_arr;
        private TextBox[] TB_JOG_Axis_arr;
        private TextBox[] TB_STEP_Axis_arr;
        private TextBox[] TB_STEP_Dist_Axis_arr;
        private RadioButton[] RB_ipt_arr;



        public frmMof()
        {
            InitializeComponent();
        }

        private void frmMof_Load(object sender, EventArgs e)
        {
            // The labels are placed by code, with one layout for each value of Global.rc3264bit;
            // any other value keeps the layout from the resources.
            if (Global.rc3264bit == "32")
            {
                LB_Axis.Location = new Point(3, 5);
                LB_Rate.Location = new Point(44, 29);
                LB_CMD_txt.Location = new Point(60, 221);
                LB_CMD.Location = new Point(166, 221);
                LB_FB_txt.Location = new Point(63, 240);
                LB_FB.Location = new Point(166, 240);
            }
            else if (Global.rc3264bit == "64")
            {
                LB_Axis.Location = new Point(3, 5);
                LB_Rate.Location = new Point(41, 29);
                LB_CMD_txt.Location = new Point(61, 220);
                LB_CMD.Location = new Point(167, 220);
                LB_FB_txt.Location = new Point(64, 241);
                LB_FB.Location = new Point(167, 241);
            }
            bMod = false;
            RB_Axis_arr = new RadioButton[] { RB_Axis_0, RB_Axis_1, RB_Axis_2, RB_Axis_3 };
            TB_MPG_Axis_arr = new TextBox[] { TB_MPG_Axis_0, TB_MPG_Axis_1, TB_MPG_Axis_2, TB_MPG_Axis_3 }; ;
            TB_JOG_Axis_arr = new TextBox[] { TB_JOG_Axis_0, TB_JOG_Axis_1, TB_JOG_Axis_2, TB_JOG_Axis_3 }; ;
            TB_STEP_Axis_arr = new TextBox[] { TB_STEP_Axis_0, TB_STEP_Axis_1, TB_STEP_Axis_2, TB_STEP_Axis_3 }; ;
            TB_STEP_Dist_Axis_arr = new TextBox[] { TB_STEP_Dist_Axis_0, TB_STEP_Dist_Axis_1, TB_STEP_Dist_Axis_2, TB_STEP_Dist_Axis_3 }; ;
            RB_ipt_arr = new RadioButton[] { RB_ipt_0, RB_ipt_1, RB_ipt_2, RB_ipt_3 };
            // Runs only after the arrays above exist, because showform indexes them.
            showform();
        }

        private void showform()
        {
            // While set, TB_TextChanged does nothing. Otherwise each box filled below would parse
            // all boxes while some still hold the previous card's values, and store those under
            // the new card.
            OnShowForm = 1;
            SelectCard_label.Text = "Card" + Global.giSelectCard;
            // A radio is checked only when the stored mode equals its index 0 to 3; any other
            // stored value leaves the radios as they are.
            for (int i = 0; i < 4; i++)
            {
                if (Global.Hw_pulseriptmode[Global.giSelectCard] == i)
                {
                    RB_ipt_arr[i].Checked = true;
                }
            }
            for (int i = 0; i < 4; i++)
            {
                TB_MPG_Axis_arr[i].Text = Convert.ToString(Global.Hw_Speed[Global.giSelectCard * 4 + i]);
                TB_JOG_Axis_arr[i].Text = Convert.ToString(Global.Jog_Speed[Global.giSelectCard * 4 + i]);
                TB_STEP_Axis_arr[i].Text = Convert.ToString(Global.Step_Speed[Global.giSelectCard * 4 + i]);
                TB_STEP_Dist_Axis_arr[i].Text = Convert.ToString(Global.step_dist[Global.giSelectCard * 4 + i]);
            }
            TB_MPG_Tacc.Text = Convert.ToString(Global.Mpg_TAcc[Global.giSelectCard]);
            TB_MPG_Tdec.Text = Convert.ToString(Global.Mpg_TDec[Global.giSelectCard]);
            TB_JOG_Tacc.Text = Convert.ToString(Global.Jog_TAcc[Global.giSelectCard]);
            TB_JOG_Tdec.Text = Convert.ToString(Global.Jog_TDec[Global.giSelectCard]);
            TB_STEP_Tacc.Text = Convert.ToString(Global.Step_TAcc[Global.giSelectCard]);
            TB_STEP_Tdec.Text = Convert.ToString(Global.Step_TDec[Global.giSelectCard]);
            OnShowForm = 0;
        }

        /// <summary>
        /// Sends the stored MPG speed for each of the card's four axes, with a fixed 0.0 as the
        /// second argument and the card's shared acceleration and deceleration times. It then sets
        /// bMod so the next tick also sends the pulser ratio.
        /// </summary>
        private void BTN_MPG_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < 4; i++)
            {
                M114g.CM114g.CS_m114g_set_mof_mpg_velocity((short)(Global.giSelectCard * 4 + i), (double)0.0, Global.Hw_Speed[i + Global.giSelectCard * 4], Global.Mpg_TAcc[Global.giSelectCard], Global.Mpg_TDec[Global.giSelectCard]);
            }
            bMod = true;
        }

        /// <summary>
        /// Every box shares this handler, so one keystroke re-parses all twenty boxes. double.Parse
        /// stops at the first box that doesn't parse, and the message box appears. Boxes parsed
        /// before that one are already stored, and the rest keep their old Global values.
        /// </summary>
        private void TB_TextChanged(object sender, EventArgs e)
        {
            if (OnShowForm == 0)
            {
                try
                {
                    for (int i = 0; i < 4; i++)
                    {
                        Global.Hw_Speed[i + Global.giSelectCard * 4] = double.Parse(TB_MPG_Axis_arr[i].Text);
                        Global.Jog_Speed[i + Global.giSelectCard * 4] = double.Parse(TB_JOG_Axis_arr[i].Text);
                        Global.Step_Speed[i + Global.giSelectCard * 4] = double.Parse(TB_STEP_Axis_arr[i].Text);
                        Global.step_dist[i + Global.giSelectCard * 4] = double.Parse(TB_STEP_Dist_Axis_arr[i].Text);
                    }
                    Global.Mpg_TAcc[Global.giSelectCard] = double.Parse(TB_MPG_Tacc.Text);
                    Global.Mpg_TDec[Global.giSelectCard] = double.Parse(TB_MPG_Tdec.Text);
                    Global.Jog_TAcc[Global.giSelectCard] = double.Parse(TB_JOG_Tacc.Text);
                    Global.Jog_TDec[Global.giSelectCard] = double.Parse(TB_JOG_Tdec.Text);
                    Global.Step_TAcc[Global.giSelectCard] = double.Parse(TB_STEP_Tacc.Text);
                    Global.Step_TDec[Global.giSelectCard] = double.Parse(TB_STEP_Tdec.Text);
                }
                catch { MessageBox.Show("Float Number required"); }
            }
        }

        /// <summary>
        /// Runs for the button being cleared as well as the one being checked. Each branch tests
        /// which button is checked, so both calls apply the same mode. Checking or clearing the
        /// AUTO radios here fires RB_AUTO_CheckedChanged, which sends its own config call. The
        /// mode's config call comes after those, so it is the last one sent.
        /// </summary>
        private void RB_MODE_CheckedChanged(object sender, EventArgs e)
        {
            if (RB_MPG.Checked)
            {
                RB_AUTO_0.Enabled = true;
                RB_AUTO_1.Enabled = true;
                if (Global.Hw_auto[Global.giSelectCard] == 0)
                {
                    RB_AUTO_0.Checked = true;
                    M114g.CM114g.CS_m114g_set_mof_config((short)Global.giSelectCard, 0);
                }
                else
                {
                    RB_AUTO_1.Checked = true;
                    M114g.CM114g.CS_m114g_set_mof_config((short)Global.giSelectCard, 1);
                }
                // PerformClick sends the stored velocities for the new mode right away.
                BTN_MPG.PerformClick();
            }
            else if (RB_JOG.Checked)
            {
                RB_AUTO_0.Checked = false;
                RB_AUTO_1.Checked = false;
                RB_AUTO_0.Enabled = false;
                RB_AUTO_1.Enabled = false;
                M114g.CM114g.CS_m114g_set_mof_config((short)Global.giSelectCard, 2);
                BTN_JOG.PerformClick();
            }
            else if (RB_STEP.Checked)
            {
                RB_AUTO_0.Checked = false;
                RB_AUTO_1.Checked = false;
                RB_AUTO_0.Enabled = false;
                RB_AUTO_1.Enabled = false;
                M114g.CM114g.CS_m114g_set_mof_config((short)Global.giSelectCard, 3);
                BTN_STEP.PerformClick();
            }
        }

        private void RB_ipt_CheckedChanged(object sender, EventArgs e)
        {
            // This also runs for the cleared button and during showform. All four axes on this
            // card get the input mode, which is stored per card.
            int itemp = Convert.ToInt16(((RadioButton)sender).Tag);
            Global.Hw_pulseriptmode[Global.giSelectCard] = (ushort)itemp;
            for (int i = 0; i < 4; i++)
            {
                M114g.CM114g.CS_m114g_set_pulser_iptmode((short)(Global.giSelectCard * 4 + i), (short)itemp, 0);
            }
        }

        /// <summary>
        /// Reads the card status word. Example: a status of 36 has low nibble 4, so axis 1 is
        /// checked. Its bit 5 is set, so Rate 1 is checked with Jog_rate 50 and Hw_rate 10.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            ushort t1 = 0;
            M114g.CM114g.CS_m114g_get_mof_status((short)Global.giSelectCard, ref t1);
            ushort t2;
            // The axis is mirrored from the card only when Hw_auto is 0. Only single-bit low
            // nibbles (1, 2, 4, 8) pick an axis, with bit 0 mapping to axis 3. A nibble of 0 or
            // with several bits set keeps the current selection.
            if (Global.Hw_auto[Global.giSelectCard] == 0)
            {
                t2 = (ushort)(t1 % 16);
                if (t2 == 1)
                {
                    // Checking the radio fires RB_Axis_CheckedChanged, which stores Hw_sel and
                    // calls manual_mpg.
                    RB_Axis_3.Checked = true;
                    Global.giSelectAxis = 3;
                }
                if (t2 == 2)
                {
                    RB_Axis_2.Checked = true;
                    Global.giSelectAxis = 2;
                }
                if (t2 == 4)
                {
                    RB_Axis_1.Checked = true;
                    Global.giSelectAxis = 1;
                }
                if (t2 == 8)
                {
                    RB_Axis_0.Checked = true;
                    Global.giSelectAxis = 0;
                }
            }
            // Bits 4, 5 and 6 each select a rate and are tested in that order, so if several are
            // set the last one tested wins.
            t2 = (ushort)(t1 & (1 << 4));
            if (t2 == 16)
            {
                RB_Rate_0.Checked = true;
                Global.Jog_rate[Global.giSelectCard] = 1 * 10;
                Global.Hw_rate[Global.giSelectCard] = 1 * 1;
            }
            t2 = (ushort)(t1 & (1 << 5));
            if (t2 == 32)
            {
                RB_Rate_1.Checked = true;
                Global.Jog_rate[Global.giSelectCard] = 5 * 10;
                Global.Hw_rate[Global.giSelectCard] = 5 * 2;
            }
            t2 = (ushort)(t1 & (1 << 6));
            if (t2 == 64)
            {
                RB_Rate_2.Checked = true;
                Global.Jog_rate[Global.giSelectCard] = 10 * 10;
                Global.Hw_rate[Global.giSelectCard] = 25;
            }
            // Tested after the rate bits, so a rate change flagged earlier in this tick is sent in
            // the same tick.
            if (bMod)
            {
                if (RB_MPG.Checked)
                {
                    for (int i = 0; i < 4; i++)
                    {
                        M114g.CM114g.CS_m114g_set_pulser_ratio((short)(Global.giSelectCard * 4 + i), 2048, (short)Global.Hw_rate[Global.giSelectCard]);
                    }
                }
                bMod = false;
            }
            // Only the checked axis is read. ZendaVex is passed the card and the axis index 0 to
            // 3, not card*4+axis.
            for (int i = 0; i < 4; i++)
            {
                if (RB_Axis_arr[i].Checked)
                {
                    ZendaVex.ZendaVex_code.dalreto_get_command(Global.giSelectCard, (ushort)i, ref Cmd_t);
                    LB_CMD.Text = Convert.ToString(Cmd_t);
                    ZendaVex.ZendaVex_code.dalreto_get_position(Global.giSelectCard, (ushort)i, ref Pos_t);
                    LB_FB.Text = Convert.ToString(Pos_t);
                }
            }
        }

        /// <summary>
        /// Sends the stored jog speeds, the card's jog acceleration and deceleration times, and the
        /// rate last set by the timer from the status bits.
        /// </summary>
        private void BTN_JOG_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < 4; i++)
            {
                M114g.CM114g.CS_m114g_set_mof_jog_velocity((short)(Global.giSelectCard * 4 + i), (double)0.0, Global.Jog_Speed[i + Global.giSelectCard * 4], Global.Jog_TAcc[Global.giSelectCard], Global.Jog_TDec[Global.giSelectCard], (short)Global.Jog_rate[Global.giSelectCard]);
            }
        }

        private void BTN_STEP_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < 4; i++)
            {
                // Uses Jog_rate as the rate argument, the same value BTN_JOG_Click sends.
                M114g.CM114g.CS_m114g_set_mof_step_velocity((short)(Global.giSelectCard * 4 + i), (double)0.0, Global.Step_Speed[i + Global.giSelectCard * 4], Global.Step_TAcc[Global.giSelectCard], Global.Step_TDec[Global.giSelectCard], (short)Global.Jog_rate[Global.giSelectCard]);
            }
        }

        /// <summary>
        /// The branch depends on which AUTO radio is checked, but the stored Hw_auto comes from the
        /// Tag of the sender, which may be the button being cleared. When the card drives selection
        /// (config 0), the axis radios are disabled and the timer sets them instead.
        /// </summary>
        private void RB_AUTO_CheckedChanged(object sender, EventArgs e)
        {
            int itemp = Convert.ToInt16(((RadioButton)sender).Tag);
            if (RB_AUTO_0.Checked)
            {
                Global.Hw_auto[Global.giSelectCard] = (ushort)itemp;
                M114g.CM114g.CS_m114g_set_mof_config((short)Global.giSelectCard, 0);
                for (int i = 0; i < 4; i++)
                {
                    RB_Axis_arr[i].Enabled = false;
                }
            }
            else if (RB_AUTO_1.Checked)
            {
                Global.Hw_auto[Global.giSelectCard] = (ushort)itemp;
                M114g.CM114g.CS_m114g_set_mof_config((short)Global.giSelectCard, 1);
                for (int i = 0; i < 4; i++)
                {
                    RB_Axis_arr[i].Enabled = true;
                }
            }
            else
            {
                // Reached when the mode handler clears both AUTO radios. The JOG or STEP config
                // that the mode handler sends afterwards replaces this 0.
                M114g.CM114g.CS_m114g_set_mof_config((short)Global.giSelectCard, 0);
                for (int i = 0; i < 4; i++)
                {
                    RB_Axis_arr[i].Enabled = false;
                }
            }
        }

        /// <summary>
        /// Any change to a rate radio, including one made by the timer, marks the pulser ratio for
        /// sending.
        /// </summary>
        private void RB_Rate_CheckedChanged(object sender, EventArgs e)
        {
            bMod = true;
        }

        private void RB_Axis_CheckedChanged(object sender, EventArgs e)
        {
            // The Tag of the sender gives the axis index, which is stored as Hw_sel for the card.
            int itemp = Convert.ToInt16(((RadioButton)sender).Tag);
            Global.Hw_sel[Global.giSelectCard] = (ushort)itemp;
            // Each axis moves only the (X1, Y1) end of the pointer line, while (X2, Y2) stays at
            // (102, 37).
            if(itemp ==0)
            { 
                LS_Axis.X1 = 102;
                LS_Axis.X2 = 102;
                LS_Axis.Y1 = 57;
                LS_Axis.Y2 = 37;
            }     
            else if (itemp == 1)
            {
                LS_Axis.X1 = 85;
                LS_Axis.X2 = 102;
                LS_Axis.Y1 = 57;
                LS_Axis.Y2 = 37;
            }
            else if (itemp == 2)
            {
                LS_Axis.X1 = 80;
                LS_Axis.X2 = 102;
                LS_Axis.Y1 = 46;
                LS_Axis.Y2 = 37;
            }
            else if (itemp == 3)
            {
                LS_Axis.X1 = 78;
                LS_Axis.X2 = 102;
                LS_Axis.Y1 = 35;
                LS_Axis.Y2 = 37;
            }
            // Sends the stored selection to the card after the pointer is redrawn.
            M114g.CM114g.CS_m114g_manual_mpg((short)Global.giSelectCard, (short)Global.Hw_sel[Global.giSelectCard]);
        }

        /// <summary>
        /// Reloads the boxes from Global each time the form gets focus, so edits made elsewhere
        /// show up here.
        /// </summary>
        private void frmMof_Activated(object sender, EventArgs e)
        {
            showform();
        }

        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            // Global changes the selected card first, so that showform then loads that card's
            // values.
            Global.dalreto_select_card_inc();
            showform();
        }

        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform();
        }
    }
}
