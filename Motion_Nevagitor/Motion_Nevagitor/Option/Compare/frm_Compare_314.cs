/*
 * Lets the user set up a card's position-compare trigger and sends those settings to the card
 * through the PCI_M314 driver calls. The radio buttons, the mode list and the position text boxes
 * each write straight into per-card Global arrays indexed by giSelectCard. After load and after
 * every card change, showform copies those arrays back into the controls, and a flag stops the
 * text-box handler from writing while it does. The set button reads only those arrays: it disables
 * the trigger, loads the source and the chosen compare mode, then enables it again. A timer polls
 * the trigger count into a read-only box.
 */
namespace Motion_Nevagitor.Option.Compare
{
    using Motion_Nevagitor;
    using Motion_Nevagitor.Properties;
    using PCI_M314;
    using System;
    using System.ComponentModel;
    using System.Data;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    /// <summary>
    /// Settings screen for one card's position-compare trigger. Every choice is stored per card in
    /// the Global arrays indexed by giSelectCard, so switching cards swaps the whole screen.
    /// </summary>
    public class frm_Compare_314 : Form
    {
        private IContainer components;
        private GroupBox groupBoxAutoCMP;
        private TextBox TB_Interval;
        private TextBox TB_StartPos;
        private TextBox TB_End_pos;
        private PictureBox pictureBox1;
        private Label labelInterval;
        private Label labelStartPos;
        private Label labelTriggerNumber;
        private GroupBox groupBoxTriggerCMP;
        private RadioButton RB_Pulse_width1;
        private RadioButton RB_Pulse_width0;
        private Button SelectCard_btn_dec;
        private Button SelectCard_btn_inc;
        private Label SelectCard_label;
        private Button btn_OneShot;
        private Button BTN_set;
        private RadioButton RB_Pulse_width3;
        private RadioButton RB_Pulse_width2;
        private GroupBox groupBox1;
        private RadioButton RB_opt_sel3;
        private RadioButton RB_opt_sel2;
        private RadioButton RB_opt_sel1;
        private RadioButton RB_opt_sel0;
        private GroupBox groupBox2;
        private RadioButton RB_compare_src_3;
        private RadioButton RB_compare_src_2;
        private RadioButton RB_compare_src_1;
        private RadioButton RB_compare_src_0;
        private GroupBox groupBox4;
        private RadioButton RB_cmp_channel1;
        private RadioButton RB_cmp_channel0;
        private TextBox TB_cmp_count;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private Timer timer1;
        private CheckBox CB_GPIO;
        private ComboBox CB_sel_count;
        /// <summary>
        /// Set to 1 by showform while it fills the controls and 0 otherwise. TB_TextChanged writes
        /// to the Global arrays only when it is 0.
        /// </summary>
        private int OnShowForm;
        /// <summary>
        /// Position i holds the button whose Tag is i, so a stored value can be used directly as an
        /// index. These arrays stay null until Load runs.
        /// </summary>
        private RadioButton[] RB_compare_src_arr;
        private RadioButton[] RB_opt_sel_arr;
        private RadioButton[] RB_Pulse_width_arr;
        /// <summary>
        /// Receives the trigger count by reference from the driver call on each timer tick.
        /// </summary>
        private int cmp_count;

        public frm_Compare_314()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Uses only the values already stored in the Global arrays for the current card. The text
        /// boxes and radio buttons count only through what their handlers wrote earlier.
        /// </summary>
        private void BTN_set_Click(object sender, EventArgs e)
        {
            // The trigger is turned off while source and positions are rewritten. It is turned
            // back on only after the selected mode has been loaded.
            PCI_M314.CPCI_M314.CS_m314_set_trigger_enable(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], 0);
            // Source, output select and pulse width are sent before the positions, so every mode
            // below runs with the newest choices.
            PCI_M314.CPCI_M314.CS_m314_set_trigger_src(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], Global.m314_Compare_source[(int)Global.giSelectCard], Global.m314_Compare_outsel[(int)Global.giSelectCard], Global.m314_Compare_pulsewidth[(int)Global.giSelectCard]);
            // Point count for the table and high-speed modes. Integer division truncates. For
            // example, start 0, end 1000 and interval 300 give count 3, so the table holds 0, 300
            // and 600. If interval is zero or end is below start plus interval, the count is 0.
            int count = (Global.m314_Compare_interval[(int)Global.giSelectCard] == 0) ? 0 : Math.Max(0, (Global.m314_Compare_end[(int)Global.giSelectCard] - Global.m314_Compare_start[(int)Global.giSelectCard]) / ((int)Global.m314_Compare_interval[(int)Global.giSelectCard]));
            // With no mode selected (index -1), no compare branch runs and only the enable step
            // follows.
            if (this.CB_sel_count.SelectedIndex == 0)
            {
                // Mode 0 hands start, end and interval to the driver as they are and does not use
                // the computed count.
                PCI_M314.CPCI_M314.CS_m314_position_cmp(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], Global.m314_Compare_start[(int)Global.giSelectCard], Global.m314_Compare_end[(int)Global.giSelectCard], Global.m314_Compare_interval[(int)Global.giSelectCard]);
            }
            else if (this.CB_sel_count.SelectedIndex == 1)
            {
                // With a count of 0 no table is loaded.
                int[] Pos = new int[count];
                // For example, start 100, interval 50 and count 3 fill the table with 100, 150 and
                // 200.
                for (int i = 0; i < count; i++)
                {
                    Pos[i] = Global.m314_Compare_start[(int)Global.giSelectCard] + (Global.m314_Compare_interval[(int)Global.giSelectCard] * i);
                }
                if (count > 0)
                {
                    // The table goes in by reference to its first element, together with its
                    // length. The last argument is the channel times 786432, so channel 0 passes
                    // 0.
                    PCI_M314.CPCI_M314.CS_m314_position_cmp_table(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], ref Pos[0], count, Global.m314_Compare_channel[(int)Global.giSelectCard] * 786432);
                }
            }
            else if (this.CB_sel_count.SelectedIndex == 2)
            {
                // Same point count as table mode, passed as the count argument after the start
                // position and interval.
                PCI_M314.CPCI_M314.CS_m314_position_cmp_high_speed(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], Global.m314_Compare_start[(int)Global.giSelectCard], 0, Global.m314_Compare_interval[(int)Global.giSelectCard], (uint)count);
            }
            else if (this.CB_sel_count.SelectedIndex == 3)
            {
                // Level mode passes start, end and interval unchanged, plus a fixed final argument
                // of 1.
                PCI_M314.CPCI_M314.CS_m314_position_cmp_level(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], Global.m314_Compare_start[(int)Global.giSelectCard], Global.m314_Compare_end[(int)Global.giSelectCard], Global.m314_Compare_interval[(int)Global.giSelectCard], 1);
            }
            // Runs after every branch, including when no mode is selected or no table was loaded.
            PCI_M314.CPCI_M314.CS_m314_set_trigger_enable(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], 1);
        }

        private void btn_OneShot_Click(object sender, EventArgs e)
        {
            // The current source, output and pulse width are applied first, so a single pulse uses
            // them without pressing the set button.
            PCI_M314.CPCI_M314.CS_m314_set_trigger_src(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], Global.m314_Compare_source[(int)Global.giSelectCard], Global.m314_Compare_outsel[(int)Global.giSelectCard], Global.m314_Compare_pulsewidth[(int)Global.giSelectCard]);
            // Fires on the channel stored for this card and leaves the trigger enable state as it
            // is.
            PCI_M314.CPCI_M314.CS_m314_cmp_oneshut(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard]);
        }

        /// <summary>
        /// Unlike the other settings, this one goes to the card at once as well as being stored for
        /// the card as 1 or 0.
        /// </summary>
        private void CB_GPIO_CheckedChanged(object sender, EventArgs e)
        {
            if (this.CB_GPIO.Checked)
            {
                Global.m314_Compare_GPIO[(int)Global.giSelectCard] = 1;
                PCI_M314.CPCI_M314.CS_m314_cmp_gpio(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], 1);
            }
            else
            {
                Global.m314_Compare_GPIO[(int)Global.giSelectCard] = 0;
                PCI_M314.CPCI_M314.CS_m314_cmp_gpio(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], 0);
            }
        }

        private void CB_sel_count_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Stores -1 when nothing is selected. showform later uses this value as the index to
            // restore.
            Global.m314_Compare_sel_count[(int)Global.giSelectCard] = this.CB_sel_count.SelectedIndex;
        }

        protected override void Dispose(bool disposing)
        {
            // timer1 was created with this container, so disposing the container also disposes the
            // timer.
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void frm_Compare_314_Load(object sender, EventArgs e)
        {
            // The array order must match the Tag values 0 to 3. showform checks a button by using
            // the stored value as the index, so these arrays must exist before it runs.
            this.RB_compare_src_arr = new RadioButton[] { this.RB_compare_src_0, this.RB_compare_src_1, this.RB_compare_src_2, this.RB_compare_src_3 };
            this.RB_opt_sel_arr = new RadioButton[] { this.RB_opt_sel0, this.RB_opt_sel1, this.RB_opt_sel2, this.RB_opt_sel3 };
            this.RB_Pulse_width_arr = new RadioButton[] { this.RB_Pulse_width0, this.RB_Pulse_width1, this.RB_Pulse_width2, this.RB_Pulse_width3 };
            // Load runs once per form instance. Later card changes call showform directly.
            this.showform();
        }

        /// <summary>
        /// Builds the controls and takes their text and layout from the form's resources. The
        /// buttons checked by default get Checked set before their handlers are attached, so
        /// building the form writes nothing into the Global arrays. timer1 is enabled here and
        /// starts polling once the message loop runs.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frm_Compare_314));
            this.groupBoxAutoCMP = new System.Windows.Forms.GroupBox();
            this.CB_sel_count = new System.Windows.Forms.ComboBox();
            this.CB_GPIO = new System.Windows.Forms.CheckBox();
            this.TB_cmp_count = new System.Windows.Forms.TextBox();
            this.btn_OneShot = new System.Windows.Forms.Button();
            this.BTN_set = new System.Windows.Forms.Button();
            this.TB_Interval = new System.Windows.Forms.TextBox();
            this.TB_StartPos = new System.Windows.Forms.TextBox();
            this.TB_End_pos = new System.Windows.Forms.TextBox();
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            this.labelInterval = new System.Windows.Forms.Label();
            this.labelStartPos = new System.Windows.Forms.Label();
            this.labelTriggerNumber = new System.Windows.Forms.Label();
            this.groupBoxTriggerCMP = new System.Windows.Forms.GroupBox();
            this.RB_Pulse_width3 = new System.Windows.Forms.RadioButton();
            this.RB_Pulse_width2 = new System.Windows.Forms.RadioButton();
            this.RB_Pulse_width0 = new System.Windows.Forms.RadioButton();
            this.RB_Pulse_width1 = new System.Windows.Forms.RadioButton();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.RB_opt_sel3 = new System.Windows.Forms.RadioButton();
            this.RB_opt_sel2 = new System.Windows.Forms.RadioButton();
            this.RB_opt_sel1 = new System.Windows.Forms.RadioButton();
            this.RB_opt_sel0 = new System.Windows.Forms.RadioButton();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.RB_compare_src_3 = new System.Windows.Forms.RadioButton();
            this.RB_compare_src_2 = new System.Windows.Forms.RadioButton();
            this.RB_compare_src_1 = new System.Windows.Forms.RadioButton();
            this.RB_compare_src_0 = new System.Windows.Forms.RadioButton();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.RB_cmp_channel1 = new System.Windows.Forms.RadioButton();
            this.RB_cmp_channel0 = new System.Windows.Forms.RadioButton();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.groupBoxAutoCMP.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
            this.groupBoxTriggerCMP.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.SuspendLayout();
            // 
            // groupBoxAutoCMP
            // 
            this.groupBoxAutoCMP.Controls.Add(this.CB_sel_count);
            this.groupBoxAutoCMP.Controls.Add(this.CB_GPIO);
            this.groupBoxAutoCMP.Controls.Add(this.TB_cmp_count);
            this.groupBoxAutoCMP.Controls.Add(this.btn_OneShot);
            this.groupBoxAutoCMP.Controls.Add(this.BTN_set);
            this.groupBoxAutoCMP.Controls.Add(this.TB_Interval);
            this.groupBoxAutoCMP.Controls.Add(this.TB_StartPos);
            this.groupBoxAutoCMP.Controls.Add(this.TB_End_pos);
            this.groupBoxAutoCMP.Controls.Add(this.pictureBox1);
            this.groupBoxAutoCMP.Controls.Add(this.labelInterval);
            this.groupBoxAutoCMP.Controls.Add(this.labelStartPos);
            this.groupBoxAutoCMP.Controls.Add(this.labelTriggerNumber);
            resources.ApplyResources(this.groupBoxAutoCMP, "groupBoxAutoCMP");
            this.groupBoxAutoCMP.Name = "groupBoxAutoCMP";
            this.groupBoxAutoCMP.TabStop = false;
            // 
            // CB_sel_count
            // 
            this.CB_sel_count.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_sel_count.FormattingEnabled = true;
            this.CB_sel_count.Items.AddRange(new object[] { resources.GetString("CB_sel_count.Items"), resources.GetString("CB_sel_count.Items1"), resources.GetString("CB_sel_count.Items2"), resources.GetString("CB_sel_count.Items3") });
            resources.ApplyResources(this.CB_sel_count, "CB_sel_count");
            this.CB_sel_count.Name = "CB_sel_count";
            this.CB_sel_count.SelectedIndexChanged += new System.EventHandler(this.CB_sel_count_SelectedIndexChanged);
            // 
            // CB_GPIO
            // 
            resources.ApplyResources(this.CB_GPIO, "CB_GPIO");
            this.CB_GPIO.Name = "CB_GPIO";
            this.CB_GPIO.UseVisualStyleBackColor = true;
            this.CB_GPIO.CheckedChanged += new System.EventHandler(this.CB_GPIO_CheckedChanged);
            // 
            // TB_cmp_count
            // 
            resources.ApplyResources(this.TB_cmp_count, "TB_cmp_count");
            this.TB_cmp_count.Name = "TB_cmp_count";
            this.TB_cmp_count.ReadOnly = true;
            // 
            // btn_OneShot
            // 
            resources.ApplyResources(this.btn_OneShot, "btn_OneShot");
            this.btn_OneShot.Name = "btn_OneShot";
            this.btn_OneShot.UseVisualStyleBackColor = true;
            this.btn_OneShot.Click += new System.EventHandler(this.btn_OneShot_Click);
            // 
            // BTN_set
            // 
            resources.ApplyResources(this.BTN_set, "BTN_set");
            this.BTN_set.Name = "BTN_set";
            this.BTN_set.UseVisualStyleBackColor = true;
            this.BTN_set.Click += new System.EventHandler(this.BTN_set_Click);
            // 
            // TB_Interval
            // 
            resources.ApplyResources(this.TB_Interval, "TB_Interval");
            this.TB_Interval.Name = "TB_Interval";
            this.TB_Interval.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_StartPos
            // 
            resources.ApplyResources(this.TB_StartPos, "TB_StartPos");
            this.TB_StartPos.Name = "TB_StartPos";
            this.TB_StartPos.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_End_pos
            // 
            resources.ApplyResources(this.TB_End_pos, "TB_End_pos");
            this.TB_End_pos.Name = "TB_End_pos";
            this.TB_End_pos.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // pictureBox1
            // 
            resources.ApplyResources(this.pictureBox1, "pictureBox1");
            this.pictureBox1.InitialImage = null;
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.TabStop = false;
            // 
            // labelInterval
            // 
            resources.ApplyResources(this.labelInterval, "labelInterval");
            this.labelInterval.Name = "labelInterval";
            // 
            // labelStartPos
            // 
            resources.ApplyResources(this.labelStartPos, "labelStartPos");
            this.labelStartPos.Name = "labelStartPos";
            // 
            // labelTriggerNumber
            // 
            resources.ApplyResources(this.labelTriggerNumber, "labelTriggerNumber");
            this.labelTriggerNumber.Name = "labelTriggerNumber";
            // 
            // groupBoxTriggerCMP
            // 
            this.groupBoxTriggerCMP.Controls.Add(this.RB_Pulse_width3);
            this.groupBoxTriggerCMP.Controls.Add(this.RB_Pulse_width2);
            this.groupBoxTriggerCMP.Controls.Add(this.RB_Pulse_width0);
            this.groupBoxTriggerCMP.Controls.Add(this.RB_Pulse_width1);
            resources.ApplyResources(this.groupBoxTriggerCMP, "groupBoxTriggerCMP");
            this.groupBoxTriggerCMP.Name = "groupBoxTriggerCMP";
            this.groupBoxTriggerCMP.TabStop = false;
            // 
            // RB_Pulse_width3
            // 
            resources.ApplyResources(this.RB_Pulse_width3, "RB_Pulse_width3");
            this.RB_Pulse_width3.Name = "RB_Pulse_width3";
            this.RB_Pulse_width3.Tag = "3";
            this.RB_Pulse_width3.UseVisualStyleBackColor = true;
            this.RB_Pulse_width3.CheckedChanged += new System.EventHandler(this.RB_Pulse_width_CheckedChanged);
            // 
            // RB_Pulse_width2
            // 
            resources.ApplyResources(this.RB_Pulse_width2, "RB_Pulse_width2");
            this.RB_Pulse_width2.Name = "RB_Pulse_width2";
            this.RB_Pulse_width2.Tag = "2";
            this.RB_Pulse_width2.UseVisualStyleBackColor = true;
            this.RB_Pulse_width2.CheckedChanged += new System.EventHandler(this.RB_Pulse_width_CheckedChanged);
            // 
            // RB_Pulse_width0
            // 
            resources.ApplyResources(this.RB_Pulse_width0, "RB_Pulse_width0");
            this.RB_Pulse_width0.Checked = true;
            this.RB_Pulse_width0.Name = "RB_Pulse_width0";
            this.RB_Pulse_width0.TabStop = true;
            this.RB_Pulse_width0.Tag = "0";
            this.RB_Pulse_width0.UseVisualStyleBackColor = true;
            this.RB_Pulse_width0.CheckedChanged += new System.EventHandler(this.RB_Pulse_width_CheckedChanged);
            // 
            // RB_Pulse_width1
            // 
            resources.ApplyResources(this.RB_Pulse_width1, "RB_Pulse_width1");
            this.RB_Pulse_width1.Name = "RB_Pulse_width1";
            this.RB_Pulse_width1.Tag = "1";
            this.RB_Pulse_width1.UseVisualStyleBackColor = true;
            this.RB_Pulse_width1.CheckedChanged += new System.EventHandler(this.RB_Pulse_width_CheckedChanged);
            // 
            // SelectCard_btn_dec
            // 
            resources.ApplyResources(this.SelectCard_btn_dec, "SelectCard_btn_dec");
            this.SelectCard_btn_dec.Name = "SelectCard_btn_dec";
            this.SelectCard_btn_dec.UseVisualStyleBackColor = true;
            this.SelectCard_btn_dec.Click += new System.EventHandler(this.SelectCard_btn_dec_Click);
            // 
            // SelectCard_btn_inc
            // 
            resources.ApplyResources(this.SelectCard_btn_inc, "SelectCard_btn_inc");
            this.SelectCard_btn_inc.Name = "SelectCard_btn_inc";
            this.SelectCard_btn_inc.UseVisualStyleBackColor = true;
            this.SelectCard_btn_inc.Click += new System.EventHandler(this.SelectCard_btn_inc_Click);
            // 
            // SelectCard_label
            // 
            this.SelectCard_label.BackColor = System.Drawing.Color.LightCyan;
            resources.ApplyResources(this.SelectCard_label, "SelectCard_label");
            this.SelectCard_label.Name = "SelectCard_label";
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.RB_opt_sel3);
            this.groupBox1.Controls.Add(this.RB_opt_sel2);
            this.groupBox1.Controls.Add(this.RB_opt_sel1);
            this.groupBox1.Controls.Add(this.RB_opt_sel0);
            resources.ApplyResources(this.groupBox1, "groupBox1");
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.TabStop = false;
            // 
            // RB_opt_sel3
            // 
            resources.ApplyResources(this.RB_opt_sel3, "RB_opt_sel3");
            this.RB_opt_sel3.Name = "RB_opt_sel3";
            this.RB_opt_sel3.Tag = "3";
            this.RB_opt_sel3.UseVisualStyleBackColor = true;
            this.RB_opt_sel3.CheckedChanged += new System.EventHandler(this.RB_opt_sel_CheckedChanged);
            // 
            // RB_opt_sel2
            // 
            resources.ApplyResources(this.RB_opt_sel2, "RB_opt_sel2");
            this.RB_opt_sel2.Name = "RB_opt_sel2";
            this.RB_opt_sel2.Tag = "2";
            this.RB_opt_sel2.UseVisualStyleBackColor = true;
            this.RB_opt_sel2.CheckedChanged += new System.EventHandler(this.RB_opt_sel_CheckedChanged);
            // 
            // RB_opt_sel1
            // 
            resources.ApplyResources(this.RB_opt_sel1, "RB_opt_sel1");
            this.RB_opt_sel1.Name = "RB_opt_sel1";
            this.RB_opt_sel1.Tag = "1";
            this.RB_opt_sel1.UseVisualStyleBackColor = true;
            this.RB_opt_sel1.CheckedChanged += new System.EventHandler(this.RB_opt_sel_CheckedChanged);
            // 
            // RB_opt_sel0
            // 
            resources.ApplyResources(this.RB_opt_sel0, "RB_opt_sel0");
            this.RB_opt_sel0.Checked = true;
            this.RB_opt_sel0.Name = "RB_opt_sel0";
            this.RB_opt_sel0.TabStop = true;
            this.RB_opt_sel0.Tag = "0";
            this.RB_opt_sel0.UseVisualStyleBackColor = true;
            this.RB_opt_sel0.CheckedChanged += new System.EventHandler(this.RB_opt_sel_CheckedChanged);
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.RB_compare_src_3);
            this.groupBox2.Controls.Add(this.RB_compare_src_2);
            this.groupBox2.Controls.Add(this.RB_compare_src_1);
            this.groupBox2.Controls.Add(this.RB_compare_src_0);
            resources.ApplyResources(this.groupBox2, "groupBox2");
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.TabStop = false;
            // 
            // RB_compare_src_3
            // 
            resources.ApplyResources(this.RB_compare_src_3, "RB_compare_src_3");
            this.RB_compare_src_3.Name = "RB_compare_src_3";
            this.RB_compare_src_3.Tag = "3";
            this.RB_compare_src_3.UseVisualStyleBackColor = true;
            this.RB_compare_src_3.CheckedChanged += new System.EventHandler(this.RB_compare_src_CheckedChanged);
            // 
            // RB_compare_src_2
            // 
            resources.ApplyResources(this.RB_compare_src_2, "RB_compare_src_2");
            this.RB_compare_src_2.Name = "RB_compare_src_2";
            this.RB_compare_src_2.Tag = "2";
            this.RB_compare_src_2.UseVisualStyleBackColor = true;
            this.RB_compare_src_2.CheckedChanged += new System.EventHandler(this.RB_compare_src_CheckedChanged);
            // 
            // RB_compare_src_1
            // 
            resources.ApplyResources(this.RB_compare_src_1, "RB_compare_src_1");
            this.RB_compare_src_1.Name = "RB_compare_src_1";
            this.RB_compare_src_1.Tag = "1";
            this.RB_compare_src_1.UseVisualStyleBackColor = true;
            this.RB_compare_src_1.CheckedChanged += new System.EventHandler(this.RB_compare_src_CheckedChanged);
            // 
            // RB_compare_src_0
            // 
            resources.ApplyResources(this.RB_compare_src_0, "RB_compare_src_0");
            this.RB_compare_src_0.Checked = true;
            this.RB_compare_src_0.Name = "RB_compare_src_0";
            this.RB_compare_src_0.TabStop = true;
            this.RB_compare_src_0.Tag = "0";
            this.RB_compare_src_0.UseVisualStyleBackColor = true;
            this.RB_compare_src_0.CheckedChanged += new System.EventHandler(this.RB_compare_src_CheckedChanged);
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.RB_cmp_channel1);
            this.groupBox4.Controls.Add(this.RB_cmp_channel0);
            resources.ApplyResources(this.groupBox4, "groupBox4");
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.TabStop = false;
            // 
            // RB_cmp_channel1
            // 
            resources.ApplyResources(this.RB_cmp_channel1, "RB_cmp_channel1");
            this.RB_cmp_channel1.Name = "RB_cmp_channel1";
            this.RB_cmp_channel1.TabStop = true;
            this.RB_cmp_channel1.Tag = "1";
            this.RB_cmp_channel1.UseVisualStyleBackColor = true;
            this.RB_cmp_channel1.CheckedChanged += new System.EventHandler(this.RB_cmp_channel_CheckedChanged);
            // 
            // RB_cmp_channel0
            // 
            resources.ApplyResources(this.RB_cmp_channel0, "RB_cmp_channel0");
            this.RB_cmp_channel0.Checked = true;
            this.RB_cmp_channel0.Name = "RB_cmp_channel0";
            this.RB_cmp_channel0.TabStop = true;
            this.RB_cmp_channel0.Tag = "0";
            this.RB_cmp_channel0.UseVisualStyleBackColor = true;
            this.RB_cmp_channel0.CheckedChanged += new System.EventHandler(this.RB_cmp_channel_CheckedChanged);
            // 
            // lineShape1
            // 
            resources.ApplyResources(this.lineShape1, "lineShape1");
            this.lineShape1.Name = "lineShape1";
            // 
            // shapeContainer1
            // 
            resources.ApplyResources(this.shapeContainer1, "shapeContainer1");
            this.shapeContainer1.Name = "shapeContainer1";
            this.shapeContainer1.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] { this.lineShape1 });
            this.shapeContainer1.TabStop = false;
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // frm_Compare_314
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.groupBoxAutoCMP);
            this.Controls.Add(this.groupBox1);
            this.Controls.Add(this.groupBoxTriggerCMP);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.groupBox4);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.shapeContainer1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Name = "frm_Compare_314";
            this.ShowIcon = false;
            this.Load += new System.EventHandler(this.frm_Compare_314_Load);
            this.groupBoxAutoCMP.ResumeLayout(false);
            this.groupBoxAutoCMP.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
            this.groupBoxTriggerCMP.ResumeLayout(false);
            this.groupBoxTriggerCMP.PerformLayout();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            this.groupBox4.PerformLayout();
            this.ResumeLayout(false);
        }

        private void RB_cmp_channel_CheckedChanged(object sender, EventArgs e)
        {
            // Tag must hold a numeric string that fits in a ushort.
            Global.m314_Compare_channel[(int)Global.giSelectCard] = Convert.ToUInt16(((RadioButton)sender).Tag);
        }

        /// <summary>
        /// The Tag string "0" to "3" becomes the stored source. showform maps it back to the button
        /// at the same array position.
        /// </summary>
        private void RB_compare_src_CheckedChanged(object sender, EventArgs e)
        {
            Global.m314_Compare_source[(int)Global.giSelectCard] = Convert.ToUInt16(((RadioButton)sender).Tag);
        }

        private void RB_opt_sel_CheckedChanged(object sender, EventArgs e)
        {
            // Stores the output select that the set and one-shot buttons pass to the driver.
            Global.m314_Compare_outsel[(int)Global.giSelectCard] = Convert.ToUInt16(((RadioButton)sender).Tag);
        }

        private void RB_Pulse_width_CheckedChanged(object sender, EventArgs e)
        {
            // Stores the pulse-width choice that the set and one-shot buttons pass along with
            // source and output select.
            Global.m314_Compare_pulsewidth[(int)Global.giSelectCard] = Convert.ToUInt16(((RadioButton)sender).Tag);
        }

        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            // Global changes giSelectCard. The whole screen is then redrawn from the arrays of the
            // newly selected card.
            Global.dalreto_select_card_dec();
            this.showform();
        }

        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            // Same as the decrement button, for the next card.
            Global.dalreto_select_card_inc();
            this.showform();
        }

        private void showform()
        {
            // Filling the three text boxes below raises TB_TextChanged once per box. While the
            // later boxes still show the previous card's values, a write-back would copy those
            // values into this card's settings. The flag blocks that.
            this.OnShowForm = 1;
            // The number follows with no space, so card 2 shows as "Card2".
            this.SelectCard_label.Text = "Card" + Global.giSelectCard;
            // Any nonzero channel is shown as channel 1.
            if (Global.m314_Compare_channel[(int)Global.giSelectCard] == 0)
            {
                this.RB_cmp_channel0.Checked = true;
            }
            else
            {
                this.RB_cmp_channel1.Checked = true;
            }
            // A stored value outside 0 to 3 checks no button here.
            for (int i = 0; i < 4; i++)
            {
                if (Global.m314_Compare_source[(int)Global.giSelectCard] == i)
                {
                    this.RB_compare_src_arr[i].Checked = true;
                }
                if (Global.m314_Compare_outsel[(int)Global.giSelectCard] == i)
                {
                    this.RB_opt_sel_arr[i].Checked = true;
                }
                if (Global.m314_Compare_pulsewidth[(int)Global.giSelectCard] == i)
                {
                    this.RB_Pulse_width_arr[i].Checked = true;
                }
            }
            // The value must be between -1 and 3. Setting it raises SelectedIndexChanged, which
            // stores the same value back.
            this.CB_sel_count.SelectedIndex = Global.m314_Compare_sel_count[(int)Global.giSelectCard];
            // The three boxes are filled in the order start, end, interval, and each assignment
            // raises TB_TextChanged, which the flag suppresses.
            this.TB_StartPos.Text = Convert.ToString(Global.m314_Compare_start[(int)Global.giSelectCard]);
            this.TB_End_pos.Text = Convert.ToString(Global.m314_Compare_end[(int)Global.giSelectCard]);
            this.TB_Interval.Text = Convert.ToString(Global.m314_Compare_interval[(int)Global.giSelectCard]);
            // Cleared only after the last box is filled, so later typing is stored again.
            this.OnShowForm = 0;
        }

        private void TB_TextChanged(object sender, EventArgs e)
        {
            try
            {
                // All three boxes share this handler, so every edit parses all three again,
                // whichever box changed. For example, typing "12" into the start box stores 1 and
                // then 12. Typing only "-" fails to parse, and nothing is stored.
                if (this.OnShowForm == 0)
                {
                    // The boxes are parsed in order and any exception is swallowed. If the end box
                    // is empty or out of range, the new start is kept and end and interval keep
                    // their old values. Start and end must fit in a short; interval must fit in a
                    // ushort.
                    Global.m314_Compare_start[(int)Global.giSelectCard] = short.Parse(this.TB_StartPos.Text);
                    Global.m314_Compare_end[(int)Global.giSelectCard] = short.Parse(this.TB_End_pos.Text);
                    Global.m314_Compare_interval[(int)Global.giSelectCard] = ushort.Parse(this.TB_Interval.Text);
                }
            }
            catch
            {
            }
        }

        private void timer1_Tick(object sender, EventArgs e)
        {
            // Polls the count for the currently shown card and channel on every tick, so the
            // display follows card and channel changes.
            PCI_M314.CPCI_M314.CS_m314_get_trigger_cnt(Global.giSelectCard, Global.m314_Compare_channel[(int)Global.giSelectCard], ref this.cmp_count);
            // Shown as plain decimal text in the read-only box. The value is overwritten on every
            // tick.
            this.TB_cmp_count.Text = Convert.ToString(this.cmp_count);
        }
    }
}
