/*
 * Shows and edits the per-axis interface I/O settings of motion cards: alarm, in-position, ERC,
 * limit, origin, index, latch and slow-down signals, plus servo-on and alarm reset. Each setting
 * lives in a Global array indexed by card times four plus axis, so card 1 axis 2 uses slot 6.
 * showform copies the selected slot into the controls. Each control's handler writes its new value
 * back into that slot, sends it to the card through ZendaVex_code or PCI_M314, and shows the text
 * that ZendaVex_code_txt builds for the same call in TB_SHOW. Global.hardwaresel decides which of
 * two control layouts is visible, and the two apply buttons copy the selected axis's settings to
 * other axes.
 */
using PCI_M314;
using ZendaVex;
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Motion_Nevagitor
{
    public partial class frmConfig_InterfaceIO : Form
    {
        /// <summary>
        /// ERC time buttons for hardwaresel 1 or 2, in value order: position i holds the button
        /// whose Tag is i, so showform can check the button for a stored value by indexing. Stays
        /// null until the Load handler fills it.
        /// </summary>
        RadioButton[] RB_erc_time_arr;
        /// <summary>
        /// The same value-ordered lookup for the hardwaresel 3 ERC time buttons, tags 0 to 7.
        /// </summary>
        RadioButton[] RB_M314_erc_time_arr;
        /// <summary>
        /// Value-ordered slow-down mode buttons for hardwaresel 3, tags 0 to 3; the other layout
        /// uses only RB_ResMode0 and RB_ResMode1.
        /// </summary>
        RadioButton[] RB_M314_ResMode_arr;
        /// <summary>
        /// Value-ordered latch source buttons, tags 0 to 3, which showform reads only when
        /// hardwaresel is 3.
        /// </summary>
        RadioButton[] RB_LTC_Src_arr;

        public frmConfig_InterfaceIO()
        {
            // Creates the controls and wires every CheckedChanged, Click, Load and Activated
            // handler; the lookup arrays above stay null until Load runs, and showform indexes
            // them.
            InitializeComponent();
        }

        private void frmConfig_InterfaceIO_Load(object sender, EventArgs e)
        {
            // The buttons are added to their group box in a mixed order (7, 3, 6, 2, ...), so each
            // array is built here in tag order; index i must hold the button with Tag i for
            // showform's lookup to pick the right one.
            RB_erc_time_arr = new RadioButton[] { RB_erc_time0, RB_erc_time1, RB_erc_time2, RB_erc_time3, RB_erc_time4, RB_erc_time5, RB_erc_time6, RB_erc_time7 };
            RB_M314_erc_time_arr = new RadioButton[] { RB_M314_erc_time0, RB_M314_erc_time1, RB_M314_erc_time2, RB_M314_erc_time3, RB_M314_erc_time4, RB_M314_erc_time5, RB_M314_erc_time6, RB_M314_erc_time7 };
            RB_M314_ResMode_arr = new RadioButton[] { RB_M314_ResMode0, RB_M314_ResMode1, RB_M314_ResMode2, RB_M314_ResMode3 };
            RB_LTC_Src_arr = new RadioButton[] { RB_LTC_Src0, RB_LTC_Src1, RB_LTC_Src2, RB_LTC_Src3 };

            // Values 1 and 2 show the layout with ERC logic, auto ERC, the eight-step ERC time
            // group, both EL buttons and the slow-down latch and two-mode groups; 3 swaps in the
            // M314 groups. Any other value changes no visibility here.
            if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
            {
                GB_ERC_logic.Visible = true;
                AutoErc.Visible = true;
                GB_M314_ERC_TIME.Visible = false;
                GB_M114G_ERC_TIME.Visible = true;
                RB_el_logic1.Visible = true;
                // ltc_logic holds the same 0 or 1 in both layouts; only the captions differ, as
                // levels here and as edges in the hardwaresel 3 branch.
                RB_LTC_logic0.Text = "Active Low";
                RB_LTC_logic1.Text = "Active High";
                GB_SD_LTC.Visible = true;
                GB_SD_mode.Visible = true;
                GB_314_SD_mode.Visible = false;
                GB_314_LTC.Visible = false;
                GB_314_LTC_Src.Visible = false;
            }
            else if (Global.hardwaresel == 3)
            {
                GB_ERC_logic.Visible = false;
                AutoErc.Visible = false;
                GB_M314_ERC_TIME.Visible = true;
                GB_M114G_ERC_TIME.Visible = false;
                // Placed at a fixed point inside groupBox7 when this layout is shown.
                GB_M314_ERC_TIME.Location = new System.Drawing.Point(109, 21);
                // With RB_el_logic1 hidden, only value 0 can be picked on screen; showform can
                // still check the hidden button when the stored el_mode is nonzero.
                RB_el_logic1.Visible = false;
                RB_LTC_logic0.Text = "Rising edge";
                RB_LTC_logic1.Text = "Falling edge";
                GB_SD_LTC.Visible = false;
                GB_SD_mode.Visible = false;
                GB_314_SD_mode.Visible = true;
                // Placed at a fixed point inside groupBox13 when this layout is shown.
                GB_314_SD_mode.Location = new System.Drawing.Point(212, 21);
                GB_314_LTC.Visible = true;
                GB_314_LTC_Src.Visible = true;
            }
            // Filling the controls sets Checked on many buttons; each real change fires that
            // control's handler, which writes the same value back into Global and sends it to the
            // card.
            showform();
        }

        /// <summary>
        /// Loads the selected card and axis into every control. Setting Checked raises
        /// CheckedChanged only when the state changes, so switching axis re-sends, through the
        /// normal handlers, just those settings whose control flips. Called from Load, Activated
        /// and the four card and axis buttons.
        /// </summary>
        void showform()
        {
            // Shows the raw numbers, e.g. card 0 axis 3 gives "Card0" and "Axis3".
            SelectCard_label.Text = "Card" + Global.giSelectCard;
            SelectAxis_label.Text = "Axis" + Global.giSelectAxis;

            //alm_logic
            if (Global.alm_logic[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                // Each two-way setting maps 0 to the 0 button and any other value to the 1 button;
                // a stored 2 checks RB_alm_logic1, and if that flips the button its handler then
                // stores 1.
                RB_alm_logic0.Checked = true;
            }
            else
            {
                RB_alm_logic1.Checked = true;
            }
            //alm_mode
            if (Global.alm_mode[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_alm_mode0.Checked = true;
            }
            else
            {
                RB_alm_mode1.Checked = true;
            }
            //inp_logic
            if (Global.inp_logic[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_inp_logic0.Checked = true;
            }
            else
            {
                RB_inp_logic1.Checked = true;
            }
            //inp_enable
            if (Global.inp_enable[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_inp_able0.Checked = true;
            }
            else
            {
                RB_inp_able1.Checked = true;
            }
            //erc_logic
            if (Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_erc_logic0.Checked = true;
            }
            else
            {
                RB_erc_logic1.Checked = true;
            }
            //erc_time
            for (uint i = 0; i < 8; i++)
            {
                // Only stored values 0 to 7 match a button; a larger value changes none, leaving
                // whichever button was already checked.
                if (Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis] == i)
                {
                    if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                    {
                        // Layout 1 or 2 uses the M114G group; a hardwaresel other than 1, 2 or 3
                        // checks no ERC time button.
                        RB_erc_time_arr[i].Checked = true;
                    }
                    else if (Global.hardwaresel == 3)
                    {
                        RB_M314_erc_time_arr[i].Checked = true;
                    }
                }
            }
            //ell_logic
            if (Global.ell_logic[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_ell_logic0.Checked = true;
            }
            else
            {
                RB_ell_logic1.Checked = true;
            }
            //el_mode
            if (Global.el_mode[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_el_logic0.Checked = true;
            }
            else
            {
                RB_el_logic1.Checked = true;
            }
            //org_logic
            if (Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_org_logic0.Checked = true;
            }
            else
            {
                RB_org_logic1.Checked = true;
            }
            //AutoErc
            if (Global.AutoErc[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                // Set even when AutoErc is hidden on hardwaresel 3, so a change here still runs
                // its handler and sends dalreto_set_auto_erc.
                AutoErc.Checked = false;
            }
            else
            {
                AutoErc.Checked = true;
            }
            //Erc_out
            if (Global.Erc_out[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                // A change here runs Erc_out_CheckedChanged, which on hardwaresel 1 or 2 also sets
                // ERC_time to 7; the ERC time buttons were filled earlier in this method, so they
                // show that 7 only on the next showform.
                Erc_out.Checked = false;
            }
            else
            {
                Erc_out.Checked = true;
            }
            //ez_logic
            if (Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_ez_logic0.Checked = true;
            }
            else
            {
                RB_ez_logic1.Checked = true;
            }
            //ltc_logic
            if (Global.ltc_logic[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                // Same 0/1 value for both layouts; only the button captions differ.
                RB_LTC_logic0.Checked = true;
            }
            else
            {
                RB_LTC_logic1.Checked = true;
            }
            //sd_enable
            if (Global.sd_enable[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_SD_able0.Checked = true;
            }
            else
            {
                RB_SD_able1.Checked = true;
            }
            //sd_logic
            if (Global.sd_logic[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                RB_SD_logic0.Checked = true;
            }
            else
            {
                RB_SD_logic1.Checked = true;
            }
            //sd_mode
            if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
            {
                // This layout offers two slow-down modes, so any nonzero sd_mode shows as mode 1.
                if (Global.sd_mode[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
                {
                    RB_ResMode0.Checked = true;
                }
                else
                {
                    RB_ResMode1.Checked = true;
                }
            }
            else if (Global.hardwaresel == 3)
            {
                // Modes 0 to 3 each map to one M314 button; a larger value checks none.
                for (int i = 0; i < 4; i++)
                {
                    if (Global.sd_mode[Global.giSelectCard * 4 + Global.giSelectAxis] == i)
                    {
                        RB_M314_ResMode_arr[i].Checked = true;
                    }
                }

                // The latch source is shown only in the hardwaresel 3 layout, which is why it is
                // filled inside this branch.
                for (int i = 0; i < 4; i++)
                {
                    if (Global.m314_ltc_src[Global.giSelectCard * 4 + Global.giSelectAxis] == i)
                    {
                        RB_LTC_Src_arr[i].Checked = true;
                    }
                }
            }
            //sd_latch
            if (Global.sd_latch[Global.giSelectCard * 4 + Global.giSelectAxis] == 0)
            {
                // sd_latch is filled for both layouts, though its group is visible only for
                // hardwaresel 1 or 2.
                RB_SD_LTC0.Checked = true;
            }
            else
            {
                RB_SD_LTC1.Checked = true;
            }

            // Servo-on and alarm reset are sent to the card directly on every showform, not only
            // when the checkbox flips. The slot is written as axis + 4 * card, the same slot as
            // elsewhere; values other than 0 and 1 leave both the checkbox and the card untouched.
            if (Global.svon[Global.giSelectAxis + 4 * Global.giSelectCard] == 0)
            {
                SVON.Checked = false;
                // If setting Checked flipped the box, SVON_CheckedChanged has already sent this
                // same value; this call repeats it either way.
                ZendaVex_code.dalreto_set_servo((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
                SVON.BackColor = Color.Transparent;
            }
            else if (Global.svon[Global.giSelectAxis + 4 * Global.giSelectCard] == 1)
            {
                SVON.Checked = true;
                ZendaVex_code.dalreto_set_servo((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
                SVON.BackColor = Color.LightGreen;
            }

            if (Global.ralm[Global.giSelectAxis + 4 * Global.giSelectCard] == 0)
            {
                Alarm_Reset.Checked = false;
                // Alarm reset follows the same pattern as servo-on above: checkbox, direct call,
                // then colour.
                ZendaVex_code.dalreto_set_ralm((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
                Alarm_Reset.BackColor = Color.Transparent;
            }
            else if (Global.ralm[Global.giSelectAxis + 4 * Global.giSelectCard] == 1)
            {
                Alarm_Reset.Checked = true;
                ZendaVex_code.dalreto_set_ralm((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
                Alarm_Reset.BackColor = Color.LightGreen;
            }

            // Clears any text the handlers fired above wrote, so after a refresh the box shows
            // nothing until the user changes a setting.
            TB_SHOW.Text = "";
        }

        /// <summary>
        /// Shared by both alarm logic buttons. It does not test whether the sender is now checked,
        /// so one switch in the group runs it for the button being cleared and for the one being
        /// set, and each run stores that button's Tag and sends the pair. The other Tag-based
        /// handlers below work the same way.
        /// </summary>
        private void RB_alm_logic0_CheckedChanged(object sender, EventArgs e)
        {
            // Tag holds the string "0" or "1"; Convert.ToUInt16 turns it into the stored number.
            Global.alm_logic[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            // Set_ALM sends logic and mode in one call, so changing either one re-sends both; the
            // new value must be stored first because Set_ALM reads Global.
            Set_ALM();
        }

        private void RB_alm_mode0_CheckedChanged(object sender, EventArgs e)
        {
            // Writes only the mode; the logic sent with it is whatever alm_logic already holds for
            // this slot.
            Global.alm_mode[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            Set_ALM();

        }

        private void RB_inp_logic0_CheckedChanged(object sender, EventArgs e)
        {
            Global.inp_logic[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            // Set_INP sends enable and logic together, so this and the enable handler below share
            // it.
            Set_INP();
        }

        private void RB_inp_able0_CheckedChanged(object sender, EventArgs e)
        {
            Global.inp_enable[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            Set_INP();
        }

        private void RB_erc_logic0_CheckedChanged(object sender, EventArgs e)
        {
            // Shown only for hardwaresel 1 or 2, but Set_ERC sends logic and time together, so
            // this also re-sends the current ERC_time.
            Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            Set_ERC();
        }

        private void RB_erc_time0_CheckedChanged(object sender, EventArgs e)
        {
            // Shared by all eight M114G ERC time buttons; the Tag gives 0 to 7.
            Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            Set_ERC();
        }

        /// <summary>
        /// Sends servo on or off for the selected axis, shows the call text, colours the box green
        /// when on, and records the state in svon so showform can restore it later.
        /// </summary>
        private void SVON_CheckedChanged(object sender, EventArgs e)
        {
            if (SVON.Checked == true)
            {
                ZendaVex_code.dalreto_set_servo((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
                TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_servo_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
                SVON.BackColor = Color.LightGreen;
                // Stored after the call; showform reads svon and sends it again on each refresh.
                Global.svon[Global.giSelectAxis + 4 * Global.giSelectCard] = 1;
            }
            else if (SVON.Checked == false)
            {
                ZendaVex_code.dalreto_set_servo((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
                TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_servo_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
                SVON.BackColor = Color.Transparent;
                Global.svon[Global.giSelectAxis + 4 * Global.giSelectCard] = 0;
            }
        }

        /// <summary>
        /// Sends alarm reset on or off with the same pattern as SVON and keeps the state in ralm;
        /// the box stays in its state until unchecked, and showform re-sends it on every refresh.
        /// </summary>
        private void Alarm_Reset_CheckedChanged(object sender, EventArgs e)
        {
            if (Alarm_Reset.Checked == true)
            {
                ZendaVex_code.dalreto_set_ralm((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
                TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_ralm_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
                Alarm_Reset.BackColor = Color.LightGreen;
                Global.ralm[Global.giSelectAxis + 4 * Global.giSelectCard] = 1;
            }
            else if (Alarm_Reset.Checked == false)
            {
                ZendaVex_code.dalreto_set_ralm((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
                TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_ralm_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
                Alarm_Reset.BackColor = Color.Transparent;
                Global.ralm[Global.giSelectAxis + 4 * Global.giSelectCard] = 0;
            }
        }

        /// <summary>
        /// Stores and sends the auto ERC flag. Its checkbox is hidden on hardwaresel 3, yet
        /// showform can still flip it there and reach this handler.
        /// </summary>
        private void AutoErc_CheckedChanged(object sender, EventArgs e)
        {
            if (AutoErc.Checked == true)
            {
                Global.AutoErc[Global.giSelectCard * 4 + Global.giSelectAxis] = 1;
                ZendaVex_code.dalreto_set_auto_erc((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
                TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_auto_erc_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
            }
            else if (AutoErc.Checked == false)
            {
                Global.AutoErc[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
                ZendaVex_code.dalreto_set_auto_erc((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
                TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_auto_erc_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
            }
        }

        /// <summary>
        /// Turns the ERC output on or off. On hardwaresel 1 or 2 it first sets ERC_time to 7 and
        /// sends dalreto_set_erc with the axis's current erc_logic and that 7, in both directions,
        /// before dalreto_set_erc_on. On other hardwaresel values only the on/off call is made.
        /// </summary>
        private void Erc_out_CheckedChanged(object sender, EventArgs e)
        {
            if (Erc_out.Checked == true)
            {
                Global.Erc_out[Global.giSelectCard * 4 + Global.giSelectAxis] = 1;
                if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                {
                    // The ERC time buttons are not updated here; they show 7 after the next
                    // showform.
                    Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis] = 7;
                    ZendaVex_code.dalreto_set_erc((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis], 7);
                }
                // TB_SHOW gets only the erc_on text, not the text for the dalreto_set_erc call
                // above it.
                ZendaVex_code.dalreto_set_erc_on((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
                TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_erc_on_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 1);
            }
            else if (Erc_out.Checked == false)
            {
                Global.Erc_out[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
                if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                {
                    Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis] = 7;
                    ZendaVex_code.dalreto_set_erc((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis], 7);
                }
                ZendaVex_code.dalreto_set_erc_on((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
                TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_erc_on_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, 0);
            }
        }

        private void RB_ell_logic0_CheckedChanged(object sender, EventArgs e)
        {
            // The end-limit logic takes a single value, so it is sent straight from here rather
            // than through a Set_ helper.
            Global.ell_logic[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            ZendaVex_code.dalreto_set_ell((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.ell_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_ell_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.ell_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }

        private void RB_el_logic0_CheckedChanged(object sender, EventArgs e)
        {
            // The EL buttons write el_mode, not a logic array; on hardwaresel 3 only tag 0 can be
            // picked because RB_el_logic1 is hidden.
            Global.el_mode[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            ZendaVex_code.dalreto_set_el((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.el_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_el_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.el_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }

        private void RB_org_logic0_CheckedChanged(object sender, EventArgs e)
        {
            // Stored before either branch, so it is kept even when hardwaresel is not 1, 2 or 3
            // and nothing is sent.
            Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);

            if((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
            {
                // On hardwaresel 1 or 2 origin logic goes out inside the full home configuration,
                // which also re-sends index logic, home mode, index count and ERC output.
                Set_Home();
            }
            else if (Global.hardwaresel == 3)
            {
                // On hardwaresel 3 origin logic goes alone through the M314 call, with the stored
                // ushort cast to short.
                PCI_M314.CPCI_M314.CS_m314_set_org((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, (short)Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
                TB_SHOW.Text = ZendaVex_code_txt.CS_m314_set_org_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, (short)Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
            }
        }

        private void RB_ez_logic0_CheckedChanged(object sender, EventArgs e)
        {
            Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);

            if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
            {
                // Shares Set_Home with the origin handler, so an index logic change also re-sends
                // origin logic and the rest of the home configuration.
                Set_Home();
            }
            else if (Global.hardwaresel == 3)
            {
                // The M314 path sends index logic alone, cast to short.
                PCI_M314.CPCI_M314.CS_m314_set_ez((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, (short)Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
                TB_SHOW.Text = ZendaVex_code_txt.CS_m314_set_ez_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, (short)Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
            }
        }

        private void RB_LTC_logic0_CheckedChanged(object sender, EventArgs e)
        {
            Global.ltc_logic[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            // The same dalreto call is used for every hardwaresel; only the button captions set in
            // Load differ.
            ZendaVex_code.dalreto_set_ltc_logic((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.ltc_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_ltc_logic_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.ltc_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }

        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            // The card is changed by a Global helper, then showform reloads every control for the
            // new card and the current axis.
            Global.dalreto_select_card_inc();
            showform();
        }

        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform();
        }

        private void SelectAxis_btn_inc_Click(object sender, EventArgs e)
        {
            // No bound is checked in this method, and showform reads slot card * 4 + axis; on card
            // 0, moving axis from 3 to 4 reads slot 4, the slot of card 1 axis 0.
            Global.giSelectAxis++;
            showform();
        }

        private void SelectAxis_btn_dec_Click(object sender, EventArgs e)
        {
            // Likewise unbounded; showform reads whatever slot card * 4 + axis yields.
            Global.giSelectAxis--;
            showform();
        }

        private void RB_SD_able0_CheckedChanged(object sender, EventArgs e)
        {
            // Four slow-down settings share Set_SD, which sends enable, logic, latch and mode in
            // one call, so changing one re-sends all four.
            Global.sd_enable[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            Set_SD();
        }

        private void RB_SD_logic0_CheckedChanged(object sender, EventArgs e)
        {
            Global.sd_logic[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            Set_SD();
        }

        private void RB_ResMode0_CheckedChanged(object sender, EventArgs e)
        {
            // Two-way mode for hardwaresel 1 or 2; writes the same sd_mode array as the four M314
            // mode buttons.
            Global.sd_mode[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            Set_SD();
        }

        private void RB_SD_LTC0_CheckedChanged(object sender, EventArgs e)
        {
            // The latch group is shown only for hardwaresel 1 or 2, but the value is sent through
            // Set_SD for either layout.
            Global.sd_latch[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            Set_SD();
        }

        /// <summary>
        /// Copies the selected axis's settings to all four axes of each card in the first
        /// giNumberOfCard entries of giSelectCardArrary and sends them. Every write reads the
        /// source slot, so when the loop reaches the source slot itself the values do not change.
        /// Servo-on, alarm reset, auto ERC, ERC output and latch source are not part of the copy,
        /// and every call goes through ZendaVex_code whatever hardwaresel is.
        /// </summary>
        private void app_all_btn_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < Global.giNumberOfCard; i++)
            {
                for (int j = 0; j < 4; j++)
                {
                    // The target slot is the listed card number times four plus j; list entry 2
                    // with j 1 gives slot 9.
                    Global.alm_logic[Global.giSelectCardArrary[i] * 4 + j] = Global.alm_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                    Global.alm_mode[Global.giSelectCardArrary[i] * 4 + j] = Global.alm_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex_code.dalreto_set_alm((ushort)Global.giSelectCardArrary[i],
                        (ushort)j, Global.alm_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
                        Global.alm_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
                    Global.inp_logic[Global.giSelectCardArrary[i] * 4 + j] = Global.inp_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                    Global.inp_enable[Global.giSelectCardArrary[i] * 4 + j] = Global.inp_enable[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex_code.dalreto_set_inp((ushort)Global.giSelectCardArrary[i],
                        (ushort)j, Global.inp_enable[Global.giSelectCard * 4 + Global.giSelectAxis],
                        Global.inp_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
                    Global.el_mode[Global.giSelectCardArrary[i] * 4 + j] = Global.el_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex_code.dalreto_set_el((ushort)Global.giSelectCardArrary[i],
                        (ushort)j, Global.el_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
                    Global.ell_logic[Global.giSelectCardArrary[i] * 4 + j] = Global.ell_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex_code.dalreto_set_ell((ushort)Global.giSelectCardArrary[i],
                        (ushort)j, Global.ell_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
                    Global.org_logic[Global.giSelectCardArrary[i] * 4 + j] = Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                    Global.ez_logic[Global.giSelectCardArrary[i] * 4 + j] = Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                    // The home call also carries home_move_mode, ez_count and ERC_output from the
                    // source axis; only org_logic and ez_logic are stored into the target slots.
                    ZendaVex_code.dalreto_set_home_config((ushort)Global.giSelectCardArrary[i],
                        (ushort)j, Global.home_move_mode[Global.giSelectCard * 4 + Global.giSelectAxis],
                        Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
                        Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis], Global.ez_count[Global.giSelectCard * 4 + Global.giSelectAxis],
                        Global.ERC_output[Global.giSelectCard * 4 + Global.giSelectAxis]);
                    Global.ltc_logic[Global.giSelectCardArrary[i] * 4 + j] = Global.ltc_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex_code.dalreto_set_ltc_logic((ushort)Global.giSelectCardArrary[i],
                        (ushort)j, Global.ltc_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
                    // ERC time and logic are both copied and then sent together, as Set_ERC does
                    // for one axis.
                    Global.ERC_time[Global.giSelectCardArrary[i] * 4 + j] = Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis];
                    Global.erc_logic[Global.giSelectCardArrary[i] * 4 + j] = Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                    ZendaVex_code.dalreto_set_erc((ushort)Global.giSelectCardArrary[i],
                        (ushort)j, Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
                        Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis]);
                    Global.sd_latch[Global.giSelectCardArrary[i] * 4 + j] = Global.sd_latch[Global.giSelectCard * 4 + Global.giSelectAxis];
                    Global.sd_mode[Global.giSelectCardArrary[i] * 4 + j] = Global.sd_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                    Global.sd_enable[Global.giSelectCardArrary[i] * 4 + j] = Global.sd_enable[Global.giSelectCard * 4 + Global.giSelectAxis];
                    Global.sd_logic[Global.giSelectCardArrary[i] * 4 + j] = Global.sd_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                    // The source slot is written as axis + 4 * card here, the same slot as card *
                    // 4 + axis.
                    ZendaVex_code.dalreto_set_sd((ushort)Global.giSelectCardArrary[i],
                        (ushort)j, Global.sd_enable[Global.giSelectAxis + 4 * Global.giSelectCard], Global.sd_logic[Global.giSelectAxis + 4 * Global.giSelectCard],
                        Global.sd_latch[Global.giSelectAxis + 4 * Global.giSelectCard], Global.sd_mode[Global.giSelectAxis + 4 * Global.giSelectCard]);
                }
            }
        }

        private void app_thiscard_btn_Click(object sender, EventArgs e)
        {
            // Same copy as app_all_btn_Click, but only across the four axes of the selected card;
            // the target slot is card * 4 + j, so card 1 fills slots 4 to 7.
            for (int j = 0; j < 4; j++)
            {
                Global.alm_logic[Global.giSelectCard * 4 + j] = Global.alm_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                Global.alm_mode[Global.giSelectCard * 4 + j] = Global.alm_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex_code.dalreto_set_alm((ushort)Global.giSelectCard, (ushort)j, Global.alm_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
                    Global.alm_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
                Global.inp_logic[Global.giSelectCard * 4 + j] = Global.inp_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                Global.inp_enable[Global.giSelectCard * 4 + j] = Global.inp_enable[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex_code.dalreto_set_inp((ushort)Global.giSelectCard, (ushort)j, Global.inp_enable[Global.giSelectCard * 4 + Global.giSelectAxis],
                    Global.inp_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
                Global.el_mode[Global.giSelectCard * 4 + j] = Global.el_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex_code.dalreto_set_el((ushort)Global.giSelectCard, (ushort)j, Global.el_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
                Global.ell_logic[Global.giSelectCard * 4 + j] = Global.ell_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex_code.dalreto_set_ell((ushort)Global.giSelectCard, (ushort)j, Global.ell_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
                Global.org_logic[Global.giSelectCard * 4 + j] = Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                Global.ez_logic[Global.giSelectCard * 4 + j] = Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex_code.dalreto_set_home_config((ushort)Global.giSelectCard, (ushort)j, Global.home_move_mode[Global.giSelectCard * 4 + Global.giSelectAxis],
                    Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis], Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
                    Global.ez_count[Global.giSelectCard * 4 + Global.giSelectAxis], Global.ERC_output[Global.giSelectCard * 4 + Global.giSelectAxis]);
                Global.ltc_logic[Global.giSelectCard * 4 + j] = Global.ltc_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex_code.dalreto_set_ltc_logic((ushort)Global.giSelectCard, (ushort)j, Global.ltc_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
                Global.ERC_time[Global.giSelectCard * 4 + j] = Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis];
                Global.erc_logic[Global.giSelectCard * 4 + j] = Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex_code.dalreto_set_erc((ushort)Global.giSelectCard, (ushort)j, Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
                    Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis]);
                Global.sd_latch[Global.giSelectCard * 4 + j] = Global.sd_latch[Global.giSelectCard * 4 + Global.giSelectAxis];
                Global.sd_mode[Global.giSelectCard * 4 + j] = Global.sd_mode[Global.giSelectCard * 4 + Global.giSelectAxis];
                Global.sd_enable[Global.giSelectCard * 4 + j] = Global.sd_enable[Global.giSelectCard * 4 + Global.giSelectAxis];
                Global.sd_logic[Global.giSelectCard * 4 + j] = Global.sd_logic[Global.giSelectCard * 4 + Global.giSelectAxis];
                ZendaVex_code.dalreto_set_sd((ushort)Global.giSelectCard, (ushort)j, Global.sd_enable[Global.giSelectAxis + 4 * Global.giSelectCard], 
                    Global.sd_logic[Global.giSelectAxis + 4 * Global.giSelectCard],
                    Global.sd_latch[Global.giSelectAxis + 4 * Global.giSelectCard], 
                    Global.sd_mode[Global.giSelectAxis + 4 * Global.giSelectCard]);
            }
        }

        private void frmConfig_InterfaceIO_Activated(object sender, EventArgs e)
        {
            // Refreshes on each activation, so changes made to Global elsewhere appear when the
            // user returns; through showform this also re-sends servo-on and alarm reset for the
            // selected axis.
            showform();
        }

        private void RB_M314_erc_time_CheckedChanged(object sender, EventArgs e)
        {
            // The M314 ERC time buttons share ERC_time and Set_ERC with the M114G buttons, so both
            // layouts send through dalreto_set_erc.
            Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            Set_ERC();
        }

        private void RB_M314_ResMode_CheckedChanged(object sender, EventArgs e)
        {
            // Writes 0 to 3 into the same sd_mode array as the two-way buttons, and sends it
            // through the same Set_SD call.
            Global.sd_mode[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);

            Set_SD();
        }

        /// <summary>
        /// Only the hardwaresel 3 layout shows these buttons. The source goes out through the M314
        /// call, not through ZendaVex_code.
        /// </summary>
        private void RB_LTC_Src_CheckedChanged(object sender, EventArgs e)
        {
            // The Tag gives 0 to 3, stored as ushort and cast to short for the M314 call and its
            // text.
            Global.m314_ltc_src[Global.giSelectCard * 4 + Global.giSelectAxis] = Convert.ToUInt16(((RadioButton)sender).Tag);
            PCI_M314.CPCI_M314.CS_m314_set_ltc_src((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, (short)Global.m314_ltc_src[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex_code_txt.CS_m314_set_ltc_src_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, (short)Global.m314_ltc_src[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }

        /// <summary>
        /// Sends the selected axis's alarm logic and mode from Global, then shows the text that
        /// ZendaVex_code_txt builds from the same arguments.
        /// </summary>
        void Set_ALM()
        {
            ZendaVex_code.dalreto_set_alm((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.alm_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
    Global.alm_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_alm_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.alm_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
    Global.alm_mode[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }
        /// <summary>
        /// Sends enable before logic for the selected axis and shows the matching text; both values
        /// are read from Global, so callers store first.
        /// </summary>
        void Set_INP()
        {
            ZendaVex_code.dalreto_set_inp((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.inp_enable[Global.giSelectCard * 4 + Global.giSelectAxis],
    Global.inp_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_inp_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.inp_enable[Global.giSelectCard * 4 + Global.giSelectAxis],
    Global.inp_logic[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }

        /// <summary>
        /// Sends home mode, origin logic, index logic, index count and ERC output for the selected
        /// axis in one call; the origin and index handlers use it on hardwaresel 1 or 2.
        /// </summary>
        void Set_Home()
        {
            ZendaVex_code.dalreto_set_home_config((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.home_move_mode[Global.giSelectCard * 4 + Global.giSelectAxis],
    Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis], Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis], Global.ez_count[Global.giSelectCard * 4 + Global.giSelectAxis],
    Global.ERC_output[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_home_config_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.home_move_mode[Global.giSelectCard * 4 + Global.giSelectAxis],
    Global.org_logic[Global.giSelectCard * 4 + Global.giSelectAxis], Global.ez_logic[Global.giSelectCard * 4 + Global.giSelectAxis], Global.ez_count[Global.giSelectCard * 4 + Global.giSelectAxis],
    Global.ERC_output[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }

        /// <summary>
        /// Argument order is enable, logic, latch, mode; sd_mode may hold 0 or 1 from one layout,
        /// or 0 to 3 from the M314 buttons.
        /// </summary>
        void Set_SD()
        {
            ZendaVex_code.dalreto_set_sd((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.sd_enable[Global.giSelectAxis + 4 * Global.giSelectCard],
                Global.sd_logic[Global.giSelectAxis + 4 * Global.giSelectCard], Global.sd_latch[Global.giSelectAxis + 4 * Global.giSelectCard],
                Global.sd_mode[Global.giSelectAxis + 4 * Global.giSelectCard]);
            TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_sd_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.sd_enable[Global.giSelectAxis + 4 * Global.giSelectCard],
                Global.sd_logic[Global.giSelectAxis + 4 * Global.giSelectCard], Global.sd_latch[Global.giSelectAxis + 4 * Global.giSelectCard],
                Global.sd_mode[Global.giSelectAxis + 4 * Global.giSelectCard]);
        }

        /// <summary>
        /// Sends ERC logic then ERC time for the selected axis, used by the logic buttons and both
        /// sets of time buttons.
        /// </summary>
        void Set_ERC()
        {
            ZendaVex_code.dalreto_set_erc((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
                 Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis]);
            TB_SHOW.Text = ZendaVex_code_txt.dalreto_set_erc_txt((ushort)Global.giSelectCard, (ushort)Global.giSelectAxis, Global.erc_logic[Global.giSelectCard * 4 + Global.giSelectAxis],
                 Global.ERC_time[Global.giSelectCard * 4 + Global.giSelectAxis]);
        }
    }
}
