namespace Motion_Nevagitor
{
    partial class frmOperation_Continuous
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmOperation_Continuous));
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.TB_str_vel0 = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.TB_str_vel1 = new System.Windows.Forms.TextBox();
            this.TB_str_vel3 = new System.Windows.Forms.TextBox();
            this.TB_str_vel2 = new System.Windows.Forms.TextBox();
            this.TB_max_vel3 = new System.Windows.Forms.TextBox();
            this.TB_max_vel2 = new System.Windows.Forms.TextBox();
            this.TB_max_vel1 = new System.Windows.Forms.TextBox();
            this.TB_max_vel0 = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.TB_acc_time3 = new System.Windows.Forms.TextBox();
            this.TB_acc_time2 = new System.Windows.Forms.TextBox();
            this.TB_acc_time1 = new System.Windows.Forms.TextBox();
            this.TB_acc_time0 = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.TB_svacc3 = new System.Windows.Forms.TextBox();
            this.TB_svacc2 = new System.Windows.Forms.TextBox();
            this.TB_svacc1 = new System.Windows.Forms.TextBox();
            this.TB_svacc0 = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.TB_fix_range3 = new System.Windows.Forms.TextBox();
            this.TB_fix_range2 = new System.Windows.Forms.TextBox();
            this.TB_fix_range1 = new System.Windows.Forms.TextBox();
            this.TB_fix_range0 = new System.Windows.Forms.TextBox();
            this.LBL_fix_speed = new System.Windows.Forms.Label();
            this.btn_goA_0 = new System.Windows.Forms.Button();
            this.btn_goB_0 = new System.Windows.Forms.Button();
            this.btn_stop0 = new System.Windows.Forms.Button();
            this.btn_stop1 = new System.Windows.Forms.Button();
            this.btn_goB_1 = new System.Windows.Forms.Button();
            this.btn_goA_1 = new System.Windows.Forms.Button();
            this.button8 = new System.Windows.Forms.Button();
            this.btn_stop3 = new System.Windows.Forms.Button();
            this.btn_goB_3 = new System.Windows.Forms.Button();
            this.btn_goA_3 = new System.Windows.Forms.Button();
            this.btn_stop2 = new System.Windows.Forms.Button();
            this.button13 = new System.Windows.Forms.Button();
            this.btn_goB_2 = new System.Windows.Forms.Button();
            this.btn_goA_2 = new System.Windows.Forms.Button();
            this.chk_svacc0 = new System.Windows.Forms.CheckBox();
            this.chk_fix0 = new System.Windows.Forms.CheckBox();
            this.chk_fix1 = new System.Windows.Forms.CheckBox();
            this.chk_svacc1 = new System.Windows.Forms.CheckBox();
            this.chk_fix2 = new System.Windows.Forms.CheckBox();
            this.chk_svacc2 = new System.Windows.Forms.CheckBox();
            this.chk_fix3 = new System.Windows.Forms.CheckBox();
            this.chk_svacc3 = new System.Windows.Forms.CheckBox();
            this.btn_stop_all = new System.Windows.Forms.Button();
            this.btn_goB_all = new System.Windows.Forms.Button();
            this.btn_goA_all = new System.Windows.Forms.Button();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.GB_show_code = new System.Windows.Forms.GroupBox();
            this.TB_SHOW = new System.Windows.Forms.TextBox();
            this.GB_show_code.SuspendLayout();
            this.SuspendLayout();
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
            // TB_str_vel1
            // 
            resources.ApplyResources(this.TB_str_vel1, "TB_str_vel1");
            this.TB_str_vel1.Name = "TB_str_vel1";
            this.TB_str_vel1.Tag = "1";
            this.TB_str_vel1.TextChanged += new System.EventHandler(this.TB_TextChanged);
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
            // label4
            // 
            resources.ApplyResources(this.label4, "label4");
            this.label4.Name = "label4";
            // 
            // TB_fix_range3
            // 
            resources.ApplyResources(this.TB_fix_range3, "TB_fix_range3");
            this.TB_fix_range3.Name = "TB_fix_range3";
            this.TB_fix_range3.Tag = "3";
            this.TB_fix_range3.TextChanged += new System.EventHandler(this.TB_fix_range_TextChanged);
            // 
            // TB_fix_range2
            // 
            resources.ApplyResources(this.TB_fix_range2, "TB_fix_range2");
            this.TB_fix_range2.Name = "TB_fix_range2";
            this.TB_fix_range2.Tag = "2";
            this.TB_fix_range2.TextChanged += new System.EventHandler(this.TB_fix_range_TextChanged);
            // 
            // TB_fix_range1
            // 
            resources.ApplyResources(this.TB_fix_range1, "TB_fix_range1");
            this.TB_fix_range1.Name = "TB_fix_range1";
            this.TB_fix_range1.Tag = "1";
            this.TB_fix_range1.TextChanged += new System.EventHandler(this.TB_fix_range_TextChanged);
            // 
            // TB_fix_range0
            // 
            resources.ApplyResources(this.TB_fix_range0, "TB_fix_range0");
            this.TB_fix_range0.Name = "TB_fix_range0";
            this.TB_fix_range0.Tag = "0";
            this.TB_fix_range0.TextChanged += new System.EventHandler(this.TB_fix_range_TextChanged);
            // 
            // LBL_fix_speed
            // 
            resources.ApplyResources(this.LBL_fix_speed, "LBL_fix_speed");
            this.LBL_fix_speed.Name = "LBL_fix_speed";
            // 
            // btn_goA_0
            // 
            resources.ApplyResources(this.btn_goA_0, "btn_goA_0");
            this.btn_goA_0.Name = "btn_goA_0";
            this.btn_goA_0.Tag = "0";
            this.btn_goA_0.UseVisualStyleBackColor = true;
            this.btn_goA_0.Click += new System.EventHandler(this.btn_goA_Click);
            // 
            // btn_goB_0
            // 
            resources.ApplyResources(this.btn_goB_0, "btn_goB_0");
            this.btn_goB_0.Name = "btn_goB_0";
            this.btn_goB_0.Tag = "0";
            this.btn_goB_0.UseVisualStyleBackColor = true;
            this.btn_goB_0.Click += new System.EventHandler(this.btn_goB_Click);
            // 
            // btn_stop0
            // 
            resources.ApplyResources(this.btn_stop0, "btn_stop0");
            this.btn_stop0.Name = "btn_stop0";
            this.btn_stop0.Tag = "0";
            this.btn_stop0.UseVisualStyleBackColor = true;
            this.btn_stop0.Click += new System.EventHandler(this.btn_stop_Click);
            // 
            // btn_stop1
            // 
            resources.ApplyResources(this.btn_stop1, "btn_stop1");
            this.btn_stop1.Name = "btn_stop1";
            this.btn_stop1.Tag = "1";
            this.btn_stop1.UseVisualStyleBackColor = true;
            this.btn_stop1.Click += new System.EventHandler(this.btn_stop_Click);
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
            // button8
            // 
            resources.ApplyResources(this.button8, "button8");
            this.button8.Name = "button8";
            this.button8.UseVisualStyleBackColor = true;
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
            // chk_svacc0
            // 
            resources.ApplyResources(this.chk_svacc0, "chk_svacc0");
            this.chk_svacc0.Name = "chk_svacc0";
            this.chk_svacc0.Tag = "0";
            this.chk_svacc0.UseVisualStyleBackColor = true;
            this.chk_svacc0.CheckedChanged += new System.EventHandler(this.chk_svacc_CheckedChanged);
            // 
            // chk_fix0
            // 
            resources.ApplyResources(this.chk_fix0, "chk_fix0");
            this.chk_fix0.Name = "chk_fix0";
            this.chk_fix0.Tag = "0";
            this.chk_fix0.UseVisualStyleBackColor = true;
            this.chk_fix0.CheckedChanged += new System.EventHandler(this.chk_fix_CheckedChanged);
            // 
            // chk_fix1
            // 
            resources.ApplyResources(this.chk_fix1, "chk_fix1");
            this.chk_fix1.Name = "chk_fix1";
            this.chk_fix1.Tag = "1";
            this.chk_fix1.UseVisualStyleBackColor = true;
            this.chk_fix1.CheckedChanged += new System.EventHandler(this.chk_fix_CheckedChanged);
            // 
            // chk_svacc1
            // 
            resources.ApplyResources(this.chk_svacc1, "chk_svacc1");
            this.chk_svacc1.Name = "chk_svacc1";
            this.chk_svacc1.Tag = "1";
            this.chk_svacc1.UseVisualStyleBackColor = true;
            this.chk_svacc1.CheckedChanged += new System.EventHandler(this.chk_svacc_CheckedChanged);
            // 
            // chk_fix2
            // 
            resources.ApplyResources(this.chk_fix2, "chk_fix2");
            this.chk_fix2.Name = "chk_fix2";
            this.chk_fix2.Tag = "2";
            this.chk_fix2.UseVisualStyleBackColor = true;
            this.chk_fix2.CheckedChanged += new System.EventHandler(this.chk_fix_CheckedChanged);
            // 
            // chk_svacc2
            // 
            resources.ApplyResources(this.chk_svacc2, "chk_svacc2");
            this.chk_svacc2.Name = "chk_svacc2";
            this.chk_svacc2.Tag = "2";
            this.chk_svacc2.UseVisualStyleBackColor = true;
            this.chk_svacc2.CheckedChanged += new System.EventHandler(this.chk_svacc_CheckedChanged);
            // 
            // chk_fix3
            // 
            resources.ApplyResources(this.chk_fix3, "chk_fix3");
            this.chk_fix3.Name = "chk_fix3";
            this.chk_fix3.Tag = "3";
            this.chk_fix3.UseVisualStyleBackColor = true;
            this.chk_fix3.CheckedChanged += new System.EventHandler(this.chk_fix_CheckedChanged);
            // 
            // chk_svacc3
            // 
            resources.ApplyResources(this.chk_svacc3, "chk_svacc3");
            this.chk_svacc3.Name = "chk_svacc3";
            this.chk_svacc3.Tag = "3";
            this.chk_svacc3.UseVisualStyleBackColor = true;
            this.chk_svacc3.CheckedChanged += new System.EventHandler(this.chk_svacc_CheckedChanged);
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
            // frmOperation_Continuous
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.GB_show_code);
            this.Controls.Add(this.btn_stop_all);
            this.Controls.Add(this.btn_goB_all);
            this.Controls.Add(this.btn_goA_all);
            this.Controls.Add(this.chk_fix3);
            this.Controls.Add(this.chk_svacc3);
            this.Controls.Add(this.chk_fix2);
            this.Controls.Add(this.chk_svacc2);
            this.Controls.Add(this.chk_fix1);
            this.Controls.Add(this.chk_svacc1);
            this.Controls.Add(this.chk_fix0);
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
            this.Controls.Add(this.TB_fix_range3);
            this.Controls.Add(this.TB_fix_range2);
            this.Controls.Add(this.TB_fix_range1);
            this.Controls.Add(this.TB_fix_range0);
            this.Controls.Add(this.LBL_fix_speed);
            this.Controls.Add(this.TB_svacc3);
            this.Controls.Add(this.TB_svacc2);
            this.Controls.Add(this.TB_svacc1);
            this.Controls.Add(this.TB_svacc0);
            this.Controls.Add(this.label4);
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
            this.Name = "frmOperation_Continuous";
            this.ShowIcon = false;
            this.Load += new System.EventHandler(this.frmOperation_Continuous_Load);
            this.Activated += new System.EventHandler(this.frmOperation_Continuous_Activated);
            this.GB_show_code.ResumeLayout(false);
            this.GB_show_code.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.TextBox TB_str_vel0;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox TB_str_vel1;
        private System.Windows.Forms.TextBox TB_str_vel3;
        private System.Windows.Forms.TextBox TB_str_vel2;
        private System.Windows.Forms.TextBox TB_max_vel3;
        private System.Windows.Forms.TextBox TB_max_vel2;
        private System.Windows.Forms.TextBox TB_max_vel1;
        private System.Windows.Forms.TextBox TB_max_vel0;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox TB_acc_time3;
        private System.Windows.Forms.TextBox TB_acc_time2;
        private System.Windows.Forms.TextBox TB_acc_time1;
        private System.Windows.Forms.TextBox TB_acc_time0;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox TB_svacc3;
        private System.Windows.Forms.TextBox TB_svacc2;
        private System.Windows.Forms.TextBox TB_svacc1;
        private System.Windows.Forms.TextBox TB_svacc0;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox TB_fix_range3;
        private System.Windows.Forms.TextBox TB_fix_range2;
        private System.Windows.Forms.TextBox TB_fix_range1;
        private System.Windows.Forms.TextBox TB_fix_range0;
        private System.Windows.Forms.Label LBL_fix_speed;
        private System.Windows.Forms.Button btn_goA_0;
        private System.Windows.Forms.Button btn_goB_0;
        private System.Windows.Forms.Button btn_stop0;
        private System.Windows.Forms.Button btn_stop1;
        private System.Windows.Forms.Button btn_goB_1;
        private System.Windows.Forms.Button btn_goA_1;
        private System.Windows.Forms.Button button8;
        private System.Windows.Forms.Button btn_stop3;
        private System.Windows.Forms.Button btn_goB_3;
        private System.Windows.Forms.Button btn_goA_3;
        private System.Windows.Forms.Button btn_stop2;
        private System.Windows.Forms.Button button13;
        private System.Windows.Forms.Button btn_goB_2;
        private System.Windows.Forms.Button btn_goA_2;
        private System.Windows.Forms.CheckBox chk_svacc0;
        private System.Windows.Forms.CheckBox chk_fix0;
        private System.Windows.Forms.CheckBox chk_fix1;
        private System.Windows.Forms.CheckBox chk_svacc1;
        private System.Windows.Forms.CheckBox chk_fix2;
        private System.Windows.Forms.CheckBox chk_svacc2;
        private System.Windows.Forms.CheckBox chk_fix3;
        private System.Windows.Forms.CheckBox chk_svacc3;
        private System.Windows.Forms.Button btn_stop_all;
        private System.Windows.Forms.Button btn_goB_all;
        private System.Windows.Forms.Button btn_goA_all;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private System.Windows.Forms.GroupBox GB_show_code;
        private System.Windows.Forms.TextBox TB_SHOW;
    }
}
