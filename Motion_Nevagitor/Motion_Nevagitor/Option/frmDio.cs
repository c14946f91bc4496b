/*
 * Shows and drives the digital inputs and outputs of the card picked in Global.giSelectCard. On
 * Load the designer controls are gathered into arrays so that bit i of a status word maps to
 * element i, and the layout is adjusted by Global.hardwaresel. showform copies the stored output
 * words Global.TTLDo and Global.AxisDo into the check boxes. The check box handlers write each
 * change to those shared words and to the card through the ZendaVex or PCI_M314 calls. A timer
 * polls the inputs and colours each oval light green when its bit is set and dark green when it is
 * clear.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Motion_Nevagitor.Option
{
    public partial class frmDio : Form
    {
        #region Variable
        /// <summary>
        /// Element i is the check box whose Tag is i, so the handlers can use the Tag as an index
        /// into these arrays.
        /// </summary>
        CheckBox[] CB_TTL_DO_Arr = new CheckBox[4] ;
        CheckBox[] CB_Axis_DO_Arr = new CheckBox[4] ;
        /// <summary>
        /// frmDio_Load replaces this with a four-element array, because index 3 is used when
        /// hardwaresel is 3.
        /// </summary>
        Microsoft.VisualBasic.PowerPacks.OvalShape[] OS_Axis_DI_Arr = new Microsoft.VisualBasic.PowerPacks.OvalShape[3] ;
        Microsoft.VisualBasic.PowerPacks.OvalShape[] OS_TTL_DI_Arr = new Microsoft.VisualBasic.PowerPacks.OvalShape[4];
        /// <summary>
        /// Bits 0 to 3 hold the TTL input levels that dalreto_ttl_input wrote on the last tick.
        /// </summary>
        short in_ttl_sts;            //ttl input

        /// <summary>
        /// For hardwaresel 1 or 2 this is a bit mask of the axis inputs; for 3 it holds the value
        /// of the one channel read last.
        /// </summary>
        ushort in_axis_sts;
        #endregion

        #region InitializeComponent
        public frmDio()
        {
            InitializeComponent();
        }
        #endregion
     

        #region Function
        private void frmDio_Load(object sender, EventArgs e)
        {
            CB_TTL_DO_Arr[0] = CB_TTL_DO_0;
            CB_TTL_DO_Arr[1] = CB_TTL_DO_1;
            CB_TTL_DO_Arr[2] = CB_TTL_DO_2;
            CB_TTL_DO_Arr[3] = CB_TTL_DO_3;

            CB_Axis_DO_Arr[0] = CB_Axis_DO_0;
            CB_Axis_DO_Arr[1] = CB_Axis_DO_1;
            CB_Axis_DO_Arr[2] = CB_Axis_DO_2;
            CB_Axis_DO_Arr[3] = CB_Axis_DO_3;

            OS_Axis_DI_Arr = new Microsoft.VisualBasic.PowerPacks.OvalShape[4];
            OS_Axis_DI_Arr[0] = OS_Axis_DI0;
            OS_Axis_DI_Arr[1] = OS_Axis_DI1;
            OS_Axis_DI_Arr[2] = OS_Axis_DI2;
            OS_Axis_DI_Arr[3] = OS_Axis_DI3;

            OS_TTL_DI_Arr[0] = OS_TTL_DI0;
            OS_TTL_DI_Arr[1] = OS_TTL_DI1;
            OS_TTL_DI_Arr[2] = OS_TTL_DI2;
            OS_TTL_DI_Arr[3] = OS_TTL_DI3;

            // Boards 2 and 3 have no TTL group, so it is hidden and the axis groups shift 100
            // pixels left to fill the gap.
            switch (Global.hardwaresel)
            {
                case 2:
                    GB_TTL_DI.Visible = false;
                    GB_TTL_DO.Visible = false;

                    this.GB_Axis_DI.Left = this.GB_Axis_DI.Left - 100;
                    this.GB_Axis_DO.Left = this.GB_Axis_DO.Left - 100;
                    break;
                case 3:
                    GB_TTL_DI.Visible = false;
                    GB_TTL_DO.Visible = false;

                    this.GB_Axis_DI.Left = this.GB_Axis_DI.Left - 100;
                    this.GB_Axis_DO.Left = this.GB_Axis_DO.Left - 100;
                    break;
            }

            // Only board 3 has a fourth axis input, which matches the timer reading three channels
            // for boards 1 and 2 and four for board 3.
            if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
            {
                this.OS_Axis_DI_Arr[3].Visible = false;
            }
            else if (Global.hardwaresel == 3)
            {
                this.OS_Axis_DI_Arr[3].Visible = true;
            }

           
            // The arrays must be filled before this call, since showform indexes them.
            showform();
        }

        /// <summary>
        /// Setting Checked raises CheckedChanged only when the value changes, so a call here also
        /// sends each changed bit to the hardware through the handlers.
        /// </summary>
        private void showform()
        {
            this.SelectCard_label.Text = "Card" + Global.giSelectCard;

            int b;
            for (int i = 0; i < 4; i++)
            {
                // Math.Pow(2, i) gives the masks 1, 2, 4 and 8; with TTLDo at 5 (binary 0101)
                // boxes 0 and 2 are checked and boxes 1 and 3 are not.
                b = Global.TTLDo[Global.giSelectCard] & (ushort)(Math.Pow(2, i));
                if (b != 0)
                {
                    CB_TTL_DO_Arr[i].Checked = true ;
                }
                else
                {
                    CB_TTL_DO_Arr[i].Checked = false;
                }
            }

            for (int i = 0; i < 4; i++)
            {
                b = Global.AxisDo[Global.giSelectCard] & (ushort)(Math.Pow(2, i)) ;
                if (b != 0)
                {
                    CB_Axis_DO_Arr[i].Checked = true;
                }
                else
                {
                    CB_Axis_DO_Arr[i].Checked = false;
                }
            }
            
        }

        /// <summary>
        /// Runs on every timer tick, at the WinForms default interval because no Interval is set.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            //Check TTL DI 
            int c;
            // Bit masks for inputs 0 to 3.
            int[] a = new int[4] { 1, 2, 4, 8 };
            // The TTL inputs are read and painted on every board type, even where the TTL group is
            // hidden.
            ZendaVex.ZendaVex_code.dalreto_ttl_input(Global.giSelectCard, ref in_ttl_sts);

            switch (Global.hardwaresel)
            {
                case 1:
                case 2:
                    ZendaVex.ZendaVex_code.dalreto_axis_input(Global.giSelectCard, ref in_axis_sts);

                    // Only bits 0 to 2 are tested, so the hidden fourth oval is never painted on
                    // these boards.
                    for (int i = 0; i < 3; i++)
                    {
                        c = in_axis_sts & a[i];
                        if (c != 0)
                        {
                            OS_Axis_DI_Arr[i].FillColor = System.Drawing.Color.LightGreen;
                        }
                        else if (c == 0)
                        {
                            OS_Axis_DI_Arr[i].FillColor = System.Drawing.Color.DarkGreen;
                        }
                    }
                    break;

                case 3:
                    // Here each channel is read on its own, and any nonzero value counts as on.
                    for (ushort i = 0; i < 4 ; i++)
                    {
                        PCI_M314.CPCI_M314.CS_m314_set_dio_input(Global.giSelectCard, i, ref in_axis_sts);
                        if (in_axis_sts  != 0)
                        {
                            OS_Axis_DI_Arr[i].FillColor = System.Drawing.Color.LightGreen;
                        }
                        else if (in_axis_sts==0)
                        {
                            OS_Axis_DI_Arr[i].FillColor = System.Drawing.Color.DarkGreen;
                        }
                    }
                    break;

            }

       

            for (int i = 0; i < 4; i++)
            {
                c = in_ttl_sts & a[i];
                if (c != 0)
                {
                    OS_TTL_DI_Arr[i].FillColor = System.Drawing.Color.LightGreen;
                }
                else if (c == 0)
                {
                    OS_TTL_DI_Arr[i].FillColor = System.Drawing.Color.DarkGreen;
                }
            }

        }

        #region Event
        /// <summary>
        /// After the global card index changes, showform reloads that card's stored outputs and the
        /// label, and the next tick reads the new card.
        /// </summary>
        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_inc() ;
            showform();
        }

        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform() ;
        }

        /// <summary>
        /// Refreshes the boxes each time the form regains focus, in case Global.TTLDo or
        /// Global.AxisDo changed while it was in the background.
        /// </summary>
        private void frmDio_Activated(object sender, EventArgs e)
        {
            showform();
        }
        #endregion

        #region CheckBox Event
        /// <summary>
        /// Handles CheckedChanged for all four TTL boxes, so it runs for user clicks and for
        /// changes made by showform.
        /// </summary>
        private void CB_TTL_DO_Click(object sender, EventArgs e)
        {
            // The Tag strings "0" to "3" become the bit and channel index.
            int i = Convert.ToInt16(((CheckBox)sender).Tag);
            if (CB_TTL_DO_Arr[i].Checked == false)
            {
                CB_TTL_DO_Arr[i].BackColor = Color.Transparent;
                // The subtraction only happens when the bit is set, so it works as a bit clear;
                // with 5 and i = 2, 5 & 4 is 4 and the word becomes 1.
                if ((Global.TTLDo[Global.giSelectCard] & (ushort)(Math.Pow(2, i))) > 0)
                {
                    Global.TTLDo[Global.giSelectCard] = (ushort)(Global.TTLDo[Global.giSelectCard] - (ushort)(Math.Pow(2, i)));
                }
                ZendaVex.ZendaVex_code.dalreto_ttl_output(Global.giSelectCard, (short)i, 0);
            }
            else
            {
                CB_TTL_DO_Arr[i].BackColor = Color.LightGreen;
                if ((Global.TTLDo[Global.giSelectCard] & (ushort)(Math.Pow(2, i))) == 0)
                {
                    // Adding only when the bit is clear works as a bit set and never carries into
                    // the next bit; with 1 and i = 2 the word becomes 5.
                    Global.TTLDo[Global.giSelectCard] = (ushort)(Global.TTLDo[Global.giSelectCard] + Math.Pow(2, i));
                }
                ZendaVex.ZendaVex_code.dalreto_ttl_output(Global.giSelectCard, (short)i, 1);
            }
        }

        /// <summary>
        /// Same bookkeeping as the TTL handler, but the output call depends on the board type.
        /// </summary>
        private void CB_Axis_DO_Click(object sender, EventArgs e)
        {
            int i = Convert.ToInt16(((CheckBox)sender).Tag);
            if (CB_Axis_DO_Arr[i].Checked == false)
            {
                CB_Axis_DO_Arr[i].BackColor = Color.Transparent;
                if ((Global.AxisDo[Global.giSelectCard] & (ushort)(Math.Pow(2, i))) > 0)
                {
                    Global.AxisDo[Global.giSelectCard] = (ushort)(Global.AxisDo[Global.giSelectCard] - (ushort)(Math.Pow(2, i)));
                }
                // Types other than 1, 2 and 3 update only the stored word and send nothing to the
                // card.
                switch (Global.hardwaresel)
                {
                    case 1 :
                    case 2 :
                        ZendaVex.ZendaVex_code.dalreto_axis_output(Global.giSelectCard, (ushort)i, 0);
                        break;
                    case 3 :
                        PCI_M314.CPCI_M314.CS_m314_dio_output(Global.giSelectCard, (ushort)i, 0);
                        break;

                }
            }
            else
            {
                CB_Axis_DO_Arr[i].BackColor = Color.LightGreen;
                if ((Global.AxisDo[Global.giSelectCard] & (ushort)(Math.Pow(2, i))) == 0)
                {
                    Global.AxisDo[Global.giSelectCard] = (ushort)(Global.AxisDo[Global.giSelectCard]+(ushort)(Math.Pow(2, i)));
                }

                switch (Global.hardwaresel)
                {
                    case 1:
                    case 2:
                    
                        ZendaVex.ZendaVex_code.dalreto_axis_output(Global.giSelectCard, (ushort)i, 1);
                        break;
                    case 3:
                        PCI_M314.CPCI_M314.CS_m314_set_dio_output(Global.giSelectCard, (ushort)i, 1);
                        break;

                }
            }
        }
        #endregion
        #endregion
    
    }
}
