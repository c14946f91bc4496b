namespace Motion_Nevagitor
{
    partial class frmConfig_InterfaceIO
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmConfig_InterfaceIO));
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.RB_alm_logic1 = new System.Windows.Forms.RadioButton();
            this.RB_alm_logic0 = new System.Windows.Forms.RadioButton();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.RB_alm_mode1 = new System.Windows.Forms.RadioButton();
            this.RB_alm_mode0 = new System.Windows.Forms.RadioButton();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.groupBox5 = new System.Windows.Forms.GroupBox();
            this.RB_inp_able1 = new System.Windows.Forms.RadioButton();
            this.RB_inp_able0 = new System.Windows.Forms.RadioButton();
            this.groupBox6 = new System.Windows.Forms.GroupBox();
            this.RB_inp_logic1 = new System.Windows.Forms.RadioButton();
            this.RB_inp_logic0 = new System.Windows.Forms.RadioButton();
            this.SVON = new System.Windows.Forms.CheckBox();
            this.Alarm_Reset = new System.Windows.Forms.CheckBox();
            this.groupBox7 = new System.Windows.Forms.GroupBox();
            this.GB_M314_ERC_TIME = new System.Windows.Forms.GroupBox();
            this.RB_M314_erc_time7 = new System.Windows.Forms.RadioButton();
            this.RB_M314_erc_time3 = new System.Windows.Forms.RadioButton();
            this.RB_M314_erc_time6 = new System.Windows.Forms.RadioButton();
            this.RB_M314_erc_time2 = new System.Windows.Forms.RadioButton();
            this.RB_M314_erc_time5 = new System.Windows.Forms.RadioButton();
            this.RB_M314_erc_time1 = new System.Windows.Forms.RadioButton();
            this.RB_M314_erc_time4 = new System.Windows.Forms.RadioButton();
            this.RB_M314_erc_time0 = new System.Windows.Forms.RadioButton();
            this.Erc_out = new System.Windows.Forms.CheckBox();
            this.AutoErc = new System.Windows.Forms.CheckBox();
            this.GB_M114G_ERC_TIME = new System.Windows.Forms.GroupBox();
            this.RB_erc_time7 = new System.Windows.Forms.RadioButton();
            this.RB_erc_time3 = new System.Windows.Forms.RadioButton();
            this.RB_erc_time6 = new System.Windows.Forms.RadioButton();
            this.RB_erc_time2 = new System.Windows.Forms.RadioButton();
            this.RB_erc_time5 = new System.Windows.Forms.RadioButton();
            this.RB_erc_time1 = new System.Windows.Forms.RadioButton();
            this.RB_erc_time4 = new System.Windows.Forms.RadioButton();
            this.RB_erc_time0 = new System.Windows.Forms.RadioButton();
            this.GB_ERC_logic = new System.Windows.Forms.GroupBox();
            this.RB_erc_logic1 = new System.Windows.Forms.RadioButton();
            this.RB_erc_logic0 = new System.Windows.Forms.RadioButton();
            this.groupBox12 = new System.Windows.Forms.GroupBox();
            this.GB_314_LTC_Src = new System.Windows.Forms.GroupBox();
            this.RB_LTC_Src3 = new System.Windows.Forms.RadioButton();
            this.RB_LTC_Src2 = new System.Windows.Forms.RadioButton();
            this.RB_LTC_Src1 = new System.Windows.Forms.RadioButton();
            this.RB_LTC_Src0 = new System.Windows.Forms.RadioButton();
            this.groupBox24 = new System.Windows.Forms.GroupBox();
            this.RB_LTC_logic1 = new System.Windows.Forms.RadioButton();
            this.RB_LTC_logic0 = new System.Windows.Forms.RadioButton();
            this.GB_314_LTC = new System.Windows.Forms.GroupBox();
            this.GB_EL_MODE = new System.Windows.Forms.GroupBox();
            this.RB_el_logic1 = new System.Windows.Forms.RadioButton();
            this.RB_el_logic0 = new System.Windows.Forms.RadioButton();
            this.groupBox11 = new System.Windows.Forms.GroupBox();
            this.RB_ell_logic1 = new System.Windows.Forms.RadioButton();
            this.RB_ell_logic0 = new System.Windows.Forms.RadioButton();
            this.groupBox22 = new System.Windows.Forms.GroupBox();
            this.RB_ez_logic1 = new System.Windows.Forms.RadioButton();
            this.RB_ez_logic0 = new System.Windows.Forms.RadioButton();
            this.groupBox20 = new System.Windows.Forms.GroupBox();
            this.RB_org_logic1 = new System.Windows.Forms.RadioButton();
            this.RB_org_logic0 = new System.Windows.Forms.RadioButton();
            this.groupBox13 = new System.Windows.Forms.GroupBox();
            this.GB_314_SD_mode = new System.Windows.Forms.GroupBox();
            this.RB_M314_ResMode1 = new System.Windows.Forms.RadioButton();
            this.RB_M314_ResMode0 = new System.Windows.Forms.RadioButton();
            this.RB_M314_ResMode3 = new System.Windows.Forms.RadioButton();
            this.RB_M314_ResMode2 = new System.Windows.Forms.RadioButton();
            this.GB_SD_mode = new System.Windows.Forms.GroupBox();
            this.RB_ResMode1 = new System.Windows.Forms.RadioButton();
            this.RB_ResMode0 = new System.Windows.Forms.RadioButton();
            this.GB_SD_LTC = new System.Windows.Forms.GroupBox();
            this.RB_SD_LTC1 = new System.Windows.Forms.RadioButton();
            this.RB_SD_LTC0 = new System.Windows.Forms.RadioButton();
            this.groupBox14 = new System.Windows.Forms.GroupBox();
            this.RB_SD_able1 = new System.Windows.Forms.RadioButton();
            this.RB_SD_able0 = new System.Windows.Forms.RadioButton();
            this.groupBox15 = new System.Windows.Forms.GroupBox();
            this.RB_SD_logic1 = new System.Windows.Forms.RadioButton();
            this.RB_SD_logic0 = new System.Windows.Forms.RadioButton();
            this.groupBox26 = new System.Windows.Forms.GroupBox();
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.SelectAxis_btn_inc = new System.Windows.Forms.Button();
            this.SelectAxis_btn_dec = new System.Windows.Forms.Button();
            this.SelectAxis_label = new System.Windows.Forms.Label();
            this.app_all_btn = new System.Windows.Forms.Button();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.app_thiscard_btn = new System.Windows.Forms.Button();
            this.groupBox8 = new System.Windows.Forms.GroupBox();
            this.TB_SHOW = new System.Windows.Forms.TextBox();
            this.groupBox1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.groupBox5.SuspendLayout();
            this.groupBox6.SuspendLayout();
            this.groupBox7.SuspendLayout();
            this.GB_M314_ERC_TIME.SuspendLayout();
            this.GB_M114G_ERC_TIME.SuspendLayout();
            this.GB_ERC_logic.SuspendLayout();
            this.groupBox12.SuspendLayout();
            this.GB_314_LTC_Src.SuspendLayout();
            this.groupBox24.SuspendLayout();
            this.GB_EL_MODE.SuspendLayout();
            this.groupBox11.SuspendLayout();
            this.groupBox22.SuspendLayout();
            this.groupBox20.SuspendLayout();
            this.groupBox13.SuspendLayout();
            this.GB_314_SD_mode.SuspendLayout();
            this.GB_SD_mode.SuspendLayout();
            this.GB_SD_LTC.SuspendLayout();
            this.groupBox14.SuspendLayout();
            this.groupBox15.SuspendLayout();
            this.groupBox26.SuspendLayout();
            this.groupBox8.SuspendLayout();
            this.SuspendLayout();
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.RB_alm_logic1);
            this.groupBox1.Controls.Add(this.RB_alm_logic0);
            resources.ApplyResources(this.groupBox1, "groupBox1");
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.TabStop = false;
            // 
            // RB_alm_logic1
            // 
            resources.ApplyResources(this.RB_alm_logic1, "RB_alm_logic1");
            this.RB_alm_logic1.Name = "RB_alm_logic1";
            this.RB_alm_logic1.TabStop = true;
            this.RB_alm_logic1.Tag = "1";
            this.RB_alm_logic1.UseVisualStyleBackColor = true;
            this.RB_alm_logic1.CheckedChanged += new System.EventHandler(this.RB_alm_logic0_CheckedChanged);
            // 
            // RB_alm_logic0
            // 
            resources.ApplyResources(this.RB_alm_logic0, "RB_alm_logic0");
            this.RB_alm_logic0.Name = "RB_alm_logic0";
            this.RB_alm_logic0.TabStop = true;
            this.RB_alm_logic0.Tag = "0";
            this.RB_alm_logic0.UseVisualStyleBackColor = true;
            this.RB_alm_logic0.CheckedChanged += new System.EventHandler(this.RB_alm_logic0_CheckedChanged);
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.groupBox3);
            this.groupBox2.Controls.Add(this.groupBox1);
            resources.ApplyResources(this.groupBox2, "groupBox2");
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.TabStop = false;
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.RB_alm_mode1);
            this.groupBox3.Controls.Add(this.RB_alm_mode0);
            resources.ApplyResources(this.groupBox3, "groupBox3");
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.TabStop = false;
            // 
            // RB_alm_mode1
            // 
            resources.ApplyResources(this.RB_alm_mode1, "RB_alm_mode1");
            this.RB_alm_mode1.Name = "RB_alm_mode1";
            this.RB_alm_mode1.TabStop = true;
            this.RB_alm_mode1.Tag = "1";
            this.RB_alm_mode1.UseVisualStyleBackColor = true;
            this.RB_alm_mode1.CheckedChanged += new System.EventHandler(this.RB_alm_mode0_CheckedChanged);
            // 
            // RB_alm_mode0
            // 
            resources.ApplyResources(this.RB_alm_mode0, "RB_alm_mode0");
            this.RB_alm_mode0.Name = "RB_alm_mode0";
            this.RB_alm_mode0.TabStop = true;
            this.RB_alm_mode0.Tag = "0";
            this.RB_alm_mode0.UseVisualStyleBackColor = true;
            this.RB_alm_mode0.CheckedChanged += new System.EventHandler(this.RB_alm_mode0_CheckedChanged);
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.groupBox5);
            this.groupBox4.Controls.Add(this.groupBox6);
            resources.ApplyResources(this.groupBox4, "groupBox4");
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.TabStop = false;
            // 
            // groupBox5
            // 
            this.groupBox5.Controls.Add(this.RB_inp_able1);
            this.groupBox5.Controls.Add(this.RB_inp_able0);
            resources.ApplyResources(this.groupBox5, "groupBox5");
            this.groupBox5.Name = "groupBox5";
            this.groupBox5.TabStop = false;
            // 
            // RB_inp_able1
            // 
            resources.ApplyResources(this.RB_inp_able1, "RB_inp_able1");
            this.RB_inp_able1.Name = "RB_inp_able1";
            this.RB_inp_able1.TabStop = true;
            this.RB_inp_able1.Tag = "1";
            this.RB_inp_able1.UseVisualStyleBackColor = true;
            this.RB_inp_able1.CheckedChanged += new System.EventHandler(this.RB_inp_able0_CheckedChanged);
            // 
            // RB_inp_able0
            // 
            resources.ApplyResources(this.RB_inp_able0, "RB_inp_able0");
            this.RB_inp_able0.Name = "RB_inp_able0";
            this.RB_inp_able0.TabStop = true;
            this.RB_inp_able0.Tag = "0";
            this.RB_inp_able0.UseVisualStyleBackColor = true;
            this.RB_inp_able0.CheckedChanged += new System.EventHandler(this.RB_inp_able0_CheckedChanged);
            // 
            // groupBox6
            // 
            this.groupBox6.Controls.Add(this.RB_inp_logic1);
            this.groupBox6.Controls.Add(this.RB_inp_logic0);
            resources.ApplyResources(this.groupBox6, "groupBox6");
            this.groupBox6.Name = "groupBox6";
            this.groupBox6.TabStop = false;
            // 
            // RB_inp_logic1
            // 
            resources.ApplyResources(this.RB_inp_logic1, "RB_inp_logic1");
            this.RB_inp_logic1.Name = "RB_inp_logic1";
            this.RB_inp_logic1.TabStop = true;
            this.RB_inp_logic1.Tag = "1";
            this.RB_inp_logic1.UseVisualStyleBackColor = true;
            this.RB_inp_logic1.CheckedChanged += new System.EventHandler(this.RB_inp_logic0_CheckedChanged);
            // 
            // RB_inp_logic0
            // 
            resources.ApplyResources(this.RB_inp_logic0, "RB_inp_logic0");
            this.RB_inp_logic0.Name = "RB_inp_logic0";
            this.RB_inp_logic0.TabStop = true;
            this.RB_inp_logic0.Tag = "0";
            this.RB_inp_logic0.UseVisualStyleBackColor = true;
            this.RB_inp_logic0.CheckedChanged += new System.EventHandler(this.RB_inp_logic0_CheckedChanged);
            // 
            // SVON
            // 
            resources.ApplyResources(this.SVON, "SVON");
            this.SVON.BackColor = System.Drawing.Color.Transparent;
            this.SVON.Name = "SVON";
            this.SVON.UseVisualStyleBackColor = false;
            this.SVON.CheckedChanged += new System.EventHandler(this.SVON_CheckedChanged);
            // 
            // Alarm_Reset
            // 
            resources.ApplyResources(this.Alarm_Reset, "Alarm_Reset");
            this.Alarm_Reset.BackColor = System.Drawing.Color.Transparent;
            this.Alarm_Reset.Name = "Alarm_Reset";
            this.Alarm_Reset.UseVisualStyleBackColor = false;
            this.Alarm_Reset.CheckedChanged += new System.EventHandler(this.Alarm_Reset_CheckedChanged);
            // 
            // groupBox7
            // 
            this.groupBox7.Controls.Add(this.GB_M314_ERC_TIME);
            this.groupBox7.Controls.Add(this.Erc_out);
            this.groupBox7.Controls.Add(this.AutoErc);
            this.groupBox7.Controls.Add(this.GB_M114G_ERC_TIME);
            this.groupBox7.Controls.Add(this.GB_ERC_logic);
            resources.ApplyResources(this.groupBox7, "groupBox7");
            this.groupBox7.Name = "groupBox7";
            this.groupBox7.TabStop = false;
            // 
            // GB_M314_ERC_TIME
            // 
            this.GB_M314_ERC_TIME.Controls.Add(this.RB_M314_erc_time7);
            this.GB_M314_ERC_TIME.Controls.Add(this.RB_M314_erc_time3);
            this.GB_M314_ERC_TIME.Controls.Add(this.RB_M314_erc_time6);
            this.GB_M314_ERC_TIME.Controls.Add(this.RB_M314_erc_time2);
            this.GB_M314_ERC_TIME.Controls.Add(this.RB_M314_erc_time5);
            this.GB_M314_ERC_TIME.Controls.Add(this.RB_M314_erc_time1);
            this.GB_M314_ERC_TIME.Controls.Add(this.RB_M314_erc_time4);
            this.GB_M314_ERC_TIME.Controls.Add(this.RB_M314_erc_time0);
            resources.ApplyResources(this.GB_M314_ERC_TIME, "GB_M314_ERC_TIME");
            this.GB_M314_ERC_TIME.Name = "GB_M314_ERC_TIME";
            this.GB_M314_ERC_TIME.TabStop = false;
            // 
            // RB_M314_erc_time7
            // 
            resources.ApplyResources(this.RB_M314_erc_time7, "RB_M314_erc_time7");
            this.RB_M314_erc_time7.Name = "RB_M314_erc_time7";
            this.RB_M314_erc_time7.TabStop = true;
            this.RB_M314_erc_time7.Tag = "7";
            this.RB_M314_erc_time7.UseVisualStyleBackColor = true;
            this.RB_M314_erc_time7.CheckedChanged += new System.EventHandler(this.RB_M314_erc_time_CheckedChanged);
            // 
            // RB_M314_erc_time3
            // 
            resources.ApplyResources(this.RB_M314_erc_time3, "RB_M314_erc_time3");
            this.RB_M314_erc_time3.Name = "RB_M314_erc_time3";
            this.RB_M314_erc_time3.TabStop = true;
            this.RB_M314_erc_time3.Tag = "3";
            this.RB_M314_erc_time3.UseVisualStyleBackColor = true;
            this.RB_M314_erc_time3.CheckedChanged += new System.EventHandler(this.RB_M314_erc_time_CheckedChanged);
            // 
            // RB_M314_erc_time6
            // 
            resources.ApplyResources(this.RB_M314_erc_time6, "RB_M314_erc_time6");
            this.RB_M314_erc_time6.Name = "RB_M314_erc_time6";
            this.RB_M314_erc_time6.TabStop = true;
            this.RB_M314_erc_time6.Tag = "6";
            this.RB_M314_erc_time6.UseVisualStyleBackColor = true;
            this.RB_M314_erc_time6.CheckedChanged += new System.EventHandler(this.RB_M314_erc_time_CheckedChanged);
            // 
            // RB_M314_erc_time2
            // 
            resources.ApplyResources(this.RB_M314_erc_time2, "RB_M314_erc_time2");
            this.RB_M314_erc_time2.Name = "RB_M314_erc_time2";
            this.RB_M314_erc_time2.TabStop = true;
            this.RB_M314_erc_time2.Tag = "2";
            this.RB_M314_erc_time2.UseVisualStyleBackColor = true;
            this.RB_M314_erc_time2.CheckedChanged += new System.EventHandler(this.RB_M314_erc_time_CheckedChanged);
            // 
            // RB_M314_erc_time5
            // 
            resources.ApplyResources(this.RB_M314_erc_time5, "RB_M314_erc_time5");
            this.RB_M314_erc_time5.Name = "RB_M314_erc_time5";
            this.RB_M314_erc_time5.TabStop = true;
            this.RB_M314_erc_time5.Tag = "5";
            this.RB_M314_erc_time5.UseVisualStyleBackColor = true;
            this.RB_M314_erc_time5.CheckedChanged += new System.EventHandler(this.RB_M314_erc_time_CheckedChanged);
            // 
            // RB_M314_erc_time1
            // 
            resources.ApplyResources(this.RB_M314_erc_time1, "RB_M314_erc_time1");
            this.RB_M314_erc_time1.Name = "RB_M314_erc_time1";
            this.RB_M314_erc_time1.TabStop = true;
            this.RB_M314_erc_time1.Tag = "1";
            this.RB_M314_erc_time1.UseVisualStyleBackColor = true;
            this.RB_M314_erc_time1.CheckedChanged += new System.EventHandler(this.RB_M314_erc_time_CheckedChanged);
            // 
            // RB_M314_erc_time4
            // 
            resources.ApplyResources(this.RB_M314_erc_time4, "RB_M314_erc_time4");
            this.RB_M314_erc_time4.Name = "RB_M314_erc_time4";
            this.RB_M314_erc_time4.TabStop = true;
            this.RB_M314_erc_time4.Tag = "4";
            this.RB_M314_erc_time4.UseVisualStyleBackColor = true;
            this.RB_M314_erc_time4.CheckedChanged += new System.EventHandler(this.RB_M314_erc_time_CheckedChanged);
            // 
            // RB_M314_erc_time0
            // 
            resources.ApplyResources(this.RB_M314_erc_time0, "RB_M314_erc_time0");
            this.RB_M314_erc_time0.Name = "RB_M314_erc_time0";
            this.RB_M314_erc_time0.TabStop = true;
            this.RB_M314_erc_time0.Tag = "0";
            this.RB_M314_erc_time0.UseVisualStyleBackColor = true;
            this.RB_M314_erc_time0.CheckedChanged += new System.EventHandler(this.RB_M314_erc_time_CheckedChanged);
            // 
            // Erc_out
            // 
            resources.ApplyResources(this.Erc_out, "Erc_out");
            this.Erc_out.Name = "Erc_out";
            this.Erc_out.UseVisualStyleBackColor = true;
            this.Erc_out.CheckedChanged += new System.EventHandler(this.Erc_out_CheckedChanged);
            // 
            // AutoErc
            // 
            resources.ApplyResources(this.AutoErc, "AutoErc");
            this.AutoErc.Name = "AutoErc";
            this.AutoErc.UseVisualStyleBackColor = true;
            this.AutoErc.CheckedChanged += new System.EventHandler(this.AutoErc_CheckedChanged);
            // 
            // GB_M114G_ERC_TIME
            // 
            this.GB_M114G_ERC_TIME.Controls.Add(this.RB_erc_time7);
            this.GB_M114G_ERC_TIME.Controls.Add(this.RB_erc_time3);
            this.GB_M114G_ERC_TIME.Controls.Add(this.RB_erc_time6);
            this.GB_M114G_ERC_TIME.Controls.Add(this.RB_erc_time2);
            this.GB_M114G_ERC_TIME.Controls.Add(this.RB_erc_time5);
            this.GB_M114G_ERC_TIME.Controls.Add(this.RB_erc_time1);
            this.GB_M114G_ERC_TIME.Controls.Add(this.RB_erc_time4);
            this.GB_M114G_ERC_TIME.Controls.Add(this.RB_erc_time0);
            resources.ApplyResources(this.GB_M114G_ERC_TIME, "GB_M114G_ERC_TIME");
            this.GB_M114G_ERC_TIME.Name = "GB_M114G_ERC_TIME";
            this.GB_M114G_ERC_TIME.TabStop = false;
            // 
            // RB_erc_time7
            // 
            resources.ApplyResources(this.RB_erc_time7, "RB_erc_time7");
            this.RB_erc_time7.Name = "RB_erc_time7";
            this.RB_erc_time7.TabStop = true;
            this.RB_erc_time7.Tag = "7";
            this.RB_erc_time7.UseVisualStyleBackColor = true;
            this.RB_erc_time7.CheckedChanged += new System.EventHandler(this.RB_erc_time0_CheckedChanged);
            // 
            // RB_erc_time3
            // 
            resources.ApplyResources(this.RB_erc_time3, "RB_erc_time3");
            this.RB_erc_time3.Name = "RB_erc_time3";
            this.RB_erc_time3.TabStop = true;
            this.RB_erc_time3.Tag = "3";
            this.RB_erc_time3.UseVisualStyleBackColor = true;
            this.RB_erc_time3.CheckedChanged += new System.EventHandler(this.RB_erc_time0_CheckedChanged);
            // 
            // RB_erc_time6
            // 
            resources.ApplyResources(this.RB_erc_time6, "RB_erc_time6");
            this.RB_erc_time6.Name = "RB_erc_time6";
            this.RB_erc_time6.TabStop = true;
            this.RB_erc_time6.Tag = "6";
            this.RB_erc_time6.UseVisualStyleBackColor = true;
            this.RB_erc_time6.CheckedChanged += new System.EventHandler(this.RB_erc_time0_CheckedChanged);
            // 
            // RB_erc_time2
            // 
            resources.ApplyResources(this.RB_erc_time2, "RB_erc_time2");
            this.RB_erc_time2.Name = "RB_erc_time2";
            this.RB_erc_time2.TabStop = true;
            this.RB_erc_time2.Tag = "2";
            this.RB_erc_time2.UseVisualStyleBackColor = true;
            this.RB_erc_time2.CheckedChanged += new System.EventHandler(this.RB_erc_time0_CheckedChanged);
            // 
            // RB_erc_time5
            // 
            resources.ApplyResources(this.RB_erc_time5, "RB_erc_time5");
            this.RB_erc_time5.Name = "RB_erc_time5";
            this.RB_erc_time5.TabStop = true;
            this.RB_erc_time5.Tag = "5";
            this.RB_erc_time5.UseVisualStyleBackColor = true;
            this.RB_erc_time5.CheckedChanged += new System.EventHandler(this.RB_erc_time0_CheckedChanged);
            // 
            // RB_erc_time1
            // 
            resources.ApplyResources(this.RB_erc_time1, "RB_erc_time1");
            this.RB_erc_time1.Name = "RB_erc_time1";
            this.RB_erc_time1.TabStop = true;
            this.RB_erc_time1.Tag = "1";
            this.RB_erc_time1.UseVisualStyleBackColor = true;
            this.RB_erc_time1.CheckedChanged += new System.EventHandler(this.RB_erc_time0_CheckedChanged);
            // 
            // RB_erc_time4
            // 
            resources.ApplyResources(this.RB_erc_time4, "RB_erc_time4");
            this.RB_erc_time4.Name = "RB_erc_time4";
            this.RB_erc_time4.TabStop = true;
            this.RB_erc_time4.Tag = "4";
            this.RB_erc_time4.UseVisualStyleBackColor = true;
            this.RB_erc_time4.CheckedChanged += new System.EventHandler(this.RB_erc_time0_CheckedChanged);
            // 
            // RB_erc_time0
            // 
            resources.ApplyResources(this.RB_erc_time0, "RB_erc_time0");
            this.RB_erc_time0.Name = "RB_erc_time0";
            this.RB_erc_time0.TabStop = true;
            this.RB_erc_time0.Tag = "0";
            this.RB_erc_time0.UseVisualStyleBackColor = true;
            this.RB_erc_time0.CheckedChanged += new System.EventHandler(this.RB_erc_time0_CheckedChanged);
            // 
            // GB_ERC_logic
            // 
            this.GB_ERC_logic.Controls.Add(this.RB_erc_logic1);
            this.GB_ERC_logic.Controls.Add(this.RB_erc_logic0);
            resources.ApplyResources(this.GB_ERC_logic, "GB_ERC_logic");
            this.GB_ERC_logic.Name = "GB_ERC_logic";
            this.GB_ERC_logic.TabStop = false;
            // 
            // RB_erc_logic1
            // 
            resources.ApplyResources(this.RB_erc_logic1, "RB_erc_logic1");
            this.RB_erc_logic1.Name = "RB_erc_logic1";
            this.RB_erc_logic1.TabStop = true;
            this.RB_erc_logic1.Tag = "1";
            this.RB_erc_logic1.UseVisualStyleBackColor = true;
            this.RB_erc_logic1.CheckedChanged += new System.EventHandler(this.RB_erc_logic0_CheckedChanged);
            // 
            // RB_erc_logic0
            // 
            resources.ApplyResources(this.RB_erc_logic0, "RB_erc_logic0");
            this.RB_erc_logic0.Name = "RB_erc_logic0";
            this.RB_erc_logic0.TabStop = true;
            this.RB_erc_logic0.Tag = "0";
            this.RB_erc_logic0.UseVisualStyleBackColor = true;
            this.RB_erc_logic0.CheckedChanged += new System.EventHandler(this.RB_erc_logic0_CheckedChanged);
            // 
            // groupBox12
            // 
            this.groupBox12.Controls.Add(this.GB_314_LTC_Src);
            this.groupBox12.Controls.Add(this.groupBox24);
            this.groupBox12.Controls.Add(this.GB_314_LTC);
            this.groupBox12.Controls.Add(this.GB_EL_MODE);
            this.groupBox12.Controls.Add(this.groupBox11);
            this.groupBox12.Controls.Add(this.groupBox22);
            this.groupBox12.Controls.Add(this.groupBox20);
            this.groupBox12.Controls.Add(this.groupBox13);
            resources.ApplyResources(this.groupBox12, "groupBox12");
            this.groupBox12.Name = "groupBox12";
            this.groupBox12.TabStop = false;
            // 
            // GB_314_LTC_Src
            // 
            this.GB_314_LTC_Src.Controls.Add(this.RB_LTC_Src3);
            this.GB_314_LTC_Src.Controls.Add(this.RB_LTC_Src2);
            this.GB_314_LTC_Src.Controls.Add(this.RB_LTC_Src1);
            this.GB_314_LTC_Src.Controls.Add(this.RB_LTC_Src0);
            resources.ApplyResources(this.GB_314_LTC_Src, "GB_314_LTC_Src");
            this.GB_314_LTC_Src.Name = "GB_314_LTC_Src";
            this.GB_314_LTC_Src.TabStop = false;
            // 
            // RB_LTC_Src3
            // 
            resources.ApplyResources(this.RB_LTC_Src3, "RB_LTC_Src3");
            this.RB_LTC_Src3.Name = "RB_LTC_Src3";
            this.RB_LTC_Src3.TabStop = true;
            this.RB_LTC_Src3.Tag = "3";
            this.RB_LTC_Src3.UseVisualStyleBackColor = true;
            this.RB_LTC_Src3.CheckedChanged += new System.EventHandler(this.RB_LTC_Src_CheckedChanged);
            // 
            // RB_LTC_Src2
            // 
            resources.ApplyResources(this.RB_LTC_Src2, "RB_LTC_Src2");
            this.RB_LTC_Src2.Name = "RB_LTC_Src2";
            this.RB_LTC_Src2.TabStop = true;
            this.RB_LTC_Src2.Tag = "2";
            this.RB_LTC_Src2.UseVisualStyleBackColor = true;
            this.RB_LTC_Src2.CheckedChanged += new System.EventHandler(this.RB_LTC_Src_CheckedChanged);
            // 
            // RB_LTC_Src1
            // 
            resources.ApplyResources(this.RB_LTC_Src1, "RB_LTC_Src1");
            this.RB_LTC_Src1.Name = "RB_LTC_Src1";
            this.RB_LTC_Src1.TabStop = true;
            this.RB_LTC_Src1.Tag = "1";
            this.RB_LTC_Src1.UseVisualStyleBackColor = true;
            this.RB_LTC_Src1.CheckedChanged += new System.EventHandler(this.RB_LTC_Src_CheckedChanged);
            // 
            // RB_LTC_Src0
            // 
            resources.ApplyResources(this.RB_LTC_Src0, "RB_LTC_Src0");
            this.RB_LTC_Src0.Name = "RB_LTC_Src0";
            this.RB_LTC_Src0.TabStop = true;
            this.RB_LTC_Src0.Tag = "0";
            this.RB_LTC_Src0.UseVisualStyleBackColor = true;
            this.RB_LTC_Src0.CheckedChanged += new System.EventHandler(this.RB_LTC_Src_CheckedChanged);
            // 
            // groupBox24
            // 
            this.groupBox24.Controls.Add(this.RB_LTC_logic1);
            this.groupBox24.Controls.Add(this.RB_LTC_logic0);
            resources.ApplyResources(this.groupBox24, "groupBox24");
            this.groupBox24.Name = "groupBox24";
            this.groupBox24.TabStop = false;
            // 
            // RB_LTC_logic1
            // 
            resources.ApplyResources(this.RB_LTC_logic1, "RB_LTC_logic1");
            this.RB_LTC_logic1.Name = "RB_LTC_logic1";
            this.RB_LTC_logic1.TabStop = true;
            this.RB_LTC_logic1.Tag = "1";
            this.RB_LTC_logic1.UseVisualStyleBackColor = true;
            this.RB_LTC_logic1.CheckedChanged += new System.EventHandler(this.RB_LTC_logic0_CheckedChanged);
            // 
            // RB_LTC_logic0
            // 
            resources.ApplyResources(this.RB_LTC_logic0, "RB_LTC_logic0");
            this.RB_LTC_logic0.Name = "RB_LTC_logic0";
            this.RB_LTC_logic0.TabStop = true;
            this.RB_LTC_logic0.Tag = "0";
            this.RB_LTC_logic0.UseVisualStyleBackColor = true;
            this.RB_LTC_logic0.CheckedChanged += new System.EventHandler(this.RB_LTC_logic0_CheckedChanged);
            // 
            // GB_314_LTC
            // 
            resources.ApplyResources(this.GB_314_LTC, "GB_314_LTC");
            this.GB_314_LTC.Name = "GB_314_LTC";
            this.GB_314_LTC.TabStop = false;
            // 
            // GB_EL_MODE
            // 
            this.GB_EL_MODE.Controls.Add(this.RB_el_logic1);
            this.GB_EL_MODE.Controls.Add(this.RB_el_logic0);
            resources.ApplyResources(this.GB_EL_MODE, "GB_EL_MODE");
            this.GB_EL_MODE.Name = "GB_EL_MODE";
            this.GB_EL_MODE.TabStop = false;
            // 
            // RB_el_logic1
            // 
            resources.ApplyResources(this.RB_el_logic1, "RB_el_logic1");
            this.RB_el_logic1.Name = "RB_el_logic1";
            this.RB_el_logic1.TabStop = true;
            this.RB_el_logic1.Tag = "1";
            this.RB_el_logic1.UseVisualStyleBackColor = true;
            this.RB_el_logic1.CheckedChanged += new System.EventHandler(this.RB_el_logic0_CheckedChanged);
            // 
            // RB_el_logic0
            // 
            resources.ApplyResources(this.RB_el_logic0, "RB_el_logic0");
            this.RB_el_logic0.Name = "RB_el_logic0";
            this.RB_el_logic0.TabStop = true;
            this.RB_el_logic0.Tag = "0";
            this.RB_el_logic0.UseVisualStyleBackColor = true;
            this.RB_el_logic0.CheckedChanged += new System.EventHandler(this.RB_el_logic0_CheckedChanged);
            // 
            // groupBox11
            // 
            this.groupBox11.Controls.Add(this.RB_ell_logic1);
            this.groupBox11.Controls.Add(this.RB_ell_logic0);
            resources.ApplyResources(this.groupBox11, "groupBox11");
            this.groupBox11.Name = "groupBox11";
            this.groupBox11.TabStop = false;
            // 
            // RB_ell_logic1
            // 
            resources.ApplyResources(this.RB_ell_logic1, "RB_ell_logic1");
            this.RB_ell_logic1.Name = "RB_ell_logic1";
            this.RB_ell_logic1.TabStop = true;
            this.RB_ell_logic1.Tag = "1";
            this.RB_ell_logic1.UseVisualStyleBackColor = true;
            this.RB_ell_logic1.CheckedChanged += new System.EventHandler(this.RB_ell_logic0_CheckedChanged);
            // 
            // RB_ell_logic0
            // 
            resources.ApplyResources(this.RB_ell_logic0, "RB_ell_logic0");
            this.RB_ell_logic0.Name = "RB_ell_logic0";
            this.RB_ell_logic0.TabStop = true;
            this.RB_ell_logic0.Tag = "0";
            this.RB_ell_logic0.UseVisualStyleBackColor = true;
            this.RB_ell_logic0.CheckedChanged += new System.EventHandler(this.RB_ell_logic0_CheckedChanged);
            // 
            // groupBox22
            // 
            this.groupBox22.Controls.Add(this.RB_ez_logic1);
            this.groupBox22.Controls.Add(this.RB_ez_logic0);
            resources.ApplyResources(this.groupBox22, "groupBox22");
            this.groupBox22.Name = "groupBox22";
            this.groupBox22.TabStop = false;
            // 
            // RB_ez_logic1
            // 
            resources.ApplyResources(this.RB_ez_logic1, "RB_ez_logic1");
            this.RB_ez_logic1.Name = "RB_ez_logic1";
            this.RB_ez_logic1.TabStop = true;
            this.RB_ez_logic1.Tag = "1";
            this.RB_ez_logic1.UseVisualStyleBackColor = true;
            this.RB_ez_logic1.CheckedChanged += new System.EventHandler(this.RB_ez_logic0_CheckedChanged);
            // 
            // RB_ez_logic0
            // 
            resources.ApplyResources(this.RB_ez_logic0, "RB_ez_logic0");
            this.RB_ez_logic0.Name = "RB_ez_logic0";
            this.RB_ez_logic0.TabStop = true;
            this.RB_ez_logic0.Tag = "0";
            this.RB_ez_logic0.UseVisualStyleBackColor = true;
            this.RB_ez_logic0.CheckedChanged += new System.EventHandler(this.RB_ez_logic0_CheckedChanged);
            // 
            // groupBox20
            // 
            this.groupBox20.Controls.Add(this.RB_org_logic1);
            this.groupBox20.Controls.Add(this.RB_org_logic0);
            resources.ApplyResources(this.groupBox20, "groupBox20");
            this.groupBox20.Name = "groupBox20";
            this.groupBox20.TabStop = false;
            // 
            // RB_org_logic1
            // 
            resources.ApplyResources(this.RB_org_logic1, "RB_org_logic1");
            this.RB_org_logic1.Name = "RB_org_logic1";
            this.RB_org_logic1.TabStop = true;
            this.RB_org_logic1.Tag = "1";
            this.RB_org_logic1.UseVisualStyleBackColor = true;
            this.RB_org_logic1.CheckedChanged += new System.EventHandler(this.RB_org_logic0_CheckedChanged);
            // 
            // RB_org_logic0
            // 
            resources.ApplyResources(this.RB_org_logic0, "RB_org_logic0");
            this.RB_org_logic0.Name = "RB_org_logic0";
            this.RB_org_logic0.TabStop = true;
            this.RB_org_logic0.Tag = "0";
            this.RB_org_logic0.UseVisualStyleBackColor = true;
            this.RB_org_logic0.CheckedChanged += new System.EventHandler(this.RB_org_logic0_CheckedChanged);
            // 
            // groupBox13
            // 
            this.groupBox13.Controls.Add(this.GB_314_SD_mode);
            this.groupBox13.Controls.Add(this.GB_SD_mode);
            this.groupBox13.Controls.Add(this.GB_SD_LTC);
            this.groupBox13.Controls.Add(this.groupBox14);
            this.groupBox13.Controls.Add(this.groupBox15);
            resources.ApplyResources(this.groupBox13, "groupBox13");
            this.groupBox13.Name = "groupBox13";
            this.groupBox13.TabStop = false;
            // 
            // GB_314_SD_mode
            // 
            this.GB_314_SD_mode.Controls.Add(this.RB_M314_ResMode1);
            this.GB_314_SD_mode.Controls.Add(this.RB_M314_ResMode0);
            this.GB_314_SD_mode.Controls.Add(this.RB_M314_ResMode3);
            this.GB_314_SD_mode.Controls.Add(this.RB_M314_ResMode2);
            resources.ApplyResources(this.GB_314_SD_mode, "GB_314_SD_mode");
            this.GB_314_SD_mode.Name = "GB_314_SD_mode";
            this.GB_314_SD_mode.TabStop = false;
            // 
            // RB_M314_ResMode1
            // 
            resources.ApplyResources(this.RB_M314_ResMode1, "RB_M314_ResMode1");
            this.RB_M314_ResMode1.Name = "RB_M314_ResMode1";
            this.RB_M314_ResMode1.TabStop = true;
            this.RB_M314_ResMode1.Tag = "1";
            this.RB_M314_ResMode1.UseVisualStyleBackColor = true;
            this.RB_M314_ResMode1.CheckedChanged += new System.EventHandler(this.RB_M314_ResMode_CheckedChanged);
            // 
            // RB_M314_ResMode0
            // 
            resources.ApplyResources(this.RB_M314_ResMode0, "RB_M314_ResMode0");
            this.RB_M314_ResMode0.Name = "RB_M314_ResMode0";
            this.RB_M314_ResMode0.TabStop = true;
            this.RB_M314_ResMode0.Tag = "0";
            this.RB_M314_ResMode0.UseVisualStyleBackColor = true;
            this.RB_M314_ResMode0.CheckedChanged += new System.EventHandler(this.RB_M314_ResMode_CheckedChanged);
            // 
            // RB_M314_ResMode3
            // 
            resources.ApplyResources(this.RB_M314_ResMode3, "RB_M314_ResMode3");
            this.RB_M314_ResMode3.Name = "RB_M314_ResMode3";
            this.RB_M314_ResMode3.TabStop = true;
            this.RB_M314_ResMode3.Tag = "3";
            this.RB_M314_ResMode3.UseVisualStyleBackColor = true;
            this.RB_M314_ResMode3.CheckedChanged += new System.EventHandler(this.RB_M314_ResMode_CheckedChanged);
            // 
            // RB_M314_ResMode2
            // 
            resources.ApplyResources(this.RB_M314_ResMode2, "RB_M314_ResMode2");
            this.RB_M314_ResMode2.Name = "RB_M314_ResMode2";
            this.RB_M314_ResMode2.TabStop = true;
            this.RB_M314_ResMode2.Tag = "2";
            this.RB_M314_ResMode2.UseVisualStyleBackColor = true;
            this.RB_M314_ResMode2.CheckedChanged += new System.EventHandler(this.RB_M314_ResMode_CheckedChanged);
            // 
            // GB_SD_mode
            // 
            this.GB_SD_mode.Controls.Add(this.RB_ResMode1);
            this.GB_SD_mode.Controls.Add(this.RB_ResMode0);
            resources.ApplyResources(this.GB_SD_mode, "GB_SD_mode");
            this.GB_SD_mode.Name = "GB_SD_mode";
            this.GB_SD_mode.TabStop = false;
            // 
            // RB_ResMode1
            // 
            resources.ApplyResources(this.RB_ResMode1, "RB_ResMode1");
            this.RB_ResMode1.Name = "RB_ResMode1";
            this.RB_ResMode1.TabStop = true;
            this.RB_ResMode1.Tag = "1";
            this.RB_ResMode1.UseVisualStyleBackColor = true;
            this.RB_ResMode1.CheckedChanged += new System.EventHandler(this.RB_ResMode0_CheckedChanged);
            // 
            // RB_ResMode0
            // 
            resources.ApplyResources(this.RB_ResMode0, "RB_ResMode0");
            this.RB_ResMode0.Name = "RB_ResMode0";
            this.RB_ResMode0.TabStop = true;
            this.RB_ResMode0.Tag = "0";
            this.RB_ResMode0.UseVisualStyleBackColor = true;
            this.RB_ResMode0.CheckedChanged += new System.EventHandler(this.RB_ResMode0_CheckedChanged);
            // 
            // GB_SD_LTC
            // 
            this.GB_SD_LTC.Controls.Add(this.RB_SD_LTC1);
            this.GB_SD_LTC.Controls.Add(this.RB_SD_LTC0);
            resources.ApplyResources(this.GB_SD_LTC, "GB_SD_LTC");
            this.GB_SD_LTC.Name = "GB_SD_LTC";
            this.GB_SD_LTC.TabStop = false;
            // 
            // RB_SD_LTC1
            // 
            resources.ApplyResources(this.RB_SD_LTC1, "RB_SD_LTC1");
            this.RB_SD_LTC1.Name = "RB_SD_LTC1";
            this.RB_SD_LTC1.TabStop = true;
            this.RB_SD_LTC1.Tag = "1";
            this.RB_SD_LTC1.UseVisualStyleBackColor = true;
            this.RB_SD_LTC1.CheckedChanged += new System.EventHandler(this.RB_SD_LTC0_CheckedChanged);
            // 
            // RB_SD_LTC0
            // 
            resources.ApplyResources(this.RB_SD_LTC0, "RB_SD_LTC0");
            this.RB_SD_LTC0.Name = "RB_SD_LTC0";
            this.RB_SD_LTC0.TabStop = true;
            this.RB_SD_LTC0.Tag = "0";
            this.RB_SD_LTC0.UseVisualStyleBackColor = true;
            this.RB_SD_LTC0.CheckedChanged += new System.EventHandler(this.RB_SD_LTC0_CheckedChanged);
            // 
            // groupBox14
            // 
            this.groupBox14.Controls.Add(this.RB_SD_able1);
            this.groupBox14.Controls.Add(this.RB_SD_able0);
            resources.ApplyResources(this.groupBox14, "groupBox14");
            this.groupBox14.Name = "groupBox14";
            this.groupBox14.TabStop = false;
            // 
            // RB_SD_able1
            // 
            resources.ApplyResources(this.RB_SD_able1, "RB_SD_able1");
            this.RB_SD_able1.Name = "RB_SD_able1";
            this.RB_SD_able1.TabStop = true;
            this.RB_SD_able1.Tag = "1";
            this.RB_SD_able1.UseVisualStyleBackColor = true;
            this.RB_SD_able1.CheckedChanged += new System.EventHandler(this.RB_SD_able0_CheckedChanged);
            // 
            // RB_SD_able0
            // 
            resources.ApplyResources(this.RB_SD_able0, "RB_SD_able0");
            this.RB_SD_able0.Name = "RB_SD_able0";
            this.RB_SD_able0.TabStop = true;
            this.RB_SD_able0.Tag = "0";
            this.RB_SD_able0.UseVisualStyleBackColor = true;
            this.RB_SD_able0.CheckedChanged += new System.EventHandler(this.RB_SD_able0_CheckedChanged);
            // 
            // groupBox15
            // 
            this.groupBox15.Controls.Add(this.RB_SD_logic1);
            this.groupBox15.Controls.Add(this.RB_SD_logic0);
            resources.ApplyResources(this.groupBox15, "groupBox15");
            this.groupBox15.Name = "groupBox15";
            this.groupBox15.TabStop = false;
            // 
            // RB_SD_logic1
            // 
            resources.ApplyResources(this.RB_SD_logic1, "RB_SD_logic1");
            this.RB_SD_logic1.Name = "RB_SD_logic1";
            this.RB_SD_logic1.TabStop = true;
            this.RB_SD_logic1.Tag = "1";
            this.RB_SD_logic1.UseVisualStyleBackColor = true;
            this.RB_SD_logic1.CheckedChanged += new System.EventHandler(this.RB_SD_logic0_CheckedChanged);
            // 
            // RB_SD_logic0
            // 
            resources.ApplyResources(this.RB_SD_logic0, "RB_SD_logic0");
            this.RB_SD_logic0.Name = "RB_SD_logic0";
            this.RB_SD_logic0.TabStop = true;
            this.RB_SD_logic0.Tag = "0";
            this.RB_SD_logic0.UseVisualStyleBackColor = true;
            this.RB_SD_logic0.CheckedChanged += new System.EventHandler(this.RB_SD_logic0_CheckedChanged);
            // 
            // groupBox26
            // 
            this.groupBox26.Controls.Add(this.groupBox7);
            this.groupBox26.Controls.Add(this.Alarm_Reset);
            this.groupBox26.Controls.Add(this.SVON);
            this.groupBox26.Controls.Add(this.groupBox4);
            this.groupBox26.Controls.Add(this.groupBox2);
            resources.ApplyResources(this.groupBox26, "groupBox26");
            this.groupBox26.Name = "groupBox26";
            this.groupBox26.TabStop = false;
            // 
            // SelectCard_btn_inc
            // 
            resources.ApplyResources(this.SelectCard_btn_inc, "SelectCard_btn_inc");
            this.SelectCard_btn_inc.Name = "SelectCard_btn_inc";
            this.SelectCard_btn_inc.UseVisualStyleBackColor = true;
            this.SelectCard_btn_inc.Click += new System.EventHandler(this.SelectCard_btn_inc_Click);
            // 
            // SelectCard_btn_dec
            // 
            resources.ApplyResources(this.SelectCard_btn_dec, "SelectCard_btn_dec");
            this.SelectCard_btn_dec.Name = "SelectCard_btn_dec";
            this.SelectCard_btn_dec.UseVisualStyleBackColor = true;
            this.SelectCard_btn_dec.Click += new System.EventHandler(this.SelectCard_btn_dec_Click);
            // 
            // SelectCard_label
            // 
            this.SelectCard_label.BackColor = System.Drawing.Color.LightCyan;
            resources.ApplyResources(this.SelectCard_label, "SelectCard_label");
            this.SelectCard_label.Name = "SelectCard_label";
            // 
            // SelectAxis_btn_inc
            // 
            resources.ApplyResources(this.SelectAxis_btn_inc, "SelectAxis_btn_inc");
            this.SelectAxis_btn_inc.Name = "SelectAxis_btn_inc";
            this.SelectAxis_btn_inc.UseVisualStyleBackColor = true;
            this.SelectAxis_btn_inc.Click += new System.EventHandler(this.SelectAxis_btn_inc_Click);
            // 
            // SelectAxis_btn_dec
            // 
            resources.ApplyResources(this.SelectAxis_btn_dec, "SelectAxis_btn_dec");
            this.SelectAxis_btn_dec.Name = "SelectAxis_btn_dec";
            this.SelectAxis_btn_dec.UseVisualStyleBackColor = true;
            this.SelectAxis_btn_dec.Click += new System.EventHandler(this.SelectAxis_btn_dec_Click);
            // 
            // SelectAxis_label
            // 
            this.SelectAxis_label.BackColor = System.Drawing.Color.LightCyan;
            resources.ApplyResources(this.SelectAxis_label, "SelectAxis_label");
            this.SelectAxis_label.Name = "SelectAxis_label";
            // 
            // app_all_btn
            // 
            resources.ApplyResources(this.app_all_btn, "app_all_btn");
            this.app_all_btn.Name = "app_all_btn";
            this.app_all_btn.UseVisualStyleBackColor = true;
            this.app_all_btn.Click += new System.EventHandler(this.app_all_btn_Click);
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
            this.shapeContainer1.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.lineShape1});
            this.shapeContainer1.TabStop = false;
            // 
            // app_thiscard_btn
            // 
            resources.ApplyResources(this.app_thiscard_btn, "app_thiscard_btn");
            this.app_thiscard_btn.Name = "app_thiscard_btn";
            this.app_thiscard_btn.UseVisualStyleBackColor = true;
            this.app_thiscard_btn.Click += new System.EventHandler(this.app_thiscard_btn_Click);
            // 
            // groupBox8
            // 
            this.groupBox8.Controls.Add(this.TB_SHOW);
            resources.ApplyResources(this.groupBox8, "groupBox8");
            this.groupBox8.Name = "groupBox8";
            this.groupBox8.TabStop = false;
            // 
            // TB_SHOW
            // 
            this.TB_SHOW.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_SHOW.BorderStyle = System.Windows.Forms.BorderStyle.None;
            resources.ApplyResources(this.TB_SHOW, "TB_SHOW");
            this.TB_SHOW.ForeColor = System.Drawing.SystemColors.WindowText;
            this.TB_SHOW.Name = "TB_SHOW";
            this.TB_SHOW.ReadOnly = true;
            this.TB_SHOW.TabStop = false;
            // 
            // frmConfig_InterfaceIO
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.groupBox8);
            this.Controls.Add(this.app_thiscard_btn);
            this.Controls.Add(this.app_all_btn);
            this.Controls.Add(this.SelectAxis_btn_inc);
            this.Controls.Add(this.SelectAxis_btn_dec);
            this.Controls.Add(this.SelectAxis_label);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.groupBox26);
            this.Controls.Add(this.groupBox12);
            this.Controls.Add(this.shapeContainer1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmConfig_InterfaceIO";
            this.ShowIcon = false;
            this.Load += new System.EventHandler(this.frmConfig_InterfaceIO_Load);
            this.Activated += new System.EventHandler(this.frmConfig_InterfaceIO_Activated);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            this.groupBox5.ResumeLayout(false);
            this.groupBox5.PerformLayout();
            this.groupBox6.ResumeLayout(false);
            this.groupBox6.PerformLayout();
            this.groupBox7.ResumeLayout(false);
            this.GB_M314_ERC_TIME.ResumeLayout(false);
            this.GB_M314_ERC_TIME.PerformLayout();
            this.GB_M114G_ERC_TIME.ResumeLayout(false);
            this.GB_M114G_ERC_TIME.PerformLayout();
            this.GB_ERC_logic.ResumeLayout(false);
            this.GB_ERC_logic.PerformLayout();
            this.groupBox12.ResumeLayout(false);
            this.GB_314_LTC_Src.ResumeLayout(false);
            this.GB_314_LTC_Src.PerformLayout();
            this.groupBox24.ResumeLayout(false);
            this.groupBox24.PerformLayout();
            this.GB_EL_MODE.ResumeLayout(false);
            this.GB_EL_MODE.PerformLayout();
            this.groupBox11.ResumeLayout(false);
            this.groupBox11.PerformLayout();
            this.groupBox22.ResumeLayout(false);
            this.groupBox22.PerformLayout();
            this.groupBox20.ResumeLayout(false);
            this.groupBox20.PerformLayout();
            this.groupBox13.ResumeLayout(false);
            this.GB_314_SD_mode.ResumeLayout(false);
            this.GB_314_SD_mode.PerformLayout();
            this.GB_SD_mode.ResumeLayout(false);
            this.GB_SD_mode.PerformLayout();
            this.GB_SD_LTC.ResumeLayout(false);
            this.GB_SD_LTC.PerformLayout();
            this.groupBox14.ResumeLayout(false);
            this.groupBox14.PerformLayout();
            this.groupBox15.ResumeLayout(false);
            this.groupBox15.PerformLayout();
            this.groupBox26.ResumeLayout(false);
            this.groupBox8.ResumeLayout(false);
            this.groupBox8.PerformLayout();
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.RadioButton RB_alm_logic1;
        private System.Windows.Forms.RadioButton RB_alm_logic0;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.RadioButton RB_alm_mode1;
        private System.Windows.Forms.RadioButton RB_alm_mode0;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.GroupBox groupBox5;
        private System.Windows.Forms.RadioButton RB_inp_able1;
        private System.Windows.Forms.RadioButton RB_inp_able0;
        private System.Windows.Forms.GroupBox groupBox6;
        private System.Windows.Forms.RadioButton RB_inp_logic1;
        private System.Windows.Forms.RadioButton RB_inp_logic0;
        private System.Windows.Forms.CheckBox SVON;
        private System.Windows.Forms.CheckBox Alarm_Reset;
        private System.Windows.Forms.GroupBox groupBox7;
        private System.Windows.Forms.CheckBox Erc_out;
        private System.Windows.Forms.CheckBox AutoErc;
        private System.Windows.Forms.GroupBox GB_M114G_ERC_TIME;
        private System.Windows.Forms.RadioButton RB_erc_time7;
        private System.Windows.Forms.RadioButton RB_erc_time3;
        private System.Windows.Forms.RadioButton RB_erc_time6;
        private System.Windows.Forms.RadioButton RB_erc_time2;
        private System.Windows.Forms.RadioButton RB_erc_time5;
        private System.Windows.Forms.RadioButton RB_erc_time1;
        private System.Windows.Forms.RadioButton RB_erc_time4;
        private System.Windows.Forms.RadioButton RB_erc_time0;
        private System.Windows.Forms.GroupBox GB_ERC_logic;
        private System.Windows.Forms.RadioButton RB_erc_logic1;
        private System.Windows.Forms.RadioButton RB_erc_logic0;
        private System.Windows.Forms.GroupBox groupBox12;
        private System.Windows.Forms.GroupBox groupBox13;
        private System.Windows.Forms.GroupBox groupBox14;
        private System.Windows.Forms.RadioButton RB_SD_able1;
        private System.Windows.Forms.RadioButton RB_SD_able0;
        private System.Windows.Forms.GroupBox groupBox15;
        private System.Windows.Forms.RadioButton RB_SD_logic1;
        private System.Windows.Forms.RadioButton RB_SD_logic0;
        private System.Windows.Forms.GroupBox GB_SD_mode;
        private System.Windows.Forms.RadioButton RB_ResMode1;
        private System.Windows.Forms.RadioButton RB_ResMode0;
        private System.Windows.Forms.GroupBox GB_SD_LTC;
        private System.Windows.Forms.RadioButton RB_SD_LTC1;
        private System.Windows.Forms.RadioButton RB_SD_LTC0;
        private System.Windows.Forms.GroupBox GB_EL_MODE;
        private System.Windows.Forms.RadioButton RB_el_logic1;
        private System.Windows.Forms.RadioButton RB_el_logic0;
        private System.Windows.Forms.GroupBox groupBox24;
        private System.Windows.Forms.RadioButton RB_LTC_logic1;
        private System.Windows.Forms.RadioButton RB_LTC_logic0;
        private System.Windows.Forms.GroupBox groupBox22;
        private System.Windows.Forms.RadioButton RB_ez_logic1;
        private System.Windows.Forms.RadioButton RB_ez_logic0;
        private System.Windows.Forms.GroupBox groupBox20;
        private System.Windows.Forms.RadioButton RB_org_logic1;
        private System.Windows.Forms.RadioButton RB_org_logic0;
        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.Button SelectAxis_btn_inc;
        private System.Windows.Forms.Button SelectAxis_btn_dec;
        private System.Windows.Forms.Label SelectAxis_label;
        private System.Windows.Forms.Button app_all_btn;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private System.Windows.Forms.GroupBox groupBox26;
        private System.Windows.Forms.Button app_thiscard_btn;
        private System.Windows.Forms.GroupBox groupBox11;
        private System.Windows.Forms.RadioButton RB_ell_logic1;
        private System.Windows.Forms.RadioButton RB_ell_logic0;
        private System.Windows.Forms.GroupBox GB_M314_ERC_TIME;
        private System.Windows.Forms.RadioButton RB_M314_erc_time7;
        private System.Windows.Forms.RadioButton RB_M314_erc_time3;
        private System.Windows.Forms.RadioButton RB_M314_erc_time6;
        private System.Windows.Forms.RadioButton RB_M314_erc_time2;
        private System.Windows.Forms.RadioButton RB_M314_erc_time5;
        private System.Windows.Forms.RadioButton RB_M314_erc_time1;
        private System.Windows.Forms.RadioButton RB_M314_erc_time4;
        private System.Windows.Forms.RadioButton RB_M314_erc_time0;
        private System.Windows.Forms.GroupBox GB_314_LTC_Src;
        private System.Windows.Forms.RadioButton RB_LTC_Src3;
        private System.Windows.Forms.RadioButton RB_LTC_Src2;
        private System.Windows.Forms.RadioButton RB_LTC_Src1;
        private System.Windows.Forms.RadioButton RB_LTC_Src0;
        private System.Windows.Forms.GroupBox GB_314_SD_mode;
        private System.Windows.Forms.RadioButton RB_M314_ResMode1;
        private System.Windows.Forms.RadioButton RB_M314_ResMode0;
        private System.Windows.Forms.RadioButton RB_M314_ResMode3;
        private System.Windows.Forms.RadioButton RB_M314_ResMode2;
        private System.Windows.Forms.GroupBox GB_314_LTC;
        private System.Windows.Forms.GroupBox groupBox8;
        private System.Windows.Forms.TextBox TB_SHOW;
    }
}
