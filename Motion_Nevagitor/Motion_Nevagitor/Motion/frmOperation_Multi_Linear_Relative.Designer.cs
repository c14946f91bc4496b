namespace Motion_Nevagitor.Motion
{
    partial class frmOperation_Multi_Linear_Relative
    {
        /// <summary>
        /// 設計工具所需的變數。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// 清除任何使用中的資源。
        /// </summary>
        /// <param name="disposing">如果應該處置受控資源則為 true，否則為 false。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form 設計工具產生的程式碼

        /// <summary>
        /// 此為設計工具支援所必須的方法 - 請勿使用程式碼編輯器修改
        /// 這個方法的內容。
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmOperation_Multi_Linear_Relative));
            this.TB_dist_3 = new System.Windows.Forms.TextBox();
            this.TB_dist_2 = new System.Windows.Forms.TextBox();
            this.TB_dist_1 = new System.Windows.Forms.TextBox();
            this.TB_dist_0 = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.TB_str_vel = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.btn_stop = new System.Windows.Forms.Button();
            this.btn_goB = new System.Windows.Forms.Button();
            this.btn_goA = new System.Windows.Forms.Button();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.chk_run3 = new System.Windows.Forms.CheckBox();
            this.chk_run2 = new System.Windows.Forms.CheckBox();
            this.chk_run1 = new System.Windows.Forms.CheckBox();
            this.chk_run0 = new System.Windows.Forms.CheckBox();
            this.TB_dec_time = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.chk_svacc = new System.Windows.Forms.CheckBox();
            this.TB_svdec = new System.Windows.Forms.TextBox();
            this.lbl_Svdec = new System.Windows.Forms.Label();
            this.TB_svacc = new System.Windows.Forms.TextBox();
            this.LBL_SV = new System.Windows.Forms.Label();
            this.TB_acc_time = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.TB_max_vel = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.chk_rpt = new System.Windows.Forms.CheckBox();
            this.label9 = new System.Windows.Forms.Label();
            this.TB_rpt_delay = new System.Windows.Forms.TextBox();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.btn_rep_stop = new System.Windows.Forms.Button();
            this.GB_show_code = new System.Windows.Forms.GroupBox();
            this.TB_SHOW = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.GB_show_code.SuspendLayout();
            this.SuspendLayout();
            // 
            // TB_dist_3
            // 
            resources.ApplyResources(this.TB_dist_3, "TB_dist_3");
            this.TB_dist_3.Name = "TB_dist_3";
            this.TB_dist_3.Tag = "3";
            this.TB_dist_3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_dist_2
            // 
            resources.ApplyResources(this.TB_dist_2, "TB_dist_2");
            this.TB_dist_2.Name = "TB_dist_2";
            this.TB_dist_2.Tag = "2";
            this.TB_dist_2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_dist_1
            // 
            resources.ApplyResources(this.TB_dist_1, "TB_dist_1");
            this.TB_dist_1.Name = "TB_dist_1";
            this.TB_dist_1.Tag = "1";
            this.TB_dist_1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_dist_0
            // 
            resources.ApplyResources(this.TB_dist_0, "TB_dist_0");
            this.TB_dist_0.Name = "TB_dist_0";
            this.TB_dist_0.Tag = "0";
            this.TB_dist_0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label6
            // 
            resources.ApplyResources(this.label6, "label6");
            this.label6.Name = "label6";
            // 
            // TB_str_vel
            // 
            resources.ApplyResources(this.TB_str_vel, "TB_str_vel");
            this.TB_str_vel.Name = "TB_str_vel";
            this.TB_str_vel.Tag = "0";
            this.TB_str_vel.TextChanged += new System.EventHandler(this.TB_TextChanged);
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
            // btn_stop
            // 
            resources.ApplyResources(this.btn_stop, "btn_stop");
            this.btn_stop.Name = "btn_stop";
            this.btn_stop.Tag = "0";
            this.btn_stop.UseVisualStyleBackColor = true;
            this.btn_stop.Click += new System.EventHandler(this.btn_stop_Click);
            // 
            // btn_goB
            // 
            resources.ApplyResources(this.btn_goB, "btn_goB");
            this.btn_goB.Name = "btn_goB";
            this.btn_goB.Tag = "0";
            this.btn_goB.UseVisualStyleBackColor = true;
            this.btn_goB.Click += new System.EventHandler(this.btn_goB_Click);
            // 
            // btn_goA
            // 
            resources.ApplyResources(this.btn_goA, "btn_goA");
            this.btn_goA.Name = "btn_goA";
            this.btn_goA.Tag = "0";
            this.btn_goA.UseVisualStyleBackColor = true;
            this.btn_goA.Click += new System.EventHandler(this.btn_goA_Click);
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // chk_run3
            // 
            resources.ApplyResources(this.chk_run3, "chk_run3");
            this.chk_run3.Name = "chk_run3";
            this.chk_run3.Tag = "3";
            this.chk_run3.UseVisualStyleBackColor = true;
            this.chk_run3.CheckedChanged += new System.EventHandler(this.chk_run_CheckedChanged);
            // 
            // chk_run2
            // 
            resources.ApplyResources(this.chk_run2, "chk_run2");
            this.chk_run2.Name = "chk_run2";
            this.chk_run2.Tag = "2";
            this.chk_run2.UseVisualStyleBackColor = true;
            this.chk_run2.CheckedChanged += new System.EventHandler(this.chk_run_CheckedChanged);
            // 
            // chk_run1
            // 
            resources.ApplyResources(this.chk_run1, "chk_run1");
            this.chk_run1.Name = "chk_run1";
            this.chk_run1.Tag = "1";
            this.chk_run1.UseVisualStyleBackColor = true;
            this.chk_run1.CheckedChanged += new System.EventHandler(this.chk_run_CheckedChanged);
            // 
            // chk_run0
            // 
            resources.ApplyResources(this.chk_run0, "chk_run0");
            this.chk_run0.Name = "chk_run0";
            this.chk_run0.Tag = "0";
            this.chk_run0.UseVisualStyleBackColor = true;
            this.chk_run0.CheckedChanged += new System.EventHandler(this.chk_run_CheckedChanged);
            // 
            // TB_dec_time
            // 
            resources.ApplyResources(this.TB_dec_time, "TB_dec_time");
            this.TB_dec_time.Name = "TB_dec_time";
            this.TB_dec_time.Tag = "8";
            this.TB_dec_time.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label7
            // 
            resources.ApplyResources(this.label7, "label7");
            this.label7.Name = "label7";
            // 
            // chk_svacc
            // 
            resources.ApplyResources(this.chk_svacc, "chk_svacc");
            this.chk_svacc.Name = "chk_svacc";
            this.chk_svacc.Tag = "0";
            this.chk_svacc.UseVisualStyleBackColor = true;
            this.chk_svacc.CheckedChanged += new System.EventHandler(this.chk_svacc_CheckedChanged);
            // 
            // TB_svdec
            // 
            resources.ApplyResources(this.TB_svdec, "TB_svdec");
            this.TB_svdec.Name = "TB_svdec";
            this.TB_svdec.Tag = "0";
            this.TB_svdec.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // lbl_Svdec
            // 
            resources.ApplyResources(this.lbl_Svdec, "lbl_Svdec");
            this.lbl_Svdec.Name = "lbl_Svdec";
            // 
            // TB_svacc
            // 
            resources.ApplyResources(this.TB_svacc, "TB_svacc");
            this.TB_svacc.Name = "TB_svacc";
            this.TB_svacc.Tag = "12";
            this.TB_svacc.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // LBL_SV
            // 
            resources.ApplyResources(this.LBL_SV, "LBL_SV");
            this.LBL_SV.Name = "LBL_SV";
            // 
            // TB_acc_time
            // 
            resources.ApplyResources(this.TB_acc_time, "TB_acc_time");
            this.TB_acc_time.Name = "TB_acc_time";
            this.TB_acc_time.Tag = "8";
            this.TB_acc_time.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label3
            // 
            resources.ApplyResources(this.label3, "label3");
            this.label3.Name = "label3";
            // 
            // TB_max_vel
            // 
            resources.ApplyResources(this.TB_max_vel, "TB_max_vel");
            this.TB_max_vel.Name = "TB_max_vel";
            this.TB_max_vel.Tag = "4";
            this.TB_max_vel.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label2
            // 
            resources.ApplyResources(this.label2, "label2");
            this.label2.Name = "label2";
            // 
            // chk_rpt
            // 
            resources.ApplyResources(this.chk_rpt, "chk_rpt");
            this.chk_rpt.Name = "chk_rpt";
            this.chk_rpt.Tag = "0";
            this.chk_rpt.UseVisualStyleBackColor = true;
            this.chk_rpt.CheckedChanged += new System.EventHandler(this.chk_rpt_CheckedChanged);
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
            // btn_rep_stop
            // 
            resources.ApplyResources(this.btn_rep_stop, "btn_rep_stop");
            this.btn_rep_stop.Name = "btn_rep_stop";
            this.btn_rep_stop.UseVisualStyleBackColor = true;
            this.btn_rep_stop.Click += new System.EventHandler(this.btn_rep_stop_Click);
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
            // frmOperation_Multi_Linear_Relative
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.label4);
            this.Controls.Add(this.GB_show_code);
            this.Controls.Add(this.btn_rep_stop);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.TB_rpt_delay);
            this.Controls.Add(this.chk_rpt);
            this.Controls.Add(this.TB_dec_time);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.chk_svacc);
            this.Controls.Add(this.TB_svdec);
            this.Controls.Add(this.lbl_Svdec);
            this.Controls.Add(this.TB_svacc);
            this.Controls.Add(this.LBL_SV);
            this.Controls.Add(this.TB_acc_time);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.TB_max_vel);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.chk_run3);
            this.Controls.Add(this.chk_run2);
            this.Controls.Add(this.chk_run1);
            this.Controls.Add(this.chk_run0);
            this.Controls.Add(this.btn_stop);
            this.Controls.Add(this.btn_goB);
            this.Controls.Add(this.btn_goA);
            this.Controls.Add(this.TB_dist_3);
            this.Controls.Add(this.TB_dist_2);
            this.Controls.Add(this.TB_dist_1);
            this.Controls.Add(this.TB_dist_0);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.TB_str_vel);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.shapeContainer1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmOperation_Multi_Linear_Relative";
            this.Load += new System.EventHandler(this.frmOperation_Multi_Linear_Relative_Load);
            this.Activated += new System.EventHandler(this.frmOperation_Multi_Linear_Relative_Activated);
            this.GB_show_code.ResumeLayout(false);
            this.GB_show_code.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
        private System.Windows.Forms.TextBox TB_dist_3;
        private System.Windows.Forms.TextBox TB_dist_2;
        private System.Windows.Forms.TextBox TB_dist_1;
        private System.Windows.Forms.TextBox TB_dist_0;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox TB_str_vel;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.Button btn_stop;
        private System.Windows.Forms.Button btn_goB;
        private System.Windows.Forms.Button btn_goA;
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.CheckBox chk_run3;
        private System.Windows.Forms.CheckBox chk_run2;
        private System.Windows.Forms.CheckBox chk_run1;
        private System.Windows.Forms.CheckBox chk_run0;
        private System.Windows.Forms.TextBox TB_dec_time;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.CheckBox chk_svacc;
        private System.Windows.Forms.TextBox TB_svdec;
        private System.Windows.Forms.Label lbl_Svdec;
        private System.Windows.Forms.TextBox TB_svacc;
        private System.Windows.Forms.Label LBL_SV;
        private System.Windows.Forms.TextBox TB_acc_time;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox TB_max_vel;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.CheckBox chk_rpt;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.TextBox TB_rpt_delay;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private System.Windows.Forms.Button btn_rep_stop;
        private System.Windows.Forms.GroupBox GB_show_code;
        private System.Windows.Forms.TextBox TB_SHOW;
        private System.Windows.Forms.Label label4;
    }
}
