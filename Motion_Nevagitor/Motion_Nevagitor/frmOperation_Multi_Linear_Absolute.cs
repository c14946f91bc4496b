/*
 * Edits and runs absolute linear moves for up to four axes on one motion card at a time. Per-axis
 * A and B targets live in the shared Global arrays at index 4 × card + axis, while speed,
 * acceleration, S-curve and repeat settings live at index card. showform copies the selected
 * card's stored values into the controls, and the change handlers write edits back. Move_list
 * turns the checked axes into a single-axis or a 2-, 3- or 4-axis linear move call, plus a text
 * echo of that call. With repeat on, the go buttons only raise flags, and timer1_Tick runs a
 * per-card state machine for all 16 cards that alternates moves between A and B, waits for motion
 * done, pauses between moves and handles stop requests.
 */
using System;
using System.Windows.Forms;

namespace Motion_Nevagitor
{
    namespace Motion
    {
        public partial class frmOperation_Multi_Linear_Absolute : Form
        {
            /// <summary>
            /// Repeat state of each card, kept at index card × 4 (cards 0 to 15 use slots 0 to 60):
            /// 0 idle, 1 first move, 2 wait for done, 3 delay, 4 second move, 5 wait for done, 6
            /// delay, 7 normal end, Rep_EMG_STOP emergency stop.
            /// </summary>
            ushort[] RepStatus = new ushort[64];
            /// <summary>
            /// Set to 1 to start or keep a repeat cycle running; the timer treats a 0 seen while
            /// waiting for a move as a request for an emergency stop.
            /// </summary>
            ushort[] RepGo = new ushort[64];
            /// <summary>
            /// Set by the repeat-stop button and checked only after the second move of a cycle is
            /// done, so the cycle ends after that move instead of pausing and starting again.
            /// </summary>
            ushort[] RepStop = new ushort[64];
            /// <summary>
            /// State number for the emergency-stop step, placed after states 0 to 7 of the repeat
            /// cycle.
            /// </summary>
            const int Rep_EMG_STOP = 8;
            /// <summary>
            /// A countdown in timer ticks for each card. Move_list reloads it as the card's stored
            /// delay plus one, so an entry of 3 gives 4 ticks in a delay state. An entry of 0 still
            /// gives one tick.
            /// </summary>
            int[] RptDelay = new int[16];
            /// <summary>
            /// Holds the target of each card's last move: 1 after a move to A, -1 after a move to
            /// B. The timer then moves to B when it is 1 and to A otherwise, so repeated moves alternate.
            /// The go buttons preset it so that the first repeated move goes to the pressed target.
            /// </summary>
            int[] RepeatDir = new int[16];

            // Set while showform fills the controls, so edits are not written back
            int OnShowForm;

            /// <summary>
            /// Index is the axis number 0 to 3, matching each box's Tag; filled in the Load
            /// handler.
            /// </summary>
            private CheckBox[] chk_run_arr;
            public frmOperation_Multi_Linear_Absolute()
            {
                InitializeComponent();
            }

            /// <summary>
            /// The A-target boxes ordered by axis number.
            /// </summary>
            TextBox[] TB_distA_arr;

            /// <summary>
            /// The B-target boxes ordered by axis number.
            /// </summary>
            TextBox[] TB_distB_arr;

            /// <summary>
            /// The arrays are built before showform runs, because showform and the change handlers
            /// index into them.
            /// </summary>
            private void frmOperation_Multi_Linear_Absolute_Load(object sender, EventArgs e)
            {
                this.chk_run_arr = new[] { this.chk_run0, this.chk_run1, this.chk_run2, this.chk_run3 };
                this.TB_distA_arr = new[] { this.TB_distA_0, this.TB_distA_1, this.TB_distA_2, this.TB_distA_3 };
                this.TB_distB_arr = new[] { this.TB_distB_0, this.TB_distB_1, this.TB_distB_2, this.TB_distB_3 };

                // When hardwaresel is 3, the S-curve box becomes a plain on/off switch: the two
                // S-curve value boxes and one label are hidden, and the check box moves 20 pixels
                // right.
                if (Global.hardwaresel == 3)
                {
                    LBL_SV.Text = "SCurve Move";
                    TB_svacc.Visible = false;
                    chk_svacc.Left = chk_svacc.Left + 20;
                    TB_svdec.Visible = false;
                    lbl_Svdec.Visible = false;
                }
                showform();
            }
            /// <summary>
            /// Loads the selected card's stored settings into every control. Per-axis values come
            /// from index 4 × card + axis, so for card 2 axis 3 the A target is
            /// Linear_A_Position1[11].
            /// </summary>
            void showform()
            {
                // Each Text assignment below fires TB_TextChanged. Without this flag, the first
                // assignment would parse the other boxes, which still hold the previous card's
                // values, and write them into the new card's slots.
                OnShowForm = 1;

                SelectCard_label.Text = "Card" + Global.giSelectCard;
                for (int i = 0; i < 4; i++)
                {
                    TB_distA_arr[i].Text = Convert.ToString(Global.Linear_A_Position1[(4 * Global.giSelectCard) + i]);
                    TB_distB_arr[i].Text = Convert.ToString(Global.Linear_A_Position2[(4 * Global.giSelectCard) + i]);
                    // Only a stored 1 counts as selected; any other value leaves the box
                    // unchecked.
                    if (Global.Linear_A_ChkSelect[(4 * Global.giSelectCard) + i] == 1)
                    {
                        chk_run_arr[i].Checked = true;
                    }
                    else
                    {
                        chk_run_arr[i].Checked = false;
                    }
                }
                // When the value changes, setting Checked runs chk_rpt_CheckedChanged, which
                // writes the value back and sets whether the repeat-stop button is enabled.
                if (Global.Linear_A_Repeat[Global.giSelectCard] == 1)
                {
                    chk_rpt.Checked = true;
                }
                else
                {
                    chk_rpt.Checked = false;
                }
                // When the value changes, setting Checked runs chk_svacc_CheckedChanged, which
                // also enables or disables the two S-curve value boxes.
                chk_svacc.Checked = Global.Linear_A_ChkSCurve[Global.giSelectCard] == 1;
                TB_str_vel.Text = Convert.ToString(Global.Linear_A_StartVel[Global.giSelectCard]);
                TB_max_vel.Text = Convert.ToString(Global.Linear_A_MaxVel[Global.giSelectCard]);
                TB_acc_time.Text = Convert.ToString(Global.Linear_A_Tacc[Global.giSelectCard]);
                TB_dec_time.Text = Convert.ToString(Global.Linear_A_Tdec[Global.giSelectCard]);
                TB_svacc.Text = Convert.ToString(Global.Linear_A_SVacc[Global.giSelectCard]);
                TB_svdec.Text = Convert.ToString(Global.Linear_A_SVdec[Global.giSelectCard]);
                // TB_rpt_delay has its own handler that ignores OnShowForm, so this assignment
                // stores the shown value back into Linear_A_Repeat_time.
                TB_rpt_delay.Text = Convert.ToString(Global.Linear_A_Repeat_time[Global.giSelectCard]);
                OnShowForm = 0;
            }

            /// <summary>
            /// Changes Global.giSelectCard through the shared selector, then reloads every control
            /// from the new card's slots, since every handler writes to whichever card is selected.
            /// </summary>
            private void SelectCard_btn_inc_Click(object sender, EventArgs e)
            {
                Global.dalreto_select_card_inc();
                showform();
            }

            /// <summary>
            /// Same as the increment button but in the other direction.
            /// </summary>
            private void SelectCard_btn_dec_Click(object sender, EventArgs e)
            {
                Global.dalreto_select_card_dec();
                showform();
            }

            /// <summary>
            /// Shared by all target and speed boxes: any edit re-parses every one of them, not just
            /// the box that changed, and writes each into the selected card's slots.
            /// </summary>
            private void TB_TextChanged(object sender, EventArgs e)
            {
                if (OnShowForm == 0)
                {
                    // double.Parse throws at the first box that is not a number, for example an
                    // empty box while a value is retyped. Boxes parsed before it are already
                    // stored, and boxes after it keep their old stored values.
                    try
                    {
                        for (int i = 0; i < 4; i++)
                        {
                            // Parsing uses the current culture's number format.
                            Global.Linear_A_Position1[(4 * Global.giSelectCard) + i] = double.Parse(TB_distA_arr[i].Text);
                            Global.Linear_A_Position2[(4 * Global.giSelectCard) + i] = double.Parse(TB_distB_arr[i].Text);
                        }
                        Global.Linear_A_StartVel[Global.giSelectCard] = double.Parse(TB_str_vel.Text);
                        Global.Linear_A_MaxVel[Global.giSelectCard] = double.Parse(TB_max_vel.Text);
                        Global.Linear_A_Tacc[Global.giSelectCard] = double.Parse(TB_acc_time.Text);
                        Global.Linear_A_Tdec[Global.giSelectCard] = double.Parse(TB_dec_time.Text);
                        Global.Linear_A_SVacc[Global.giSelectCard] = double.Parse(TB_svacc.Text);
                        Global.Linear_A_SVdec[Global.giSelectCard] = double.Parse(TB_svdec.Text);
                    }
                    catch
                    {
                        // The message appears on every keystroke that leaves any of these boxes
                        // unparsable.
                        MessageBox.Show("Float Number required");
                    }
                }
            }

            /// <summary>
            /// Stores the S-curve choice for the selected card as 1 or 0; Move_list reads it to
            /// choose between its two families of move calls.
            /// </summary>
            private void chk_svacc_CheckedChanged(object sender, EventArgs e)
            {
                if (chk_svacc.Checked == true)
                {
                    Global.Linear_A_ChkSCurve[Global.giSelectCard] = 1;
                    TB_svacc.Enabled = true;
                    TB_svdec.Enabled = true;
                }
                else
                {
                    Global.Linear_A_ChkSCurve[Global.giSelectCard] = 0;
                    TB_svacc.Enabled = false;
                    TB_svdec.Enabled = false;
                }
            }

            /// <summary>
            /// Turning repeat on enables the repeat-stop button. Turning it off also clears the
            /// card's go flag and returns its state to idle, and because Linear_A_Repeat becomes 0
            /// the timer then skips the card. Motion already started is not stopped here.
            /// </summary>
            private void chk_rpt_CheckedChanged(object sender, EventArgs e)
            {
                if (chk_rpt.Checked == true)
                {
                    Global.Linear_A_Repeat[Global.giSelectCard] = 1;
                    btn_rep_stop.Enabled = true;
                }
                else
                {
                    Global.Linear_A_Repeat[Global.giSelectCard] = 0;
                    btn_rep_stop.Enabled = false;
                    RepGo[Global.giSelectCard * 4] = 0;
                    RepStatus[Global.giSelectCard * 4] = 0;
                }
            }

            /// <summary>
            /// The sender's Tag (0 to 3, set in the designer) gives the axis, so one handler serves
            /// all four boxes; for example, chk_run2 on card 1 writes Linear_A_ChkSelect[6].
            /// </summary>
            private void chk_run_CheckedChanged(object sender, EventArgs e)
            {
                int i;
                i = Convert.ToInt16(((CheckBox)sender).Tag);
                if (chk_run_arr[i].Checked == true)
                {
                    Global.Linear_A_ChkSelect[i + (4 * Global.giSelectCard)] = 1;
                }
                else
                {
                    Global.Linear_A_ChkSelect[i + (4 * Global.giSelectCard)] = 0;
                }
            }

            /// <summary>
            /// With repeat on, nothing moves here: RepeatDir is preset to 0 so the timer's first
            /// move goes to A, and RepGo moves the card out of idle on the next tick. Without
            /// repeat, a single move to A starts at once.
            /// </summary>
            private void btn_goA_Click(object sender, EventArgs e)
            {
                if (chk_rpt.Checked == true)
                {
                    RepeatDir[Global.giSelectCard] = 0;
                    RepGo[(Global.giSelectCard * 4)] = 1;
                }
                else
                {
                    Move_list(Global.giSelectCard, 1);
                }
            }

            /// <summary>
            /// Starts one absolute move of the card's checked axes, to the A targets when Pos is 1
            /// or to the B targets for any other Pos. It also reloads the card's delay counter,
            /// records the target in RepeatDir and shows the text of the call in TB_SHOW.
            /// </summary>
            private void Move_list(ushort CardNo, int Pos)
            {
                double move0, move1, move2, move3;

                // Reloaded on every move, so each of the two delay states of the repeat cycle
                // starts from the full count.
                RptDelay[CardNo] = Global.Linear_A_Repeat_time[CardNo] + 1;

                // Get number of selected axes
                ushort[] chk_pos = new ushort[4];
                int chk_cnt = 0;
                // Checked axis numbers are packed in order: with axes 1 and 3 checked, chk_pos
                // becomes {1, 3, 0, 0} and chk_cnt is 2.
                for (int i = 0; i < 4; i++)
                    if (Global.Linear_A_ChkSelect[CardNo * 4 + i] == 1)
                    {
                        chk_pos[chk_cnt] = (ushort)i;
                        chk_cnt++;
                    }

                // move0 to move3 follow chk_pos, so in the example above move0 is axis 1's target
                // and move1 is axis 3's. Slots past chk_cnt read axis 0's target, and the calls
                // that use fewer axes do not receive them.
                if (Pos == 1)
                {
                    move0 = Global.Linear_A_Position1[CardNo * 4 + chk_pos[0]];
                    move1 = Global.Linear_A_Position1[CardNo * 4 + chk_pos[1]];
                    move2 = Global.Linear_A_Position1[CardNo * 4 + chk_pos[2]];
                    move3 = Global.Linear_A_Position1[CardNo * 4 + chk_pos[3]];

                    RepeatDir[CardNo] = 1;
                }
                else
                {
                    move0 = Global.Linear_A_Position2[CardNo * 4 + chk_pos[0]];
                    move1 = Global.Linear_A_Position2[CardNo * 4 + chk_pos[1]];
                    move2 = Global.Linear_A_Position2[CardNo * 4 + chk_pos[2]];
                    move3 = Global.Linear_A_Position2[CardNo * 4 + chk_pos[3]];

                    RepeatDir[CardNo] = -1;
                }
                // Both branches pick the call by chk_cnt. One axis uses the single-axis move with
                // chk_pos[0] as the axis, two and three axes pass chk_pos by ref as the axis list,
                // and four axes use the four-axis form, which takes no axis list. Zero checked
                // axes starts no motion.
                if (Global.Linear_A_ChkSCurve[CardNo] == 1)
                {
                    switch (chk_cnt)
                    {
                        case 0:
                            {
                                break;
                            }
                        case 1:
                            {
                                ZendaVex.ZendaVex_code.dalreto_start_sa_move(CardNo, chk_pos[0], move0, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo], Global.Linear_A_SVacc[CardNo], Global.Linear_A_SVdec[CardNo]);
                                TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_sa_move_txt(CardNo, chk_pos[0], move0, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo], Global.Linear_A_SVacc[CardNo], Global.Linear_A_SVdec[CardNo]);
                                break;
                            }

                        case 2:
                            {
                                ZendaVex.ZendaVex_code.dalreto_start_sa_line2(CardNo, ref chk_pos, move0, move1, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo], Global.Linear_A_SVacc[CardNo], Global.Linear_A_SVdec[CardNo]);
                                TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_sa_line2_txt(CardNo, ref chk_pos, move0, move1, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo], Global.Linear_A_SVacc[CardNo], Global.Linear_A_SVdec[CardNo]);
                                break;
                            }

                        case 3:
                            {
                                ZendaVex.ZendaVex_code.dalreto_start_sa_line3(CardNo, ref chk_pos, move0, move1, move2, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo], Global.Linear_A_SVacc[CardNo], Global.Linear_A_SVdec[CardNo]);
                                TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_sa_line3_txt(CardNo, ref chk_pos, move0, move1, move2, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo], Global.Linear_A_SVacc[CardNo], Global.Linear_A_SVdec[CardNo]);
                                break;
                            }
                        // Four axes run only when hardwaresel is 1 or 2. When it is 3, repeat is
                        // switched off and a message is shown with no move started; any other
                        // value starts nothing.
                        case 4:
                            {
                                if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
                                {
                                    ZendaVex.ZendaVex_code.dalreto_start_sa_line4(CardNo, move0, move1, move2, move3, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo], Global.Linear_A_SVacc[CardNo], Global.Linear_A_SVdec[CardNo]);
                                    TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_sa_line4_txt(CardNo, move0, move1, move2, move3, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo], Global.Linear_A_SVacc[CardNo], Global.Linear_A_SVdec[CardNo]);
                                }
                                else if (Global.hardwaresel == 3) // 3: PCI-M314
                                {
                                    // Unchecking before the message runs chk_rpt_CheckedChanged,
                                    // and it also means the check at the end of this method does
                                    // not set RepGo.
                                    chk_rpt.Checked = false;
                                    MessageBox.Show("You can select 3 axes at most!!");
                                }
                                break;
                            }
                    }
                }
                // without ScurveMove
                else
                {
                    switch (chk_cnt)
                    {
                        case 1:
                            {
                                ZendaVex.ZendaVex_code.dalreto_start_ta_move(CardNo, chk_pos[0], move0, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo]);
                                TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_ta_move_txt(CardNo, chk_pos[0], move0, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo]);
                                break;
                            }
                        case 2:
                            {
                                ZendaVex.ZendaVex_code.dalreto_start_ta_line2(CardNo, ref chk_pos, move0, move1, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo]);
                                TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_ta_line2_txt(CardNo, ref chk_pos, move0, move1, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo]);
                                break;
                            }
                        case 3:
                            {
                                ZendaVex.ZendaVex_code.dalreto_start_ta_line3(CardNo, ref chk_pos, move0, move1, move2, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo]);
                                TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_ta_line3_txt(CardNo, ref chk_pos, move0, move1, move2, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo]);
                                break;
                            }
                        case 4:
                            {
                                if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
                                {
                                    ZendaVex.ZendaVex_code.dalreto_start_ta_line4(CardNo, move0, move1, move2, move3, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo]);
                                    TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_ta_line4_txt(CardNo, move0, move1, move2, move3, Global.Linear_A_StartVel[CardNo], Global.Linear_A_MaxVel[CardNo], Global.Linear_A_Tacc[CardNo], Global.Linear_A_Tdec[CardNo]);
                                }
                                else if (Global.hardwaresel == 3) 
                                {
                                    chk_rpt.Checked = false;
                                    MessageBox.Show("You can select 3 axes at most!!");
                                }
                                break;
                            }

                        case 0:
                            {
                                break;
                            }
                    }
                }

                // Marks the card's cycle as running whenever the repeat box is checked, including
                // moves started by the timer, so the wait states keep seeing RepGo as 1.
                if (chk_rpt.Checked == true)
                    RepGo[CardNo * 4] = 1;
            }

            /// <summary>
            /// With repeat on for the selected card, the stop is handed to the timer by moving the
            /// card into Rep_EMG_STOP, which stops its checked axes and resets the cycle on the
            /// next tick. Without repeat, the checked axes are stopped at once.
            /// </summary>
            private void btn_stop_Click(object sender, EventArgs e)
            {
                if (Global.Linear_A_Repeat[Global.giSelectCard] == 1)
                {
                    RepStatus[Global.giSelectCard * 4] = Rep_EMG_STOP;
                }
                else
                {
                    // 只針對有軸被勾選的做急停，避免針對沒有mapping到軸的device做急停
                    for (int i = 0; i < 4; i++)
                    {
                        // The on-form boxes mirror Linear_A_ChkSelect for the selected card.
                        if (chk_run_arr[i].Checked == true)
                        {
                            ZendaVex.ZendaVex_code.dalreto_emg_stop(Global.giSelectCard, (ushort)i);
                            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_emg_stop_txt(Global.giSelectCard, (ushort)i);
                        }
                    }
                }
            }

            /// <summary>
            /// Mirror of btn_goA_Click: RepeatDir is preset to 1 so the timer's first move goes to
            /// B.
            /// </summary>
            private void btn_goB_Click(object sender, EventArgs e)
            {
                if (chk_rpt.Checked == true)
                {
                    RepeatDir[Global.giSelectCard] = 1;
                    RepGo[Global.giSelectCard * 4] = 1;
                }
                else
                {
                    Move_list(Global.giSelectCard, 0);
                }
            }

            /// <summary>
            /// Runs on every tick for all 16 cards, not only the selected one, and advances at most
            /// one state per card per tick for cards whose Linear_A_Repeat is 1. Started with go A,
            /// a card goes 0 → 1 (move to A) → 2 (wait) → 3 (delay) → 4 (move to B) → 5 (wait) → 6
            /// (delay) → 1 (move to A), and so on.
            /// </summary>
            private void timer1_Tick(object sender, EventArgs e)
            {
                // Declared once per tick and shared by all cards; each wait state refills them
                // when hardwaresel is 1, 2 or 3.
                int M0s = 0;
                int M1s = 0;
                int M2s = 0;
                int M3s = 0;
                ushort done = 0;
                for (int i = 0; i < 16; i++)
                {
                    if (Global.Linear_A_Repeat[i] == 1)
                    {
                        switch (RepStatus[i * 4])
                        {
                            case 0:
                                {
                                    // The card stays idle until a go button or Move_list sets
                                    // RepGo.
                                    if (RepGo[i * 4] == 1)
                                        RepStatus[i * 4] = 1;
                                    break;
                                }
                            case 1:
                                {
                                    // RepeatDir holds the last target, so this move goes to the
                                    // other one; after go A it is 0, so this moves to A.
                                    if (RepeatDir[i] == 1)
                                        Move_list((ushort)i, 0);
                                    else
                                        Move_list((ushort)i, 1);
                                    RepStatus[i * 4] = 2;
                                    break;
                                }
                            case 2:
                                {
                                    // A 0 here sends the card to the emergency-stop state, which
                                    // runs on the next tick; continue moves straight on to the
                                    // next card.
                                    if (RepGo[i * 4] == 0)
                                    {
                                        RepStatus[i * 4] = Rep_EMG_STOP;
                                        continue;
                                    }
                                    // The card counts as finished only when all four axes read 0,
                                    // unchecked axes included; which status call is used depends
                                    // on hardwaresel.
                                    if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
                                    {
                                        M0s = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, 0);
                                        M1s = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, 1);
                                        M2s = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, 2);
                                        M3s = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, 3);
                                    }
                                    else if (Global.hardwaresel == 3) // 3: PCI-M314
                                    {
                                        // This call returns its status through done, which is
                                        // copied after each axis.
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, 0, ref done);
                                        M0s = done;
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, 1, ref done);
                                        M1s = done;
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, 2, ref done);
                                        M2s = done;
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, 3, ref done);
                                        M3s = done;
                                    }

                                    if (M0s == 0 && M1s == 0 && M2s == 0 && M3s == 0)
                                        RepStatus[i * 4] = 3;
                                    break;
                                }
                            case 3:
                                {
                                    // Counts down RptDelay, which Move_list loaded with the stored
                                    // delay plus one; with a delay of 2, this state lasts 3 ticks
                                    // before the second move.
                                    RptDelay[i] = RptDelay[i] - 1;
                                    if (RptDelay[i] <= 0)
                                        RepStatus[i * 4] = 4;
                                    break;
                                }
                            case 4:
                                {
                                    // RepeatDir was just set by the first move, so this move goes
                                    // back the other way.
                                    if (RepeatDir[i] == 1)
                                        Move_list((ushort)i, 0);
                                    else
                                        Move_list((ushort)i, 1);
                                    // The same as setting 5, because this case is only reached
                                    // with status 4.
                                    RepStatus[i * 4] += 1;
                                    break;
                                }
                            case 5:
                                {
                                    if (RepGo[i * 4] == 0)
                                    {
                                        RepStatus[i * 4] = Rep_EMG_STOP;
                                        continue;
                                    }
                                    if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
                                    {
                                        M0s = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, 0);
                                        M1s = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, 1);
                                        M2s = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, 2);
                                        M3s = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, 3);
                                    }
                                    else if (Global.hardwaresel == 3)// 3: PCI-M314
                                    {
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, 0, ref done);
                                        M0s = done;
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, 1, ref done);
                                        M1s = done;
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, 2, ref done);
                                        M2s = done;
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, 3, ref done);
                                        M3s = done;
                                    }

                                    if (M0s == 0 && M1s == 0 && M2s == 0 && M3s == 0)
                                    {
                                        // A repeat-stop request is honoured only here, after the
                                        // second move, so the card ends at that move's target
                                        // without an emergency stop; after go A, that is B.
                                        if (RepStop[i * 4] == 1)
                                            RepStatus[i * 4] = 7;
                                        else
                                            RepStatus[i * 4] = 6;
                                    }
                                    break;
                                }
                            case 6:
                                {
                                    // Second delay, counted from the reload done by the second
                                    // move; reaching 0 starts the next cycle at state 1.
                                    RptDelay[i] = RptDelay[i] - 1;
                                    if (RptDelay[i] <= 0)
                                        RepStatus[i * 4] = 1;
                                    break;
                                }
                            case 7:
                                {
                                    // Normal end: clears the stop flag, go flag and state, so the
                                    // next go press starts a fresh cycle.
                                    RepStop[i * 4] = 0;
                                    RepGo[i * 4] = 0;
                                    RepStatus[i * 4] = 0;
                                    break;
                                }
                            case Rep_EMG_STOP:
                                {
                                    // 只針對有軸被勾選的做急停，避免針對沒有mapping到軸的device做急停
                                    for (int j = 0; j < 4; j++)
                                    {
                                        // Uses the stored selection for card i, since i may not be
                                        // the card shown on the form.
                                        if (Global.Linear_A_ChkSelect[i * 4 + j] == 1)
                                        {
                                            ZendaVex.ZendaVex_code.dalreto_emg_stop((ushort)i, (ushort)j);
                                            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_emg_stop_txt((ushort)i, (ushort)j);
                                        }
                                    }
                                    // Returning to idle with RepGo cleared means the card waits
                                    // for a new go press.
                                    RepGo[i * 4] = 0;
                                    RepStatus[i * 4] = 0;
                                    break;
                                }
                        }
                    }
                }
            }

            /// <summary>
            /// Not guarded by OnShowForm, so showform's assignment stores the shown value again.
            /// ushort.Parse rejects empty text, negatives and values over 65535 with the message,
            /// and the stored delay then keeps its previous value.
            /// </summary>
            private void TB_rpt_delay_TextChanged(object sender, EventArgs e)
            {
                try
                {
                    Global.Linear_A_Repeat_time[Global.giSelectCard] = ushort.Parse(TB_rpt_delay.Text);
                }
                catch
                {
                    MessageBox.Show("Int Number required");
                }
            }

            /// <summary>
            /// Reloads the controls each time the form is activated, so values changed in Global
            /// while another window was active are shown.
            /// </summary>
            private void frmOperation_Multi_Linear_Absolute_Activated(object sender, EventArgs e)
            {
                showform();
            }

            /// <summary>
            /// Only raises the flag: the cycle goes on until its next second move is done, and
            /// state 5 then ends it.
            /// </summary>
            private void btn_rep_stop_Click(object sender, EventArgs e)
            {
                RepStop[Global.giSelectCard * 4] = 1;
            }
        }
    }
}
