/*
 * Edits a five-bit interrupt-factor mask for each card and axis, stored in Global.int_factor, and
 * turns interrupts on or off for the listed cards. On load, the twenty check boxes are placed in a
 * 4-by-5 grid (row = axis, column = factor bit), and showform rebuilds the view from the global
 * state for the selected card. Each check-box change edits one bit of the stored mask and writes
 * the whole mask to the card at once. The row and column buttons only toggle check boxes, so they
 * reach the card through that same handler. The enable and cancel handlers attach or release
 * interrupts and show or hide the interrupt group on the main display.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Motion_Nevagitor.Config
{
    public partial class frmConfig_Interrupt_314 : Form
    {
        private Label[] lbl_int_arr;
        /// <summary>
        /// Indexed as [axis, factor bit]. This starts as an empty grid, and the real check boxes
        /// are placed in it by the Load handler, so every handler that indexes it depends on Load
        /// having run.
        /// </summary>
        private CheckBox[,] CB_INT_arr = new CheckBox[4, 5];

        public frmConfig_Interrupt_314()
        {
            InitializeComponent();
        }

        private void frmConfig_Interrupt_314_Load(object sender, EventArgs e)
        {
            lbl_int_arr = new Label[5] { lbl_int_0, lbl_int_1, lbl_int_2, lbl_int_3, lbl_int_4 };
            CB_INT_arr = new CheckBox[4, 5] 
            { 
                { CB_INT00, CB_INT01, CB_INT02, CB_INT03, CB_INT04 },
                { CB_INT10, CB_INT11, CB_INT12, CB_INT13, CB_INT14 },
                { CB_INT20, CB_INT21, CB_INT22, CB_INT23, CB_INT24 },
                { CB_INT30, CB_INT31, CB_INT32, CB_INT33, CB_INT34 }
            };
            showform();
        }

        //---------------------------------------------------
        private void showform()
        {
            SelectCard_label.Text = "Card" + Global.giSelectCard;

            // Only element 0 of INT_enable is read here. It decides whether the editing panel and
            // cancel button are shown, or only the enable button.
            if (Global.INT_enable[0] == 1)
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


            //---------------------------------------------------
            Int32 i;  
            // The four axis captions count up from the value dalretoAxisTxt returns, so a return
            // of 4 gives AXIS4 through AXIS7.
            i = Global.dalretoAxisTxt();
            TB_AXIS0.Text = "AXIS" + i;
            i = Global.dalretoAxisTxt()+1;
            TB_AXIS1.Text = "AXIS" + i;
            i = Global.dalretoAxisTxt()+2;
            TB_AXIS2.Text = "AXIS" + i; 
            i = Global.dalretoAxisTxt()+3;
            TB_AXIS3.Text = "AXIS" + i;

            //---------------------------------------------------
            UInt32 temp;
            int[] _int_factor = new int[5]{ 0x1,  0x2,  0x4,  0x8, 0x10};

            for (int j = 0;j < 4; j++)
            {
                for (int k = 0;k < 5; k++)
                {
                    // Axis j of card c keeps its mask at int_factor[j + 4*c], and bit k (1 << k)
                    // drives column k. For c = 1 and j = 2 the mask is element 6, and a value of
                    // 0x5 checks columns 0 and 2. Setting Checked here fires CB_INT_CheckedChanged
                    // for each box whose state actually changes.
                    temp = (UInt32)(Global.int_factor[j + 4 * Global.giSelectCard] & _int_factor[k]);
                    if (temp > 0)
                    {
                        CB_INT_arr[j, k].Checked = true;
                    }
                    else
                    {
                        CB_INT_arr[j, k].Checked = false;
                    }
                }
            }

            // The form size follows Cancel_Int.Visible, which the branch above has just set.
            if (Cancel_Int.Visible == true)
            {
                FormSize_Enable_Int();
            }
            else
            {
                this.Size = new Size(250, 120);
            }
        }

        //---------------------------------------------------
        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        { 
            // After the selected card changes, the whole view is rebuilt so the captions and check
            // boxes show that card's masks.
            Global.dalreto_select_card_inc();
            showform();
        }

        //---------------------------------------------------
        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform();
        }

        //---------------------------------------------------
        private void FormSize_Enable_Int()
        {
            // Only "32" and "64" resize the form; any other value leaves the current size
            // unchanged.
            if (Global.rc3264bit == "32")
            {
                this.Size = new Size(533, 352);
            }
            else if (Global.rc3264bit == "64")// 64 bit format
            {
                this.Size = new Size(533, 382);
            }
        }

        private void CB_INT_CheckedChanged(object sender, EventArgs e)
        {
            int i = 0;
            // Check-box tags encode axis + 4*factor. Tag 19 (CB_INT34) gives axis 19 % 4 = 3 and
            // factor (19 - 3) / 4 = 4, which is bit 0x10.
            int axis_num = Convert.ToUInt16(((CheckBox)sender).Tag) % 4;
            int tag_num = (Convert.ToUInt16(((CheckBox)sender).Tag) - axis_num) / 4;
            int[] tag_num_to_int = new int[5] { 0x1, 0x2, 0x4, 0x8, 0x10 };

            i = tag_num_to_int[tag_num];

            // The subtraction runs only when the bit is set and the addition only when it is
            // clear. They therefore act as a bit clear or set and never borrow from or carry into
            // other bits: a mask of 0x5 with factor 2 unchecked becomes 0x1.
            if (CB_INT_arr[axis_num, tag_num].Checked == false)
            {
                if ((Global.int_factor[axis_num + 4 * Global.giSelectCard] & i) > 0)
                {
                    Global.int_factor[axis_num + 4 * Global.giSelectCard] = Global.int_factor[axis_num + 4 * Global.giSelectCard] - i;
                }
            }
            else if ((CB_INT_arr[axis_num, tag_num].Checked == true) && ((Global.int_factor[axis_num + 4 * Global.giSelectCard] & i) == 0))
            {
                Global.int_factor[axis_num + 4 * Global.giSelectCard] = Global.int_factor[axis_num + 4 * Global.giSelectCard] + i;
            }
            // The full mask is written to the card on every change, and its text form is shown in
            // TB_SHOW.
            ZendaVex.ZendaVex_code.dalreto_set_int_factor(Global.giSelectCard, (ushort)axis_num, (UInt32)Global.int_factor[axis_num + 4 * Global.giSelectCard]);
            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_set_int_factor_txt(Global.giSelectCard, (ushort)axis_num, (UInt32)Global.int_factor[axis_num + 4 * Global.giSelectCard]);
        }

        private void BTN_CLR_factor_Click(object sender, EventArgs e)
        {
            // The tag is a factor column from 0 to 4. Clearing it across all four axes causes one
            // CheckedChanged, and so one card write, for each box that was checked.
            int tag_num = System.Convert.ToInt32(((Button)sender).Tag);
            for (int i = 0; i < 4; i++)
            {
                CB_INT_arr[i, tag_num].Checked = false;
            }
        }

        private void BTN_SLT_factor_Click(object sender, EventArgs e)
        {
            // Same column addressing as the clear handler. Boxes that are already checked do not
            // change, so they cause no write.
            int tag_num = System.Convert.ToInt32(((Button)sender).Tag);

            for (int i = 0; i < 4; i++)
            {
                CB_INT_arr[i, tag_num].Checked = true;
            }
        }

       
        //---------------------------------------------
        private void BTN_CLR_Axis_Click(object sender, EventArgs e)
        {
            // Here the tag is an axis row from 0 to 3, and all five factor boxes in that row are
            // cleared.
            int tag_num = System.Convert.ToInt32(((Button)sender).Tag);

            for (int i = 0; i < 5; i++)
            {
                CB_INT_arr[tag_num,i].Checked = false;
            }
        }

        private void BTN_SLT_Axis_Click(object sender, EventArgs e)
        {
            int tag_num = System.Convert.ToInt32(((Button)sender).Tag);

            for (int i = 0; i < 5; i++)
            {
                CB_INT_arr[tag_num, i].Checked = true;
            }
        }

        /// <summary>
        /// Restores all five factor labels to black, undoing the highlight set while the pointer
        /// was over a box.
        /// </summary>
        private void CB_INT_MouseLeave(object sender, EventArgs e)
        {
            for (int j = 0; j < 5; j++)
            {
                lbl_int_arr[j].ForeColor = Color.Black;
            }
        }

        private void CB_INT_MouseMove(object sender, MouseEventArgs e)
        {
            // Tag / 4 is the factor index, so only the label of the hovered box's factor turns
            // red.
            int item_tag = Convert.ToInt32(((CheckBox)sender).Tag);
            for (int j = 0; j < 5; j++)
            {
                if ((item_tag / 4) == j)
                {
                    lbl_int_arr[j].ForeColor = Color.Red;
                }
            }
        }
        //---------------------------------------------------
        private void Cancel_Int_Click(object sender, EventArgs e)
        {
            // Only the flag at index 0 is cleared. The loop then disables interrupts on the first
            // giNumberOfCard entries of giSelectCardArrary and zeroes each axis counter at card *
            // AxisNumber + axis.
            Global.INT_enable[0] = 0;
            this.Size = new Size(250, 120);// 小視窗大小
            panel_INT.Visible = false;
            for (int i = 0; i < Global.giNumberOfCard; i++)
            {
                ZendaVex.ZendaVex_code.dalreto_int_disable(Global.giSelectCardArrary[i]);
                for (int j = 0; j < Global.AxisNumber; j++)
                {
                    Global.giInt_count[Global.giSelectCardArrary[i] * Global.AxisNumber + j] = 0;
                }
            }

            // The main display is looked up among the MDI children of the form that contains this
            // form's parent, matched by the Name frmMainDisplay. Only the first match is changed.
            Form[] childarray = this.Parent.FindForm().MdiChildren;
            foreach (Form child in childarray)
            {
                if (child.Name == "frmMainDisplay")
                {
                    ((frmMainDisplay)child).GB_INT.Visible = false;
                    break;
                }
            }
            Enable_Int.Visible = true;
            Cancel_Int.Visible = false;
        }

        private void Enable_Int_Click(object sender, EventArgs e)
        {
            Global.INT_enable[0] = 1;
            FormSize_Enable_Int();
            panel_INT.Visible = true;

            int i, j;
            // Interrupts are linked and enabled only for HW_314 hardware. On any other hardware
            // this handler just sets the flag and updates the view.
            if(Global.hardwaresel == (int)Global.hardware.HW_314)
            {
                // A static field keeps the one delegate that all cards share reachable while the
                // driver holds it for callbacks.
                Global.dlgM314 = new PCI_M314.CPCI_M314.PM314UserCbk(Global.CallBackProcM314);
                for (i = 0; i < Global.giNumberOfCard; i++)
                {
                    PCI_M314.CPCI_M314.CS_m314_link_interrupt(Global.giSelectCardArrary[i], Global.dlgM314);
                    // Each of the four axes gets its interrupt enabled and its stored mask
                    // written, so factors chosen while interrupts were off take effect now.
                    for (j = 0; j < 4; j++)
                    {
                        PCI_M314.CPCI_M314.CS_m314_int_enable(Global.giSelectCardArrary[i], (ushort)j);
                        ZendaVex.ZendaVex_code.dalreto_set_int_factor(Global.giSelectCardArrary[i], (ushort)j, (UInt32)Global.int_factor[j + 4 * Global.giSelectCardArrary[i]]);
                    }
                }
            }

            Form[] childarray = this.Parent.FindForm().MdiChildren;
            foreach (Form child in childarray)
            {
                if (child.Name == "frmMainDisplay")
                {
                    ((frmMainDisplay)child).GB_INT.Visible = true;
                    break;
                }
            }
            Enable_Int.Visible = false;
            Cancel_Int.Visible = true;
        }
    }
}
