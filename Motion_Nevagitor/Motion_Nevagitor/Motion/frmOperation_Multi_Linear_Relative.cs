/*
 * Edits and runs relative linear moves of up to four axes on the selected card, one of 16, keeping
 * every setting in Global arrays: settings for the whole card sit at [card] and per-axis ones at
 * [axis + card * 4]. showform copies those values into the controls while OnShowForm masks the
 * text handlers, and the TextChanged and CheckedChanged handlers copy edits back. Move_list turns
 * the checked axes into one single-axis or 2-, 3- or 4-axis line call, S-curve or T-curve, and
 * shows that call's text in TB_SHOW. With repeat checked, goA and goB only set flags, and
 * timer1_Tick runs a state machine for each card that sends legs in alternating directions, waits
 * for them to finish and pauses between them until a stop request arrives.
 */
using System;
using System.Windows.Forms;
using ZendaVex;

namespace Motion_Nevagitor.Motion
{

    public partial class frmOperation_Multi_Linear_Relative : System.Windows.Forms.Form
    {
        /// <summary>
        /// Direction of the last leg sent, one entry per card: 1 after a positive leg, 0 after a
        /// negative one. The repeat timer always sends the next leg the other way.
        /// </summary>
        private int[] RepeatDir = new int[16];
        /// <summary>
        /// Set to 1 only while showform refills the controls, so TB_TextChanged does not store
        /// half-updated values or show parse errors.
        /// </summary>
        private int OnShowForm;
        /// <summary>
        /// Repeat state that stops the checked axes and resets the card. Its value sits just past
        /// the normal steps 0 to 7.
        /// </summary>
        private const int Rep_EMG_STOP = 8;

        // ---  2012/03/05 debug begin  --- //        
        private CheckBox[] chk_run_arr;
        /// <summary>
        /// Index-addressable views of the four axis checkboxes and distance boxes. The loops, and
        /// the Tag-based lookup in chk_run_CheckedChanged, rely on array position i matching axis
        /// i.
        /// </summary>
        private TextBox[] TB_dist_arr;
        // ---  2012/03/05 debug end  --- //        

        //for Multi_Linear repeat run
        private UInt16[] RepStatus = new System.UInt16[16 * 4];
        /// <summary>
        /// RepStatus above and RepGo and RepStop here hold 64 entries, but each card uses only the
        /// entry at cardno * 4. RepGo = 1 asks the repeat machine to start, and RepStop = 1 asks it
        /// to halt after the current return leg.
        /// </summary>
        private UInt16[] RepGo = new System.UInt16[16 * 4];
        private UInt16[] RepStop = new System.UInt16[16 * 4];
        /// <summary>
        /// Countdown in timer ticks for the pause between repeat legs. Move_list reloads it and
        /// states 3 and 6 count it down.
        /// </summary>
        private int[] RptDelay_time = new int[16];

        /// <summary>
        /// The controls, and the event handlers wired to them, exist only after InitializeComponent
        /// returns.
        /// </summary>
        public frmOperation_Multi_Linear_Relative()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Load runs before the first Activated, so both arrays exist by the time showform indexes
        /// them here or from the Activated handler.
        /// </summary>
        private void frmOperation_Multi_Linear_Relative_Load(object sender, EventArgs e)
        {
            // ---  2012/03/05 debug begin  --- //        
            chk_run_arr = new CheckBox[4] { chk_run0, chk_run1, chk_run2, chk_run3 };
            // Built before showform is called below, because showform reads both arrays.
            TB_dist_arr = new TextBox[4] { TB_dist_0, TB_dist_1, TB_dist_2, TB_dist_3 };
            // ---  2012/03/05 debug end  --- //

            if (Global.hardwaresel == 1 || Global.hardwaresel == 2) //PCI-7856
            {
            }
            else if (Global.hardwaresel == 3) //PCI-M214/M314
            {
                // With hardwaresel 3 the S-curve time boxes are hidden, and the checkbox is moved
                // 20 pixels. Move_list still passes the hidden values to the S-curve calls, taken
                // from whatever Global holds.
                LBL_SV.Text = "SCurve Move";
                TB_svacc.Visible = false;  //s-Curve Acceleration time disable
                chk_svacc.Left = chk_svacc.Left + 20;
                TB_svdec.Visible = false;  //s-Curve Deceleration time disable                
                lbl_Svdec.Visible = false;
            }
            // Fills the controls from the stored settings of the card currently selected.
            showform();
        }

        /// <summary>
        /// Copies the selected card's stored settings into every control. OnShowForm is set first
        /// because each assignment to a box's Text raises TB_TextChanged; without the mask, that
        /// handler would parse boxes still showing the previous card's values and store them under
        /// the new card.
        /// </summary>
        private void showform()
        {
            //---- 切換視窗時，遮罩此事件、遮罩超出範圍等警告視窗 (begin) ----//
            OnShowForm = 1;
            //---- 切換視窗時，遮罩此事件、遮罩超出範圍等警告視窗 (end) ----//

            SelectCard_label.Text = "Card" + Global.giSelectCard;

            // ---  2012/03/05 debug begin  --- //        
            for (int i = 0; i < 4; i += 1)
            {
                // The distance of axis i on the selected card sits at i + card * 4. For example,
                // card 2 axis 3 reads entry 11.
                TB_dist_arr[i].Text = Convert.ToString(Global.Linear_R_Distance[i + Global.giSelectCard * 4]);
                // Setting Checked raises chk_run_CheckedChanged only when the value changes, and
                // that handler writes the same flag back, so the global stays consistent.
                if (Global.Linear_R_ChkSelect[i + Global.giSelectCard * 4] == 1)
                    chk_run_arr[i].Checked = true;
                else
                    chk_run_arr[i].Checked = false;
            }
            // ---  2012/03/05 debug end  --- //        

            if (Global.Linear_R_Repeat[Global.giSelectCard] == 1)
                chk_rpt.Checked = true;
            else
                chk_rpt.Checked = false;

            // Raises chk_svacc_CheckedChanged when the value differs, which also enables or
            // disables the S-curve time boxes.
            chk_svacc.Checked = Global.Linear_R_ChkSCurve[Global.giSelectCard] == 1;
            TB_str_vel.Text = Convert.ToString(Global.Linear_R_StartVel[Global.giSelectCard]);
            TB_max_vel.Text = Convert.ToString(Global.Linear_R_MaxVel[Global.giSelectCard]);
            TB_acc_time.Text = Convert.ToString(Global.Linear_R_Tacc[Global.giSelectCard]);
            TB_dec_time.Text = Convert.ToString(Global.Linear_R_Tdec[Global.giSelectCard]);
            TB_svacc.Text = Convert.ToString(Global.Linear_R_SVacc[Global.giSelectCard]);
            TB_svdec.Text = Convert.ToString(Global.Linear_R_SVdec[Global.giSelectCard]);
            // Assigning this text raises TB_rpt_delay_TextChanged, which OnShowForm does not mask,
            // so the value is parsed and stored again.
            TB_rpt_delay.Text = Convert.ToString(Global.Linear_R_Repeat_time[Global.giSelectCard]);
            //---- 切換視窗時，遮罩此事件、遮罩超出範圍等警告視窗 (begin) ----//
            OnShowForm = 0;
            //---- 切換視窗時，遮罩此事件、遮罩超出範圍等警告視窗 (end) ----//
        }

        /// <summary>
        /// Moves Global.giSelectCard up, then redraws so every control shows the newly selected
        /// card.
        /// </summary>
        private void SelectCard_btn_inc_Click(object sender, System.EventArgs e)
        {
            Global.dalreto_select_card_inc();
            showform();
        }

        /// <summary>
        /// Same as the increment handler but moves the selected card down.
        /// </summary>
        private void SelectCard_btn_dec_Click(object sender, System.EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform();
        }

        /// <summary>
        /// Shared by the four axis checkboxes. The Tag holds the axis number 0 to 3, which indexes
        /// both chk_run_arr and the per-axis flag of the selected card.
        /// </summary>
        private void chk_run_CheckedChanged(object sender, EventArgs e)
        {
            int t = Convert.ToInt16(((System.Windows.Forms.CheckBox)sender).Tag);

            if (chk_run_arr[t].Checked)
                Global.Linear_R_ChkSelect[t + Global.giSelectCard * 4] = 1;
            else
                Global.Linear_R_ChkSelect[t + Global.giSelectCard * 4] = 0;
        }

        /// <summary>
        /// Shared by every numeric text box. Any change re-parses all ten boxes and stores them for
        /// the selected card. The assignments run in order, so a value that fails to parse, such as
        /// an empty box while typing, keeps every box after it from being stored and shows the
        /// message once.
        /// </summary>
        private void TB_TextChanged(object sender, EventArgs e)
        {
            //---- 切換視窗時，遮罩此事件、遮罩超出範圍等警告視窗 (begin) ----//
            if (OnShowForm == 0)
            {
                //---- 切換視窗時，遮罩此事件、遮罩超出範圍等警告視窗 (end) ----//
                try
                {
                    // The four distance boxes go to entries card * 4 to card * 4 + 3.
                    for (int i = 0; i < 4; i += 1)
                    {
                        Global.Linear_R_Distance[i + Global.giSelectCard * 4] = double.Parse(TB_dist_arr[i].Text);
                    }

                    // Speeds and times for the whole card, shared by all four axes in a move.
                    Global.Linear_R_StartVel[Global.giSelectCard] = double.Parse(TB_str_vel.Text);
                    Global.Linear_R_MaxVel[Global.giSelectCard] = double.Parse(TB_max_vel.Text);
                    Global.Linear_R_Tacc[Global.giSelectCard] = double.Parse(TB_acc_time.Text);
                    Global.Linear_R_Tdec[Global.giSelectCard] = double.Parse(TB_dec_time.Text);
                    Global.Linear_R_SVacc[Global.giSelectCard] = double.Parse(TB_svacc.Text);
                    Global.Linear_R_SVdec[Global.giSelectCard] = double.Parse(TB_svdec.Text);
                }
                catch
                {
                    // Catches any parse failure, whether from bad format or an out-of-range value,
                    // and keeps the last stored values for the boxes not yet reached.
                    MessageBox.Show("Float Number required");
                }
            }
        }

        /// <summary>
        /// Fires only when the checked state changes, including changes made by showform. The
        /// S-curve time boxes are editable only while the flag is 1.
        /// </summary>
        private void chk_svacc_CheckedChanged(object sender, EventArgs e)
        {
            // Move_list chooses the S-curve or T-curve call from this stored flag.
            if (chk_svacc.Checked == true)
            {
                Global.Linear_R_ChkSCurve[Global.giSelectCard] = 1;
                TB_svacc.Enabled = true;
                TB_svdec.Enabled = true;
            }
            else
            {
                Global.Linear_R_ChkSCurve[Global.giSelectCard] = 0;
                TB_svacc.Enabled = false;
                TB_svdec.Enabled = false;
            }
        }

        /// <summary>
        /// In repeat mode the stop is handed to the timer by forcing the emergency state for the
        /// selected card. Otherwise each checked axis of that card is stopped at once.
        /// </summary>
        private void btn_stop_Click(object sender, System.EventArgs e)
        {
            if (Global.Linear_R_Repeat[Global.giSelectCard] == 1)
            {
                // The next timer tick stops the checked axes and resets the card's repeat state.
                RepStatus[Global.giSelectCard * 4] = Rep_EMG_STOP;   //for Multi_Linear repeat run
            }
            else
            {
                //-- Better Task  2012/5/18 (B) --//
                //chk_run_arr[] 有 chk_run0, chk_run1, chk_run2, chk_run3
                for (int i = 0; i < 4; i += 1)
                {
                    // The checkboxes mirror Global.Linear_R_ChkSelect for the selected card, so
                    // this stops the same axes that Move_list would move.
                    if (chk_run_arr[i].Checked)
                    {
                        ZendaVex.ZendaVex_code.dalreto_emg_stop(Global.giSelectCard, (UInt16)i);
                        // Only the text of the last stopped axis stays visible, because each pass
                        // overwrites TB_SHOW.
                        TB_SHOW.Text = ZendaVex_code_txt.dalreto_emg_stop_txt(Global.giSelectCard, (UInt16)i);
                    }
                }
                //-- Better Task  2012/5/18 (E) --//                        
            }
        }

        /// <summary>
        /// Positive-direction move. In repeat mode, RepeatDir = 0 makes the timer's first leg call
        /// Move_list with Dir 1, so the first leg still goes the A way.
        /// </summary>
        private void btn_goA_Click(object sender, System.EventArgs e)
        {
            if (chk_rpt.Checked == true) //for Multi_Linear repeat run
            {
                RepeatDir[Global.giSelectCard] = 0;
                // State 0 of the timer moves to state 1 on the next tick once this is 1.
                RepGo[Global.giSelectCard * 4] = 1;
            }
            else
                Move_list(Global.giSelectCard, 1);
        }

        /// <summary>
        /// Sends one relative move for the checked axes of CardNo. Dir 1 multiplies every distance
        /// by +1, and any other value by -1.
        /// </summary>
        private void Move_list(System.UInt16 CardNo, int Dir)
        {
            // ---  2012/03/05 debug begin  --- //        
            // 由於控制卡不在有 string 傳遞，但須知道以下選幾項有打 v
            UInt16[] AxisNumArray = new UInt16[4];
            // Number of checked axes after the loop, and the next free slot in AxisNumArray.
            int ii = 0;
            // Packs the checked axis numbers to the front. For example, checks on axes 1 and 3
            // give AxisNumArray {1, 3, 0, 0} with ii = 2, so a 2-axis line is sent using the
            // distances at card * 4 + 1 and card * 4 + 3.
            for (int i = 0; i < 4; i += 1)
            {
                if (Global.Linear_R_ChkSelect[CardNo * 4 + i] == 1)
                {
                    AxisNumArray[ii] = (UInt16)i;
                    ii += 1;
                }
            }
            // ---  2012/03/05 debug end  --- //        

            RptDelay_time[CardNo] = (Global.Linear_R_Repeat_time[CardNo] + 1);   //for Multi_Linear repeat run
            // The direction and the reloaded delay are set even when ii is 0, in which case no
            // case matches and nothing is sent.
            int Dir_num;
            if (Dir == 1)
            {
                Dir_num = 1;
                // Records the direction just issued so the repeat timer sends the next leg the
                // other way. RepeatDir holds one direction for each card.
                RepeatDir[CardNo] = 1;
            }
            else
            {
                Dir_num = -1;
                RepeatDir[CardNo] = 0;
            }
            // The S-curve calls take the two extra S-curve times that the T-curve calls below
            // leave out.
            if (Global.Linear_R_ChkSCurve[CardNo] == 1) //s curve
            {
                // The number of checked axes picks the call: 1 sends a single-axis move, and 2 to
                // 4 send a linear interpolation over that many axes.
                switch (ii)
                {
                    case 1:
                        // ---  2012/03/05 debug begin  --- //        
                        ZendaVex.ZendaVex_code.dalreto_start_sr_move(CardNo, AxisNumArray[0], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo], Global.Linear_R_SVacc[CardNo], Global.Linear_R_SVdec[CardNo]);
                        TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_sr_move_txt(CardNo, AxisNumArray[0], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo], Global.Linear_R_SVacc[CardNo], Global.Linear_R_SVdec[CardNo]);
                        // ---  2012/03/05 debug end  --- //        
                        break;
                    // The 2- and 3-axis calls receive the packed axis list by ref, so they know
                    // which axes the distances belong to.
                    case 2:
                        // ---  2012/03/05 debug begin  --- //        
                        ZendaVex.ZendaVex_code.dalreto_start_sr_line2(CardNo, ref AxisNumArray, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo], Global.Linear_R_SVacc[CardNo], Global.Linear_R_SVdec[CardNo]);
                        TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_sr_line2_txt(CardNo, ref AxisNumArray, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo], Global.Linear_R_SVacc[CardNo], Global.Linear_R_SVdec[CardNo]);
                        // ---  2012/03/05 debug end  --- //        
                        break;
                    case 3:
                        // ---  2012/03/05 debug begin  --- //        
                        ZendaVex.ZendaVex_code.dalreto_start_sr_line3(CardNo, ref AxisNumArray, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[2]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo], Global.Linear_R_SVacc[CardNo], Global.Linear_R_SVdec[CardNo]);
                        TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_sr_line3_txt(CardNo, ref AxisNumArray, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[2]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo], Global.Linear_R_SVacc[CardNo], Global.Linear_R_SVdec[CardNo]);
                        // ---  2012/03/05 debug end  --- //        
                        break;
                    // The 4-axis calls take no axis list, because with four checked the list is
                    // always 0 to 3 in order.
                    case 4:
                        // Only hardwaresel 1 or 2 sends the 4-axis line. For 3, nothing moves.
                        if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                        {
                            // ---  2012/03/05 debug begin  --- //        
                            ZendaVex.ZendaVex_code.dalreto_start_sr_line4(CardNo, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[2]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[3]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo], Global.Linear_R_SVacc[CardNo], Global.Linear_R_SVdec[CardNo]);
                            TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_sr_line4_txt(CardNo, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[2]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[3]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo], Global.Linear_R_SVacc[CardNo], Global.Linear_R_SVdec[CardNo]);
                            // ---  2012/03/05 debug end  --- //        
                        }
                        else if (Global.hardwaresel == 3)
                        {
                            // Unchecking repeat raises chk_rpt_CheckedChanged, which clears the
                            // repeat flag and state of the selected card, so the repeat machine no
                            // longer steps it.
                            chk_rpt.Checked = false;
                            MessageBox.Show("You can select 3 axes at most!!");
                        }
                        break;
                }
            }
            else   //t curve
            {
                // Same dispatch by axis count as the S-curve branch, using the T-curve calls
                // without S-curve times.
                switch (ii)
                {
                    case 1:
                        // ---  2012/03/05 debug begin  --- //       
                        ZendaVex.ZendaVex_code.dalreto_start_tr_move(CardNo, AxisNumArray[0], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo]);
                        TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_tr_move_txt(CardNo, AxisNumArray[0], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo]);
                        // ---  2012/03/05 debug end  --- //        
                        break;
                    case 2:
                        // ---  2012/03/05 debug begin  --- // 
                        ZendaVex.ZendaVex_code.dalreto_start_tr_line2(CardNo, ref AxisNumArray, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo]);
                        TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_tr_line2_txt(CardNo, ref AxisNumArray, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo]);
                        // ---  2012/03/05 debug end  --- //        
                        break;
                    case 3:
                        // ---  2012/03/05 debug begin  --- //        
                        ZendaVex.ZendaVex_code.dalreto_start_tr_line3(CardNo, ref AxisNumArray, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[2]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo]);
                        TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_tr_line3_txt(CardNo, ref AxisNumArray, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[2]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo]);
                        // ---  2012/03/05 debug end  --- //        
                        break;
                    // The same hardwaresel limit applies to 4-axis T-curve lines.
                    case 4:
                        if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                        {
                            // ---  2012/03/05 debug begin  --- //        
                            ZendaVex.ZendaVex_code.dalreto_start_tr_line4(CardNo, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[2]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[3]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo]);
                            TB_SHOW.Text = ZendaVex_code_txt.dalreto_start_tr_line4_txt(CardNo, Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[0]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[1]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[2]], Dir_num * Global.Linear_R_Distance[CardNo * 4 + AxisNumArray[3]], Global.Linear_R_StartVel[CardNo], Global.Linear_R_MaxVel[CardNo], Global.Linear_R_Tacc[CardNo], Global.Linear_R_Tdec[CardNo]);
                            // ---  2012/03/05 debug end  --- //        
                        }
                        else if (Global.hardwaresel == 3)
                        {
                            chk_rpt.Checked = false;
                            MessageBox.Show("You can select 3 axes at most!!");
                        }
                        break;
                }
            }
        }

        /// <summary>
        /// Negative-direction move. In repeat mode, RepeatDir = 1 makes the timer's first leg call
        /// Move_list with Dir 0, so the first leg goes the B way.
        /// </summary>
        private void btn_goB_Click(object sender, System.EventArgs e)
        {
            if (chk_rpt.Checked == true) //for Multi_Linear repeat run
            {
                RepeatDir[Global.giSelectCard] = 1;  //goB
                RepGo[Global.giSelectCard * 4] = 1;
            }
            else
                Move_list(Global.giSelectCard, 0);
        }

        /// <summary>
        /// Stores the repeat flag of the selected card and enables the repeat-stop button only
        /// while repeat is on.
        /// </summary>
        private void chk_rpt_CheckedChanged(object sender, EventArgs e)
        {
            int t = Convert.ToInt16(((System.Windows.Forms.CheckBox)sender).Tag);
            if (chk_rpt.Checked == true)
            {
                Global.Linear_R_Repeat[Global.giSelectCard] = 1;
                btn_rep_stop.Enabled = true;
            }
            else
            {
                // Clearing RepGo and RepStatus returns the machine to idle. The timer skips cards
                // whose flag is 0, and no stop is sent here for a leg already in motion.
                Global.Linear_R_Repeat[Global.giSelectCard] = 0;
                btn_rep_stop.Enabled = false;
                RepGo[Global.giSelectCard * 4] = 0;
                RepStatus[Global.giSelectCard * 4] = 0;
            }
        }

        /// <summary>
        /// Runs the repeat state machine for all 16 cards on each tick. Each card's step is
        /// RepStatus[cardno * 4]: 0 idle, 1 first leg, 2 wait for the leg to finish, 3 delay, 4
        /// return leg, 5 wait for it to finish, 6 delay and loop back to 1, 7 normal finish, and 8
        /// emergency stop. Only cards whose repeat flag is 1 are stepped.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e) //for Multi_Linear repeat run
        {
            // ---  2012/03/05 debug begin  --- //        
            int ESTOP = 0, ELM = 0, SVON = 0, ERC = 0;
            // ---  2012/03/05 debug end  --- //        
            for (UInt16 cardno = 0; cardno < 16; cardno += 1)
            {
                if (Global.Linear_R_Repeat[cardno] == 1)
                {
                    switch (RepStatus[cardno * 4])
                    {
                        // Waits until goA or goB sets RepGo.
                        case 0:
                            if (RepGo[cardno * 4] == 1)
                                RepStatus[cardno * 4] = (System.UInt16)(RepStatus[cardno * 4] + 1);
                            break;
                        // Move_list flips RepeatDir, so each leg is sent opposite to the one
                        // before it.
                        case 1:
                            if (RepeatDir[cardno] == 1)
                                Move_list(cardno, 0);   //goB
                            else
                                Move_list(cardno, 1);   //goA
                            RepStatus[cardno * 4] = (System.UInt16)(RepStatus[cardno * 4] + 1);
                            break;
                        // Cleared RepGo while a leg runs means the stop path runs on the next
                        // tick.
                        case 2:
                            if (RepGo[cardno * 4] == 0)
                            { RepStatus[cardno * 4] = Rep_EMG_STOP; break; }
                            // Reads dalreto_motion_done with 0 to 3 for hardwaresel 1 or 2. The
                            // step only moves on when all four results are 0 in a single tick.
                            if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                            {
                                //--  2012/03/05 Modify 避免 C# 警告由未初始化的 Local varialble 被使用  Begin  --//
                                ESTOP = ZendaVex.ZendaVex_code.dalreto_motion_done(cardno, 0);
                                ELM = ZendaVex.ZendaVex_code.dalreto_motion_done(cardno, 1);
                                SVON = ZendaVex.ZendaVex_code.dalreto_motion_done(cardno, 2);
                                ERC = ZendaVex.ZendaVex_code.dalreto_motion_done(cardno, 3);
                                //--  2012/03/05 Modify 避免 C# 警告由未初始化的 Local varialble 被使用  top  --//
                            }
                            else if (Global.hardwaresel == 3)
                            {
                                //--  2012/03/05 Modify 避免 C# 警告由未初始化的 Local varialble 被使用  begin  --//
                                UInt16 ESTOP_UINT16 = new UInt16();
                                // hardwaresel 3 reads the same four values through
                                // CS_m314_motion_done, one after another into one UInt16, and
                                // copies each into its int.
                                PCI_M314.CPCI_M314.CS_m314_motion_done(cardno, 0, ref ESTOP_UINT16);
                                ESTOP = ESTOP_UINT16;
                                PCI_M314.CPCI_M314.CS_m314_motion_done(cardno, 1, ref ESTOP_UINT16);
                                ELM = ESTOP_UINT16;
                                PCI_M314.CPCI_M314.CS_m314_motion_done(cardno, 2, ref ESTOP_UINT16);
                                SVON = ESTOP_UINT16;
                                PCI_M314.CPCI_M314.CS_m314_motion_done(cardno, 3, ref ESTOP_UINT16);
                                ERC = ESTOP_UINT16;
                                //--  2012/03/05 Modify 避免 C# 警告由未初始化的 Local varialble 被使用  top  --//
                            }

                            if ((ESTOP == 0) && (ELM == 0) && (SVON == 0) && (ERC == 0))
                                RepStatus[cardno * 4] = (System.UInt16)(RepStatus[cardno * 4] + 1);
                            break;
                        // Move_list loaded the delay as Repeat_time + 1. With Repeat_time 5 it
                        // starts at 6, reaches 0 on the sixth tick, and only then moves on, so the
                        // pause grows with Repeat_time but is at least one tick.
                        case 3:
                            RptDelay_time[cardno]--;
                            if (RptDelay_time[cardno] > 0)
                                break;
                            RepStatus[cardno * 4] = (System.UInt16)(RepStatus[cardno * 4] + 1);
                            break;
                        // Return leg, again opposite to the direction stored in RepeatDir.
                        case 4:
                            if (RepeatDir[cardno] == 1)
                                Move_list(cardno, 0);
                            else
                                Move_list(cardno, 1);
                            RepStatus[cardno * 4] = (System.UInt16)(RepStatus[cardno * 4] + 1);
                            break;
                        // Same completion check as state 2. Here a pending RepStop also ends the
                        // cycle after the return leg finishes instead of starting another one.
                        case 5:
                            if (RepGo[cardno * 4] == 0)
                            { RepStatus[cardno * 4] = Rep_EMG_STOP; break; }
                            if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                            {
                                //--  2012/03/05 Modify 避免 C# 警告由未初始化的 Local varialble 被使用  Begin  --//
                                ESTOP = ZendaVex.ZendaVex_code.dalreto_motion_done(cardno, 0);
                                ELM = ZendaVex.ZendaVex_code.dalreto_motion_done(cardno, 1);
                                SVON = ZendaVex.ZendaVex_code.dalreto_motion_done(cardno, 2);
                                ERC = ZendaVex.ZendaVex_code.dalreto_motion_done(cardno, 3);
                                //--  2012/03/05 Modify 避免 C# 警告由未初始化的 Local varialble 被使用  top  --//
                            }
                            else if (Global.hardwaresel == 3)
                            {
                                //--  2012/03/05 Modify 避免 C# 警告由未初始化的 Local varialble 被使用  begin  --//
                                UInt16 ESTOP_UINT16 = new UInt16();
                                PCI_M314.CPCI_M314.CS_m314_motion_done(cardno, 0, ref ESTOP_UINT16);
                                ESTOP = ESTOP_UINT16;
                                PCI_M314.CPCI_M314.CS_m314_motion_done(cardno, 1, ref ESTOP_UINT16);
                                ELM = ESTOP_UINT16;
                                PCI_M314.CPCI_M314.CS_m314_motion_done(cardno, 2, ref ESTOP_UINT16);
                                SVON = ESTOP_UINT16;
                                PCI_M314.CPCI_M314.CS_m314_motion_done(cardno, 3, ref ESTOP_UINT16);
                                ERC = ESTOP_UINT16;
                                //--  2012/03/05 Modify 避免 C# 警告由未初始化的 Local varialble 被使用  top  --//
                            }
                            if ((ESTOP == 0) && (ELM == 0) && (SVON == 0) && (ERC == 0))
                            {
                                // RepStop is checked only here, so a repeat-stop request always
                                // lets the current pair of legs end at the return point.
                                if (RepStop[cardno * 4] == 1)
                                {
                                    RepStatus[cardno * 4] = 7;
                                }
                                else
                                    RepStatus[cardno * 4] = (System.UInt16)(RepStatus[cardno * 4] + 1);
                            }
                            break;
                        // Second delay. After it, the machine goes back to state 1 and starts the
                        // next pair of legs.
                        case 6:
                            RptDelay_time[cardno]--;
                            if (RptDelay_time[cardno] > 0)
                                break;
                            RepStatus[cardno * 4] = 1;
                            break;
                        // Normal finish: clears all flags and leaves the card idle in state 0
                        // until goA or goB is pressed again.
                        case 7:
                            RepStop[cardno * 4] = 0;
                            RepGo[cardno * 4] = 0;
                            RepStatus[cardno * 4] = 0;
                            RepeatDir[cardno] = 0;
                            break;
                        // Entered from btn_stop in repeat mode or when RepGo is cleared during a
                        // wait. It stops every axis flagged for this card, not only the one being
                        // polled.
                        case Rep_EMG_STOP:
                            //-- Better Task  2012/5/18 (B) --//
                            for (int i = 0; i < 4; i += 1)
                            {
                                // Uses the stored flags for cardno rather than the on-screen
                                // checkboxes, so cards that are not selected stop their own axes.
                                if (Global.Linear_R_ChkSelect[cardno * 4 + i] == 1)
                                {
                                    ZendaVex.ZendaVex_code.dalreto_emg_stop(cardno, (UInt16)i);
                                    TB_SHOW.Text = ZendaVex_code_txt.dalreto_emg_stop_txt(cardno, (UInt16)i);
                                }
                            }

                            //-- Better Task  2012/5/18 (E) --//                        
                            RepGo[cardno * 4] = 0;
                            // Returns to idle, and RepeatDir = 0 makes a later goA start in the
                            // positive direction.
                            RepStatus[cardno * 4] = 0;
                            RepeatDir[cardno] = 0;
                            break;
                    }
                }
            }


        }

        /// <summary>
        /// Parses the repeat delay as an unsigned 16-bit count of timer ticks. Empty, negative or
        /// over 65535 input shows the message and keeps the stored value.
        /// </summary>
        private void TB_rpt_delay_TextChanged(object sender, EventArgs e)
        {
            try
            {
                Global.Linear_R_Repeat_time[Global.giSelectCard] = System.UInt16.Parse(TB_rpt_delay.Text);
            }
            catch
            {
                MessageBox.Show("Int Number required");
            }
        }

        /// <summary>
        /// Refreshes the controls each time the form gets focus, so settings changed elsewhere for
        /// the selected card appear here.
        /// </summary>
        private void frmOperation_Multi_Linear_Relative_Activated(object sender, EventArgs e)
        {
            showform();
        }

        /// <summary>
        /// Requests a normal finish. The timer honors it in state 5, after the return leg
        /// completes.
        /// </summary>
        private void btn_rep_stop_Click(object sender, EventArgs e)
        {
            RepStop[Global.giSelectCard * 4] = 1;
        }

    }
}
