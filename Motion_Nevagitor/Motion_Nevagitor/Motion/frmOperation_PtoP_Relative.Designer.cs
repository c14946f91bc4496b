namespace Motion_Nevagitor.Motion
{
    partial class frmOperation_PtoP_Relative
    {
        private System.ComponentModel.IContainer components;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmOperation_PtoP_Relative));
            this.btn_stop_all = new System.Windows.Forms.Button();
            this.btn_goB_all = new System.Windows.Forms.Button();
            this.btn_goA_all = new System.Windows.Forms.Button();
            this.chk_rpt3 = new System.Windows.Forms.CheckBox();
            this.chk_svacc3 = new System.Windows.Forms.CheckBox();
            this.chk_rpt2 = new System.Windows.Forms.CheckBox();
            this.chk_svacc2 = new System.Windows.Forms.CheckBox();
            this.chk_rpt1 = new System.Windows.Forms.CheckBox();
            this.chk_svacc1 = new System.Windows.Forms.CheckBox();
            this.chk_rpt0 = new System.Windows.Forms.CheckBox();
            this.chk_svacc0 = new System.Windows.Forms.CheckBox();
            this.btn_stop2 = new System.Windows.Forms.Button();
            this.button13 = new System.Windows.Forms.Button();
            this.btn_goB_2 = new System.Windows.Forms.Button();
            this.btn_goA_2 = new System.Windows.Forms.Button();
            this.btn_stop3 = new System.Windows.Forms.Button();
            this.btn_goB_3 = new System.Windows.Forms.Button();
            this.btn_goA_3 = new System.Windows.Forms.Button();
            this.btn_stop1 = new System.Windows.Forms.Button();
            this.button8 = new System.Windows.Forms.Button();
            this.btn_goB_1 = new System.Windows.Forms.Button();
            this.btn_goA_1 = new System.Windows.Forms.Button();
            this.btn_stop0 = new System.Windows.Forms.Button();
            this.btn_goB_0 = new System.Windows.Forms.Button();
            this.btn_goA_0 = new System.Windows.Forms.Button();
            this.TB_svdec3 = new System.Windows.Forms.TextBox();
            this.TB_svdec2 = new System.Windows.Forms.TextBox();
            this.TB_svdec1 = new System.Windows.Forms.TextBox();
            this.TB_svdec0 = new System.Windows.Forms.TextBox();
            this.lbl_Svdec = new System.Windows.Forms.Label();
            this.TB_svacc3 = new System.Windows.Forms.TextBox();
            this.TB_svacc2 = new System.Windows.Forms.TextBox();
            this.TB_svacc1 = new System.Windows.Forms.TextBox();
            this.TB_svacc0 = new System.Windows.Forms.TextBox();
            this.LBL_SV = new System.Windows.Forms.Label();
            this.TB_acc_time3 = new System.Windows.Forms.TextBox();
            this.TB_acc_time2 = new System.Windows.Forms.TextBox();
            this.TB_acc_time1 = new System.Windows.Forms.TextBox();
            this.TB_acc_time0 = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.TB_max_vel3 = new System.Windows.Forms.TextBox();
            this.TB_max_vel2 = new System.Windows.Forms.TextBox();
            this.TB_max_vel1 = new System.Windows.Forms.TextBox();
            this.TB_max_vel0 = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.TB_str_vel3 = new System.Windows.Forms.TextBox();
            this.TB_str_vel2 = new System.Windows.Forms.TextBox();
            this.TB_str_vel1 = new System.Windows.Forms.TextBox();
            this.TB_str_vel0 = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.TB_dist3 = new System.Windows.Forms.TextBox();
            this.TB_dist2 = new System.Windows.Forms.TextBox();
            this.TB_dist1 = new System.Windows.Forms.TextBox();
            this.TB_dist0 = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.TB_dec_time3 = new System.Windows.Forms.TextBox();
            this.TB_dec_time2 = new System.Windows.Forms.TextBox();
            this.TB_dec_time1 = new System.Windows.Forms.TextBox();
            this.TB_dec_time0 = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.label9 = new System.Windows.Forms.Label();
            this.TB_rpt_delay = new System.Windows.Forms.TextBox();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.btn_rep_stop_0 = new System.Windows.Forms.Button();
            this.btn_rep_stop_1 = new System.Windows.Forms.Button();
            this.btn_rep_stop_3 = new System.Windows.Forms.Button();
            this.btn_rep_stop_2 = new System.Windows.Forms.Button();
            this.btn_rep_stop_all = new System.Windows.Forms.Button();
            this.GB_show_code = new System.Windows.Forms.GroupBox();
            this.TB_SHOW = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.chk_sync_m114gl = new System.Windows.Forms.CheckBox();
            this.GB_show_code.SuspendLayout();
            this.SuspendLayout();
            // 
            // btn_stop_all
            // 
            resources.ApplyResources(this.btn_stop_all, "btn_stop_all");
            this.btn_stop_all.Name = "btn_stop_all";
            this.btn_stop_all.UseVisualStyleBackColor = true;
            this.btn_stop_all.Click += new System.EventHandler(this.btn_stop_all_Click);
            // 
            // btn_goB_all
            // 
            resources.ApplyResources(this.btn_goB_all, "btn_goB_all");
            this.btn_goB_all.Name = "btn_goB_all";
            this.btn_goB_all.UseVisualStyleBackColor = true;
            this.btn_goB_all.Click += new System.EventHandler(this.btn_goB_all_Click);
            // 
            // btn_goA_all
            // 
            resources.ApplyResources(this.btn_goA_all, "btn_goA_all");
            this.btn_goA_all.Name = "btn_goA_all";
            this.btn_goA_all.UseVisualStyleBackColor = true;
            this.btn_goA_all.Click += new System.EventHandler(this.btn_goA_all_Click);
            // 
            // chk_rpt3
            // 
            resources.ApplyResources(this.chk_rpt3, "chk_rpt3");
            this.chk_rpt3.Name = "chk_rpt3";
            this.chk_rpt3.Tag = "3";
            this.chk_rpt3.UseVisualStyleBackColor = true;
            this.chk_rpt3.CheckedChanged += new System.EventHandler(this.chk_rpt_CheckedChanged);
            // 
            // chk_svacc3
            // 
            resources.ApplyResources(this.chk_svacc3, "chk_svacc3");
            this.chk_svacc3.Name = "chk_svacc3";
            this.chk_svacc3.Tag = "3";
            this.chk_svacc3.UseVisualStyleBackColor = true;
            this.chk_svacc3.CheckedChanged += new System.EventHandler(this.chk_svacc_CheckedChanged);
            // 
            // chk_rpt2
            // 
            resources.ApplyResources(this.chk_rpt2, "chk_rpt2");
            this.chk_rpt2.Name = "chk_rpt2";
            this.chk_rpt2.Tag = "2";
            this.chk_rpt2.UseVisualStyleBackColor = true;
            this.chk_rpt2.CheckedChanged += new System.EventHandler(this.chk_rpt_CheckedChanged);
            // 
            // chk_svacc2
            // 
            resources.ApplyResources(this.chk_svacc2, "chk_svacc2");
            this.chk_svacc2.Name = "chk_svacc2";
            this.chk_svacc2.Tag = "2";
            this.chk_svacc2.UseVisualStyleBackColor = true;
            this.chk_svacc2.CheckedChanged += new System.EventHandler(this.chk_svacc_CheckedChanged);
            // 
            // chk_rpt1
            // 
            resources.ApplyResources(this.chk_rpt1, "chk_rpt1");
            this.chk_rpt1.Name = "chk_rpt1";
            this.chk_rpt1.Tag = "1";
            this.chk_rpt1.UseVisualStyleBackColor = true;
            this.chk_rpt1.CheckedChanged += new System.EventHandler(this.chk_rpt_CheckedChanged);
            // 
            // chk_svacc1
            // 
            resources.ApplyResources(this.chk_svacc1, "chk_svacc1");
            this.chk_svacc1.Name = "chk_svacc1";
            this.chk_svacc1.Tag = "1";
            this.chk_svacc1.UseVisualStyleBackColor = true;
            this.chk_svacc1.CheckedChanged += new System.EventHandler(this.chk_svacc_CheckedChanged);
            // 
            // chk_rpt0
            // 
            resources.ApplyResources(this.chk_rpt0, "chk_rpt0");
            this.chk_rpt0.Name = "chk_rpt0";
            this.chk_rpt0.Tag = "0";
            this.chk_rpt0.UseVisualStyleBackColor = true;
            this.chk_rpt0.CheckedChanged += new System.EventHandler(this.chk_rpt_CheckedChanged);
            // 
            // chk_svacc0
            // 
            resources.ApplyResources(this.chk_svacc0, "chk_svacc0");
            this.chk_svacc0.Name = "chk_svacc0";
            this.chk_svacc0.Tag = "0";
            this.chk_svacc0.UseVisualStyleBackColor = true;
            this.chk_svacc0.CheckedChanged += new System.EventHandler(this.chk_svacc_CheckedChanged);
            // 
            // btn_stop2
            // 
            resources.ApplyResources(this.btn_stop2, "btn_stop2");
            this.btn_stop2.Name = "btn_stop2";
            this.btn_stop2.Tag = "2";
            this.btn_stop2.UseVisualStyleBackColor = true;
            this.btn_stop2.Click += new System.EventHandler(this.btn_stop_Click);
            // 
            // button13
            // 
            resources.ApplyResources(this.button13, "button13");
            this.button13.Name = "button13";
            this.button13.UseVisualStyleBackColor = true;
            // 
            // btn_goB_2
            // 
            resources.ApplyResources(this.btn_goB_2, "btn_goB_2");
            this.btn_goB_2.Name = "btn_goB_2";
            this.btn_goB_2.Tag = "2";
            this.btn_goB_2.UseVisualStyleBackColor = true;
            this.btn_goB_2.Click += new System.EventHandler(this.btn_goB_Click);
            // 
            // btn_goA_2
            // 
            resources.ApplyResources(this.btn_goA_2, "btn_goA_2");
            this.btn_goA_2.Name = "btn_goA_2";
            this.btn_goA_2.Tag = "2";
            this.btn_goA_2.UseVisualStyleBackColor = true;
            this.btn_goA_2.Click += new System.EventHandler(this.btn_goA_Click);
            // 
            // btn_stop3
            // 
            resources.ApplyResources(this.btn_stop3, "btn_stop3");
            this.btn_stop3.Name = "btn_stop3";
            this.btn_stop3.Tag = "3";
            this.btn_stop3.UseVisualStyleBackColor = true;
            this.btn_stop3.Click += new System.EventHandler(this.btn_stop_Click);
            // 
            // btn_goB_3
            // 
            resources.ApplyResources(this.btn_goB_3, "btn_goB_3");
            this.btn_goB_3.Name = "btn_goB_3";
            this.btn_goB_3.Tag = "3";
            this.btn_goB_3.UseVisualStyleBackColor = true;
            this.btn_goB_3.Click += new System.EventHandler(this.btn_goB_Click);
            // 
            // btn_goA_3
            // 
            resources.ApplyResources(this.btn_goA_3, "btn_goA_3");
            this.btn_goA_3.Name = "btn_goA_3";
            this.btn_goA_3.Tag = "3";
            this.btn_goA_3.UseVisualStyleBackColor = true;
            this.btn_goA_3.Click += new System.EventHandler(this.btn_goA_Click);
            // 
            // btn_stop1
            // 
            resources.ApplyResources(this.btn_stop1, "btn_stop1");
            this.btn_stop1.Name = "btn_stop1";
            this.btn_stop1.Tag = "1";
            this.btn_stop1.UseVisualStyleBackColor = true;
            this.btn_stop1.Click += new System.EventHandler(this.btn_stop_Click);
            // 
            // button8
            // 
            resources.ApplyResources(this.button8, "button8");
            this.button8.Name = "button8";
            this.button8.UseVisualStyleBackColor = true;
            // 
            // btn_goB_1
            // 
            resources.ApplyResources(this.btn_goB_1, "btn_goB_1");
            this.btn_goB_1.Name = "btn_goB_1";
            this.btn_goB_1.Tag = "1";
            this.btn_goB_1.UseVisualStyleBackColor = true;
            this.btn_goB_1.Click += new System.EventHandler(this.btn_goB_Click);
            // 
            // btn_goA_1
            // 
            resources.ApplyResources(this.btn_goA_1, "btn_goA_1");
            this.btn_goA_1.Name = "btn_goA_1";
            this.btn_goA_1.Tag = "1";
            this.btn_goA_1.UseVisualStyleBackColor = true;
            this.btn_goA_1.Click += new System.EventHandler(this.btn_goA_Click);
            // 
            // btn_stop0
            // 
            resources.ApplyResources(this.btn_stop0, "btn_stop0");
            this.btn_stop0.Name = "btn_stop0";
            this.btn_stop0.Tag = "0";
            this.btn_stop0.UseVisualStyleBackColor = true;
            this.btn_stop0.Click += new System.EventHandler(this.btn_stop_Click);
            // 
            // btn_goB_0
            // 
            resources.ApplyResources(this.btn_goB_0, "btn_goB_0");
            this.btn_goB_0.Name = "btn_goB_0";
            this.btn_goB_0.Tag = "0";
            this.btn_goB_0.UseVisualStyleBackColor = true;
            this.btn_goB_0.Click += new System.EventHandler(this.btn_goB_Click);
            // 
            // btn_goA_0
            // 
            resources.ApplyResources(this.btn_goA_0, "btn_goA_0");
            this.btn_goA_0.Name = "btn_goA_0";
            this.btn_goA_0.Tag = "0";
            this.btn_goA_0.UseVisualStyleBackColor = true;
            this.btn_goA_0.Click += new System.EventHandler(this.btn_goA_Click);
            // 
            // TB_svdec3
            // 
            resources.ApplyResources(this.TB_svdec3, "TB_svdec3");
            this.TB_svdec3.Name = "TB_svdec3";
            this.TB_svdec3.Tag = "3";
            this.TB_svdec3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_svdec2
            // 
            resources.ApplyResources(this.TB_svdec2, "TB_svdec2");
            this.TB_svdec2.Name = "TB_svdec2";
            this.TB_svdec2.Tag = "2";
            this.TB_svdec2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_svdec1
            // 
            resources.ApplyResources(this.TB_svdec1, "TB_svdec1");
            this.TB_svdec1.Name = "TB_svdec1";
            this.TB_svdec1.Tag = "1";
            this.TB_svdec1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_svdec0
            // 
            resources.ApplyResources(this.TB_svdec0, "TB_svdec0");
            this.TB_svdec0.Name = "TB_svdec0";
            this.TB_svdec0.Tag = "0";
            this.TB_svdec0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // lbl_Svdec
            // 
            resources.ApplyResources(this.lbl_Svdec, "lbl_Svdec");
            this.lbl_Svdec.Name = "lbl_Svdec";
            // 
            // TB_svacc3
            // 
            resources.ApplyResources(this.TB_svacc3, "TB_svacc3");
            this.TB_svacc3.Name = "TB_svacc3";
            this.TB_svacc3.Tag = "15";
            this.TB_svacc3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_svacc2
            // 
            resources.ApplyResources(this.TB_svacc2, "TB_svacc2");
            this.TB_svacc2.Name = "TB_svacc2";
            this.TB_svacc2.Tag = "14";
            this.TB_svacc2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_svacc1
            // 
            resources.ApplyResources(this.TB_svacc1, "TB_svacc1");
            this.TB_svacc1.Name = "TB_svacc1";
            this.TB_svacc1.Tag = "13";
            this.TB_svacc1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_svacc0
            // 
            resources.ApplyResources(this.TB_svacc0, "TB_svacc0");
            this.TB_svacc0.Name = "TB_svacc0";
            this.TB_svacc0.Tag = "12";
            this.TB_svacc0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // LBL_SV
            // 
            resources.ApplyResources(this.LBL_SV, "LBL_SV");
            this.LBL_SV.Name = "LBL_SV";
            // 
            // TB_acc_time3
            // 
            resources.ApplyResources(this.TB_acc_time3, "TB_acc_time3");
            this.TB_acc_time3.Name = "TB_acc_time3";
            this.TB_acc_time3.Tag = "11";
            this.TB_acc_time3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_acc_time2
            // 
            resources.ApplyResources(this.TB_acc_time2, "TB_acc_time2");
            this.TB_acc_time2.Name = "TB_acc_time2";
            this.TB_acc_time2.Tag = "10";
            this.TB_acc_time2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_acc_time1
            // 
            resources.ApplyResources(this.TB_acc_time1, "TB_acc_time1");
            this.TB_acc_time1.Name = "TB_acc_time1";
            this.TB_acc_time1.Tag = "9";
            this.TB_acc_time1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_acc_time0
            // 
            resources.ApplyResources(this.TB_acc_time0, "TB_acc_time0");
            this.TB_acc_time0.Name = "TB_acc_time0";
            this.TB_acc_time0.Tag = "8";
            this.TB_acc_time0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label3
            // 
            resources.ApplyResources(this.label3, "label3");
            this.label3.Name = "label3";
            // 
            // TB_max_vel3
            // 
            resources.ApplyResources(this.TB_max_vel3, "TB_max_vel3");
            this.TB_max_vel3.Name = "TB_max_vel3";
            this.TB_max_vel3.Tag = "7";
            this.TB_max_vel3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_max_vel2
            // 
            resources.ApplyResources(this.TB_max_vel2, "TB_max_vel2");
            this.TB_max_vel2.Name = "TB_max_vel2";
            this.TB_max_vel2.Tag = "6";
            this.TB_max_vel2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_max_vel1
            // 
            resources.ApplyResources(this.TB_max_vel1, "TB_max_vel1");
            this.TB_max_vel1.Name = "TB_max_vel1";
            this.TB_max_vel1.Tag = "5";
            this.TB_max_vel1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_max_vel0
            // 
            resources.ApplyResources(this.TB_max_vel0, "TB_max_vel0");
            this.TB_max_vel0.Name = "TB_max_vel0";
            this.TB_max_vel0.Tag = "4";
            this.TB_max_vel0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label2
            // 
            resources.ApplyResources(this.label2, "label2");
            this.label2.Name = "label2";
            // 
            // TB_str_vel3
            // 
            resources.ApplyResources(this.TB_str_vel3, "TB_str_vel3");
            this.TB_str_vel3.Name = "TB_str_vel3";
            this.TB_str_vel3.Tag = "3";
            this.TB_str_vel3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_str_vel2
            // 
            resources.ApplyResources(this.TB_str_vel2, "TB_str_vel2");
            this.TB_str_vel2.Name = "TB_str_vel2";
            this.TB_str_vel2.Tag = "2";
            this.TB_str_vel2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_str_vel1
            // 
            resources.ApplyResources(this.TB_str_vel1, "TB_str_vel1");
            this.TB_str_vel1.Name = "TB_str_vel1";
            this.TB_str_vel1.Tag = "1";
            this.TB_str_vel1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_str_vel0
            // 
            resources.ApplyResources(this.TB_str_vel0, "TB_str_vel0");
            this.TB_str_vel0.Name = "TB_str_vel0";
            this.TB_str_vel0.Tag = "0";
            this.TB_str_vel0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label1
            // 
            resources.ApplyResources(this.label1, "label1");
            this.label1.Name = "label1";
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
            // TB_dist3
            // 
            resources.ApplyResources(this.TB_dist3, "TB_dist3");
            this.TB_dist3.Name = "TB_dist3";
            this.TB_dist3.Tag = "3";
            this.TB_dist3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_dist2
            // 
            resources.ApplyResources(this.TB_dist2, "TB_dist2");
            this.TB_dist2.Name = "TB_dist2";
            this.TB_dist2.Tag = "2";
            this.TB_dist2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_dist1
            // 
            resources.ApplyResources(this.TB_dist1, "TB_dist1");
            this.TB_dist1.Name = "TB_dist1";
            this.TB_dist1.Tag = "1";
            this.TB_dist1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_dist0
            // 
            resources.ApplyResources(this.TB_dist0, "TB_dist0");
            this.TB_dist0.Name = "TB_dist0";
            this.TB_dist0.Tag = "0";
            this.TB_dist0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label6
            // 
            resources.ApplyResources(this.label6, "label6");
            this.label6.Name = "label6";
            // 
            // TB_dec_time3
            // 
            resources.ApplyResources(this.TB_dec_time3, "TB_dec_time3");
            this.TB_dec_time3.Name = "TB_dec_time3";
            this.TB_dec_time3.Tag = "11";
            this.TB_dec_time3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_dec_time2
            // 
            resources.ApplyResources(this.TB_dec_time2, "TB_dec_time2");
            this.TB_dec_time2.Name = "TB_dec_time2";
            this.TB_dec_time2.Tag = "10";
            this.TB_dec_time2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_dec_time1
            // 
            resources.ApplyResources(this.TB_dec_time1, "TB_dec_time1");
            this.TB_dec_time1.Name = "TB_dec_time1";
            this.TB_dec_time1.Tag = "9";
            this.TB_dec_time1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_dec_time0
            // 
            resources.ApplyResources(this.TB_dec_time0, "TB_dec_time0");
            this.TB_dec_time0.Name = "TB_dec_time0";
            this.TB_dec_time0.Tag = "8";
            this.TB_dec_time0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label7
            // 
            resources.ApplyResources(this.label7, "label7");
            this.label7.Name = "label7";
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // label9
            // 
            resources.ApplyResources(this.label9, "label9");
            this.label9.Name = "label9";
            // 
            // TB_rpt_delay
            // 
            resources.ApplyResources(this.TB_rpt_delay, "TB_rpt_delay");
            this.TB_rpt_delay.Name = "TB_rpt_delay";
            this.TB_rpt_delay.Tag = "0";
            this.TB_rpt_delay.TextChanged += new System.EventHandler(this.TB_rpt_delay_TextChanged);
            // 
            // shapeContainer1
            // 
            resources.ApplyResources(this.shapeContainer1, "shapeContainer1");
            this.shapeContainer1.Name = "shapeContainer1";
            this.shapeContainer1.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.lineShape1});
            this.shapeContainer1.TabStop = false;
            // 
            // lineShape1
            // 
            resources.ApplyResources(this.lineShape1, "lineShape1");
            this.lineShape1.Name = "lineShape1";
            // 
            // btn_rep_stop_0
            // 
            resources.ApplyResources(this.btn_rep_stop_0, "btn_rep_stop_0");
            this.btn_rep_stop_0.Name = "btn_rep_stop_0";
            this.btn_rep_stop_0.Tag = "0";
            this.btn_rep_stop_0.UseVisualStyleBackColor = true;
            this.btn_rep_stop_0.Click += new System.EventHandler(this.btn_rep_stop_Click);
            // 
            // btn_rep_stop_1
            // 
            resources.ApplyResources(this.btn_rep_stop_1, "btn_rep_stop_1");
            this.btn_rep_stop_1.Name = "btn_rep_stop_1";
            this.btn_rep_stop_1.Tag = "1";
            this.btn_rep_stop_1.UseVisualStyleBackColor = true;
            this.btn_rep_stop_1.Click += new System.EventHandler(this.btn_rep_stop_Click);
            // 
            // btn_rep_stop_3
            // 
            resources.ApplyResources(this.btn_rep_stop_3, "btn_rep_stop_3");
            this.btn_rep_stop_3.Name = "btn_rep_stop_3";
            this.btn_rep_stop_3.Tag = "3";
            this.btn_rep_stop_3.UseVisualStyleBackColor = true;
            this.btn_rep_stop_3.Click += new System.EventHandler(this.btn_rep_stop_Click);
            // 
            // btn_rep_stop_2
            // 
            resources.ApplyResources(this.btn_rep_stop_2, "btn_rep_stop_2");
            this.btn_rep_stop_2.Name = "btn_rep_stop_2";
            this.btn_rep_stop_2.Tag = "2";
            this.btn_rep_stop_2.UseVisualStyleBackColor = true;
            this.btn_rep_stop_2.Click += new System.EventHandler(this.btn_rep_stop_Click);
            // 
            // btn_rep_stop_all
            // 
            resources.ApplyResources(this.btn_rep_stop_all, "btn_rep_stop_all");
            this.btn_rep_stop_all.Name = "btn_rep_stop_all";
            this.btn_rep_stop_all.UseVisualStyleBackColor = true;
            this.btn_rep_stop_all.Click += new System.EventHandler(this.btn_rep_stop_all_Click);
            // 
            // GB_show_code
            // 
            this.GB_show_code.Controls.Add(this.TB_SHOW);
            resources.ApplyResources(this.GB_show_code, "GB_show_code");
            this.GB_show_code.Name = "GB_show_code";
            this.GB_show_code.TabStop = false;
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
            // label4
            // 
            resources.ApplyResources(this.label4, "label4");
            this.label4.Name = "label4";
            // 
            // chk_sync_m114gl
            // 
            resources.ApplyResources(this.chk_sync_m114gl, "chk_sync_m114gl");
            this.chk_sync_m114gl.Name = "chk_sync_m114gl";
            this.chk_sync_m114gl.Tag = "0";
            this.chk_sync_m114gl.UseVisualStyleBackColor = true;
            // 
            // frmOperation_PtoP_Relative
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.chk_sync_m114gl);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.GB_show_code);
            this.Controls.Add(this.btn_rep_stop_all);
            this.Controls.Add(this.btn_rep_stop_3);
            this.Controls.Add(this.btn_rep_stop_2);
            this.Controls.Add(this.btn_rep_stop_1);
            this.Controls.Add(this.btn_rep_stop_0);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.TB_rpt_delay);
            this.Controls.Add(this.TB_dec_time3);
            this.Controls.Add(this.TB_dec_time2);
            this.Controls.Add(this.TB_dec_time1);
            this.Controls.Add(this.TB_dec_time0);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.TB_dist3);
            this.Controls.Add(this.TB_dist2);
            this.Controls.Add(this.TB_dist1);
            this.Controls.Add(this.TB_dist0);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.btn_stop_all);
            this.Controls.Add(this.btn_goB_all);
            this.Controls.Add(this.btn_goA_all);
            this.Controls.Add(this.chk_rpt3);
            this.Controls.Add(this.chk_svacc3);
            this.Controls.Add(this.chk_rpt2);
            this.Controls.Add(this.chk_svacc2);
            this.Controls.Add(this.chk_rpt1);
            this.Controls.Add(this.chk_svacc1);
            this.Controls.Add(this.chk_rpt0);
            this.Controls.Add(this.chk_svacc0);
            this.Controls.Add(this.btn_stop2);
            this.Controls.Add(this.button13);
            this.Controls.Add(this.btn_goB_2);
            this.Controls.Add(this.btn_goA_2);
            this.Controls.Add(this.btn_stop3);
            this.Controls.Add(this.btn_goB_3);
            this.Controls.Add(this.btn_goA_3);
            this.Controls.Add(this.btn_stop1);
            this.Controls.Add(this.button8);
            this.Controls.Add(this.btn_goB_1);
            this.Controls.Add(this.btn_goA_1);
            this.Controls.Add(this.btn_stop0);
            this.Controls.Add(this.btn_goB_0);
            this.Controls.Add(this.btn_goA_0);
            this.Controls.Add(this.TB_svdec3);
            this.Controls.Add(this.TB_svdec2);
            this.Controls.Add(this.TB_svdec1);
            this.Controls.Add(this.TB_svdec0);
            this.Controls.Add(this.lbl_Svdec);
            this.Controls.Add(this.TB_svacc3);
            this.Controls.Add(this.TB_svacc2);
            this.Controls.Add(this.TB_svacc1);
            this.Controls.Add(this.TB_svacc0);
            this.Controls.Add(this.LBL_SV);
            this.Controls.Add(this.TB_acc_time3);
            this.Controls.Add(this.TB_acc_time2);
            this.Controls.Add(this.TB_acc_time1);
            this.Controls.Add(this.TB_acc_time0);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.TB_max_vel3);
            this.Controls.Add(this.TB_max_vel2);
            this.Controls.Add(this.TB_max_vel1);
            this.Controls.Add(this.TB_max_vel0);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.TB_str_vel3);
            this.Controls.Add(this.TB_str_vel2);
            this.Controls.Add(this.TB_str_vel1);
            this.Controls.Add(this.TB_str_vel0);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.shapeContainer1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmOperation_PtoP_Relative";
            this.ShowIcon = false;
            this.Load += new System.EventHandler(this.frmOperation_PtoP_Relative_Load);
            this.Activated += new System.EventHandler(this.frmOperation_PtoP_Relative_Activated);
            this.GB_show_code.ResumeLayout(false);
            this.GB_show_code.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Button btn_stop_all;
        private System.Windows.Forms.Button btn_goB_all;
        private System.Windows.Forms.Button btn_goA_all;
        private System.Windows.Forms.CheckBox chk_rpt3;
        private System.Windows.Forms.CheckBox chk_svacc3;
        private System.Windows.Forms.CheckBox chk_rpt2;
        private System.Windows.Forms.CheckBox chk_svacc2;
        private System.Windows.Forms.CheckBox chk_rpt1;
        private System.Windows.Forms.CheckBox chk_svacc1;
        private System.Windows.Forms.CheckBox chk_rpt0;
        private System.Windows.Forms.CheckBox chk_svacc0;
        private System.Windows.Forms.Button btn_stop2;
        private System.Windows.Forms.Button button13;
        private System.Windows.Forms.Button btn_goB_2;
        private System.Windows.Forms.Button btn_goA_2;
        private System.Windows.Forms.Button btn_stop3;
        private System.Windows.Forms.Button btn_goB_3;
        private System.Windows.Forms.Button btn_goA_3;
        private System.Windows.Forms.Button btn_stop1;
        private System.Windows.Forms.Button button8;
        private System.Windows.Forms.Button btn_goB_1;
        private System.Windows.Forms.Button btn_goA_1;
        private System.Windows.Forms.Button btn_stop0;
        private System.Windows.Forms.Button btn_goB_0;
        private System.Windows.Forms.Button btn_goA_0;
        private System.Windows.Forms.TextBox TB_svdec3;
        private System.Windows.Forms.TextBox TB_svdec2;
        private System.Windows.Forms.TextBox TB_svdec1;
        private System.Windows.Forms.TextBox TB_svdec0;
        private System.Windows.Forms.Label lbl_Svdec;
        private System.Windows.Forms.TextBox TB_svacc3;
        private System.Windows.Forms.TextBox TB_svacc2;
        private System.Windows.Forms.TextBox TB_svacc1;
        private System.Windows.Forms.TextBox TB_svacc0;
        private System.Windows.Forms.Label LBL_SV;
        private System.Windows.Forms.TextBox TB_acc_time3;
        private System.Windows.Forms.TextBox TB_acc_time2;
        private System.Windows.Forms.TextBox TB_acc_time1;
        private System.Windows.Forms.TextBox TB_acc_time0;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox TB_max_vel3;
        private System.Windows.Forms.TextBox TB_max_vel2;
        private System.Windows.Forms.TextBox TB_max_vel1;
        private System.Windows.Forms.TextBox TB_max_vel0;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox TB_str_vel3;
        private System.Windows.Forms.TextBox TB_str_vel2;
        private System.Windows.Forms.TextBox TB_str_vel1;
        private System.Windows.Forms.TextBox TB_str_vel0;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.TextBox TB_dist3;
        private System.Windows.Forms.TextBox TB_dist2;
        private System.Windows.Forms.TextBox TB_dist1;
        private System.Windows.Forms.TextBox TB_dist0;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox TB_dec_time3;
        private System.Windows.Forms.TextBox TB_dec_time2;
        private System.Windows.Forms.TextBox TB_dec_time1;
        private System.Windows.Forms.TextBox TB_dec_time0;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.TextBox TB_rpt_delay;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private System.Windows.Forms.Button btn_rep_stop_0;
        private System.Windows.Forms.Button btn_rep_stop_1;
        private System.Windows.Forms.Button btn_rep_stop_3;
        private System.Windows.Forms.Button btn_rep_stop_2;
        private System.Windows.Forms.Button btn_rep_stop_all;
        private System.Windows.Forms.GroupBox GB_show_code;
        private System.Windows.Forms.TextBox TB_SHOW;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.CheckBox chk_sync_m114gl;
    }
}
