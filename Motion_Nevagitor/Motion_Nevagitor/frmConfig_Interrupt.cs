/*
 * Lets the user pick interrupt factors for four axis lines of the selected card and switch
 * interrupt handling on or off for every card. Each line's factors are one bitmask word in
 * Global.int_factor at index line + 4 × card. A 4×13 grid of check boxes mirrors those bits, and
 * each tick or untick rewrites one word and sends it to the card through dalreto_set_int_factor.
 * showform rebuilds the whole view from Global state on load, on activation and after a card
 * change. Load must run before any handler, because every handler reads CB_INT_arr or lbl_int_arr
 * and only Load fills them.
 */
using System;

using System.Windows.Forms;
using System.Drawing;
using M114g;
using PCI_M114GL;

namespace Motion_Nevagitor
{
    public partial class frmConfig_Interrupt : Form
    {
        /// <summary>
        /// The thirteen factor column headings, indexed by factor number. Load fills this array,
        /// and the mouse handlers recolour its labels.
        /// </summary>
        Label[] lbl_int_arr;

        public frmConfig_Interrupt()
        {
            InitializeComponent();

        }

        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_inc();
            // Redraws the view so the grid shows the factor words of the newly selected card.
            showform();
        }

        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform();
        }

        private void frmConfig_Interrupt_Load(object sender, EventArgs e)
        {
            // The grid is indexed [line, factor]. The digit after CB_INT is the line (0–3) and the
            // last hex digit is the factor column (0–c). This matches the designer Tag of factor ×
            // 4 + line, so CB_INT1c, with Tag 49, sits at [1,12].
            CB_INT_arr[0,0] = CB_INT00;
            CB_INT_arr[0,1] = CB_INT01;
            CB_INT_arr[0,2] = CB_INT02;
            CB_INT_arr[0,3] = CB_INT03;
            CB_INT_arr[0,4] = CB_INT04;
            CB_INT_arr[0,5] = CB_INT05;
            CB_INT_arr[0,6] = CB_INT06;
            CB_INT_arr[0,7] = CB_INT07;
            CB_INT_arr[0,8] = CB_INT08;
            CB_INT_arr[0,9] = CB_INT09;
            CB_INT_arr[0,10] = CB_INT0a;
            CB_INT_arr[0,11] = CB_INT0b;
            CB_INT_arr[0,12] = CB_INT0c;
            CB_INT_arr[1,0] = CB_INT10;
            CB_INT_arr[1,1] = CB_INT11;
            CB_INT_arr[1,2] = CB_INT12;
            CB_INT_arr[1,3] = CB_INT13;
            CB_INT_arr[1,4] = CB_INT14;
            CB_INT_arr[1,5] = CB_INT15;
            CB_INT_arr[1,6] = CB_INT16;
            CB_INT_arr[1,7] = CB_INT17;
            CB_INT_arr[1,8] = CB_INT18;
            CB_INT_arr[1,9] = CB_INT19;
            CB_INT_arr[1,10] = CB_INT1a;
            CB_INT_arr[1,11] = CB_INT1b;
            CB_INT_arr[1,12] = CB_INT1c;
            CB_INT_arr[2,0] = CB_INT20;
            CB_INT_arr[2,1] = CB_INT21;
            CB_INT_arr[2,2] = CB_INT22;
            CB_INT_arr[2,3] = CB_INT23;
            CB_INT_arr[2,4] = CB_INT24;
            CB_INT_arr[2,5] = CB_INT25;
            CB_INT_arr[2,6] = CB_INT26;
            CB_INT_arr[2,7] = CB_INT27;
            CB_INT_arr[2,8] = CB_INT28;
            CB_INT_arr[2,9] = CB_INT29;
            CB_INT_arr[2,10] = CB_INT2a;
            CB_INT_arr[2,11] = CB_INT2b;
            CB_INT_arr[2,12] = CB_INT2c;
            CB_INT_arr[3,0] = CB_INT30;
            CB_INT_arr[3,1] = CB_INT31;
            CB_INT_arr[3,2] = CB_INT32;
            CB_INT_arr[3,3] = CB_INT33;
            CB_INT_arr[3,4] = CB_INT34;
            CB_INT_arr[3,5] = CB_INT35;
            CB_INT_arr[3,6] = CB_INT36;
            CB_INT_arr[3,7] = CB_INT37;
            CB_INT_arr[3,8] = CB_INT38;
            CB_INT_arr[3,9] = CB_INT39;
            CB_INT_arr[3,10] = CB_INT3a;
            CB_INT_arr[3,11] = CB_INT3b;
            CB_INT_arr[3,12] = CB_INT3c;

            lbl_int_arr = new Label[] { lbl_int_0, lbl_int_1, lbl_int_2, lbl_int_3, lbl_int_4, lbl_int_5, lbl_int_6, lbl_int_7, lbl_int_8, lbl_int_9, lbl_int_10, lbl_int_11, lbl_int_12 };

            showform();
            
            }
        


        private void showform()
        {
            SelectCard_label.Text = "Card" + Global.giSelectCard;

            // Only element 0 of INT_enable is read, as one flag for all cards. Enable_Int_Click
            // and Cancel_Int_Click likewise write only element 0.
            if(Global.INT_enable[0 ] == 1)
            {
                Enable_Int.Visible = false;
                Cancel_Int.Visible = true;

                panel_INT.Visible = true;
            }
            else
            {
                Enable_Int.Visible = true;
                Cancel_Int.Visible = false;

                panel_INT.Visible = false;
            }
            
            // The four axis boxes show consecutive numbers starting at dalretoAxisTxt(), which is
            // called again for each box.
            var Val =Global.dalretoAxisTxt();
            
            TB_AXIS0.Text = "AXIS" +Val;

            Val = Global.dalretoAxisTxt() + 1;
            
            TB_AXIS1.Text = "AXIS" + Val;

            Val = Global.dalretoAxisTxt() + 2;
           
            TB_AXIS2.Text = "AXIS" +Val;

            Val = Global.dalretoAxisTxt() + 3;
           
            TB_AXIS3.Text = "AXIS" + Val;

            int value;

            // Factor column i maps to the i-th mask in this table, not to bit i, because some bits
            // are skipped. Column 3 is 0x10 and column 12 is 0x10000. CB_INT_CheckedChanged holds
            // an identical table, and both must keep the same order.
            int[] CB_INT_Value = new int[13] { 0x00000001, 
                                               0x00000002,
                                               0x00000004, 
                                               0x00000010, 
                                               0x00000020, 
                                               0x00000040,
                                               0x00000080, 
                                               0x00000400, 
                                               0x00000800, 
                                               0x00001000, 
                                               0x00004000,
                                               0x00008000,
                                               0x00010000};

            for (int j = 0; j < 4; j++)
            {
                for (int i = 0; i < 13; i++)
                {
                    value = Global.int_factor[j + (4 * Global.giSelectCard)] & CB_INT_Value[i];

                    if (value> 0)
                        CB_INT_arr[j,i].Checked = true;
                    else
                        CB_INT_arr[j, i].Checked = false;

                }

            }

             // With the panel shown the form takes its full size; otherwise it shrinks to 250×120,
             // showing only the enable button.
             if(Cancel_Int.Visible == true)
                FormSize_Enable_Int();
            else
                 this.Size = new Size(250, 120);
        }

        private void FormSize_Enable_Int()
        {
            // Any rc3264bit value other than "32" or "64" leaves the size as it was.
            if (Global.rc3264bit == "32")
                this.Size = new Size(527, 527);
            else if (Global.rc3264bit == "64")
                this.Size = new Size(527, 590);
        }

        private void CB_INT_CheckedChanged(object sender, EventArgs e)
        {
            int CB_INT_Value = 0;  
            
            int relative_line;
            int factor;

            relative_line = Convert.ToUInt16(((CheckBox)sender).Tag) % 4; 
            factor = (Convert.ToUInt16(((CheckBox)sender).Tag) - relative_line) / 4;

            int[] CB_INT_Value_t = new int[13] { 0x00000001, 
                                               0x00000002,
                                               0x00000004, 
                                               0x00000010, 
                                               0x00000020, 
                                               0x00000040,
                                               0x00000080, 
                                               0x00000400, 
                                               0x00000800, 
                                               0x00001000, 
                                               0x00004000,
                                               0x00008000,
                                               0x00010000};
            
            CB_INT_Value = CB_INT_Value_t[factor];

            // The mask is subtracted only when its bit is set and added only when it is clear.
            // This makes the arithmetic a plain clear or set of that single bit, with no borrow or
            // carry into the other factor bits of the word.
            if (CB_INT_arr[relative_line,factor].Checked == false)
            {
                if ((Global.int_factor[relative_line + (4 * Global.giSelectCard)] & CB_INT_Value) > 0)
                    Global.int_factor[relative_line + (4 * Global.giSelectCard)] = Global.int_factor[relative_line + (4 * Global.giSelectCard)] - CB_INT_Value;
            }
            else
            {
                if ((CB_INT_arr[relative_line,factor].Checked == true) && ((Global.int_factor[relative_line + (4 * Global.giSelectCard)] & CB_INT_Value) == 0))
                    Global.int_factor[relative_line + (4 * Global.giSelectCard)] = Global.int_factor[relative_line + (4 * Global.giSelectCard)] + CB_INT_Value;
            }

        // The whole word for this line is sent even when it did not change. TB_SHOW shows the text
        // form of the same call.
        ZendaVex.ZendaVex_code.dalreto_set_int_factor(Global.giSelectCard, (ushort)(relative_line), (uint)Global.int_factor[relative_line + (4 * Global.giSelectCard)]);
        TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_set_int_factor_txt(Global.giSelectCard, (ushort)(relative_line), (uint)Global.int_factor[relative_line + (4 * Global.giSelectCard)]);

        }

        private void BTN_CLR_factor_Click(object sender, EventArgs e)
        {
            // The Tag is the factor column, 0–12. Setting Checked on the four lines raises
            // CB_INT_CheckedChanged for each box that actually changes, so the hardware update
            // happens there. Boxes already unchecked raise no event.
            int reals = Convert.ToInt32(((Button)sender).Tag);

            for (int i = 0; i < 4; i++)
            {
                CB_INT_arr[i,reals].Checked = false;
            }

        }

        private void BTN_SLT_factor_Click(object sender, EventArgs e)
        {
            // Same path as the clear button, but ticks the column on all four lines.
            int reals = Convert.ToInt32(((Button)sender).Tag);

            for (int i = 0; i < 4; i++)
            {
                CB_INT_arr[i,reals].Checked = true;
            }
        }

        private void BTN_CLR_Axis_Click(object sender, EventArgs e)
        {
            // The Tag is the line (row) index, 0–3. All 13 factor boxes of that line are cleared
            // through CB_INT_CheckedChanged.
            int reals = Convert.ToInt32(((Button)sender).Tag);

            for (int j = 0; j < 13; j++)
            {
                CB_INT_arr[reals,j].Checked = false;
            }
           
        }

        private void BTN_SLT_Axis_Click(object sender, EventArgs e)
        {
            // Ticks every factor of one line, each change going through CB_INT_CheckedChanged.
            int reals = Convert.ToInt32(((Button)sender).Tag);

            for (int j = 0; j < 13; j++)
            {
                CB_INT_arr[reals,j].Checked = true;
            }
        }

        private void frmConfig_Interrupt_Activated(object sender, EventArgs e)
        {
            // Refreshing on every activation shows changes made to Global state while the form was
            // inactive.
            showform();
        }

        private void CB_INT_MouseMove(object sender, MouseEventArgs e)
        {
            // Tag / 4 is the factor column, so hovering any of a column's four boxes turns that
            // column's heading red. For example, Tag 49 lights label 12.
            int relative_line = Convert.ToInt32(((CheckBox)sender).Tag);

            for (int i = 0; i < 13; i++)
            {
                if ((relative_line / 4) == i)
                {
                    lbl_int_arr[i].ForeColor = Color.Red;
                }
            }
        }

        private void CB_INT_MouseLeave(object sender, EventArgs e)
        {
            // Sets every heading to Black, whichever one was lit.
            for (int i = 0; i < 13; i++)
            {
                lbl_int_arr[i].ForeColor = Color.Black;
            }
        }

        private void Cancel_Int_Click(object sender, EventArgs e)
        {
            // Clearing the flag first makes any later showform keep the panel hidden.
            Global.INT_enable[0] = 0;
             
            this.Size = new Size (250, 120);
            panel_INT.Visible = false;

            // For each card, interrupts are disabled and that card's per-axis counters at card ×
            // AxisNumber + j are zeroed. With card 1 and AxisNumber 4, entries 4–7 are cleared.
            // The int_factor words are kept for a later enable.
            for (int i = 0; i < Global.giNumberOfCard; i++)
            {
                ZendaVex.ZendaVex_code.dalreto_int_disable(Global.giSelectCardArrary[0 + (1*i)]);
              
                for (int j = 0; j < Global.AxisNumber; j++)
                {
                    Global.giInt_count[Global.giSelectCardArrary[i] * Global.AxisNumber + j] = 0;
                }
            }

            // this.Parent must be non-null. FindForm on it gives the containing form, whose MDI
            // children are searched. Only the first frmMainDisplay found has its GB_INT box
            // hidden.
            Form[] childern1 = this.Parent.FindForm().MdiChildren;

            foreach (Form f in childern1)
            {
                if (f.Name == "frmMainDisplay")
                {
                    ((frmMainDisplay)f).GB_INT.Visible = false;
                    break;
                }
            }

            Enable_Int.Visible = true;
            Cancel_Int.Visible = false;
        }

        private void Enable_Int_Click(object sender, EventArgs e)
        {

            // The flag is set before any card call, so showform keeps the panel visible from now
            // on.
            Global.INT_enable[0] = 1;
            FormSize_Enable_Int();
            panel_INT.Visible = true;

            if (Global.hardwaresel == 1)
            {
                // Keeping the delegate in a Global field keeps it referenced after this method
                // returns, while the cards linked below hold it.
                Global.dlgM114g = new CM114g.InterruptDelegate(Global.CallBackProcM114G);
                for (int i = 0; i < Global.giNumberOfCard; i++)
                {
                    // The event handle slot is 4 × loop index, while the factor words are read at
                    // 4 × card number. All four factor words are re-sent, so settings changed
                    // while interrupts were off take effect. int_control with 1 is called last for
                    // each card.
                    ZendaVex.ZendaVex_code.dalreto_int_enable(Global.giSelectCardArrary[i], ref Global.hEvent[4*i]);
                    CM114g.CS_m114g_link_interrupt((short)Global.giSelectCardArrary[i], Global.dlgM114g);

                    for (int j = 0; j < 4; j++)
                    {
                        ZendaVex.ZendaVex_code.dalreto_set_int_factor(Global.giSelectCardArrary[i], (ushort)j, (uint)Global.int_factor[j + 4 * Global.giSelectCardArrary[i]]);
                    }

                    CM114g.CS_m114g_int_control(Global.giSelectCardArrary[i], 1);
                    
                }
            }
            else if (Global.hardwaresel == 2)
            {
                // For this hardware, int_control with 2 comes first, before enable and link, and
                // no other control call follows. Any other hardwaresel value changes only the flag
                // and the display.
                Global.dlgM114gl = new CPCI_M114GL.PM114GLUserCbk(Global.CallBackProcM114GL);
                for (int i = 0; i < Global.giNumberOfCard; i++)
                {
                    CPCI_M114GL.CS_M114GL_int_control(Global.giSelectCardArrary[i], 2);
                    ZendaVex.ZendaVex_code.dalreto_int_enable(Global.giSelectCardArrary[i], ref Global.hEvent[4*i]);

                    CPCI_M114GL.CS_M114GL_int_link(Global.giSelectCardArrary[i], Global.dlgM114gl);
                                      
                    for (int j = 0; j < 4; j++)
                    {
                        ZendaVex.ZendaVex_code.dalreto_set_int_factor(Global.giSelectCardArrary[i], (ushort)j, (uint)Global.int_factor[j + 4 * Global.giSelectCardArrary[i]]);
                    }
                }
            }

            // Shows GB_INT on the first frmMainDisplay child, mirroring the hide in
            // Cancel_Int_Click.
            Form[] childern = this.Parent.FindForm().MdiChildren;

            foreach (Form f in childern)
            {
                if (f.Name == "frmMainDisplay")
                {
                    ((frmMainDisplay)f).GB_INT.Visible = true;
                    break;
                }
            }
            // The buttons swap so that only the action opposite to the current state is offered.
            Enable_Int.Visible = false;
            Cancel_Int.Visible = true;
        }

    }
}
