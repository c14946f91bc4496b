/*
 * Polls a motion card on a timer and shows the status of its four axes, for the card whose number
 * is in Global.giSelectCard. The Load handler first lays out controls by Global.rc3264bit and
 * Global.hardwaresel. It then gathers the designer controls into per-axis arrays. timer1_Tick then
 * reads I/O bits, latch position, interrupt tallies, command, feedback, error, target, speed,
 * motion-done and axis-counter values through the ZendaVex, PCI_M314 and PCI_M114GL wrappers and
 * writes them into those arrays. Buttons change the selected card, zero one axis's hardware
 * counters, or zero its interrupt tallies in the Global arrays; the button's Tag picks the axis.
 */
namespace Motion_Nevagitor
{
    using Microsoft.VisualBasic.PowerPacks;
    using System;
    using System.Drawing;
    using System.Threading;
    using System.Windows.Forms;

    public partial class frmMainDisplay : Form
    {
        /// <summary>
        /// Four rows by sixteen columns: one row per axis and one column per bit of the 16-bit
        /// status word. It is built only in Load and read only on the hardwaresel 3 path of the
        /// tick.
        /// </summary>
        private OvalShape[,] OS314_Arr;
        /// <summary>
        /// These three arrays are created by initializers in Load, so they stay null until Load has
        /// run.
        /// </summary>
        private TextBox[] TB_Err_int_arr;
        private TextBox[] TB_int_count_arr;
        private TextBox[] TB_LTC_pos_arr;
        /// <summary>
        /// Shared scratch word for each axis pass. It first receives the I/O status bits that drive
        /// the lights, then is overwritten by the motion-done result shown in TB_MoSt. The next
        /// axis fetches its I/O status first, so the overwrite never reaches the lights.
        /// </summary>
        private ushort io_sts_t;
        /// <summary>
        /// Holds 0 or 1, following CB_LTC_pos. It is passed on every hardwaresel 3 tick as the last
        /// argument of CS_m314_get_ltc_position_manual_clr.
        /// </summary>
        private ushort m314_clr_ltc_pos;
        /// <summary>
        /// Scratch ref targets for the get calls in the tick. Each is overwritten just before its
        /// value is shown, so nothing in them carries meaning from one tick to the next.
        /// </summary>
        private int Cmd_t;
        private short Pos1_t;
        private double Pos_t;
        private double Pos2_t;
        private double Ltc_Pos_t;
        private double Speed_t;
        /// <summary>
        /// Filled only when hardwaresel is 2, for axes 0 to 2.
        /// </summary>
        private int Axiscount_t;
        /// <summary>
        /// Indexed [axis, light] and filled in Load from ovalShape{axis}_{light}. The tick gives
        /// each of the twelve light slots a fixed bit mask, so the slot order here must match that
        /// mask order.
        /// </summary>
        private OvalShape[,] ovalShapeArr = new OvalShape[4, 12];
        /// <summary>
        /// These arrays start with four null slots each. Load fills slot i with the control for
        /// axis i.
        /// </summary>
        private TextBox[] TB_cmd_pos_arr = new TextBox[4];
        private TextBox[] TB_FB_pos_arr = new TextBox[4];
        private TextBox[] TB_pos_err_arr = new TextBox[4];
        private TextBox[] TB_tar_pos_arr = new TextBox[4];
        private TextBox[] TB_Vel_arr = new TextBox[4];
        private TextBox[] TB_MoSt_arr = new TextBox[4];
        private TextBox[] TB_Axis_cnt_arr = new TextBox[4];
        private TextBox[] TB_event_int_arr = new TextBox[4];
        /// <summary>
        /// Load wires the designer controls below into the arrays above by the numbers in their
        /// field names. If a control is renamed or re-numbered, its assignment in Load must be
        /// moved to match.
        /// </summary>
        private OvalShape ovalShape0_0;
        private ShapeContainer shapeContainer1;
        private Label SelectCard_label;
        private System.Windows.Forms.Timer timer1;
        private Label label00;
        private OvalShape ovalShape0_6;
        private OvalShape ovalShape0_7;
        private OvalShape ovalShape0_8;
        private OvalShape ovalShape0_3;
        private OvalShape ovalShape0_4;
        private OvalShape ovalShape0_5;
        private OvalShape ovalShape0_2;
        private OvalShape ovalShape0_1;
        private Label label01;
        private Label label02;
        private Label label03;
        private Label label04;
        private Label label05;
        private Label label06;
        private Label label07;
        private Label label08;
        private OvalShape ovalShape0_11;
        private OvalShape ovalShape0_10;
        private OvalShape ovalShape0_9;
        private Label label11;
        private Label label10;
        private Label label09;
        private OvalShape ovalShape3_0;
        private OvalShape ovalShape3_1;
        private OvalShape ovalShape3_2;
        private OvalShape ovalShape3_5;
        private OvalShape ovalShape3_4;
        private OvalShape ovalShape3_3;
        private OvalShape ovalShape3_8;
        private OvalShape ovalShape3_7;
        private OvalShape ovalShape3_6;
        private OvalShape ovalShape3_9;
        private OvalShape ovalShape3_10;
        private OvalShape ovalShape3_11;
        private OvalShape ovalShape2_0;
        private OvalShape ovalShape2_1;
        private OvalShape ovalShape2_2;
        private OvalShape ovalShape2_5;
        private OvalShape ovalShape2_4;
        private OvalShape ovalShape2_3;
        private OvalShape ovalShape2_8;
        private OvalShape ovalShape2_7;
        private OvalShape ovalShape2_6;
        private OvalShape ovalShape2_9;
        private OvalShape ovalShape2_10;
        private OvalShape ovalShape2_11;
        private OvalShape ovalShape1_0;
        private OvalShape ovalShape1_1;
        private OvalShape ovalShape1_2;
        private OvalShape ovalShape1_5;
        private OvalShape ovalShape1_4;
        private OvalShape ovalShape1_3;
        private OvalShape ovalShape1_8;
        private OvalShape ovalShape1_7;
        private OvalShape ovalShape1_6;
        private OvalShape ovalShape1_9;
        private OvalShape ovalShape1_10;
        private OvalShape ovalShape1_11;
        private Button SelectCard_btn_dec;
        private Button SelectCard_btn_inc;
        private Label label_io_axis0;
        private Label label_io_axis1;
        private Label label_io_axis2;
        private Label label_io_axis3;
        private GroupBox groupBox1;
        private Label label27;
        private Label label26;
        private Label label24;
        private Label label23;
        private Label label22;
        private Label label21;
        private TextBox TB_MoSt3;
        private TextBox TB_Vel3;
        private TextBox TB_tar_pos3;
        private TextBox TB_pos_err3;
        private TextBox TB_FB_pos3;
        private TextBox TB_cmd_pos3;
        private TextBox TB_MoSt2;
        private TextBox TB_Vel2;
        private TextBox TB_tar_pos2;
        private TextBox TB_pos_err2;
        private TextBox TB_FB_pos2;
        private TextBox TB_cmd_pos2;
        private TextBox TB_MoSt1;
        private TextBox TB_Vel1;
        private TextBox TB_tar_pos1;
        private TextBox TB_pos_err1;
        private TextBox TB_FB_pos1;
        private TextBox TB_cmd_pos1;
        private TextBox TB_MoSt0;
        private TextBox TB_Vel0;
        private TextBox TB_tar_pos0;
        private TextBox TB_pos_err0;
        private TextBox TB_FB_pos0;
        private TextBox TB_cmd_pos0;
        private Label label17;
        private Label label20;
        private Label label18;
        private Label label19;
        private Button btn_Reset3;
        private Button btn_Reset2;
        private Button btn_Reset1;
        private Button btn_Reset0;
        private Button btn_clear_int3;
        private Label label25;
        private Button btn_clear_int2;
        private Label LBL_int_count;
        private Button btn_clear_int1;
        private Label LBL_err_int;
        private Button btn_clear_int0;
        private TextBox TB_int_count3;
        private TextBox TB_Err_int3;
        private TextBox TB_event_int3;
        private TextBox TB_int_count2;
        private TextBox TB_Err_int2;
        private TextBox TB_event_int2;
        private TextBox TB_int_count1;
        private TextBox TB_Err_int1;
        private TextBox TB_event_int1;
        private TextBox TB_int_count0;
        private TextBox TB_Err_int0;
        private TextBox TB_event_int0;
        private Label label30;
        private Label label31;
        private Label label32;
        private Label label33;
        internal GroupBox GB_INT;
        private LineShape lineShape1;
        private ToolTip toolTip1;
        private Panel panel_m114_IO;
        private ShapeContainer shapeContainer2;
        private Panel panel_m314_IO;
        private Label label_314_07;
        private ShapeContainer shapeContainer3;
        private Label label_314_10;
        private Label label_314_15;
        private Label label_314_05;
        private Label label_314_00;
        private Label label_314_01;
        private Label label_314_02;
        private Label label_314_03;
        private Label label_314_04;
        private Label label_314_08;
        private Label label_314_09;
        private Label label_314_11;
        private Label label_314_12;
        private Label label_314_14;
        private Label label_314_13;
        private Label label_314_06;
        /// <summary>
        /// Load places each OS314_A{axis}_{bit} into OS314_Arr[axis, bit] by name, so the order of
        /// these declarations does not matter.
        /// </summary>
        private OvalShape OS314_A0_7;
        private OvalShape OS314_A0_15;
        private OvalShape OS314_A0_14;
        private OvalShape OS314_A0_13;
        private OvalShape OS314_A1_13;
        private OvalShape OS314_A1_14;
        private OvalShape OS314_A1_15;
        private OvalShape OS314_A1_7;
        private OvalShape OS314_A2_13;
        private OvalShape OS314_A2_14;
        private OvalShape OS314_A2_15;
        private OvalShape OS314_A2_7;
        private OvalShape OS314_A3_13;
        private OvalShape OS314_A3_14;
        private OvalShape OS314_A3_15;
        private OvalShape OS314_A3_7;
        private OvalShape OS314_A3_12;
        private OvalShape OS314_A2_12;
        private OvalShape OS314_A1_12;
        private OvalShape OS314_A0_12;
        private OvalShape OS314_A3_10;
        private OvalShape OS314_A3_9;
        private OvalShape OS314_A3_8;
        private OvalShape OS314_A3_11;
        private OvalShape OS314_A2_10;
        private OvalShape OS314_A2_9;
        private OvalShape OS314_A2_8;
        private OvalShape OS314_A2_11;
        private OvalShape OS314_A1_10;
        private OvalShape OS314_A1_9;
        private OvalShape OS314_A1_8;
        private OvalShape OS314_A1_11;
        private OvalShape OS314_A0_11;
        private OvalShape OS314_A0_8;
        private OvalShape OS314_A0_9;
        private OvalShape OS314_A0_10;
        private OvalShape OS314_A0_0;
        private OvalShape OS314_A0_1;
        private OvalShape OS314_A0_2;
        private OvalShape OS314_A0_5;
        private OvalShape OS314_A0_4;
        private OvalShape OS314_A0_3;
        private OvalShape OS314_A0_6;
        private OvalShape OS314_A1_6;
        private OvalShape OS314_A1_3;
        private OvalShape OS314_A1_4;
        private OvalShape OS314_A1_5;
        private OvalShape OS314_A1_2;
        private OvalShape OS314_A1_1;
        private OvalShape OS314_A1_0;
        private OvalShape OS314_A2_6;
        private OvalShape OS314_A2_3;
        private OvalShape OS314_A2_4;
        private OvalShape OS314_A2_5;
        private OvalShape OS314_A2_2;
        private OvalShape OS314_A2_1;
        private OvalShape OS314_A2_0;
        private OvalShape OS314_A3_6;
        private OvalShape OS314_A3_3;
        private OvalShape OS314_A3_4;
        private OvalShape OS314_A3_5;
        private OvalShape OS314_A3_2;
        private OvalShape OS314_A3_1;
        private OvalShape OS314_A3_0;
        private TextBox TB_LTC_pos3;
        private TextBox TB_LTC_pos2;
        private TextBox TB_LTC_pos1;
        private TextBox TB_LTC_pos0;
        /// <summary>
        /// Its checked state feeds m314_clr_ltc_pos. Load hides it when hardwaresel is 1 or 2.
        /// </summary>
        private CheckBox CB_LTC_pos;
        private TextBox TB_Axis_cnt3;
        private TextBox TB_Axis_cnt2;
        private TextBox TB_Axis_cnt1;
        private TextBox TB_Axis_cnt0;
        private Label TB_Axis_txt;

        /// <summary>
        /// Only the designer controls are built here. The arrays the tick relies on stay unfilled
        /// until the Load handler runs.
        /// </summary>
        public frmMainDisplay()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Refreshes all four axes of the selected card on each tick. The Global tally arrays are
        /// flat with four slots per card, so axis i of card c uses index c*4+i; card 2, axis 1
        /// reads slot 9. This relies on Load having filled every control array.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            // Setting the label again on each tick lets a card change made anywhere show within
            // one tick.
            this.SelectCard_label.Text = "Card" + Global.giSelectCard;
            for (int i = 0; i < 4; i++)
            {
                // The status word is read once per axis whatever the hardwaresel value. Both light
                // branches below decode this same word.
                ZendaVex.ZendaVex_code.dalreto_get_io_status(Global.giSelectCard, (ushort) i, ref this.io_sts_t);
                // For hardwaresel 1 or 2, twelve lights are taken from selected bits, which are
                // not contiguous.
                if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                {
                    // Bits 0 to 4 go to lights 0 to 4; bits 8, 9, 11, 12 and 13 go to lights 5 to
                    // 9; bit 6 goes to light 10 and bit 14 to light 11. Bits 5, 7, 10 and 15 are
                    // not shown. For example, io_sts_t = 0x0103 sets bits 0, 1 and 8, so lights 0,
                    // 1 and 5 turn Red and the rest DarkRed.
                    int io_sts_light = this.io_sts_t & 1;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 0]);
                    io_sts_light = this.io_sts_t & 2;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 1]);
                    io_sts_light = this.io_sts_t & 4;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 2]);
                    io_sts_light = this.io_sts_t & 8;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 3]);
                    io_sts_light = this.io_sts_t & 0x10;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 4]);
                    io_sts_light = this.io_sts_t & 0x100;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 5]);
                    io_sts_light = this.io_sts_t & 0x200;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 6]);
                    io_sts_light = this.io_sts_t & 0x800;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 7]);
                    io_sts_light = this.io_sts_t & 0x1000;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 8]);
                    io_sts_light = this.io_sts_t & 0x2000;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 9]);
                    io_sts_light = this.io_sts_t & 0x40;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 10]);
                    io_sts_light = this.io_sts_t & 0x4000;
                    this.Set_io_color(io_sts_light, this.ovalShapeArr[i, 11]);
                }
                else if (Global.hardwaresel == 3)
                {
                    // For hardwaresel 3, bit n of the status word drives OS314_Arr[i, n] for all
                    // sixteen bits.
                    for (int n = 0; n < 0x10; n++)
                    {
                        // The mask is 2 to the power n, cast from double. n = 5 gives 32 and n =
                        // 15 gives 32768; both are exact in this range and fit in an int.
                        int num3 = (int) Math.Pow(2.0, (double) n);
                        int num4 = this.io_sts_t & num3;
                        this.Set_io_color(num4, this.OS314_Arr[i, n]);
                    }
                    // The latch position is read on every tick, passing the flag set by the
                    // checkbox. The value is shown as default double text.
                    PCI_M314.CPCI_M314.CS_m314_get_ltc_position_manual_clr(Global.giSelectCard, (ushort) i, ref this.Ltc_Pos_t, this.m314_clr_ltc_pos);
                    this.TB_LTC_pos_arr[i].Text = Convert.ToString(this.Ltc_Pos_t);
                }
                // The event factor comes from a different Global array for each hardwaresel. For
                // any other value the box keeps its old text.
                if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                {
                    // ToString("X") gives uppercase hex with no prefix; a factor of 26 shows as
                    // "1A".
                    this.TB_event_int_arr[i].Text = Global.giEvent_int_factor[(Global.giSelectCard * 4) + i].ToString("X");
                }
                else if (Global.hardwaresel == 3)
                {
                    this.TB_event_int_arr[i].Text = Global.m314_giEvent_int_factor[(Global.giSelectCard * 4) + i].ToString("X");
                }
                // This line runs for every hardwaresel. Under hardwaresel 3, Load has hidden these
                // boxes.
                this.TB_Err_int_arr[i].Text = Global.giError_int_factor[(Global.giSelectCard * 4) + i].ToString("X");
                this.TB_int_count_arr[i].Text = Convert.ToString(Global.giInt_count[(Global.giSelectCard * 4) + i]);
                // Command, feedback, error counter, target and speed are each read and then shown
                // at once. No result of these calls is checked, so each box shows whatever its ref
                // field holds after the call.
                ZendaVex.ZendaVex_code.dalreto_get_command(Global.giSelectCard, (ushort) i, ref this.Cmd_t);
                this.TB_cmd_pos_arr[i].Text = Convert.ToString(this.Cmd_t);
                ZendaVex.ZendaVex_code.dalreto_get_position(Global.giSelectCard, (ushort) i, ref this.Pos_t);
                this.TB_FB_pos_arr[i].Text = Convert.ToString(this.Pos_t);
                ZendaVex.ZendaVex_code.dalreto_get_error_counter(Global.giSelectCard, (ushort) i, ref this.Pos1_t);
                this.TB_pos_err_arr[i].Text = Convert.ToString(this.Pos1_t);
                ZendaVex.ZendaVex_code.dalreto_get_target_pos(Global.giSelectCard, (ushort) i, ref this.Pos2_t);
                this.TB_tar_pos_arr[i].Text = Convert.ToString(this.Pos2_t);
                ZendaVex.ZendaVex_code.dalreto_get_current_speed(Global.giSelectCard, (ushort) i, ref this.Speed_t);
                this.TB_Vel_arr[i].Text = Convert.ToString(this.Speed_t);
                // The motion-done value lands in io_sts_t: for 1 or 2 from the return value cast
                // to ushort, and for 3 through the ref argument.
                if ((Global.hardwaresel == 1) || (Global.hardwaresel == 2))
                {
                    this.io_sts_t = (ushort) ZendaVex.ZendaVex_code.dalreto_motion_done(Global.giSelectCard, (ushort) i);
                }
                else if (Global.hardwaresel == 3)
                {
                    PCI_M314.CPCI_M314.CS_m314_motion_done(Global.giSelectCard, (ushort) i, ref this.io_sts_t);
                }
                // Shown in decimal. If hardwaresel is none of 1, 2 or 3, this still shows the I/O
                // status word read for this axis.
                this.TB_MoSt_arr[i].Text = Convert.ToString(this.io_sts_t);
                // The axis counter is read only under hardwaresel 2 and only for axes 0 to 2. Axis
                // 3's box is never written here.
                if ((Global.hardwaresel == 2) && (i < 3))
                {
                    PCI_M114GL.CPCI_M114GL.CS_M114GL_get_axis_counter(Global.giSelectCard, (ushort) i, ref this.Axiscount_t);
                    this.TB_Axis_cnt_arr[i].Text = Convert.ToString(this.Axiscount_t);
                }
            }
        }

        /// <summary>
        /// The work runs in three steps: layout by bitness, wiring of the control arrays, then
        /// visibility by hardware. Later steps move controls with += and -=, so their shifts add to
        /// whatever the earlier steps set.
        /// </summary>
        private void frmMainDisplay_Load(object sender, EventArgs e)
        {
            // The M314 I/O panel is given the same position whatever the hardware. Its visibility
            // is decided further down.
            this.panel_m314_IO.Location = new Point(9, 0x55);
            // Tooltips are attached only when the UI culture is zh-TW; other cultures get none.
            // The ToolTip is kept only in a local variable.
            if (Thread.CurrentThread.CurrentUICulture.Name == "zh-TW")
            {
                ToolTip temp = new ToolTip();
                temp.SetToolTip(this.label00, "RDY");
                temp.SetToolTip(this.label01, "ALM");
                temp.SetToolTip(this.label02, "+EL");
                temp.SetToolTip(this.label03, "-EL");
                temp.SetToolTip(this.label04, "ORG");
                temp.SetToolTip(this.label05, "ERC");
                temp.SetToolTip(this.label06, "EZ");
                temp.SetToolTip(this.label07, "LTC");
                temp.SetToolTip(this.label08, "SD");
                temp.SetToolTip(this.label09, "INP");
                temp.SetToolTip(this.label10, "EMG");
                temp.SetToolTip(this.label11, "SVON");
            }
            // rc3264bit is compared as a string. Any value other than "32" or "64" leaves the
            // designer layout as it is.
            if (Global.rc3264bit == "32")
            {
                // This branch sets absolute positions for the reset buttons. btn_Reset0's top
                // becomes 0xc4 = 196, and the hardwaresel 2 block later raises it to 236.
                this.Size = new Size(0x26f, 0x203);
                this.label00.Location = new Point(8, 10);
                this.label01.Location = new Point(8, 0x29);
                this.label02.Location = new Point(8, 0x49);
                this.label03.Location = new Point(8, 0x67);
                this.label04.Location = new Point(8, 0x85);
                this.label05.Location = new Point(8, 0xa3);
                this.label06.Location = new Point(8, 0xc0);
                this.label07.Location = new Point(8, 0xde);
                this.label08.Location = new Point(8, 0xfc);
                this.label09.Location = new Point(8, 0x11a);
                this.label10.Location = new Point(8, 0x138);
                this.label11.Location = new Point(8, 0x157);
                this.btn_Reset0.Location = new Point(0x7d, 0xc4);
                this.btn_Reset1.Location = new Point(0xb5, 0xc4);
                this.btn_Reset2.Location = new Point(0xee, 0xc4);
                this.btn_Reset3.Location = new Point(0x128, 0xc4);
                this.btn_Reset0.Size = new Size(0x33, 0x2a);
                this.btn_Reset1.Size = new Size(0x33, 0x2a);
                this.btn_Reset2.Size = new Size(0x33, 0x2a);
                this.btn_Reset3.Size = new Size(0x33, 0x2a);
            }
            else if (Global.rc3264bit == "64")
            {
                // This branch uses relative shifts and does not place the reset buttons
                // absolutely. Their -20 cancels hardwaresel 3's +20, and with hardwaresel 2's +40
                // they end 20 below the designer position.
                this.Size = new Size(0x26f, 530);
                this.label00.Location = new Point(8, 10);
                this.label01.Location = new Point(8, 0x29);
                this.label02.Location = new Point(8, 0x49);
                this.label03.Location = new Point(8, 0x67);
                this.label04.Location = new Point(8, 0x85);
                this.label05.Location = new Point(8, 0xa3);
                this.label06.Location = new Point(8, 0xc0);
                this.label07.Location = new Point(8, 0xde);
                this.label08.Location = new Point(8, 0xfc);
                this.label09.Location = new Point(8, 0x11a);
                this.label10.Location = new Point(8, 0x138);
                this.label11.Location = new Point(8, 0x157);
                // The axis header labels move up 10 only in this branch.
                this.label_io_axis0.Top -= 10;
                this.label_io_axis1.Top -= 10;
                this.label_io_axis2.Top -= 10;
                this.label_io_axis3.Top -= 10;
                this.btn_Reset0.Size = new Size(0x34, 0x2a);
                this.btn_Reset1.Size = new Size(0x34, 0x2a);
                this.btn_Reset2.Size = new Size(0x34, 0x2a);
                this.btn_Reset3.Size = new Size(0x34, 0x2a);
                // The sixteen M314 row labels are repositioned only on the "64" path.
                this.label_314_00.Location = new Point(7, 12);
                this.label_314_01.Location = new Point(7, 0x26);
                this.label_314_02.Location = new Point(7, 0x3f);
                this.label_314_03.Location = new Point(8, 0x58);
                this.label_314_04.Location = new Point(8, 0x71);
                this.label_314_05.Location = new Point(8, 0x8a);
                this.label_314_06.Location = new Point(8, 0xa3);
                this.label_314_07.Location = new Point(8, 0xba);
                this.label_314_08.Location = new Point(8, 0xd1);
                this.label_314_09.Location = new Point(8, 0xea);
                this.label_314_10.Location = new Point(8, 0x103);
                this.label_314_11.Location = new Point(8, 0x119);
                this.label_314_12.Location = new Point(8, 0x131);
                this.label_314_13.Location = new Point(8, 0x14a);
                this.label_314_14.Location = new Point(8, 0x162);
                this.label_314_15.Location = new Point(8, 0x17a);
                this.btn_Reset0.Top -= 20;
                this.btn_Reset1.Top -= 20;
                this.btn_Reset2.Top -= 20;
                this.btn_Reset3.Top -= 20;
            }
            // The first index is the axis and the second the light slot. The tick's bit-to-slot
            // map depends on this order.
            this.ovalShapeArr[0, 0] = this.ovalShape0_0;
            this.ovalShapeArr[0, 1] = this.ovalShape0_1;
            this.ovalShapeArr[0, 2] = this.ovalShape0_2;
            this.ovalShapeArr[0, 3] = this.ovalShape0_3;
            this.ovalShapeArr[0, 4] = this.ovalShape0_4;
            this.ovalShapeArr[0, 5] = this.ovalShape0_5;
            this.ovalShapeArr[0, 6] = this.ovalShape0_6;
            this.ovalShapeArr[0, 7] = this.ovalShape0_7;
            this.ovalShapeArr[0, 8] = this.ovalShape0_8;
            this.ovalShapeArr[0, 9] = this.ovalShape0_9;
            this.ovalShapeArr[0, 10] = this.ovalShape0_10;
            this.ovalShapeArr[0, 11] = this.ovalShape0_11;
            this.ovalShapeArr[1, 0] = this.ovalShape1_0;
            this.ovalShapeArr[1, 1] = this.ovalShape1_1;
            this.ovalShapeArr[1, 2] = this.ovalShape1_2;
            this.ovalShapeArr[1, 3] = this.ovalShape1_3;
            this.ovalShapeArr[1, 4] = this.ovalShape1_4;
            this.ovalShapeArr[1, 5] = this.ovalShape1_5;
            this.ovalShapeArr[1, 6] = this.ovalShape1_6;
            this.ovalShapeArr[1, 7] = this.ovalShape1_7;
            this.ovalShapeArr[1, 8] = this.ovalShape1_8;
            this.ovalShapeArr[1, 9] = this.ovalShape1_9;
            this.ovalShapeArr[1, 10] = this.ovalShape1_10;
            this.ovalShapeArr[1, 11] = this.ovalShape1_11;
            this.ovalShapeArr[2, 0] = this.ovalShape2_0;
            this.ovalShapeArr[2, 1] = this.ovalShape2_1;
            this.ovalShapeArr[2, 2] = this.ovalShape2_2;
            this.ovalShapeArr[2, 3] = this.ovalShape2_3;
            this.ovalShapeArr[2, 4] = this.ovalShape2_4;
            this.ovalShapeArr[2, 5] = this.ovalShape2_5;
            this.ovalShapeArr[2, 6] = this.ovalShape2_6;
            this.ovalShapeArr[2, 7] = this.ovalShape2_7;
            this.ovalShapeArr[2, 8] = this.ovalShape2_8;
            this.ovalShapeArr[2, 9] = this.ovalShape2_9;
            this.ovalShapeArr[2, 10] = this.ovalShape2_10;
            this.ovalShapeArr[2, 11] = this.ovalShape2_11;
            this.ovalShapeArr[3, 0] = this.ovalShape3_0;
            this.ovalShapeArr[3, 1] = this.ovalShape3_1;
            this.ovalShapeArr[3, 2] = this.ovalShape3_2;
            this.ovalShapeArr[3, 3] = this.ovalShape3_3;
            this.ovalShapeArr[3, 4] = this.ovalShape3_4;
            this.ovalShapeArr[3, 5] = this.ovalShape3_5;
            this.ovalShapeArr[3, 6] = this.ovalShape3_6;
            this.ovalShapeArr[3, 7] = this.ovalShape3_7;
            this.ovalShapeArr[3, 8] = this.ovalShape3_8;
            this.ovalShapeArr[3, 9] = this.ovalShape3_9;
            this.ovalShapeArr[3, 10] = this.ovalShape3_10;
            this.ovalShapeArr[3, 11] = this.ovalShape3_11;
            // One row per axis, with column n holding the light for bit n.
            this.OS314_Arr = new OvalShape[,] { { 
                OS314_A0_0, OS314_A0_1, OS314_A0_2, OS314_A0_3, OS314_A0_4, OS314_A0_5, OS314_A0_6, OS314_A0_7, OS314_A0_8, OS314_A0_9, OS314_A0_10, OS314_A0_11, OS314_A0_12, OS314_A0_13, OS314_A0_14, OS314_A0_15
             }, { 
                OS314_A1_0, OS314_A1_1, OS314_A1_2, OS314_A1_3, OS314_A1_4, OS314_A1_5, OS314_A1_6, OS314_A1_7, OS314_A1_8, OS314_A1_9, OS314_A1_10, OS314_A1_11, OS314_A1_12, OS314_A1_13, OS314_A1_14, OS314_A1_15
             }, { 
                OS314_A2_0, OS314_A2_1, OS314_A2_2, OS314_A2_3, OS314_A2_4, OS314_A2_5, OS314_A2_6, OS314_A2_7, OS314_A2_8, OS314_A2_9, OS314_A2_10, OS314_A2_11, OS314_A2_12, OS314_A2_13, OS314_A2_14, OS314_A2_15
             }, { 
                OS314_A3_0, OS314_A3_1, OS314_A3_2, OS314_A3_3, OS314_A3_4, OS314_A3_5, OS314_A3_6, OS314_A3_7, OS314_A3_8, OS314_A3_9, OS314_A3_10, OS314_A3_11, OS314_A3_12, OS314_A3_13, OS314_A3_14, OS314_A3_15
             } };
            // Slot i of each text-box array is axis i, matching the loop index in the tick.
            this.TB_cmd_pos_arr[0] = this.TB_cmd_pos0;
            this.TB_cmd_pos_arr[1] = this.TB_cmd_pos1;
            this.TB_cmd_pos_arr[2] = this.TB_cmd_pos2;
            this.TB_cmd_pos_arr[3] = this.TB_cmd_pos3;
            this.TB_FB_pos_arr[0] = this.TB_FB_pos0;
            this.TB_FB_pos_arr[1] = this.TB_FB_pos1;
            this.TB_FB_pos_arr[2] = this.TB_FB_pos2;
            this.TB_FB_pos_arr[3] = this.TB_FB_pos3;
            this.TB_pos_err_arr[0] = this.TB_pos_err0;
            this.TB_pos_err_arr[1] = this.TB_pos_err1;
            this.TB_pos_err_arr[2] = this.TB_pos_err2;
            this.TB_pos_err_arr[3] = this.TB_pos_err3;
            this.TB_tar_pos_arr[0] = this.TB_tar_pos0;
            this.TB_tar_pos_arr[1] = this.TB_tar_pos1;
            this.TB_tar_pos_arr[2] = this.TB_tar_pos2;
            this.TB_tar_pos_arr[3] = this.TB_tar_pos3;
            this.TB_Vel_arr[0] = this.TB_Vel0;
            this.TB_Vel_arr[1] = this.TB_Vel1;
            this.TB_Vel_arr[2] = this.TB_Vel2;
            this.TB_Vel_arr[3] = this.TB_Vel3;
            this.TB_MoSt_arr[0] = this.TB_MoSt0;
            this.TB_MoSt_arr[1] = this.TB_MoSt1;
            this.TB_MoSt_arr[2] = this.TB_MoSt2;
            this.TB_MoSt_arr[3] = this.TB_MoSt3;
            this.TB_Axis_cnt_arr[0] = this.TB_Axis_cnt0;
            this.TB_Axis_cnt_arr[1] = this.TB_Axis_cnt1;
            this.TB_Axis_cnt_arr[2] = this.TB_Axis_cnt2;
            this.TB_Axis_cnt_arr[3] = this.TB_Axis_cnt3;
            this.TB_event_int_arr[0] = this.TB_event_int0;
            this.TB_event_int_arr[1] = this.TB_event_int1;
            this.TB_event_int_arr[2] = this.TB_event_int2;
            this.TB_event_int_arr[3] = this.TB_event_int3;
            // These three arrays come into being here, which is why they are null before Load.
            this.TB_Err_int_arr = new TextBox[] { this.TB_Err_int0, this.TB_Err_int1, this.TB_Err_int2, this.TB_Err_int3 };
            this.TB_int_count_arr = new TextBox[] { this.TB_int_count0, this.TB_int_count1, this.TB_int_count2, this.TB_int_count3 };
            this.TB_LTC_pos_arr = new TextBox[] { this.TB_LTC_pos0, this.TB_LTC_pos1, this.TB_LTC_pos2, this.TB_LTC_pos3 };
            // hardwaresel 1 uses the M114 panel and hides the latch controls and the axis
            // counters. The reset buttons are not moved.
            if (Global.hardwaresel == 1)
            {
                this.panel_m114_IO.Visible = true;
                this.panel_m314_IO.Visible = false;
                this.CB_LTC_pos.Visible = false;
                for (int i = 0; i < 4; i++)
                {
                    this.TB_LTC_pos_arr[i].Visible = false;
                    this.TB_Axis_cnt_arr[i].Visible = false;
                }
                this.TB_Axis_txt.Visible = false;
            }
            // This is a separate if and not an else-if, but hardwaresel cannot be both 1 and 2, so
            // at most one of these blocks runs. This block shows the axis-counter boxes and moves
            // the reset buttons down 40 to make room.
            if (Global.hardwaresel == 2)
            {
                this.panel_m114_IO.Visible = true;
                this.panel_m314_IO.Visible = false;
                this.CB_LTC_pos.Visible = false;
                for (int j = 0; j < 4; j++)
                {
                    this.TB_LTC_pos_arr[j].Visible = false;
                    this.TB_Axis_cnt_arr[j].Visible = true;
                }
                this.TB_Axis_txt.Visible = true;
                this.btn_Reset0.Top += 40;
                this.btn_Reset1.Top += 40;
                this.btn_Reset2.Top += 40;
                this.btn_Reset3.Top += 40;
            }
            else if (Global.hardwaresel == 3)
            {
                this.panel_m114_IO.Visible = false;
                this.panel_m314_IO.Visible = true;
                this.LBL_err_int.Visible = false;
                this.LBL_int_count.Top -= 0x1c;
                for (int k = 0; k < 4; k++)
                {
                    this.TB_Err_int_arr[k].Visible = false;
                    this.TB_Axis_cnt_arr[k].Visible = false;
                    this.TB_int_count_arr[k].Top -= 0x1c;
                }
                this.TB_Axis_txt.Visible = false;
                this.btn_Reset0.Top += 20;
                this.btn_Reset1.Top += 20;
                this.btn_Reset2.Top += 20;
                this.btn_Reset3.Top += 20;
            }
            // The card label is set here so it is right before the first tick.
            this.showform();
        }

        /// <summary>
        /// Load and both card buttons call this to show the selected card number.
        /// </summary>
        private void showform()
        {
            this.SelectCard_label.Text = "Card" + Global.giSelectCard;
        }

        /// <summary>
        /// The label is refreshed at once after the Global call, without waiting for a tick. The
        /// next tick then reads whatever card Global.giSelectCard names.
        /// </summary>
        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_inc();
            this.showform();
        }

        /// <summary>
        /// Mirrors the increment handler: the Global call, then an immediate label refresh.
        /// </summary>
        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            this.showform();
        }

        /// <summary>
        /// The sender's Tag gives the axis number. Convert.ToUInt16 turns a null Tag into 0 and
        /// throws FormatException on a non-numeric string. Five hardware values for that axis are
        /// zeroed with the ZendaVex calls, whatever the hardwaresel value, and the boxes show them
        /// on the next tick.
        /// </summary>
        private void btn_Reset_Click(object sender, EventArgs e)
        {
            ZendaVex.ZendaVex_code.dalreto_set_position(Global.giSelectCard, Convert.ToUInt16(((Button) sender).Tag), 0.0);
            ZendaVex.ZendaVex_code.dalreto_set_command(Global.giSelectCard, Convert.ToUInt16(((Button) sender).Tag), 0);
            ZendaVex.ZendaVex_code.dalreto_reset_error_counter(Global.giSelectCard, Convert.ToUInt16(((Button) sender).Tag));
            ZendaVex.ZendaVex_code.dalreto_reset_target_pos(Global.giSelectCard, Convert.ToUInt16(((Button) sender).Tag), 0.0);
            ZendaVex.ZendaVex_code.dalreto_set_axis_counter_value(Global.giSelectCard, Convert.ToUInt16(((Button) sender).Tag), 0);
        }

        /// <summary>
        /// Only the Global tallies are zeroed; no hardware call is made. The index is Tag + card*4,
        /// so Tag 2 on card 1 clears slot 6. Both event-factor arrays are cleared whatever the
        /// hardware, and the boxes update on the next tick.
        /// </summary>
        private void btn_clear_int_Click(object sender, EventArgs e)
        {
            Global.giInt_count[Convert.ToUInt16(((Button) sender).Tag) + (Global.giSelectCard * 4)] = 0;
            Global.giEvent_int_factor[Convert.ToUInt16(((Button) sender).Tag) + (Global.giSelectCard * 4)] = 0;
            Global.m314_giEvent_int_factor[Convert.ToUInt16(((Button) sender).Tag) + (Global.giSelectCard * 4)] = 0;
            Global.giError_int_factor[Convert.ToUInt16(((Button) sender).Tag) + (Global.giSelectCard * 4)] = 0;
        }

        /// <summary>
        /// The caller passes a masked value, not 0 or 1, so any nonzero value lights the shape. A
        /// mask result of 0x100 turns it Red, and 0 turns it DarkRed.
        /// </summary>
        private void Set_io_color(int io_sts_light, OvalShape ovalShape)
        {
            if (io_sts_light != 0)
            {
                ovalShape.BackColor = Color.Red;
            }
            else if (io_sts_light == 0)
            {
                ovalShape.BackColor = Color.DarkRed;
            }
        }

        /// <summary>
        /// The flag only takes effect at the next tick's latch read under hardwaresel 3.
        /// </summary>
        private void CB_LTC_pos_CheckedChanged(object sender, EventArgs e)
        {
            if (this.CB_LTC_pos.Checked)
            {
                this.m314_clr_ltc_pos = 1;
            }
            else
            {
                this.m314_clr_ltc_pos = 0;
            }
        }
    }
}
