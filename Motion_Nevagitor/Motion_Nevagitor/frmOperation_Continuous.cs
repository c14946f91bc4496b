/*
 * Runs up to four axes of the selected card in continuous motion, each with its own start
 * velocity, maximum velocity, acceleration time, optional S-curve value and optional fixed speed
 * range. All settings live in Global arrays indexed by card*4+axis. showform copies the selected
 * card's slots into the controls, and the TextChanged and CheckedChanged handlers copy edits back.
 * The go and stop buttons carry their axis number in Tag, and Move_list turns a press into
 * ZendaVex motion calls, echoing the matching text into TB_SHOW. The control arrays are built in
 * the Load handler, so the handlers that index them depend on Load having run first.
 */
using System;
using System.Windows.Forms;

namespace Motion_Nevagitor
{
    public partial class frmOperation_Continuous : Form
    {
        /// <summary>
        /// Set to 1 while showform fills the controls, so the TextChanged handlers do not write
        /// half-loaded values back into Global; 0 at all other times.
        /// </summary>
        int OnShowForm = 0;

        /// <summary>
        /// Per-axis control arrays, indexed 0 to 3 to match the axis number each control carries in
        /// its Tag.
        /// </summary>
        TextBox[] TB_str_vel_arr;
        TextBox[] TB_max_vel_arr;
        TextBox[] TB_acc_time_arr;
        TextBox[] TB_svacc_arr;
        TextBox[] TB_fix_range_arr;

        CheckBox[] chk_svacc_arr;
        CheckBox[] chk_fix_arr;

        public frmOperation_Continuous()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Dir 1 moves with the stored velocities as they are.
        /// </summary>
        private void btn_goA_Click(object sender, EventArgs e)
        {
            ushort iAxis = Convert.ToUInt16(((Button)sender).Tag);
            Move_list(iAxis, 1);
        }
        /// <summary>
        /// Applies the axis's speed-range choice first, then starts the move, because the fix or
        /// unfix call is made on every press before the motion call.
        /// </summary>
        void Move_list(ushort AxisNo, byte Dir)
        {
            if (chk_fix_arr[AxisNo].Checked == true)
            {
                // Uses the card's stored range for this axis, e.g. card 1, axis 2 reads slot 1*4+2
                // = 6.
                ZendaVex.ZendaVex_code.dalreto_fix_speed_range(Global.giSelectCard, AxisNo, Global.Continuous_SpeedRange[Global.giSelectCard * 4 + AxisNo]);
            }
            else
            {
                ZendaVex.ZendaVex_code.dalreto_unfix_speed_range(Global.giSelectCard, AxisNo);
            }

            // Dir 1 passes the stored start and max velocities; Dir 0 negates both, while
            // acceleration time and SVacc stay unsigned. Any other Dir value skips the move after
            // the range call.
            switch (Dir)
            {
                case 1:
                    // When S-curve is checked, sv_move gets the extra SVacc value; otherwise
                    // tv_move is used without it. Each motion call is paired with its _txt
                    // counterpart, called with the same arguments, so TB_SHOW shows what was sent.
                    if (chk_svacc_arr[AxisNo].Checked == true)
                    {
                        ZendaVex.ZendaVex_code.dalreto_sv_move(Global.giSelectCard, AxisNo, Global.Continuous_StartVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_MaxVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_Tacc[Global.giSelectCard * 4 + AxisNo], Global.Continuous_SVacc[Global.giSelectCard * 4 + AxisNo]);

                        TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_sv_move_txt(Global.giSelectCard, AxisNo, Global.Continuous_StartVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_MaxVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_Tacc[Global.giSelectCard * 4 + AxisNo], Global.Continuous_SVacc[Global.giSelectCard * 4 + AxisNo]);
                    }
                    else
                    {
                        ZendaVex.ZendaVex_code.dalreto_tv_move(Global.giSelectCard, AxisNo, Global.Continuous_StartVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_MaxVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_Tacc[Global.giSelectCard * 4 + AxisNo]);
                        TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_tv_move_txt(Global.giSelectCard, AxisNo, Global.Continuous_StartVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_MaxVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_Tacc[Global.giSelectCard * 4 + AxisNo]);
                    }
                    break;

                case 0:
                    if (chk_svacc_arr[AxisNo].Checked == true)
                    {
                        ZendaVex.ZendaVex_code.dalreto_sv_move(Global.giSelectCard, AxisNo, (-1) * Global.Continuous_StartVel[Global.giSelectCard * 4 + AxisNo], (-1) * Global.Continuous_MaxVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_Tacc[Global.giSelectCard * 4 + AxisNo], Global.Continuous_SVacc[Global.giSelectCard * 4 + AxisNo]);
                        TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_sv_move_txt(Global.giSelectCard, AxisNo, (-1) * Global.Continuous_StartVel[Global.giSelectCard * 4 + AxisNo], (-1) * Global.Continuous_MaxVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_Tacc[Global.giSelectCard * 4 + AxisNo], Global.Continuous_SVacc[Global.giSelectCard * 4 + AxisNo]);
                    }
                    else
                    {
                        ZendaVex.ZendaVex_code.dalreto_tv_move(Global.giSelectCard, AxisNo, (-1) * Global.Continuous_StartVel[Global.giSelectCard * 4 + AxisNo], (-1) * Global.Continuous_MaxVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_Tacc[Global.giSelectCard * 4 + AxisNo]);
                        TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_tv_move_txt(Global.giSelectCard, AxisNo, (-1) * Global.Continuous_StartVel[Global.giSelectCard * 4 + AxisNo], (-1) * Global.Continuous_MaxVel[Global.giSelectCard * 4 + AxisNo], Global.Continuous_Tacc[Global.giSelectCard * 4 + AxisNo]);
                    }
                    break;
            }
        }

        /// <summary>
        /// Stops only the axis named in the button's Tag, through dalreto_emg_stop, and shows the
        /// matching call text.
        /// </summary>
        private void btn_stop_Click(object sender, EventArgs e)
        {
            ZendaVex.ZendaVex_code.dalreto_emg_stop(Global.giSelectCard, Convert.ToUInt16(((Button)sender).Tag));

            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_emg_stop_txt(Global.giSelectCard, Convert.ToUInt16(((Button)sender).Tag));
        }

        /// <summary>
        /// Dir 0 moves the same axis with negated velocities.
        /// </summary>
        private void btn_goB_Click(object sender, EventArgs e)
        {
            ushort iAxis = Convert.ToUInt16(((Button)sender).Tag);
            Move_list(iAxis, 0);
        }

        /// <summary>
        /// Stores the S-curve flag as 1 or 0 in the current card's slot and enables the S-curve
        /// value box only while checked; i + 4*card is the same slot as card*4 + i used elsewhere.
        /// </summary>
        private void chk_svacc_CheckedChanged(object sender, EventArgs e)
        {
            int i = Convert.ToInt16(((CheckBox)sender).Tag);
            if (chk_svacc_arr[i].Checked == true)
            {
                Global.Continuous_ChkSCurve[i + 4 * Global.giSelectCard] = 1;
                TB_svacc_arr[i].Enabled = true;
            }
            else
            {
                Global.Continuous_ChkSCurve[i + 4 * Global.giSelectCard] = 0;
                TB_svacc_arr[i].Enabled = false;
            }
        }
        /// <summary>
        /// Builds the per-axis arrays, hides controls for one hardware selection, and then loads
        /// the current card's values.
        /// </summary>
        private void frmOperation_Continuous_Load(object sender, EventArgs e)
        {
            TB_str_vel_arr = new TextBox[4] {
            TB_str_vel0,
            TB_str_vel1,
            TB_str_vel2,
            TB_str_vel3
        };
            TB_max_vel_arr = new TextBox[4] {
            TB_max_vel0,
            TB_max_vel1,
            TB_max_vel2,
            TB_max_vel3
        };
            TB_acc_time_arr = new TextBox[4] {
            TB_acc_time0,
            TB_acc_time1,
            TB_acc_time2,
            TB_acc_time3
        };
            TB_svacc_arr = new TextBox[4] {
            TB_svacc0,
            TB_svacc1,
            TB_svacc2,
            TB_svacc3
        };
            chk_svacc_arr = new CheckBox[4] {
            chk_svacc0,chk_svacc1,chk_svacc2,chk_svacc3
        };
            chk_fix_arr = new CheckBox[4] {
            chk_fix0,chk_fix1,chk_fix2,chk_fix3
        };
            TB_fix_range_arr = new TextBox[4] {
            TB_fix_range0,TB_fix_range1,TB_fix_range2,TB_fix_range3
        };

            // The condition reduces to hardwaresel equal to 3. In that case the fixed-speed label
            // and boxes, the fix checkboxes and the S-curve value boxes are hidden, and each
            // S-curve checkbox is shifted 20 pixels.
            if (Global.hardwaresel != 1 && Global.hardwaresel != 2 && Global.hardwaresel == 3)
            {
                LBL_fix_speed.Visible = false;
                for (int i = 0; i < 4; i++)
                {
                    TB_svacc_arr[i].Visible = false;
                    TB_fix_range_arr[i].Visible = false;
                    chk_fix_arr[i].Visible = false;
                    chk_svacc_arr[i].Left += 20;
                }
            }

            showform();
        }

        /// <summary>
        /// Also called after a card change and on every activation, so the controls always reflect
        /// the Global values for giSelectCard.
        /// </summary>
        void showform()
        {
            OnShowForm = 1;

            SelectCard_label.Text = ("Card" + Global.giSelectCard);

            // Without the OnShowForm guard, each Text assignment would fire TB_TextChanged and
            // re-parse all sixteen boxes while later axes still held the previous card's numbers,
            // writing those numbers into this card's slots.
            for (int i = 0; i < 4; i++)
            {
                TB_str_vel_arr[i].Text = Convert.ToString(Global.Continuous_StartVel[Global.giSelectCard * 4 + i]);
                TB_max_vel_arr[i].Text = Convert.ToString(Global.Continuous_MaxVel[Global.giSelectCard * 4 + i]);
                TB_acc_time_arr[i].Text = Convert.ToString(Global.Continuous_Tacc[Global.giSelectCard * 4 + i]);
                TB_svacc_arr[i].Text = Convert.ToString(Global.Continuous_SVacc[Global.giSelectCard * 4 + i]);
                TB_fix_range_arr[i].Text = Convert.ToString(Global.Continuous_SpeedRange[(Global.giSelectCard) * 4 + i]);

                // Changing Checked fires chk_svacc_CheckedChanged only if the value actually
                // changes. That handler then writes the same flag back and updates the S-curve
                // box's Enabled state.
                if (Global.Continuous_ChkSCurve[(Global.giSelectCard) * 4 + i] == 1)
                {
                    chk_svacc_arr[i].Checked = true;
                }
                else
                {
                    chk_svacc_arr[i].Checked = false;
                }

                // The range box's Enabled state is set directly here alongside the checkbox.
                if (Global.Continuous_ChkFixSpeed[(Global.giSelectCard) * 4 + i] == 1)
                {
                    chk_fix_arr[i].Checked = true;
                    TB_fix_range_arr[i].Enabled = true;
                }
                else
                {
                    chk_fix_arr[i].Checked = false;
                    TB_fix_range_arr[i].Enabled = false;
                }
            }
            OnShowForm = 0;
        }

        /// <summary>
        /// Any edit to one of the sixteen value boxes re-parses all four axes, not just the edited
        /// box.
        /// </summary>
        private void TB_TextChanged(object sender, EventArgs e)
        {
            if (OnShowForm == 0)
            {
                // Double.Parse throws on text such as an empty box. The message then appears, and
                // slots assigned before the failing box keep their new values. For example, if
                // axis 1's max velocity is cleared, axis 0 and axis 1's start velocity are stored,
                // but the rest are not.
                try
                {
                    for (int i = 0; i < 4; i++)
                    {
                        Global.Continuous_StartVel[Global.giSelectCard * 4 + i] = Double.Parse(TB_str_vel_arr[i].Text);
                        Global.Continuous_MaxVel[Global.giSelectCard * 4 + i] = Double.Parse(TB_max_vel_arr[i].Text);
                        Global.Continuous_Tacc[Global.giSelectCard * 4 + i] = Double.Parse(TB_acc_time_arr[i].Text);
                        Global.Continuous_SVacc[Global.giSelectCard * 4 + i] = Double.Parse(TB_svacc_arr[i].Text);
                    }
                }
                catch { MessageBox.Show("Float Number required"); }
            }
        }

        /// <summary>
        /// Replays each axis stop button in order 0 to 3, so each stop goes through btn_stop_Click
        /// with its own Tag.
        /// </summary>
        private void btn_stop_all_Click(object sender, EventArgs e)
        {
            btn_stop0.PerformClick();
            btn_stop1.PerformClick();
            btn_stop2.PerformClick();
            btn_stop3.PerformClick();
        }

        /// <summary>
        /// Replays each axis's positive-direction button, so each axis uses its own S-curve and
        /// fixed-range settings.
        /// </summary>
        private void btn_goA_all_Click(object sender, EventArgs e)
        {
            btn_goA_0.PerformClick();
            btn_goA_1.PerformClick();
            btn_goA_2.PerformClick();
            btn_goA_3.PerformClick();
        }

        /// <summary>
        /// After the Global card-selection call, showform reloads every control from the slots of
        /// whichever card giSelectCard now names.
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
        /// Re-parses all four range boxes for the current card on any change; a parse failure
        /// leaves earlier axes updated and shows the message.
        /// </summary>
        private void TB_fix_range_TextChanged(object sender, EventArgs e)
        {
            if (OnShowForm == 0)
            {
                try
                {
                    for (int i = 0; i < 4; i++)
                    {
                        Global.Continuous_SpeedRange[(Global.giSelectCard) * 4 + i] = Double.Parse(TB_fix_range_arr[i].Text);
                    }
                }
                catch { MessageBox.Show("Float Number required"); }
            }
        }

        /// <summary>
        /// Stores the fixed-speed flag in the current card's slot and enables the range box only
        /// while checked.
        /// </summary>
        private void chk_fix_CheckedChanged(object sender, EventArgs e)
        {
            int i = Convert.ToInt16(((CheckBox)sender).Tag);
            if (chk_fix_arr[i].Checked == true)
            {
                Global.Continuous_ChkFixSpeed[i + 4 * Global.giSelectCard] = 1;
                TB_fix_range_arr[i].Enabled = true;
            }
            else
            {
                Global.Continuous_ChkFixSpeed[i + 4 * Global.giSelectCard] = 0;
                TB_fix_range_arr[i].Enabled = false;
            }
        }

        /// <summary>
        /// Replays each axis's negative-direction button in order 0 to 3.
        /// </summary>
        private void btn_goB_all_Click(object sender, EventArgs e)
        {
            btn_goB_0.PerformClick();
            btn_goB_1.PerformClick();
            btn_goB_2.PerformClick();
            btn_goB_3.PerformClick();
        }

        /// <summary>
        /// Reloads on every activation, so values changed in Global while the form was inactive
        /// appear in the controls.
        /// </summary>
        private void frmOperation_Continuous_Activated(object sender, EventArgs e)
        {
            showform();
        }
    }


}
