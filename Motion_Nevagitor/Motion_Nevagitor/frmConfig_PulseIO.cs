/*
 * Edits the pulse output and pulse input settings of one axis at a time and sends each change to
 * the motion card as soon as it is made. Every setting lives in a per-axis array in Global,
 * indexed as card * 4 + axis, so card 1 axis 2 uses index 6. Global.giSelectCard and
 * Global.giSelectAxis pick the row. showform copies that row into the controls, and each control
 * handler writes its value back into the row and then calls the matching ZendaVex or PCI_M314
 * routine. TB_SHOW displays the text form of the last call. The pulse width, fast mode and gear
 * controls apply only when Global.hardwaresel is 3.
 */
using System;
using System.Drawing;
using System.Windows.Forms;


namespace Motion_Nevagitor
{
    public partial class frmConfig_PulseIO : Form
    {
        /// <summary>
        /// Filled in Load so that element i holds the radio button whose Tag is i, letting showform
        /// select a button by the stored mode number; the designer wires up the same buttons, but
        /// these arrays stay null until Load runs.
        /// </summary>
        RadioButton[] RB_Optmode_arr = new RadioButton[8];
        RadioButton[] RB_iptmode_arr = new RadioButton[4];

        /// <summary>
        /// Set to 1 while showform is loading controls, so TB_Gear_TextChange skips the hardware
        /// write when its text is set by code rather than typed; no other handler checks this flag.
        /// </summary>
        int OnShowForm;
        public frmConfig_PulseIO()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Shared by all eight output-mode buttons: the Tag string ("0" to "7") becomes the mode
        /// number stored for the selected axis and sent with dalreto_set_pls_outmode.
        /// </summary>
        private void RB_Optmode_CheckedChanged(object sender, EventArgs e)
        {
            Global.Pulse_output_mode[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);

            ZendaVex.ZendaVex_code.dalreto_set_pls_outmode(Global.giSelectCard, Global.giSelectAxis, Global.Pulse_output_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_set_pls_outmode_txt(Global.giSelectCard, Global.giSelectAxis, Global.Pulse_output_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);

        }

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
        /// The arrays must be filled before the first showform call at the end, because showform
        /// indexes them.
        /// </summary>
        private void frmConfig_PulseIO_Load(object sender, EventArgs e)
        {
            RB_Optmode_arr[0] = RB_Optmode0;
            RB_Optmode_arr[1] = RB_Optmode1;
            RB_Optmode_arr[2] = RB_Optmode2;
            RB_Optmode_arr[3] = RB_Optmode3;
            RB_Optmode_arr[4] = RB_Optmode4;
            RB_Optmode_arr[5] = RB_Optmode5;
            RB_Optmode_arr[6] = RB_Optmode6;
            RB_Optmode_arr[7] = RB_Optmode7;

            RB_iptmode_arr[0] = RB_iptmode0;
            RB_iptmode_arr[1] = RB_iptmode1;
            RB_iptmode_arr[2] = RB_iptmode2;
            RB_iptmode_arr[3] = RB_iptmode3;

            // Hardware selections 1 and 2 hide the pulse-width, gear and PM boxes, shrink the
            // output box, move the input box up and show input mode 3; selection 3 shows those
            // boxes, uses a taller layout and hides input mode 3. Any other value keeps the
            // designer layout.
            if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
            {
                GB_Pulse_Output_PM.Visible = false;
                GB_Pulse_Output.Size = new Size(440, 157);
                GB_Pulse_Output_PW.Visible = false;
                GB_Pulse_Output_Gear.Visible = false;
                GB_Pulse_Input.Location = new Point(12, 253);
                RB_iptmode3.Visible = true;
                GB_SHOW.Top -= 70;
                this.Height -= 50;
            }
            else if ((Global.hardwaresel == 3)) // M314 HARDWARE
            {
                GB_Pulse_Output_PM.Visible = true;
                GB_Pulse_Output.Size = new Size(440, 228);
                GB_Pulse_Output_PW.Visible = true;
                GB_Pulse_Output_Gear.Visible = true;
                GB_Pulse_Input.Location = new Point(12, 324);
                RB_iptmode3.Visible = false;
            }

            // The 64-bit setting only nudges sizes and positions; it changes no behaviour.
            if (Global.rc3264bit == "64")
            {
                GB_Pulse_Output.Height += 12;
                GB_Pulse_Input.Top += 20;
            }
                
            
            showform();
        }

        /// <summary>
        /// Rebuilds every control from the Global row of the selected card and axis; it runs on
        /// load, on activation and after each card or axis change.
        /// </summary>
        private void showform()
        {
            OnShowForm = 1;
            SelectCard_label.Text = "Card" + Global.giSelectCard;
            SelectAxis_label.Text = "Axis" + Global.giSelectAxis;

            // A stored mode outside 0 to 7 matches no button, so the previous check mark stays as
            // it was.
            for (int i = 0; i < 8; i++)
            {
                if (Global.Pulse_output_mode[Global.giSelectCard * 4 + Global.giSelectAxis] == i)
                {
                    RB_Optmode_arr[i].Checked = true;
                }
            }

            // Feedback source 0 maps to RB_FB_source and 1 to RB_FB_Pulse; every other value,
            // including the source 3 set by RB_FB_src_3, checks RB_FB_src_3.
            if (Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_FB_source.Checked = true;
            }
            else if (Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis] == 1)
            {
                RB_FB_Pulse.Checked = true;
            }
            else
            {
                RB_FB_src_3.Checked = true;
            }

            // Setting this text can raise TB_cmd_pos0_TextChanged, which parses the value back and
            // sends it to the card again.
            TB_cmd_pos0.Text = Convert.ToString(Global.move_ratio[Global.giSelectCard * 4 + Global.giSelectAxis]);

            if (Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_FB_Inverse0.Checked = true;
            }
            else
            {
                RB_FB_Inverse1.Checked = true;
            }

            for (int i = 0; i < 4; i++)
            {
                if (Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis] == i)
                {
                    RB_iptmode_arr[i].Checked = true;
                }
            }


            // With M314 hardware, opening or refreshing the form also re-sends the stored pulse
            // width (through label_Pulse_Width_Change), fast mode and gear ratio to the card.
            if ((Global.hardwaresel == 3))//m314
            {
                trackBar_Pulse_Width.Value = Global.m314_Pulse_output_width[Global.giSelectCard * 4 + Global.giSelectAxis];
                label_Pulse_Width_Change();

                if (Global.m314_PlsOutFastMode[Global.giSelectCard * 4 + Global.giSelectAxis] == 1)
                {
                    CB_Pulse_Width_fastmode.Checked = true;
                }
                else
                {
                    CB_Pulse_Width_fastmode.Checked = false;
                }
                PCI_M314.CPCI_M314.CS_m314_set_pls_outfastmode(Global.giSelectCard, Global.giSelectAxis, (Int16)Global.m314_PlsOutFastMode[Global.giSelectCard * 4 + Global.giSelectAxis]);


                TB_Gear_numerator.Text = Global.m314_gear_numerator[Global.giSelectCard * 4 + Global.giSelectAxis].ToString();
                TB_Gear_denominator.Text = Global.m314_gear_denominator[Global.giSelectCard * 4 + Global.giSelectAxis].ToString();
                PCI_M314.CPCI_M314.CS_m314_set_electronic_cam(Global.giSelectCard, Global.giSelectAxis, Global.m314_gear_numerator[Global.giSelectCard * 4 + Global.giSelectAxis], Global.m314_gear_denominator[Global.giSelectCard * 4 + Global.giSelectAxis], 1);
            }

            // Cleared last so that messages from handlers raised while the controls were being set
            // are not left on screen.
            TB_SHOW.Text = "";
            OnShowForm = 0;
        }

        /// <summary>
        /// Shared by RB_FB_source (Tag "0") and RB_FB_Pulse (Tag "1"); the Tag becomes the feedback
        /// source for the selected axis.
        /// </summary>
        private void RB_set_FB_src_CheckedChanged(object sender, EventArgs e)
        {
            Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);

            ZendaVex.ZendaVex_code.dalreto_set_feedback_src(Global.giSelectCard, Global.giSelectAxis, Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_set_feedback_src_txt(Global.giSelectCard, Global.giSelectAxis, Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis]);


        }

        private void TB_cmd_pos0_TextChanged(object sender, EventArgs e)
        {
            try
            {
                Global.move_ratio[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToDouble(TB_cmd_pos0.Text);

                ZendaVex.ZendaVex_code.dalreto_set_move_ratio(Global.giSelectCard, Global.giSelectAxis, Global.move_ratio[Global.giSelectCard * 4 + Global.giSelectAxis]);
                TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_set_move_ratio_txt(Global.giSelectCard, Global.giSelectAxis, Global.move_ratio[Global.giSelectCard * 4 + Global.giSelectAxis]);
            }
            catch
            {
                MessageBox.Show("Float Number required");
            }
        }

        /// <summary>
        /// Logic and mode are sent together by Set_Pulse_input, so changing either one re-sends
        /// both.
        /// </summary>
        private void RB_FB_Inverse_CheckedChanged(object sender, EventArgs e)
        {
            Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);

            Set_Pulse_input();
        }

        private void RB_iptmode_CheckedChanged(object sender, EventArgs e)
        {
            Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);

            Set_Pulse_input();

        }

        /// <summary>
        /// dalreto_set_pls_iptmode takes both the input mode and the input logic, so both handlers
        /// route through here and always pass the pair currently stored for the axis.
        /// </summary>
        private void Set_Pulse_input()
        {
            ZendaVex.ZendaVex_code.dalreto_set_pls_iptmode(Global.giSelectCard, Global.giSelectAxis, Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis], Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_set_pls_iptmode_txt(Global.giSelectCard, Global.giSelectAxis, Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis], Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }

        /// <summary>
        /// The axis number is clamped to the range 0 to 3, matching the four slots per card in the
        /// index formula.
        /// </summary>
        private void SelectAxis_btn_inc_Click(object sender, EventArgs e)
        {
            if (Global.giSelectAxis < 3)
            {
                Global.giSelectAxis++;
            }

            showform();
        }

        private void SelectAxis_btn_dec_Click(object sender, EventArgs e)
        {
            if (Global.giSelectAxis > 0)
            {
                Global.giSelectAxis--;
            }

            showform();
        }

        /// <summary>
        /// Copies the selected axis's output mode, feedback source, input mode, input logic and
        /// move ratio to all four axes of each card listed in the first giNumberOfCard entries of
        /// giSelectCardArrary, writing both Global and the hardware. The M314 pulse width, fast
        /// mode and gear values are not copied.
        /// </summary>
        private void app_all_btn_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < Global.giNumberOfCard; i++)
            {
                for (int j = 0; j < 4; j++)
                {

                    // The source values are read through the selected card and axis index on every
                    // pass. When the loop reaches that same slot it writes the value onto itself,
                    // so the later copies still see the original settings.
                    Global.Pulse_output_mode[Global.giSelectCardArrary[i] * 4 + j] = Global.Pulse_output_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex.ZendaVex_code.dalreto_set_pls_outmode(Global.giSelectCardArrary[i], (UInt16)j, Global.Pulse_output_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
                    
                    Global.Pulse_input_source[Global.giSelectCardArrary[i] * 4 + j] = Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex.ZendaVex_code.dalreto_set_feedback_src(Global.giSelectCardArrary[i], (UInt16)j, Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis]);

                    Global.Pulse_input_mode[Global.giSelectCardArrary[i] * 4 + j] = Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex.ZendaVex_code.dalreto_set_pls_iptmode(Global.giSelectCardArrary[i], (UInt16)j, Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis], Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);

                    Global.Pulse_input_logic[Global.giSelectCardArrary[i] * 4 + j] = Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex.ZendaVex_code.dalreto_set_pls_iptmode(Global.giSelectCardArrary[i], (UInt16)j, Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis], Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);

                    Global.move_ratio[Global.giSelectCardArrary[i] * 4 + j] = Global.move_ratio[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex.ZendaVex_code.dalreto_set_move_ratio(Global.giSelectCardArrary[i], (UInt16)j, Global.move_ratio[Global.giSelectCard * 4 + Global.giSelectAxis]);
                }
            }
        }

        /// <summary>
        /// Does the same as app_all_btn_Click, but only for the four axes of the selected card.
        /// </summary>
        private void app_thiscard_btn_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < 4; i++)
            {

                Global.Pulse_output_mode[Global.giSelectCard * 4 + i] = Global.Pulse_output_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex.ZendaVex_code.dalreto_set_pls_outmode(Global.giSelectCard, (UInt16)i, Global.Pulse_output_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);

                Global.Pulse_input_source[Global.giSelectCard * 4 + i] = Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex.ZendaVex_code.dalreto_set_feedback_src(Global.giSelectCard, (UInt16)i, Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis]);

                Global.Pulse_input_mode[Global.giSelectCard * 4 + i] = Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex.ZendaVex_code.dalreto_set_pls_iptmode(Global.giSelectCard, (UInt16)i, Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis], Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);

                Global.Pulse_input_logic[Global.giSelectCard * 4 + i] = Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex.ZendaVex_code.dalreto_set_pls_iptmode(Global.giSelectCard, (UInt16)i, Global.Pulse_input_mode[Global.giSelectCard * 4 + Global.giSelectAxis], Global.Pulse_input_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);

                Global.move_ratio[Global.giSelectCard * 4 + i] = Global.move_ratio[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex.ZendaVex_code.dalreto_set_move_ratio(Global.giSelectCard, (UInt16)i, Global.move_ratio[Global.giSelectCard * 4 + Global.giSelectAxis]);
            }
        }

        /// <summary>
        /// Runs showform each time the form gains focus, so a card or axis selection changed in
        /// another window is reflected here.
        /// </summary>
        private void frmConfig_PulseIO_Activated(object sender, EventArgs e)
        {
            showform();
        }

        /// <summary>
        /// Stores 1 or 0 for fast mode. The label update then runs first, which also re-sends the
        /// pulse width; after that the fast-mode flag goes to the card.
        /// </summary>
        private void CB_Pulse_Width_fastmode_CheckedChanged(object sender, EventArgs e)
        {
            if (CB_Pulse_Width_fastmode.Checked)
            {
                Global.m314_PlsOutFastMode[Global.giSelectCard * 4 + Global.giSelectAxis] = 1;
            }
            else
            {
                Global.m314_PlsOutFastMode[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
            }
            label_Pulse_Width_Change();
            PCI_M314.CPCI_M314.CS_m314_set_pls_outfastmode(Global.giSelectCard, Global.giSelectAxis, (Int16)Global.m314_PlsOutFastMode[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.CS_m314_set_pls_outfastmode_txt(Global.giSelectCard, Global.giSelectAxis, (Int16)Global.m314_PlsOutFastMode[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }

        /// <summary>
        /// Shows the output frequency for the track bar position. The divisor is 4 in fast mode and
        /// 64 otherwise, times the position plus 1. Integer division happens before the division by
        /// 1000.0: at position 0 in normal mode, 6553500 / 64 = 102398, giving "102.4KHZ"; at
        /// position 31, 6553500 / 2048 = 3199, giving "3.2KHZ"; at position 0 in fast mode, 1638375
        /// gives "1638.38KHZ".
        /// </summary>
        private void label_Pulse_Width_Change()
        {
            double sel2Fre;

            if (CB_Pulse_Width_fastmode.Checked)
            {
                sel2Fre = 6553500 / (4 * (trackBar_Pulse_Width.Value + 1)) / 1000.0;
            }
            else
            {
                sel2Fre = 6553500 / (64 * (trackBar_Pulse_Width.Value + 1)) / 1000.0;
            }

            label_Pulse_Width.Text = sel2Fre.ToString("#.##") + "KHZ";

            // Sends the stored width, not trackBar_Pulse_Width.Value, so callers must update
            // Global.m314_Pulse_output_width first, as the Scroll handler and showform do.
            PCI_M314.CPCI_M314.CS_m314_set_pls_outwidth(Global.giSelectCard, Global.giSelectAxis, (Int16)Global.m314_Pulse_output_width[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }
        /// <summary>
        /// The designer limits the track bar to 0 to 31, so the stored width stays in that range
        /// when set from here.
        /// </summary>
        private void trackBar_Pulse_Width_Scroll(object sender, EventArgs e)
        {
            Global.m314_Pulse_output_width[Global.giSelectCard * 4 + Global.giSelectAxis] = (UInt16)(trackBar_Pulse_Width.Value);

            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.CS_m314_set_pls_outwidth_txt(Global.giSelectCard, Global.giSelectAxis, (Int16)Global.m314_Pulse_output_width[Global.giSelectCard * 4 + Global.giSelectAxis]);

            label_Pulse_Width_Change();
        }

        /// <summary>
        /// Both gear text boxes share this handler, so each keystroke in either box re-reads both.
        /// Text that is not an Int16 (empty, letters, above 32767) gives "int Number required"; a
        /// value below 1 in either box gives the other message and nothing is stored or sent.
        /// </summary>
        private void TB_Gear_TextChange(object sender, EventArgs e)
        {
            if (OnShowForm == 0)
            {
                try
                {
                    // Both fields are checked before either Global value is written, so a bad
                    // denominator leaves the numerator unchanged as well.
                    if ((Int16.Parse(TB_Gear_numerator.Text) < 1) || (Int16.Parse(TB_Gear_denominator.Text) < 1))
                    {
                        MessageBox.Show("Numerator must be grater than '0'");
                        return;
                    }

                    Global.m314_gear_numerator[Global.giSelectCard * 4 + Global.giSelectAxis] = Int16.Parse(TB_Gear_numerator.Text);
                    Global.m314_gear_denominator[Global.giSelectCard * 4 + Global.giSelectAxis] = Int16.Parse(TB_Gear_denominator.Text);

                    PCI_M314.CPCI_M314.CS_m314_set_electronic_cam(Global.giSelectCard, Global.giSelectAxis, Global.m314_gear_numerator[Global.giSelectCard * 4 + Global.giSelectAxis], Global.m314_gear_denominator[Global.giSelectCard * 4 + Global.giSelectAxis], 1);
                    TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.CS_m314_set_electronic_cam_txt(Global.giSelectCard, Global.giSelectAxis, Global.m314_gear_numerator[Global.giSelectCard * 4 + Global.giSelectAxis], Global.m314_gear_denominator[Global.giSelectCard * 4 + Global.giSelectAxis], 1);

                }
                catch
                {
                    MessageBox.Show("int Number required");
                }
            }
        }

        /// <summary>
        /// Wired only to RB_FB_src_3 (Tag "3"); otherwise it does the same as
        /// RB_set_FB_src_CheckedChanged.
        /// </summary>
        private void RB_FB_src_3_CheckedChanged(object sender, EventArgs e)
        {
            Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);

            ZendaVex.ZendaVex_code.dalreto_set_feedback_src ( Global.giSelectCard, Global.giSelectAxis, Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_set_feedback_src_txt(Global.giSelectCard, Global.giSelectAxis, Global.Pulse_input_source[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }
    }
}
