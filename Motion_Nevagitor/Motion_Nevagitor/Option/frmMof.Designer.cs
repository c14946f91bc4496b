namespace Motion_Nevagitor.Option
{
    partial class frmMof
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmMof));
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.panel3 = new System.Windows.Forms.Panel();
            this.RB_AUTO_0 = new System.Windows.Forms.RadioButton();
            this.RB_AUTO_1 = new System.Windows.Forms.RadioButton();
            this.LB_FB = new System.Windows.Forms.Label();
            this.LB_CMD = new System.Windows.Forms.Label();
            this.LB_CMD_txt = new System.Windows.Forms.Label();
            this.LB_FB_txt = new System.Windows.Forms.Label();
            this.panel_Rate = new System.Windows.Forms.Panel();
            this.label29 = new System.Windows.Forms.Label();
            this.label28 = new System.Windows.Forms.Label();
            this.label27 = new System.Windows.Forms.Label();
            this.RB_Rate_1 = new System.Windows.Forms.RadioButton();
            this.RB_Rate_0 = new System.Windows.Forms.RadioButton();
            this.RB_Rate_2 = new System.Windows.Forms.RadioButton();
            this.LB_Rate = new System.Windows.Forms.Label();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.ovalShape2 = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.panel_Axis = new System.Windows.Forms.Panel();
            this.RB_Axis_3 = new System.Windows.Forms.RadioButton();
            this.RB_Axis_2 = new System.Windows.Forms.RadioButton();
            this.RB_Axis_1 = new System.Windows.Forms.RadioButton();
            this.RB_Axis_0 = new System.Windows.Forms.RadioButton();
            this.LB_Axis = new System.Windows.Forms.Label();
            this.shapeContainer2 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.LS_Axis = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.OS_Axis = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.GB_Mode = new System.Windows.Forms.GroupBox();
            this.RB_MPG = new System.Windows.Forms.RadioButton();
            this.RB_STEP = new System.Windows.Forms.RadioButton();
            this.RB_JOG = new System.Windows.Forms.RadioButton();
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.label21 = new System.Windows.Forms.Label();
            this.BTN_MPG = new System.Windows.Forms.Button();
            this.TB_MPG_Axis_1 = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.TB_MPG_Axis_2 = new System.Windows.Forms.TextBox();
            this.TB_MPG_Tacc = new System.Windows.Forms.TextBox();
            this.TB_MPG_Axis_3 = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.TB_MPG_Tdec = new System.Windows.Forms.TextBox();
            this.TB_MPG_Axis_0 = new System.Windows.Forms.TextBox();
            this.label12 = new System.Windows.Forms.Label();
            this.label13 = new System.Windows.Forms.Label();
            this.label14 = new System.Windows.Forms.Label();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.groupBox5 = new System.Windows.Forms.GroupBox();
            this.label24 = new System.Windows.Forms.Label();
            this.TB_STEP_Dist_Axis_1 = new System.Windows.Forms.TextBox();
            this.TB_STEP_Dist_Axis_2 = new System.Windows.Forms.TextBox();
            this.TB_STEP_Dist_Axis_3 = new System.Windows.Forms.TextBox();
            this.TB_STEP_Dist_Axis_0 = new System.Windows.Forms.TextBox();
            this.label15 = new System.Windows.Forms.Label();
            this.BTN_STEP = new System.Windows.Forms.Button();
            this.TB_STEP_Axis_1 = new System.Windows.Forms.TextBox();
            this.label16 = new System.Windows.Forms.Label();
            this.TB_STEP_Axis_2 = new System.Windows.Forms.TextBox();
            this.TB_STEP_Tacc = new System.Windows.Forms.TextBox();
            this.TB_STEP_Axis_3 = new System.Windows.Forms.TextBox();
            this.label17 = new System.Windows.Forms.Label();
            this.label18 = new System.Windows.Forms.Label();
            this.TB_STEP_Tdec = new System.Windows.Forms.TextBox();
            this.TB_STEP_Axis_0 = new System.Windows.Forms.TextBox();
            this.label19 = new System.Windows.Forms.Label();
            this.label20 = new System.Windows.Forms.Label();
            this.label23 = new System.Windows.Forms.Label();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.label3 = new System.Windows.Forms.Label();
            this.BTN_JOG = new System.Windows.Forms.Button();
            this.TB_JOG_Axis_1 = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.TB_JOG_Axis_2 = new System.Windows.Forms.TextBox();
            this.TB_JOG_Tacc = new System.Windows.Forms.TextBox();
            this.TB_JOG_Axis_3 = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.TB_JOG_Tdec = new System.Windows.Forms.TextBox();
            this.TB_JOG_Axis_0 = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.label11 = new System.Windows.Forms.Label();
            this.label22 = new System.Windows.Forms.Label();
            this.groupBox6 = new System.Windows.Forms.GroupBox();
            this.RB_ipt_0 = new System.Windows.Forms.RadioButton();
            this.RB_ipt_1 = new System.Windows.Forms.RadioButton();
            this.RB_ipt_2 = new System.Windows.Forms.RadioButton();
            this.RB_ipt_3 = new System.Windows.Forms.RadioButton();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer4 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.groupBox1.SuspendLayout();
            this.panel3.SuspendLayout();
            this.panel_Rate.SuspendLayout();
            this.panel_Axis.SuspendLayout();
            this.GB_Mode.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.groupBox5.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox6.SuspendLayout();
            this.SuspendLayout();
            // 
            // groupBox1
            // 
            this.groupBox1.AccessibleDescription = null;
            this.groupBox1.AccessibleName = null;
            resources.ApplyResources(this.groupBox1, "groupBox1");
            this.groupBox1.BackgroundImage = null;
            this.groupBox1.Controls.Add(this.panel3);
            this.groupBox1.Controls.Add(this.LB_FB);
            this.groupBox1.Controls.Add(this.LB_CMD);
            this.groupBox1.Controls.Add(this.LB_CMD_txt);
            this.groupBox1.Controls.Add(this.LB_FB_txt);
            this.groupBox1.Controls.Add(this.panel_Rate);
            this.groupBox1.Controls.Add(this.panel_Axis);
            this.groupBox1.Controls.Add(this.GB_Mode);
            this.groupBox1.Font = null;
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.TabStop = false;
            // 
            // panel3
            // 
            this.panel3.AccessibleDescription = null;
            this.panel3.AccessibleName = null;
            resources.ApplyResources(this.panel3, "panel3");
            this.panel3.BackgroundImage = null;
            this.panel3.Controls.Add(this.RB_AUTO_0);
            this.panel3.Controls.Add(this.RB_AUTO_1);
            this.panel3.Font = null;
            this.panel3.Name = "panel3";
            // 
            // RB_AUTO_0
            // 
            this.RB_AUTO_0.AccessibleDescription = null;
            this.RB_AUTO_0.AccessibleName = null;
            resources.ApplyResources(this.RB_AUTO_0, "RB_AUTO_0");
            this.RB_AUTO_0.BackgroundImage = null;
            this.RB_AUTO_0.Font = null;
            this.RB_AUTO_0.Name = "RB_AUTO_0";
            this.RB_AUTO_0.TabStop = true;
            this.RB_AUTO_0.Tag = "0";
            this.RB_AUTO_0.UseVisualStyleBackColor = true;
            this.RB_AUTO_0.CheckedChanged += new System.EventHandler(this.RB_AUTO_CheckedChanged);
            // 
            // RB_AUTO_1
            // 
            this.RB_AUTO_1.AccessibleDescription = null;
            this.RB_AUTO_1.AccessibleName = null;
            resources.ApplyResources(this.RB_AUTO_1, "RB_AUTO_1");
            this.RB_AUTO_1.BackgroundImage = null;
            this.RB_AUTO_1.Font = null;
            this.RB_AUTO_1.Name = "RB_AUTO_1";
            this.RB_AUTO_1.TabStop = true;
            this.RB_AUTO_1.Tag = "1";
            this.RB_AUTO_1.UseVisualStyleBackColor = true;
            this.RB_AUTO_1.CheckedChanged += new System.EventHandler(this.RB_AUTO_CheckedChanged);
            // 
            // LB_FB
            // 
            this.LB_FB.AccessibleDescription = null;
            this.LB_FB.AccessibleName = null;
            resources.ApplyResources(this.LB_FB, "LB_FB");
            this.LB_FB.Font = null;
            this.LB_FB.Name = "LB_FB";
            // 
            // LB_CMD
            // 
            this.LB_CMD.AccessibleDescription = null;
            this.LB_CMD.AccessibleName = null;
            resources.ApplyResources(this.LB_CMD, "LB_CMD");
            this.LB_CMD.Font = null;
            this.LB_CMD.Name = "LB_CMD";
            // 
            // LB_CMD_txt
            // 
            this.LB_CMD_txt.AccessibleDescription = null;
            this.LB_CMD_txt.AccessibleName = null;
            resources.ApplyResources(this.LB_CMD_txt, "LB_CMD_txt");
            this.LB_CMD_txt.Font = null;
            this.LB_CMD_txt.Name = "LB_CMD_txt";
            // 
            // LB_FB_txt
            // 
            this.LB_FB_txt.AccessibleDescription = null;
            this.LB_FB_txt.AccessibleName = null;
            resources.ApplyResources(this.LB_FB_txt, "LB_FB_txt");
            this.LB_FB_txt.Font = null;
            this.LB_FB_txt.Name = "LB_FB_txt";
            // 
            // panel_Rate
            // 
            this.panel_Rate.AccessibleDescription = null;
            this.panel_Rate.AccessibleName = null;
            resources.ApplyResources(this.panel_Rate, "panel_Rate");
            this.panel_Rate.BackgroundImage = null;
            this.panel_Rate.Controls.Add(this.label29);
            this.panel_Rate.Controls.Add(this.label28);
            this.panel_Rate.Controls.Add(this.label27);
            this.panel_Rate.Controls.Add(this.RB_Rate_1);
            this.panel_Rate.Controls.Add(this.RB_Rate_0);
            this.panel_Rate.Controls.Add(this.RB_Rate_2);
            this.panel_Rate.Controls.Add(this.LB_Rate);
            this.panel_Rate.Controls.Add(this.shapeContainer1);
            this.panel_Rate.Font = null;
            this.panel_Rate.Name = "panel_Rate";
            // 
            // label29
            // 
            this.label29.AccessibleDescription = null;
            this.label29.AccessibleName = null;
            resources.ApplyResources(this.label29, "label29");
            this.label29.Font = null;
            this.label29.Name = "label29";
            // 
            // label28
            // 
            this.label28.AccessibleDescription = null;
            this.label28.AccessibleName = null;
            resources.ApplyResources(this.label28, "label28");
            this.label28.Font = null;
            this.label28.Name = "label28";
            // 
            // label27
            // 
            this.label27.AccessibleDescription = null;
            this.label27.AccessibleName = null;
            resources.ApplyResources(this.label27, "label27");
            this.label27.Font = null;
            this.label27.Name = "label27";
            // 
            // RB_Rate_1
            // 
            this.RB_Rate_1.AccessibleDescription = null;
            this.RB_Rate_1.AccessibleName = null;
            resources.ApplyResources(this.RB_Rate_1, "RB_Rate_1");
            this.RB_Rate_1.BackgroundImage = null;
            this.RB_Rate_1.Font = null;
            this.RB_Rate_1.Name = "RB_Rate_1";
            this.RB_Rate_1.TabStop = true;
            this.RB_Rate_1.Tag = "1";
            this.RB_Rate_1.UseVisualStyleBackColor = true;
            this.RB_Rate_1.CheckedChanged += new System.EventHandler(this.RB_Rate_CheckedChanged);
            // 
            // RB_Rate_0
            // 
            this.RB_Rate_0.AccessibleDescription = null;
            this.RB_Rate_0.AccessibleName = null;
            resources.ApplyResources(this.RB_Rate_0, "RB_Rate_0");
            this.RB_Rate_0.BackgroundImage = null;
            this.RB_Rate_0.Font = null;
            this.RB_Rate_0.Name = "RB_Rate_0";
            this.RB_Rate_0.TabStop = true;
            this.RB_Rate_0.Tag = "0";
            this.RB_Rate_0.UseVisualStyleBackColor = true;
            this.RB_Rate_0.CheckedChanged += new System.EventHandler(this.RB_Rate_CheckedChanged);
            // 
            // RB_Rate_2
            // 
            this.RB_Rate_2.AccessibleDescription = null;
            this.RB_Rate_2.AccessibleName = null;
            resources.ApplyResources(this.RB_Rate_2, "RB_Rate_2");
            this.RB_Rate_2.BackgroundImage = null;
            this.RB_Rate_2.Font = null;
            this.RB_Rate_2.Name = "RB_Rate_2";
            this.RB_Rate_2.TabStop = true;
            this.RB_Rate_2.Tag = "2";
            this.RB_Rate_2.UseVisualStyleBackColor = true;
            this.RB_Rate_2.CheckedChanged += new System.EventHandler(this.RB_Rate_CheckedChanged);
            // 
            // LB_Rate
            // 
            this.LB_Rate.AccessibleDescription = null;
            this.LB_Rate.AccessibleName = null;
            resources.ApplyResources(this.LB_Rate, "LB_Rate");
            this.LB_Rate.Font = null;
            this.LB_Rate.Name = "LB_Rate";
            // 
            // shapeContainer1
            // 
            this.shapeContainer1.AccessibleDescription = null;
            this.shapeContainer1.AccessibleName = null;
            resources.ApplyResources(this.shapeContainer1, "shapeContainer1");
            this.shapeContainer1.BackgroundImage = null;
            this.shapeContainer1.Font = null;
            this.shapeContainer1.Name = "shapeContainer1";
            this.shapeContainer1.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.ovalShape2});
            this.shapeContainer1.TabStop = false;
            // 
            // ovalShape2
            // 
            resources.ApplyResources(this.ovalShape2, "ovalShape2");
            this.ovalShape2.BackgroundImage = null;
            this.ovalShape2.Name = "ovalShape1";
            // 
            // panel_Axis
            // 
            this.panel_Axis.AccessibleDescription = null;
            this.panel_Axis.AccessibleName = null;
            resources.ApplyResources(this.panel_Axis, "panel_Axis");
            this.panel_Axis.BackgroundImage = null;
            this.panel_Axis.Controls.Add(this.RB_Axis_3);
            this.panel_Axis.Controls.Add(this.RB_Axis_2);
            this.panel_Axis.Controls.Add(this.RB_Axis_1);
            this.panel_Axis.Controls.Add(this.RB_Axis_0);
            this.panel_Axis.Controls.Add(this.LB_Axis);
            this.panel_Axis.Controls.Add(this.shapeContainer2);
            this.panel_Axis.Font = null;
            this.panel_Axis.Name = "panel_Axis";
            // 
            // RB_Axis_3
            // 
            this.RB_Axis_3.AccessibleDescription = null;
            this.RB_Axis_3.AccessibleName = null;
            resources.ApplyResources(this.RB_Axis_3, "RB_Axis_3");
            this.RB_Axis_3.BackgroundImage = null;
            this.RB_Axis_3.Font = null;
            this.RB_Axis_3.Name = "RB_Axis_3";
            this.RB_Axis_3.TabStop = true;
            this.RB_Axis_3.Tag = "3";
            this.RB_Axis_3.UseVisualStyleBackColor = true;
            this.RB_Axis_3.CheckedChanged += new System.EventHandler(this.RB_Axis_CheckedChanged);
            // 
            // RB_Axis_2
            // 
            this.RB_Axis_2.AccessibleDescription = null;
            this.RB_Axis_2.AccessibleName = null;
            resources.ApplyResources(this.RB_Axis_2, "RB_Axis_2");
            this.RB_Axis_2.BackgroundImage = null;
            this.RB_Axis_2.Font = null;
            this.RB_Axis_2.Name = "RB_Axis_2";
            this.RB_Axis_2.TabStop = true;
            this.RB_Axis_2.Tag = "2";
            this.RB_Axis_2.UseVisualStyleBackColor = true;
            this.RB_Axis_2.CheckedChanged += new System.EventHandler(this.RB_Axis_CheckedChanged);
            // 
            // RB_Axis_1
            // 
            this.RB_Axis_1.AccessibleDescription = null;
            this.RB_Axis_1.AccessibleName = null;
            resources.ApplyResources(this.RB_Axis_1, "RB_Axis_1");
            this.RB_Axis_1.BackgroundImage = null;
            this.RB_Axis_1.Font = null;
            this.RB_Axis_1.Name = "RB_Axis_1";
            this.RB_Axis_1.TabStop = true;
            this.RB_Axis_1.Tag = "1";
            this.RB_Axis_1.UseVisualStyleBackColor = true;
            this.RB_Axis_1.CheckedChanged += new System.EventHandler(this.RB_Axis_CheckedChanged);
            // 
            // RB_Axis_0
            // 
            this.RB_Axis_0.AccessibleDescription = null;
            this.RB_Axis_0.AccessibleName = null;
            resources.ApplyResources(this.RB_Axis_0, "RB_Axis_0");
            this.RB_Axis_0.BackgroundImage = null;
            this.RB_Axis_0.Font = null;
            this.RB_Axis_0.Name = "RB_Axis_0";
            this.RB_Axis_0.TabStop = true;
            this.RB_Axis_0.Tag = "0";
            this.RB_Axis_0.UseVisualStyleBackColor = true;
            this.RB_Axis_0.CheckedChanged += new System.EventHandler(this.RB_Axis_CheckedChanged);
            // 
            // LB_Axis
            // 
            this.LB_Axis.AccessibleDescription = null;
            this.LB_Axis.AccessibleName = null;
            resources.ApplyResources(this.LB_Axis, "LB_Axis");
            this.LB_Axis.Font = null;
            this.LB_Axis.Name = "LB_Axis";
            // 
            // shapeContainer2
            // 
            this.shapeContainer2.AccessibleDescription = null;
            this.shapeContainer2.AccessibleName = null;
            resources.ApplyResources(this.shapeContainer2, "shapeContainer2");
            this.shapeContainer2.BackgroundImage = null;
            this.shapeContainer2.Font = null;
            this.shapeContainer2.Name = "shapeContainer2";
            this.shapeContainer2.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.LS_Axis,
            this.OS_Axis});
            this.shapeContainer2.TabStop = false;
            // 
            // LS_Axis
            // 
            resources.ApplyResources(this.LS_Axis, "LS_Axis");
            this.LS_Axis.Name = "LS_Axis";
            // 
            // OS_Axis
            // 
            resources.ApplyResources(this.OS_Axis, "OS_Axis");
            this.OS_Axis.BackgroundImage = null;
            this.OS_Axis.Name = "OS_Axis";
            // 
            // GB_Mode
            // 
            this.GB_Mode.AccessibleDescription = null;
            this.GB_Mode.AccessibleName = null;
            resources.ApplyResources(this.GB_Mode, "GB_Mode");
            this.GB_Mode.BackgroundImage = null;
            this.GB_Mode.Controls.Add(this.RB_MPG);
            this.GB_Mode.Controls.Add(this.RB_STEP);
            this.GB_Mode.Controls.Add(this.RB_JOG);
            this.GB_Mode.Font = null;
            this.GB_Mode.Name = "GB_Mode";
            this.GB_Mode.TabStop = false;
            // 
            // RB_MPG
            // 
            this.RB_MPG.AccessibleDescription = null;
            this.RB_MPG.AccessibleName = null;
            resources.ApplyResources(this.RB_MPG, "RB_MPG");
            this.RB_MPG.BackgroundImage = null;
            this.RB_MPG.Font = null;
            this.RB_MPG.Name = "RB_MPG";
            this.RB_MPG.TabStop = true;
            this.RB_MPG.Tag = "0";
            this.RB_MPG.UseVisualStyleBackColor = true;
            this.RB_MPG.CheckedChanged += new System.EventHandler(this.RB_MODE_CheckedChanged);
            // 
            // RB_STEP
            // 
            this.RB_STEP.AccessibleDescription = null;
            this.RB_STEP.AccessibleName = null;
            resources.ApplyResources(this.RB_STEP, "RB_STEP");
            this.RB_STEP.BackgroundImage = null;
            this.RB_STEP.Font = null;
            this.RB_STEP.Name = "RB_STEP";
            this.RB_STEP.TabStop = true;
            this.RB_STEP.Tag = "2";
            this.RB_STEP.UseVisualStyleBackColor = true;
            this.RB_STEP.CheckedChanged += new System.EventHandler(this.RB_MODE_CheckedChanged);
            // 
            // RB_JOG
            // 
            this.RB_JOG.AccessibleDescription = null;
            this.RB_JOG.AccessibleName = null;
            resources.ApplyResources(this.RB_JOG, "RB_JOG");
            this.RB_JOG.BackgroundImage = null;
            this.RB_JOG.Font = null;
            this.RB_JOG.Name = "RB_JOG";
            this.RB_JOG.TabStop = true;
            this.RB_JOG.Tag = "1";
            this.RB_JOG.UseVisualStyleBackColor = true;
            this.RB_JOG.CheckedChanged += new System.EventHandler(this.RB_MODE_CheckedChanged);
            // 
            // SelectCard_btn_inc
            // 
            this.SelectCard_btn_inc.AccessibleDescription = null;
            this.SelectCard_btn_inc.AccessibleName = null;
            resources.ApplyResources(this.SelectCard_btn_inc, "SelectCard_btn_inc");
            this.SelectCard_btn_inc.BackgroundImage = null;
            this.SelectCard_btn_inc.Font = null;
            this.SelectCard_btn_inc.Name = "SelectCard_btn_inc";
            this.SelectCard_btn_inc.UseVisualStyleBackColor = true;
            this.SelectCard_btn_inc.Click += new System.EventHandler(this.SelectCard_btn_inc_Click);
            // 
            // SelectCard_btn_dec
            // 
            this.SelectCard_btn_dec.AccessibleDescription = null;
            this.SelectCard_btn_dec.AccessibleName = null;
            resources.ApplyResources(this.SelectCard_btn_dec, "SelectCard_btn_dec");
            this.SelectCard_btn_dec.BackgroundImage = null;
            this.SelectCard_btn_dec.Font = null;
            this.SelectCard_btn_dec.Name = "SelectCard_btn_dec";
            this.SelectCard_btn_dec.UseVisualStyleBackColor = true;
            this.SelectCard_btn_dec.Click += new System.EventHandler(this.SelectCard_btn_dec_Click);
            // 
            // SelectCard_label
            // 
            this.SelectCard_label.AccessibleDescription = null;
            this.SelectCard_label.AccessibleName = null;
            resources.ApplyResources(this.SelectCard_label, "SelectCard_label");
            this.SelectCard_label.BackColor = System.Drawing.Color.LightCyan;
            this.SelectCard_label.Font = null;
            this.SelectCard_label.Name = "SelectCard_label";
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // groupBox3
            // 
            this.groupBox3.AccessibleDescription = null;
            this.groupBox3.AccessibleName = null;
            resources.ApplyResources(this.groupBox3, "groupBox3");
            this.groupBox3.BackgroundImage = null;
            this.groupBox3.Controls.Add(this.label21);
            this.groupBox3.Controls.Add(this.BTN_MPG);
            this.groupBox3.Controls.Add(this.TB_MPG_Axis_1);
            this.groupBox3.Controls.Add(this.label8);
            this.groupBox3.Controls.Add(this.TB_MPG_Axis_2);
            this.groupBox3.Controls.Add(this.TB_MPG_Tacc);
            this.groupBox3.Controls.Add(this.TB_MPG_Axis_3);
            this.groupBox3.Controls.Add(this.label9);
            this.groupBox3.Controls.Add(this.label10);
            this.groupBox3.Controls.Add(this.TB_MPG_Tdec);
            this.groupBox3.Controls.Add(this.TB_MPG_Axis_0);
            this.groupBox3.Controls.Add(this.label12);
            this.groupBox3.Controls.Add(this.label13);
            this.groupBox3.Controls.Add(this.label14);
            this.groupBox3.Font = null;
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.TabStop = false;
            // 
            // label21
            // 
            this.label21.AccessibleDescription = null;
            this.label21.AccessibleName = null;
            resources.ApplyResources(this.label21, "label21");
            this.label21.Font = null;
            this.label21.Name = "label21";
            // 
            // BTN_MPG
            // 
            this.BTN_MPG.AccessibleDescription = null;
            this.BTN_MPG.AccessibleName = null;
            resources.ApplyResources(this.BTN_MPG, "BTN_MPG");
            this.BTN_MPG.BackgroundImage = null;
            this.BTN_MPG.Font = null;
            this.BTN_MPG.Name = "BTN_MPG";
            this.BTN_MPG.UseVisualStyleBackColor = true;
            this.BTN_MPG.Click += new System.EventHandler(this.BTN_MPG_Click);
            // 
            // TB_MPG_Axis_1
            // 
            this.TB_MPG_Axis_1.AccessibleDescription = null;
            this.TB_MPG_Axis_1.AccessibleName = null;
            resources.ApplyResources(this.TB_MPG_Axis_1, "TB_MPG_Axis_1");
            this.TB_MPG_Axis_1.BackgroundImage = null;
            this.TB_MPG_Axis_1.Font = null;
            this.TB_MPG_Axis_1.Name = "TB_MPG_Axis_1";
            this.TB_MPG_Axis_1.Tag = "4";
            this.TB_MPG_Axis_1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label8
            // 
            this.label8.AccessibleDescription = null;
            this.label8.AccessibleName = null;
            resources.ApplyResources(this.label8, "label8");
            this.label8.Font = null;
            this.label8.Name = "label8";
            // 
            // TB_MPG_Axis_2
            // 
            this.TB_MPG_Axis_2.AccessibleDescription = null;
            this.TB_MPG_Axis_2.AccessibleName = null;
            resources.ApplyResources(this.TB_MPG_Axis_2, "TB_MPG_Axis_2");
            this.TB_MPG_Axis_2.BackgroundImage = null;
            this.TB_MPG_Axis_2.Font = null;
            this.TB_MPG_Axis_2.Name = "TB_MPG_Axis_2";
            this.TB_MPG_Axis_2.Tag = "4";
            this.TB_MPG_Axis_2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_MPG_Tacc
            // 
            this.TB_MPG_Tacc.AccessibleDescription = null;
            this.TB_MPG_Tacc.AccessibleName = null;
            resources.ApplyResources(this.TB_MPG_Tacc, "TB_MPG_Tacc");
            this.TB_MPG_Tacc.BackgroundImage = null;
            this.TB_MPG_Tacc.Font = null;
            this.TB_MPG_Tacc.Name = "TB_MPG_Tacc";
            this.TB_MPG_Tacc.Tag = "4";
            this.TB_MPG_Tacc.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_MPG_Axis_3
            // 
            this.TB_MPG_Axis_3.AccessibleDescription = null;
            this.TB_MPG_Axis_3.AccessibleName = null;
            resources.ApplyResources(this.TB_MPG_Axis_3, "TB_MPG_Axis_3");
            this.TB_MPG_Axis_3.BackgroundImage = null;
            this.TB_MPG_Axis_3.Font = null;
            this.TB_MPG_Axis_3.Name = "TB_MPG_Axis_3";
            this.TB_MPG_Axis_3.Tag = "4";
            this.TB_MPG_Axis_3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label9
            // 
            this.label9.AccessibleDescription = null;
            this.label9.AccessibleName = null;
            resources.ApplyResources(this.label9, "label9");
            this.label9.Font = null;
            this.label9.Name = "label9";
            // 
            // label10
            // 
            this.label10.AccessibleDescription = null;
            this.label10.AccessibleName = null;
            resources.ApplyResources(this.label10, "label10");
            this.label10.Font = null;
            this.label10.Name = "label10";
            // 
            // TB_MPG_Tdec
            // 
            this.TB_MPG_Tdec.AccessibleDescription = null;
            this.TB_MPG_Tdec.AccessibleName = null;
            resources.ApplyResources(this.TB_MPG_Tdec, "TB_MPG_Tdec");
            this.TB_MPG_Tdec.BackgroundImage = null;
            this.TB_MPG_Tdec.Font = null;
            this.TB_MPG_Tdec.Name = "TB_MPG_Tdec";
            this.TB_MPG_Tdec.Tag = "4";
            this.TB_MPG_Tdec.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_MPG_Axis_0
            // 
            this.TB_MPG_Axis_0.AccessibleDescription = null;
            this.TB_MPG_Axis_0.AccessibleName = null;
            resources.ApplyResources(this.TB_MPG_Axis_0, "TB_MPG_Axis_0");
            this.TB_MPG_Axis_0.BackgroundImage = null;
            this.TB_MPG_Axis_0.Font = null;
            this.TB_MPG_Axis_0.Name = "TB_MPG_Axis_0";
            this.TB_MPG_Axis_0.Tag = "4";
            this.TB_MPG_Axis_0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label12
            // 
            this.label12.AccessibleDescription = null;
            this.label12.AccessibleName = null;
            resources.ApplyResources(this.label12, "label12");
            this.label12.Font = null;
            this.label12.Name = "label12";
            // 
            // label13
            // 
            this.label13.AccessibleDescription = null;
            this.label13.AccessibleName = null;
            resources.ApplyResources(this.label13, "label13");
            this.label13.Font = null;
            this.label13.Name = "label13";
            // 
            // label14
            // 
            this.label14.AccessibleDescription = null;
            this.label14.AccessibleName = null;
            resources.ApplyResources(this.label14, "label14");
            this.label14.Font = null;
            this.label14.Name = "label14";
            // 
            // groupBox4
            // 
            this.groupBox4.AccessibleDescription = null;
            this.groupBox4.AccessibleName = null;
            resources.ApplyResources(this.groupBox4, "groupBox4");
            this.groupBox4.BackgroundImage = null;
            this.groupBox4.Controls.Add(this.groupBox5);
            this.groupBox4.Controls.Add(this.groupBox2);
            this.groupBox4.Controls.Add(this.groupBox6);
            this.groupBox4.Controls.Add(this.groupBox3);
            this.groupBox4.Font = null;
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.TabStop = false;
            // 
            // groupBox5
            // 
            this.groupBox5.AccessibleDescription = null;
            this.groupBox5.AccessibleName = null;
            resources.ApplyResources(this.groupBox5, "groupBox5");
            this.groupBox5.BackgroundImage = null;
            this.groupBox5.Controls.Add(this.label24);
            this.groupBox5.Controls.Add(this.TB_STEP_Dist_Axis_1);
            this.groupBox5.Controls.Add(this.TB_STEP_Dist_Axis_2);
            this.groupBox5.Controls.Add(this.TB_STEP_Dist_Axis_3);
            this.groupBox5.Controls.Add(this.TB_STEP_Dist_Axis_0);
            this.groupBox5.Controls.Add(this.label15);
            this.groupBox5.Controls.Add(this.BTN_STEP);
            this.groupBox5.Controls.Add(this.TB_STEP_Axis_1);
            this.groupBox5.Controls.Add(this.label16);
            this.groupBox5.Controls.Add(this.TB_STEP_Axis_2);
            this.groupBox5.Controls.Add(this.TB_STEP_Tacc);
            this.groupBox5.Controls.Add(this.TB_STEP_Axis_3);
            this.groupBox5.Controls.Add(this.label17);
            this.groupBox5.Controls.Add(this.label18);
            this.groupBox5.Controls.Add(this.TB_STEP_Tdec);
            this.groupBox5.Controls.Add(this.TB_STEP_Axis_0);
            this.groupBox5.Controls.Add(this.label19);
            this.groupBox5.Controls.Add(this.label20);
            this.groupBox5.Controls.Add(this.label23);
            this.groupBox5.Font = null;
            this.groupBox5.Name = "groupBox5";
            this.groupBox5.TabStop = false;
            // 
            // label24
            // 
            this.label24.AccessibleDescription = null;
            this.label24.AccessibleName = null;
            resources.ApplyResources(this.label24, "label24");
            this.label24.Font = null;
            this.label24.Name = "label24";
            // 
            // TB_STEP_Dist_Axis_1
            // 
            this.TB_STEP_Dist_Axis_1.AccessibleDescription = null;
            this.TB_STEP_Dist_Axis_1.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Dist_Axis_1, "TB_STEP_Dist_Axis_1");
            this.TB_STEP_Dist_Axis_1.BackgroundImage = null;
            this.TB_STEP_Dist_Axis_1.Font = null;
            this.TB_STEP_Dist_Axis_1.Name = "TB_STEP_Dist_Axis_1";
            this.TB_STEP_Dist_Axis_1.Tag = "4";
            this.TB_STEP_Dist_Axis_1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_STEP_Dist_Axis_2
            // 
            this.TB_STEP_Dist_Axis_2.AccessibleDescription = null;
            this.TB_STEP_Dist_Axis_2.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Dist_Axis_2, "TB_STEP_Dist_Axis_2");
            this.TB_STEP_Dist_Axis_2.BackgroundImage = null;
            this.TB_STEP_Dist_Axis_2.Font = null;
            this.TB_STEP_Dist_Axis_2.Name = "TB_STEP_Dist_Axis_2";
            this.TB_STEP_Dist_Axis_2.Tag = "4";
            this.TB_STEP_Dist_Axis_2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_STEP_Dist_Axis_3
            // 
            this.TB_STEP_Dist_Axis_3.AccessibleDescription = null;
            this.TB_STEP_Dist_Axis_3.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Dist_Axis_3, "TB_STEP_Dist_Axis_3");
            this.TB_STEP_Dist_Axis_3.BackgroundImage = null;
            this.TB_STEP_Dist_Axis_3.Font = null;
            this.TB_STEP_Dist_Axis_3.Name = "TB_STEP_Dist_Axis_3";
            this.TB_STEP_Dist_Axis_3.Tag = "4";
            this.TB_STEP_Dist_Axis_3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_STEP_Dist_Axis_0
            // 
            this.TB_STEP_Dist_Axis_0.AccessibleDescription = null;
            this.TB_STEP_Dist_Axis_0.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Dist_Axis_0, "TB_STEP_Dist_Axis_0");
            this.TB_STEP_Dist_Axis_0.BackgroundImage = null;
            this.TB_STEP_Dist_Axis_0.Font = null;
            this.TB_STEP_Dist_Axis_0.Name = "TB_STEP_Dist_Axis_0";
            this.TB_STEP_Dist_Axis_0.Tag = "4";
            this.TB_STEP_Dist_Axis_0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label15
            // 
            this.label15.AccessibleDescription = null;
            this.label15.AccessibleName = null;
            resources.ApplyResources(this.label15, "label15");
            this.label15.Font = null;
            this.label15.Name = "label15";
            // 
            // BTN_STEP
            // 
            this.BTN_STEP.AccessibleDescription = null;
            this.BTN_STEP.AccessibleName = null;
            resources.ApplyResources(this.BTN_STEP, "BTN_STEP");
            this.BTN_STEP.BackgroundImage = null;
            this.BTN_STEP.Font = null;
            this.BTN_STEP.Name = "BTN_STEP";
            this.BTN_STEP.UseVisualStyleBackColor = true;
            this.BTN_STEP.Click += new System.EventHandler(this.BTN_STEP_Click);
            // 
            // TB_STEP_Axis_1
            // 
            this.TB_STEP_Axis_1.AccessibleDescription = null;
            this.TB_STEP_Axis_1.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Axis_1, "TB_STEP_Axis_1");
            this.TB_STEP_Axis_1.BackgroundImage = null;
            this.TB_STEP_Axis_1.Font = null;
            this.TB_STEP_Axis_1.Name = "TB_STEP_Axis_1";
            this.TB_STEP_Axis_1.Tag = "4";
            this.TB_STEP_Axis_1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label16
            // 
            this.label16.AccessibleDescription = null;
            this.label16.AccessibleName = null;
            resources.ApplyResources(this.label16, "label16");
            this.label16.Font = null;
            this.label16.Name = "label16";
            // 
            // TB_STEP_Axis_2
            // 
            this.TB_STEP_Axis_2.AccessibleDescription = null;
            this.TB_STEP_Axis_2.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Axis_2, "TB_STEP_Axis_2");
            this.TB_STEP_Axis_2.BackgroundImage = null;
            this.TB_STEP_Axis_2.Font = null;
            this.TB_STEP_Axis_2.Name = "TB_STEP_Axis_2";
            this.TB_STEP_Axis_2.Tag = "4";
            this.TB_STEP_Axis_2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_STEP_Tacc
            // 
            this.TB_STEP_Tacc.AccessibleDescription = null;
            this.TB_STEP_Tacc.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Tacc, "TB_STEP_Tacc");
            this.TB_STEP_Tacc.BackgroundImage = null;
            this.TB_STEP_Tacc.Font = null;
            this.TB_STEP_Tacc.Name = "TB_STEP_Tacc";
            this.TB_STEP_Tacc.Tag = "4";
            this.TB_STEP_Tacc.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_STEP_Axis_3
            // 
            this.TB_STEP_Axis_3.AccessibleDescription = null;
            this.TB_STEP_Axis_3.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Axis_3, "TB_STEP_Axis_3");
            this.TB_STEP_Axis_3.BackgroundImage = null;
            this.TB_STEP_Axis_3.Font = null;
            this.TB_STEP_Axis_3.Name = "TB_STEP_Axis_3";
            this.TB_STEP_Axis_3.Tag = "4";
            this.TB_STEP_Axis_3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label17
            // 
            this.label17.AccessibleDescription = null;
            this.label17.AccessibleName = null;
            resources.ApplyResources(this.label17, "label17");
            this.label17.Font = null;
            this.label17.Name = "label17";
            // 
            // label18
            // 
            this.label18.AccessibleDescription = null;
            this.label18.AccessibleName = null;
            resources.ApplyResources(this.label18, "label18");
            this.label18.Font = null;
            this.label18.Name = "label18";
            // 
            // TB_STEP_Tdec
            // 
            this.TB_STEP_Tdec.AccessibleDescription = null;
            this.TB_STEP_Tdec.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Tdec, "TB_STEP_Tdec");
            this.TB_STEP_Tdec.BackgroundImage = null;
            this.TB_STEP_Tdec.Font = null;
            this.TB_STEP_Tdec.Name = "TB_STEP_Tdec";
            this.TB_STEP_Tdec.Tag = "4";
            this.TB_STEP_Tdec.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_STEP_Axis_0
            // 
            this.TB_STEP_Axis_0.AccessibleDescription = null;
            this.TB_STEP_Axis_0.AccessibleName = null;
            resources.ApplyResources(this.TB_STEP_Axis_0, "TB_STEP_Axis_0");
            this.TB_STEP_Axis_0.BackgroundImage = null;
            this.TB_STEP_Axis_0.Font = null;
            this.TB_STEP_Axis_0.Name = "TB_STEP_Axis_0";
            this.TB_STEP_Axis_0.Tag = "4";
            this.TB_STEP_Axis_0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label19
            // 
            this.label19.AccessibleDescription = null;
            this.label19.AccessibleName = null;
            resources.ApplyResources(this.label19, "label19");
            this.label19.Font = null;
            this.label19.Name = "label19";
            // 
            // label20
            // 
            this.label20.AccessibleDescription = null;
            this.label20.AccessibleName = null;
            resources.ApplyResources(this.label20, "label20");
            this.label20.Font = null;
            this.label20.Name = "label20";
            // 
            // label23
            // 
            this.label23.AccessibleDescription = null;
            this.label23.AccessibleName = null;
            resources.ApplyResources(this.label23, "label23");
            this.label23.Font = null;
            this.label23.Name = "label23";
            // 
            // groupBox2
            // 
            this.groupBox2.AccessibleDescription = null;
            this.groupBox2.AccessibleName = null;
            resources.ApplyResources(this.groupBox2, "groupBox2");
            this.groupBox2.BackgroundImage = null;
            this.groupBox2.Controls.Add(this.label3);
            this.groupBox2.Controls.Add(this.BTN_JOG);
            this.groupBox2.Controls.Add(this.TB_JOG_Axis_1);
            this.groupBox2.Controls.Add(this.label4);
            this.groupBox2.Controls.Add(this.TB_JOG_Axis_2);
            this.groupBox2.Controls.Add(this.TB_JOG_Tacc);
            this.groupBox2.Controls.Add(this.TB_JOG_Axis_3);
            this.groupBox2.Controls.Add(this.label5);
            this.groupBox2.Controls.Add(this.label6);
            this.groupBox2.Controls.Add(this.TB_JOG_Tdec);
            this.groupBox2.Controls.Add(this.TB_JOG_Axis_0);
            this.groupBox2.Controls.Add(this.label7);
            this.groupBox2.Controls.Add(this.label11);
            this.groupBox2.Controls.Add(this.label22);
            this.groupBox2.Font = null;
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.TabStop = false;
            // 
            // label3
            // 
            this.label3.AccessibleDescription = null;
            this.label3.AccessibleName = null;
            resources.ApplyResources(this.label3, "label3");
            this.label3.Font = null;
            this.label3.Name = "label3";
            // 
            // BTN_JOG
            // 
            this.BTN_JOG.AccessibleDescription = null;
            this.BTN_JOG.AccessibleName = null;
            resources.ApplyResources(this.BTN_JOG, "BTN_JOG");
            this.BTN_JOG.BackgroundImage = null;
            this.BTN_JOG.Font = null;
            this.BTN_JOG.Name = "BTN_JOG";
            this.BTN_JOG.UseVisualStyleBackColor = true;
            this.BTN_JOG.Click += new System.EventHandler(this.BTN_JOG_Click);
            // 
            // TB_JOG_Axis_1
            // 
            this.TB_JOG_Axis_1.AccessibleDescription = null;
            this.TB_JOG_Axis_1.AccessibleName = null;
            resources.ApplyResources(this.TB_JOG_Axis_1, "TB_JOG_Axis_1");
            this.TB_JOG_Axis_1.BackgroundImage = null;
            this.TB_JOG_Axis_1.Font = null;
            this.TB_JOG_Axis_1.Name = "TB_JOG_Axis_1";
            this.TB_JOG_Axis_1.Tag = "4";
            this.TB_JOG_Axis_1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label4
            // 
            this.label4.AccessibleDescription = null;
            this.label4.AccessibleName = null;
            resources.ApplyResources(this.label4, "label4");
            this.label4.Font = null;
            this.label4.Name = "label4";
            // 
            // TB_JOG_Axis_2
            // 
            this.TB_JOG_Axis_2.AccessibleDescription = null;
            this.TB_JOG_Axis_2.AccessibleName = null;
            resources.ApplyResources(this.TB_JOG_Axis_2, "TB_JOG_Axis_2");
            this.TB_JOG_Axis_2.BackgroundImage = null;
            this.TB_JOG_Axis_2.Font = null;
            this.TB_JOG_Axis_2.Name = "TB_JOG_Axis_2";
            this.TB_JOG_Axis_2.Tag = "4";
            this.TB_JOG_Axis_2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_JOG_Tacc
            // 
            this.TB_JOG_Tacc.AccessibleDescription = null;
            this.TB_JOG_Tacc.AccessibleName = null;
            resources.ApplyResources(this.TB_JOG_Tacc, "TB_JOG_Tacc");
            this.TB_JOG_Tacc.BackgroundImage = null;
            this.TB_JOG_Tacc.Font = null;
            this.TB_JOG_Tacc.Name = "TB_JOG_Tacc";
            this.TB_JOG_Tacc.Tag = "4";
            this.TB_JOG_Tacc.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_JOG_Axis_3
            // 
            this.TB_JOG_Axis_3.AccessibleDescription = null;
            this.TB_JOG_Axis_3.AccessibleName = null;
            resources.ApplyResources(this.TB_JOG_Axis_3, "TB_JOG_Axis_3");
            this.TB_JOG_Axis_3.BackgroundImage = null;
            this.TB_JOG_Axis_3.Font = null;
            this.TB_JOG_Axis_3.Name = "TB_JOG_Axis_3";
            this.TB_JOG_Axis_3.Tag = "4";
            this.TB_JOG_Axis_3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label5
            // 
            this.label5.AccessibleDescription = null;
            this.label5.AccessibleName = null;
            resources.ApplyResources(this.label5, "label5");
            this.label5.Font = null;
            this.label5.Name = "label5";
            // 
            // label6
            // 
            this.label6.AccessibleDescription = null;
            this.label6.AccessibleName = null;
            resources.ApplyResources(this.label6, "label6");
            this.label6.Font = null;
            this.label6.Name = "label6";
            // 
            // TB_JOG_Tdec
            // 
            this.TB_JOG_Tdec.AccessibleDescription = null;
            this.TB_JOG_Tdec.AccessibleName = null;
            resources.ApplyResources(this.TB_JOG_Tdec, "TB_JOG_Tdec");
            this.TB_JOG_Tdec.BackgroundImage = null;
            this.TB_JOG_Tdec.Font = null;
            this.TB_JOG_Tdec.Name = "TB_JOG_Tdec";
            this.TB_JOG_Tdec.Tag = "4";
            this.TB_JOG_Tdec.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_JOG_Axis_0
            // 
            this.TB_JOG_Axis_0.AccessibleDescription = null;
            this.TB_JOG_Axis_0.AccessibleName = null;
            resources.ApplyResources(this.TB_JOG_Axis_0, "TB_JOG_Axis_0");
            this.TB_JOG_Axis_0.BackgroundImage = null;
            this.TB_JOG_Axis_0.Font = null;
            this.TB_JOG_Axis_0.Name = "TB_JOG_Axis_0";
            this.TB_JOG_Axis_0.Tag = "4";
            this.TB_JOG_Axis_0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label7
            // 
            this.label7.AccessibleDescription = null;
            this.label7.AccessibleName = null;
            resources.ApplyResources(this.label7, "label7");
            this.label7.Font = null;
            this.label7.Name = "label7";
            // 
            // label11
            // 
            this.label11.AccessibleDescription = null;
            this.label11.AccessibleName = null;
            resources.ApplyResources(this.label11, "label11");
            this.label11.Font = null;
            this.label11.Name = "label11";
            // 
            // label22
            // 
            this.label22.AccessibleDescription = null;
            this.label22.AccessibleName = null;
            resources.ApplyResources(this.label22, "label22");
            this.label22.Font = null;
            this.label22.Name = "label22";
            // 
            // groupBox6
            // 
            this.groupBox6.AccessibleDescription = null;
            this.groupBox6.AccessibleName = null;
            resources.ApplyResources(this.groupBox6, "groupBox6");
            this.groupBox6.BackgroundImage = null;
            this.groupBox6.Controls.Add(this.RB_ipt_0);
            this.groupBox6.Controls.Add(this.RB_ipt_1);
            this.groupBox6.Controls.Add(this.RB_ipt_2);
            this.groupBox6.Controls.Add(this.RB_ipt_3);
            this.groupBox6.Font = null;
            this.groupBox6.Name = "groupBox6";
            this.groupBox6.TabStop = false;
            // 
            // RB_ipt_0
            // 
            this.RB_ipt_0.AccessibleDescription = null;
            this.RB_ipt_0.AccessibleName = null;
            resources.ApplyResources(this.RB_ipt_0, "RB_ipt_0");
            this.RB_ipt_0.BackgroundImage = null;
            this.RB_ipt_0.Font = null;
            this.RB_ipt_0.Name = "RB_ipt_0";
            this.RB_ipt_0.TabStop = true;
            this.RB_ipt_0.Tag = "0";
            this.RB_ipt_0.UseVisualStyleBackColor = true;
            this.RB_ipt_0.CheckedChanged += new System.EventHandler(this.RB_ipt_CheckedChanged);
            // 
            // RB_ipt_1
            // 
            this.RB_ipt_1.AccessibleDescription = null;
            this.RB_ipt_1.AccessibleName = null;
            resources.ApplyResources(this.RB_ipt_1, "RB_ipt_1");
            this.RB_ipt_1.BackgroundImage = null;
            this.RB_ipt_1.Font = null;
            this.RB_ipt_1.Name = "RB_ipt_1";
            this.RB_ipt_1.TabStop = true;
            this.RB_ipt_1.Tag = "1";
            this.RB_ipt_1.UseVisualStyleBackColor = true;
            this.RB_ipt_1.CheckedChanged += new System.EventHandler(this.RB_ipt_CheckedChanged);
            // 
            // RB_ipt_2
            // 
            this.RB_ipt_2.AccessibleDescription = null;
            this.RB_ipt_2.AccessibleName = null;
            resources.ApplyResources(this.RB_ipt_2, "RB_ipt_2");
            this.RB_ipt_2.BackgroundImage = null;
            this.RB_ipt_2.Font = null;
            this.RB_ipt_2.Name = "RB_ipt_2";
            this.RB_ipt_2.TabStop = true;
            this.RB_ipt_2.Tag = "2";
            this.RB_ipt_2.UseVisualStyleBackColor = true;
            this.RB_ipt_2.CheckedChanged += new System.EventHandler(this.RB_ipt_CheckedChanged);
            // 
            // RB_ipt_3
            // 
            this.RB_ipt_3.AccessibleDescription = null;
            this.RB_ipt_3.AccessibleName = null;
            resources.ApplyResources(this.RB_ipt_3, "RB_ipt_3");
            this.RB_ipt_3.BackgroundImage = null;
            this.RB_ipt_3.Font = null;
            this.RB_ipt_3.Name = "RB_ipt_3";
            this.RB_ipt_3.TabStop = true;
            this.RB_ipt_3.Tag = "3";
            this.RB_ipt_3.UseVisualStyleBackColor = true;
            this.RB_ipt_3.CheckedChanged += new System.EventHandler(this.RB_ipt_CheckedChanged);
            // 
            // lineShape1
            // 
            resources.ApplyResources(this.lineShape1, "lineShape1");
            this.lineShape1.Name = "lineShape1";
            // 
            // shapeContainer4
            // 
            this.shapeContainer4.AccessibleDescription = null;
            this.shapeContainer4.AccessibleName = null;
            resources.ApplyResources(this.shapeContainer4, "shapeContainer4");
            this.shapeContainer4.BackgroundImage = null;
            this.shapeContainer4.Font = null;
            this.shapeContainer4.Name = "shapeContainer4";
            this.shapeContainer4.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.lineShape1});
            this.shapeContainer4.TabStop = false;
            // 
            // frmMof
            // 
            this.AccessibleDescription = null;
            this.AccessibleName = null;
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackgroundImage = null;
            this.Controls.Add(this.groupBox4);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.groupBox1);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.shapeContainer4);
            this.Font = null;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = null;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmMof";
            this.ShowIcon = false;
            this.Load += new System.EventHandler(this.frmMof_Load);
            this.Activated += new System.EventHandler(this.frmMof_Activated);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.panel3.ResumeLayout(false);
            this.panel3.PerformLayout();
            this.panel_Rate.ResumeLayout(false);
            this.panel_Rate.PerformLayout();
            this.panel_Axis.ResumeLayout(false);
            this.panel_Axis.PerformLayout();
            this.GB_Mode.ResumeLayout(false);
            this.GB_Mode.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            this.groupBox5.ResumeLayout(false);
            this.groupBox5.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox6.ResumeLayout(false);
            this.groupBox6.PerformLayout();
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.GroupBox groupBox1;
        private Microsoft.VisualBasic.PowerPacks.OvalShape OS_Axis;
        private System.Windows.Forms.GroupBox GB_Mode;
        private System.Windows.Forms.Label LB_Axis;
        private System.Windows.Forms.Panel panel_Axis;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer2;
        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.Panel panel_Rate;
        private System.Windows.Forms.RadioButton RB_Rate_1;
        private System.Windows.Forms.RadioButton RB_Rate_0;
        private System.Windows.Forms.RadioButton RB_Rate_2;
        private System.Windows.Forms.Label LB_Rate;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private Microsoft.VisualBasic.PowerPacks.OvalShape ovalShape2;
        private System.Windows.Forms.RadioButton RB_Axis_3;
        private System.Windows.Forms.RadioButton RB_Axis_2;
        private System.Windows.Forms.RadioButton RB_Axis_1;
        private System.Windows.Forms.RadioButton RB_Axis_0;
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.Button BTN_MPG;
        private System.Windows.Forms.TextBox TB_MPG_Axis_1;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.TextBox TB_MPG_Axis_2;
        private System.Windows.Forms.TextBox TB_MPG_Tacc;
        private System.Windows.Forms.TextBox TB_MPG_Axis_3;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.TextBox TB_MPG_Tdec;
        private System.Windows.Forms.TextBox TB_MPG_Axis_0;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Button BTN_JOG;
        private System.Windows.Forms.TextBox TB_JOG_Axis_1;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox TB_JOG_Axis_2;
        private System.Windows.Forms.TextBox TB_JOG_Tacc;
        private System.Windows.Forms.TextBox TB_JOG_Axis_3;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox TB_JOG_Tdec;
        private System.Windows.Forms.TextBox TB_JOG_Axis_0;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.GroupBox groupBox6;
        private System.Windows.Forms.RadioButton RB_ipt_0;
        private System.Windows.Forms.RadioButton RB_ipt_1;
        private System.Windows.Forms.RadioButton RB_ipt_2;
        private System.Windows.Forms.RadioButton RB_ipt_3;
        private System.Windows.Forms.RadioButton RB_MPG;
        private System.Windows.Forms.RadioButton RB_STEP;
        private System.Windows.Forms.RadioButton RB_JOG;
        private System.Windows.Forms.GroupBox groupBox5;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.TextBox TB_STEP_Dist_Axis_1;
        private System.Windows.Forms.TextBox TB_STEP_Dist_Axis_2;
        private System.Windows.Forms.TextBox TB_STEP_Dist_Axis_3;
        private System.Windows.Forms.TextBox TB_STEP_Dist_Axis_0;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.Button BTN_STEP;
        private System.Windows.Forms.TextBox TB_STEP_Axis_1;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.TextBox TB_STEP_Axis_2;
        private System.Windows.Forms.TextBox TB_STEP_Tacc;
        private System.Windows.Forms.TextBox TB_STEP_Axis_3;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.TextBox TB_STEP_Tdec;
        private System.Windows.Forms.TextBox TB_STEP_Axis_0;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.Label LB_FB;
        private System.Windows.Forms.Label LB_CMD;
        private System.Windows.Forms.Label LB_CMD_txt;
        private System.Windows.Forms.Label LB_FB_txt;
        private System.Windows.Forms.Panel panel3;
        private System.Windows.Forms.RadioButton RB_AUTO_0;
        private System.Windows.Forms.RadioButton RB_AUTO_1;
        private System.Windows.Forms.Label label29;
        private System.Windows.Forms.Label label28;
        private System.Windows.Forms.Label label27;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer4;
        private Microsoft.VisualBasic.PowerPacks.LineShape LS_Axis;
    }
}
