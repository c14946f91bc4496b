/*
 * Edits and runs relative point-to-point moves for the four axes of the selected card, keeping
 * every value in shared Global arrays indexed by card and axis. showform copies one card's stored
 * values into the text boxes and check boxes, and the change handlers write edits back, so
 * switching cards only needs showform to run again. A go button either starts a single move
 * through Move_list or, when its axis is in repeat mode, only raises a request flag. timer1_Tick
 * then drives each repeating axis through a state machine of out-and-back moves separated by a
 * delay. Move_list picks the sync, S-curve or trapezoid call and shows matching call text in
 * TB_SHOW.
 */
#region

using System;
using System.Windows.Forms;
using PCI_M114GL;
using PCI_M314;
using ZendaVex;

#endregion

// ReSharper disable InconsistentNaming
// ReSharper disable ConvertToConstant.Global
// ReSharper disable VirtualMemberCallInConstructor
namespace Motion_Nevagitor.Motion
{
    public partial class frmOperation_PtoP_Relative : Form
    {
        /// <summary>
        /// Per-slot state of the repeat cycle run by timer1_Tick, indexed by card*4+axis, so 64
        /// slots cover the 16 cards by 4 axes the timer scans. 0 is idle, 1 to 7 are cycle steps,
        /// and Rep_EMG_STOP forces a stop.
        /// </summary>
        private readonly ushort[] RepStatus = new ushort[64];
        /// <summary>
        /// Set to 1 by a go button in repeat mode to start a slot's cycle. It is cleared when the
        /// cycle ends, when repeat is unchecked, or on an emergency stop, and a 0 seen while a move
        /// is running aborts the cycle.
        /// </summary>
        private readonly ushort[] RepGo = new ushort[64];
        /// <summary>
        /// Request to end a slot's cycle without an emergency stop; the timer reads it only in
        /// state 5, after the return move, and clears it in state 7.
        /// </summary>
        private readonly ushort[] RepStop = new ushort[64];
        /// <summary>
        /// Ticks left in the pause between repeat moves; each Move_list call reloads it and states
        /// 3 and 6 count it down.
        /// </summary>
        private readonly int[] RptDelay_time = new int[64];
        /// <summary>
        /// Holds 1 while showform fills the controls, so TB_TextChanged does not write half-loaded
        /// text back into Global.
        /// </summary>
        private int OnShowForm;
        /// <summary>
        /// Per-axis control arrays, filled in Load in axis order 0 to 3 so the array index matches
        /// each control's Tag.
        /// </summary>
        private TextBox[] TB_dist_arr;
        private TextBox[] TB_str_vel_arr;
        private TextBox[] TB_max_vel_arr;
        private TextBox[] TB_acc_time_arr;
        private TextBox[] TB_dec_time_arr;
        private TextBox[] TB_svacc_arr;
        private TextBox[] TB_svdec_arr;
        private CheckBox[] chk_svacc_arr;
        private CheckBox[] chk_rpt_arr;
        private Button[] btn_goA_arr;
        private Button[] btn_goB_arr;
        private Button[] btn_rep_stop_arr;
        /// <summary>
        /// Also used as a RepStatus value: setting it makes the next tick emergency-stop the axis
        /// and return the slot to idle.
        /// </summary>
        private const int Rep_EMG_STOP = 0x8;

        public frmOperation_PtoP_Relative()
        {
            InitializeComponent();
        }

        private void frmOperation_PtoP_Relative_Load(object sender, EventArgs e)
        {
            // Load runs before the first Activated, so these arrays exist before showform indexes
            // them.
            TB_dist_arr = new[] {TB_dist0, TB_dist1, TB_dist2, TB_dist3};
            TB_str_vel_arr = new[] {TB_str_vel0, TB_str_vel1, TB_str_vel2, TB_str_vel3};
            TB_max_vel_arr = new[] {TB_max_vel0, TB_max_vel1, TB_max_vel2, TB_max_vel3};
            TB_acc_time_arr = new[] {TB_acc_time0, TB_acc_time1, TB_acc_time2, TB_acc_time3};
            TB_dec_time_arr = new[] {TB_dec_time0, TB_dec_time1, TB_dec_time2, TB_dec_time3};
            TB_svacc_arr = new[] {TB_svacc0, TB_svacc1, TB_svacc2, TB_svacc3};
            TB_svdec_arr = new[] {TB_svdec0, TB_svdec1, TB_svdec2, TB_svdec3};

            chk_svacc_arr = new[] {chk_svacc0, chk_svacc1, chk_svacc2, chk_svacc3};
            chk_rpt_arr = new[] {chk_rpt0, chk_rpt1, chk_rpt2, chk_rpt3};

            btn_goA_arr = new[] {btn_goA_0, btn_goA_1, btn_goA_2, btn_goA_3};
            btn_goB_arr = new[] {btn_goB_0, btn_goB_1, btn_goB_2, btn_goB_3};
            btn_rep_stop_arr = new[] {btn_rep_stop_0, btn_rep_stop_1, btn_rep_stop_2, btn_rep_stop_3};

            // Adapts the layout to the board family in Global.hardwaresel: 2 shows the sync
            // checkbox that Move_list reads, and 3 relabels the S-curve box, hides the S-curve
            // accel and decel inputs and moves each checkbox 20 pixels right.
            switch (Global.hardwaresel)
            {
                case 1:
                    break;
                case 2:
                    chk_sync_m114gl.Visible = true;
                    break;
                case 3:
                    LBL_SV.Text = "SCurve Move";
                    for (var i = 0; i < 4; i++)
                    {
                        TB_svacc_arr[i].Visible = false;
                        TB_svdec_arr[i].Visible = false;
                        chk_svacc_arr[i].Left += 20;
                    }
                    lbl_Svdec.Visible = false;
                    break;
                default:
                    break;
            }
            showform();
        }

        /// <summary>
        /// PtoP_R_Para holds 28 doubles per card and 7 per axis, in the order distance, start
        /// velocity, max velocity, accel time, decel time, S-curve accel, S-curve decel. For
        /// example, card 2 axis 3 starts at 2*28 + 7*3 = 77, so its S-curve decel is index 83.
        /// </summary>
        private void showform()
        {
            // Raise the guard first. Each Text assignment fires TB_TextChanged, which would
            // reparse all 28 boxes while later axes still show the previous card's values, and
            // would copy those over the new card's stored data.
            OnShowForm = 1;
            SelectCard_label.Text = "Card" + Global.giSelectCard;
            for (var i = 0; i < 4; i++)
            {
                TB_dist_arr[i].Text = Convert.ToString(Global.PtoP_R_Para[0 + 7*i + 28*Global.giSelectCard]);
                TB_str_vel_arr[i].Text = Convert.ToString(Global.PtoP_R_Para[1 + 7*i + 28*Global.giSelectCard]);
                TB_max_vel_arr[i].Text = Convert.ToString(Global.PtoP_R_Para[2 + 7*i + 28*Global.giSelectCard]);
                TB_acc_time_arr[i].Text = Convert.ToString(Global.PtoP_R_Para[3 + 7*i + 28*Global.giSelectCard]);
                TB_dec_time_arr[i].Text = Convert.ToString(Global.PtoP_R_Para[4 + 7*i + 28*Global.giSelectCard]);
                TB_svacc_arr[i].Text = Convert.ToString(Global.PtoP_R_Para[5 + 7*i + 28*Global.giSelectCard]);
                TB_svdec_arr[i].Text = Convert.ToString(Global.PtoP_R_Para[6 + 7*i + 28*Global.giSelectCard]);

                // Setting Checked fires chk_svacc_CheckedChanged only when the value changes. That
                // handler writes the same flag back and enables or disables the S-curve boxes to
                // match.
                if (Global.PtoP_R_ChkSCurve[Global.giSelectCard*4 + i] == 1)
                {
                    chk_svacc_arr[i].Checked = true;
                }
                else
                {
                    chk_svacc_arr[i].Checked = false;
                }
                // chk_rpt_CheckedChanged may also fire here. On unchecking it clears RepGo and
                // RepStatus for this card's axis, and the timer skips that slot anyway while its
                // repeat flag is 0.
                if (Global.PtoP_R_Repeat[Global.giSelectCard*4 + i] == 1)
                {
                    btn_rep_stop_arr[i].Enabled = true;
                    chk_rpt_arr[i].Checked = true;
                }
                else
                {
                    btn_rep_stop_arr[i].Enabled = false;
                    chk_rpt_arr[i].Checked = false;
                }
            }
            // Only the first of the card's four Repeat_time slots is used, so one delay serves all
            // four axes. The guard does not cover this box, so TB_rpt_delay_TextChanged parses the
            // value straight back.
            TB_rpt_delay.Text = Convert.ToString(Global.PtoP_R_Repeat_time[4*Global.giSelectCard]);
            OnShowForm = 0;
        }


        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            // Global changes giSelectCard, and showform then reloads every control from the new
            // card's data.
            Global.dalreto_select_card_inc();
            showform();
        }

        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform();
        }

        private void btn_goB_all_Click(object sender, EventArgs e)
        {
            // PerformClick runs each axis's own handler in order 0 to 3, so each axis follows its
            // own repeat setting and parameters. A button that cannot be selected is skipped.
            btn_goB_0.PerformClick();
            btn_goB_1.PerformClick();
            btn_goB_2.PerformClick();
            btn_goB_3.PerformClick();
        }

        private void btn_goA_all_Click(object sender, EventArgs e)
        {
            // A repeating axis only gets its RepGo request here, while a single-shot axis starts
            // moving at once.
            btn_goA_0.PerformClick();
            btn_goA_1.PerformClick();
            btn_goA_2.PerformClick();
            btn_goA_3.PerformClick();
        }

        private void btn_stop_all_Click(object sender, EventArgs e)
        {
            // Each stop handler emergency-stops a single-shot axis immediately and leaves a
            // repeating axis to the timer.
            btn_stop0.PerformClick();
            btn_stop1.PerformClick();
            btn_stop2.PerformClick();
            btn_stop3.PerformClick();
        }

        /// <summary>
        /// An edit in any box reparses all 28 of the card's boxes, not just the sender, using the
        /// current culture's number format.
        /// </summary>
        private void TB_TextChanged(object sender, EventArgs e)
        {
            if (OnShowForm == 0)
            {
                try
                {
                    for (var i = 0; i < 4; i++)
                    {
                        // Values are stored in order. When a box fails to parse, for example an
                        // empty box while retyping, the values read before it are already stored
                        // and the rest keep their old values.
                        Global.PtoP_R_Para[Global.giSelectCard*28 + 7*i] = Double.Parse(TB_dist_arr[i].Text);
                        Global.PtoP_R_Para[Global.giSelectCard*28 + 7*i + 1] = Double.Parse(TB_str_vel_arr[i].Text);
                        Global.PtoP_R_Para[Global.giSelectCard*28 + 7*i + 2] = Double.Parse(TB_max_vel_arr[i].Text);
                        Global.PtoP_R_Para[Global.giSelectCard*28 + 7*i + 3] = Double.Parse(TB_acc_time_arr[i].Text);
                        Global.PtoP_R_Para[Global.giSelectCard*28 + 7*i + 4] = Double.Parse(TB_dec_time_arr[i].Text);
                        Global.PtoP_R_Para[Global.giSelectCard*28 + 7*i + 5] = Double.Parse(TB_svacc_arr[i].Text);
                        Global.PtoP_R_Para[Global.giSelectCard*28 + 7*i + 6] = Double.Parse(TB_svdec_arr[i].Text);
                    }
                }
                catch
                {
                    // Shown on every keystroke that leaves any of the boxes unparsable.
                    MessageBox.Show("Float Number required");
                }
            }
        }

        private void chk_svacc_CheckedChanged(object sender, EventArgs e)
        {
            // Tag gives the axis. The flag selects the S-curve calls in Move_list, and the boxes
            // are disabled when it is 0, but TB_TextChanged still parses them, so they must still
            // hold numbers.
            var i = Convert.ToInt16((sender as CheckBox).Tag);
            if (chk_svacc_arr[i].Checked)
            {
                Global.PtoP_R_ChkSCurve[i + 4*Global.giSelectCard] = 1;
                TB_svacc_arr[i].Enabled = true;
                TB_svdec_arr[i].Enabled = true;
            }
            else
            {
                Global.PtoP_R_ChkSCurve[i + 4*Global.giSelectCard] = 0;
                TB_svacc_arr[i].Enabled = false;
                TB_svdec_arr[i].Enabled = false;
            }
        }

        private void btn_goA_Click(object sender, EventArgs e)
        {
            var AxisNo = Convert.ToInt16((sender as Button).Tag);

            // A moves in the positive direction. In repeat mode this only stores a start direction
            // and raises RepGo, and the timer issues the first move on a later tick in state 1.
            // State 1 moves opposite to RepeatDir, so the 0 stored here makes that first move
            // positive too.
            if (Global.PtoP_R_Repeat[Global.giSelectCard*4 + AxisNo] == 1)
            {
                Global.RepeatDir[Global.giSelectCard*4 + AxisNo] = 0;
                RepGo[Global.giSelectCard*4 + AxisNo] = 1;
            }
            else
            {
                // Single move: Move_list turns Dir 1 into a positive distance.
                Move_list((ushort) Global.giSelectCard, (ushort) AxisNo, 1);
            }
        }

        private void btn_goB_Click(object sender, EventArgs e)
        {
            var AxisNo = Convert.ToInt16((sender as Button).Tag);

            if (Global.PtoP_R_Repeat[Global.giSelectCard*4 + AxisNo] == 1)
            {
                // Storing 1 makes state 1 issue Dir 0, so a repeat cycle started from B begins
                // with a negative move.
                Global.RepeatDir[Global.giSelectCard*4 + AxisNo] = 1;
                RepGo[Global.giSelectCard*4 + AxisNo] = 1;
            }
            else
            {
                Move_list((ushort) Global.giSelectCard, (ushort) AxisNo, 0);
            }
        }

        private void Move_list(ushort CardNo, ushort AxisNo, byte Dir)
        {
            // Recording Dir lets timer states 1 and 4 reverse it for the next leg, so successive
            // repeat moves alternate direction. Move_list serves any card and axis, not only the
            // one on screen, because the timer calls it for every repeating slot.
            Global.RepeatDir[CardNo*4 + AxisNo] = Dir;
            // The pause is reloaded on every move and counted down once per timer tick. The +1
            // makes a delay of N last N+1 ticks; e.g. 5 gives 6 ticks, about 600 ms at the timer's
            // default 100 ms interval. Each card uses the delay stored for it.
            RptDelay_time[CardNo*4 + AxisNo] = Global.PtoP_R_Repeat_time[4*CardNo] + 1;

            // Dir 1 gives +1 and Dir 0 gives -1, and only the distance is multiplied. For example,
            // distance 1000 with Dir 0 is sent as -1000. Any other Dir leaves the multiplier at 0,
            // which gives a zero distance.
            int Dir_value = 0;
            if (Dir == 1)
            {
                Dir_value = 1;
            }
            else if (Dir == 0)
            {
                Dir_value = -1;
            }

            // The sync choice comes from the checkbox on screen, and the S-curve choice from
            // CardNo's stored flag.
            if (chk_sync_m114gl.Checked)
            {
                if (Global.PtoP_R_ChkSCurve[CardNo*4 + AxisNo] == 1)
                {
                    // The S-curve call passes all seven values, including the S-curve pair. The
                    // text call below gets the same arguments, so TB_SHOW echoes what was sent.
                    CPCI_M114GL.CS_M114GL_sync_start_sr_move(CardNo, AxisNo,
                                                             Dir_value*
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 1],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 2],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 3],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 4],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 5],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 6]);
                    TB_SHOW.Text = ZendaVex_code_txt.CS_M114GL_sync_start_sr_move_txt(CardNo, AxisNo,
                                                                                        Dir_value*
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                1],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                2],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                3],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                4],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                5],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                6]);
                }
                else
                {
                    // The trapezoid call takes only the first five values and does not use the
                    // S-curve pair.
                    CPCI_M114GL.CS_M114GL_sync_start_tr_move(CardNo, AxisNo,
                                                             Dir_value*
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 1],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 2],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 3],
                                                             Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 4]);
                    TB_SHOW.Text = ZendaVex_code_txt.CS_M114GL_sync_start_tr_move_txt(CardNo, AxisNo,
                                                                                        Dir_value*
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                1],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                2],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                3],
                                                                                        Global
                                                                                            .PtoP_R_Para[
                                                                                                CardNo*28 + 7*AxisNo +
                                                                                                4]);
                }
            }
            else
            {
                // Without sync, the move goes through ZendaVex_code whatever Global.hardwaresel
                // is.
                if (Global.PtoP_R_ChkSCurve[CardNo*4 + AxisNo] == 1)
                {
                    ZendaVex_code.dalreto_start_sr_move(CardNo, AxisNo,
                                                         Dir_value*
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 1],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 2],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 3],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 4],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 5],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 6]);
                    // TB_SHOW is overwritten on each move, so during repeat it shows the latest
                    // leg, even for a card not on screen.
                    TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_sr_move_txt(CardNo, AxisNo,
                                                                                Dir_value*
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 1],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 2],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 3],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 4],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 5],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 6]);
                }
                else
                {
                    ZendaVex_code.dalreto_start_tr_move(CardNo, AxisNo,
                                                         Dir_value*
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 1],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 2],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 3],
                                                         Global.PtoP_R_Para[CardNo*28 + 7*AxisNo + 4]);
                    TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_tr_move_txt(CardNo, AxisNo,
                                                                                Dir_value*
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 1],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 2],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 3],
                                                                                Global
                                                                                    .PtoP_R_Para[CardNo*28 + 7*AxisNo + 4]);
                }
            }
        }

        private void btn_stop_Click(object sender, EventArgs e)
        {
            var AxisNo = Convert.ToUInt16((sender as Button).Tag);

            // The stop text is shown in both branches.
            TB_SHOW.Text = ZendaVex_code_txt.dalreto_emg_stop_txt((ushort) Global.giSelectCard, AxisNo);

            // A repeating axis is stopped on the next tick through Rep_EMG_STOP, which also clears
            // RepGo and returns the slot to idle. A single-shot axis is stopped here at once.
            if (Global.PtoP_R_Repeat[Global.giSelectCard*4 + AxisNo] == 1)
            {
                RepStatus[Global.giSelectCard*4 + AxisNo] = Rep_EMG_STOP;
            }
            else
            {
                ZendaVex_code.dalreto_emg_stop((ushort) Global.giSelectCard, AxisNo);
            }
        }

        /// <summary>
        /// Steps each repeating slot by at most one state per tick, across all 16 cards, whatever
        /// card is on screen. One cycle goes: 0 wait for RepGo, 1 start a move, 2 wait for it, 3
        /// pause, 4 start the return move, 5 wait. Then 6 pauses and returns to 1, or 7 resets to
        /// idle if a repeat stop was requested.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            // done is shared by all slots within this tick and starts at 0. With a hardwaresel
            // other than 1, 2 or 3, no done query runs and done keeps its last value.
            var done = 0;
            ushort done_temp = 0;

            for (var CardNo = 0; CardNo < 16; CardNo++)
            {
                for (var AxisNo = 0; AxisNo < 4; AxisNo++)
                {
                    // Slots whose repeat flag is 0 are skipped, so their state is frozen;
                    // chk_rpt_CheckedChanged resets it to 0 when repeat is unchecked.
                    if (Global.PtoP_R_Repeat[AxisNo + 4*CardNo] == 1)
                    {
                        switch (RepStatus[(CardNo*4) + AxisNo])
                        {
                            case 0:
                                if (RepGo[(CardNo*4) + AxisNo] == 1)
                                {
                                    RepStatus[(CardNo*4) + AxisNo] = 1;
                                }
                                break;
                            case 1:
                                // Moves opposite to the last direction. Move_list stores the new
                                // direction, so state 4 reverses it again.
                                if (Global.RepeatDir[AxisNo + 4*CardNo] == 1)
                                {
                                    Move_list((ushort) CardNo, (ushort) AxisNo, 0);
                                }
                                else
                                {
                                    Move_list((ushort) CardNo, (ushort) AxisNo, 1);
                                }

                                RepStatus[(CardNo*4) + AxisNo] = 2;
                                break;
                            case 2:
                                // RepGo dropping to 0 during a move aborts through the
                                // emergency-stop state, and this break leaves the switch before
                                // the done test.
                                if (RepGo[(CardNo*4) + AxisNo] == 0)
                                {
                                    RepStatus[(CardNo*4) + AxisNo] = Rep_EMG_STOP;
                                    break;
                                }
                                else
                                {
                                    // The done query depends on the board family: ZendaVex_code
                                    // for 1 and 2, CPCI_M314 for 3. A result of 0 moves the slot
                                    // on to the pause.
                                    if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                                    {
                                        done = ZendaVex_code.dalreto_motion_done((ushort) CardNo, (ushort) AxisNo);
                                    }
                                    else if (Global.hardwaresel == 3)
                                    {
                                        CPCI_M314.CS_m314_motion_done((ushort) CardNo, (ushort) AxisNo, ref done_temp);
                                        done = done_temp;
                                    }
                                }
                                if (done == 0)
                                {
                                    RepStatus[(CardNo*4) + AxisNo] = 3;
                                }
                                break;
                            case 3:
                                // Counts down the value Move_list loaded. For example, a stored
                                // delay of 2 loads 3, so the slot spends three ticks here (3 to 2,
                                // 2 to 1, 1 to 0) and state 4 issues the return move on the tick
                                // after.
                                RptDelay_time[(CardNo*4) + AxisNo] -= 1;
                                if (RptDelay_time[(CardNo*4) + AxisNo] <= 0)
                                {
                                    RepStatus[(CardNo*4) + AxisNo] = 4;
                                }
                                break;
                            case 4:
                                // Same reversal as state 1, giving the return leg.
                                if (Global.RepeatDir[AxisNo + 4*CardNo] == 1)
                                {
                                    Move_list((ushort) CardNo, (ushort) AxisNo, 0);
                                }
                                else
                                {
                                    Move_list((ushort) CardNo, (ushort) AxisNo, 1);
                                }
                                RepStatus[(CardNo*4) + AxisNo] = 5;
                                break;
                            case 5:
                                // Same abort check as state 2.
                                if (RepGo[(CardNo*4) + AxisNo] == 0)
                                {
                                    RepStatus[(CardNo*4) + AxisNo] = Rep_EMG_STOP;
                                    break;
                                }
                                else
                                {
                                    if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                                    {
                                        done = ZendaVex_code.dalreto_motion_done((ushort) CardNo, (ushort) AxisNo);
                                    }
                                    else if (Global.hardwaresel == 3)
                                    {
                                        CPCI_M314.CS_m314_motion_done((ushort) CardNo, (ushort) AxisNo, ref done_temp);
                                        done = done_temp;
                                    }
                                }
                                if (done == 0)
                                {
                                    // A repeat stop takes effect only here, after the return leg
                                    // finishes, so the axis completes a full out-and-back pair
                                    // instead of stopping mid-cycle.
                                    if (RepStop[(CardNo*4) + AxisNo] == 1)
                                    {
                                        RepStatus[(CardNo*4) + AxisNo] = 7;
                                    }
                                    else
                                    {
                                        RepStatus[(CardNo*4) + AxisNo] = 6;
                                    }
                                }
                                break;
                            case 6:
                                // Second pause. Reaching 0 returns to state 1, which issues the
                                // next outward move and keeps the cycle going.
                                RptDelay_time[(CardNo*4) + AxisNo] -= 1;
                                if (RptDelay_time[(CardNo*4) + AxisNo] <= 0)
                                {
                                    RepStatus[(CardNo*4) + AxisNo] = 1;
                                }
                                break;
                            case 7:
                                // Ends the cycle without an emergency stop by clearing all three
                                // flags; the slot stays idle until a go button raises RepGo again.
                                RepStop[(CardNo*4) + AxisNo] = 0;
                                RepGo[(CardNo*4) + AxisNo] = 0;
                                RepStatus[(CardNo*4) + AxisNo] = 0;
                                break;
                            case Rep_EMG_STOP:
                                // This emergency stop goes through ZendaVex_code for every board
                                // family, and then the slot returns to idle.
                                ZendaVex_code.dalreto_emg_stop((ushort) CardNo, (ushort) AxisNo);
                                RepGo[(CardNo*4) + AxisNo] = 0;
                                RepStatus[(CardNo*4) + AxisNo] = 0;
                                break;
                        }
                    }
                }
            }
        }

        private void TB_rpt_delay_TextChanged(object sender, EventArgs e)
        {
            try
            {
                // Parsed as ushort, so negative, fractional or empty text, or anything above
                // 65535, shows the message and leaves the stored delay unchanged. The value counts
                // timer ticks and only takes effect at the next Move_list call, which reloads the
                // countdown.
                Global.PtoP_R_Repeat_time[4*Global.giSelectCard] = ushort.Parse(TB_rpt_delay.Text);
            }
            catch
            {
                MessageBox.Show("Int Number required");
            }
        }

        private void frmOperation_PtoP_Relative_Activated(object sender, EventArgs e)
        {
            // Reloads on every activation, so the controls follow whatever the shared Global
            // arrays and selected card hold when the form regains focus.
            showform();
        }

        private void btn_rep_stop_Click(object sender, EventArgs e)
        {
            var AxisNo = Convert.ToUInt16((sender as Button).Tag);

            // Only a request: the timer reads it in state 5 and clears it in state 7.
            RepStop[Global.giSelectCard*4 + AxisNo] = 1;
        }


        private void chk_rpt_CheckedChanged(object sender, EventArgs e)
        {
            var AxisNo = Convert.ToUInt16((sender as CheckBox).Tag);

            // Checking puts the selected card's axis into repeat mode, and its go buttons then
            // raise RepGo instead of moving directly.
            if (chk_rpt_arr[AxisNo].Checked)
            {
                Global.PtoP_R_Repeat[Global.giSelectCard*4 + AxisNo] = 1;
                btn_rep_stop_arr[AxisNo].Enabled = true;
            }
            else
            {
                // Unchecking drops RepGo and RepStatus to 0 without an emergency stop, so a move
                // already issued keeps running.
                btn_rep_stop_arr[AxisNo].Enabled = false;
                Global.PtoP_R_Repeat[Global.giSelectCard*4 + AxisNo] = 0;
                RepGo[Global.giSelectCard*4 + AxisNo] = 0;
                RepStatus[Global.giSelectCard*4 + AxisNo] = 0;
            }
        }

        private void btn_rep_stop_all_Click(object sender, EventArgs e)
        {
            // PerformClick skips buttons that cannot be selected, and a btn_rep_stop button is
            // disabled while its axis is not repeating, so only repeating axes get a stop request.
            btn_rep_stop_0.PerformClick();
            btn_rep_stop_1.PerformClick();
            btn_rep_stop_2.PerformClick();
            btn_rep_stop_3.PerformClick();
        }
    }
}
