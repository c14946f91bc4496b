namespace Motion_Nevagitor.Motion
{
    partial class frmOperation_Multi_Helical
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmOperation_Multi_Helical));
            this.label4 = new System.Windows.Forms.Label();
            this.LB_Second_End = new System.Windows.Forms.Label();
            this.LB_Second_center = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.CB_dir = new System.Windows.Forms.ComboBox();
            this.TB_distB_end = new System.Windows.Forms.TextBox();
            this.TB_distA_end = new System.Windows.Forms.TextBox();
            this.LB_First_End = new System.Windows.Forms.Label();
            this.TB_maxvel = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.btn_stop = new System.Windows.Forms.Button();
            this.btn_go = new System.Windows.Forms.Button();
            this.TB_distB_center = new System.Windows.Forms.TextBox();
            this.TB_distA_center = new System.Windows.Forms.TextBox();
            this.LB_First_center = new System.Windows.Forms.Label();
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.TB_tacc = new System.Windows.Forms.TextBox();
            this.TB_tdec = new System.Windows.Forms.TextBox();
            this.TB_startvel = new System.Windows.Forms.TextBox();
            this.label11 = new System.Windows.Forms.Label();
            this.LBL_distC = new System.Windows.Forms.Label();
            this.TB_distC = new System.Windows.Forms.TextBox();
            this.label13 = new System.Windows.Forms.Label();
            this.label14 = new System.Windows.Forms.Label();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.GB_show_code = new System.Windows.Forms.GroupBox();
            this.TB_SHOW = new System.Windows.Forms.TextBox();
            this.GB_show_code.SuspendLayout();
            this.SuspendLayout();
            // 
            // label4
            // 
            resources.ApplyResources(this.label4, "label4");
            this.label4.Name = "label4";
            // 
            // LB_Second_End
            // 
            resources.ApplyResources(this.LB_Second_End, "LB_Second_End");
            this.LB_Second_End.Name = "LB_Second_End";
            // 
            // LB_Second_center
            // 
            resources.ApplyResources(this.LB_Second_center, "LB_Second_center");
            this.LB_Second_center.Name = "LB_Second_center";
            // 
            // label3
            // 
            resources.ApplyResources(this.label3, "label3");
            this.label3.Name = "label3";
            // 
            // label1
            // 
            resources.ApplyResources(this.label1, "label1");
            this.label1.Name = "label1";
            // 
            // CB_dir
            // 
            this.CB_dir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_dir.FormattingEnabled = true;
            this.CB_dir.Items.AddRange(new object[] {
            resources.GetString("CB_dir.Items"),
            resources.GetString("CB_dir.Items1")});
            resources.ApplyResources(this.CB_dir, "CB_dir");
            this.CB_dir.Name = "CB_dir";
            this.CB_dir.SelectedIndexChanged += new System.EventHandler(this.CB_dir_SelectedIndexChanged);
            // 
            // TB_distB_end
            // 
            resources.ApplyResources(this.TB_distB_end, "TB_distB_end");
            this.TB_distB_end.Name = "TB_distB_end";
            this.TB_distB_end.Tag = "1";
            this.TB_distB_end.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_distA_end
            // 
            resources.ApplyResources(this.TB_distA_end, "TB_distA_end");
            this.TB_distA_end.Name = "TB_distA_end";
            this.TB_distA_end.Tag = "0";
            this.TB_distA_end.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // LB_First_End
            // 
            resources.ApplyResources(this.LB_First_End, "LB_First_End");
            this.LB_First_End.Name = "LB_First_End";
            // 
            // TB_maxvel
            // 
            resources.ApplyResources(this.TB_maxvel, "TB_maxvel");
            this.TB_maxvel.Name = "TB_maxvel";
            this.TB_maxvel.Tag = "4";
            this.TB_maxvel.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label2
            // 
            resources.ApplyResources(this.label2, "label2");
            this.label2.Name = "label2";
            // 
            // btn_stop
            // 
            resources.ApplyResources(this.btn_stop, "btn_stop");
            this.btn_stop.Name = "btn_stop";
            this.btn_stop.Tag = "0";
            this.btn_stop.UseVisualStyleBackColor = true;
            this.btn_stop.Click += new System.EventHandler(this.btn_stop_Click);
            // 
            // btn_go
            // 
            resources.ApplyResources(this.btn_go, "btn_go");
            this.btn_go.Name = "btn_go";
            this.btn_go.Tag = "0";
            this.btn_go.UseVisualStyleBackColor = true;
            this.btn_go.Click += new System.EventHandler(this.btn_go_Click);
            // 
            // TB_distB_center
            // 
            resources.ApplyResources(this.TB_distB_center, "TB_distB_center");
            this.TB_distB_center.Name = "TB_distB_center";
            this.TB_distB_center.Tag = "1";
            this.TB_distB_center.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_distA_center
            // 
            resources.ApplyResources(this.TB_distA_center, "TB_distA_center");
            this.TB_distA_center.Name = "TB_distA_center";
            this.TB_distA_center.Tag = "0";
            this.TB_distA_center.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // LB_First_center
            // 
            resources.ApplyResources(this.LB_First_center, "LB_First_center");
            this.LB_First_center.Name = "LB_First_center";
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
            // TB_tacc
            // 
            resources.ApplyResources(this.TB_tacc, "TB_tacc");
            this.TB_tacc.Name = "TB_tacc";
            this.TB_tacc.Tag = "4";
            this.TB_tacc.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_tdec
            // 
            resources.ApplyResources(this.TB_tdec, "TB_tdec");
            this.TB_tdec.Name = "TB_tdec";
            this.TB_tdec.Tag = "4";
            this.TB_tdec.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_startvel
            // 
            resources.ApplyResources(this.TB_startvel, "TB_startvel");
            this.TB_startvel.Name = "TB_startvel";
            this.TB_startvel.Tag = "4";
            this.TB_startvel.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label11
            // 
            resources.ApplyResources(this.label11, "label11");
            this.label11.Name = "label11";
            // 
            // LBL_distC
            // 
            resources.ApplyResources(this.LBL_distC, "LBL_distC");
            this.LBL_distC.Name = "LBL_distC";
            // 
            // TB_distC
            // 
            resources.ApplyResources(this.TB_distC, "TB_distC");
            this.TB_distC.Name = "TB_distC";
            this.TB_distC.Tag = "1";
            this.TB_distC.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label13
            // 
            resources.ApplyResources(this.label13, "label13");
            this.label13.Name = "label13";
            // 
            // label14
            // 
            resources.ApplyResources(this.label14, "label14");
            this.label14.Name = "label14";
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
            // frmOperation_Multi_Helical
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.GB_show_code);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.label14);
            this.Controls.Add(this.LBL_distC);
            this.Controls.Add(this.TB_distC);
            this.Controls.Add(this.TB_startvel);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.TB_tdec);
            this.Controls.Add(this.TB_tacc);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.LB_Second_End);
            this.Controls.Add(this.LB_Second_center);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.CB_dir);
            this.Controls.Add(this.TB_distB_end);
            this.Controls.Add(this.TB_distA_end);
            this.Controls.Add(this.LB_First_End);
            this.Controls.Add(this.TB_maxvel);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.btn_stop);
            this.Controls.Add(this.btn_go);
            this.Controls.Add(this.TB_distB_center);
            this.Controls.Add(this.TB_distA_center);
            this.Controls.Add(this.LB_First_center);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.shapeContainer1);
            this.Name = "frmOperation_Multi_Helical";
            this.ShowIcon = false;
            this.Load += new System.EventHandler(this.frmOperation_Multi_Helical_Load);
            this.Activated += new System.EventHandler(this.frmOperation_Multi_Helical_Activated);
            this.GB_show_code.ResumeLayout(false);
            this.GB_show_code.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label LB_Second_End;
        private System.Windows.Forms.Label LB_Second_center;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox CB_dir;
        private System.Windows.Forms.TextBox TB_distB_end;
        private System.Windows.Forms.TextBox TB_distA_end;
        private System.Windows.Forms.Label LB_First_End;
        private System.Windows.Forms.TextBox TB_maxvel;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Button btn_stop;
        private System.Windows.Forms.Button btn_go;
        private System.Windows.Forms.TextBox TB_distB_center;
        private System.Windows.Forms.TextBox TB_distA_center;
        private System.Windows.Forms.Label LB_First_center;
        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.TextBox TB_tacc;
        private System.Windows.Forms.TextBox TB_tdec;
        private System.Windows.Forms.TextBox TB_startvel;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label LBL_distC;
        private System.Windows.Forms.TextBox TB_distC;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label14;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private System.Windows.Forms.GroupBox GB_show_code;
        private System.Windows.Forms.TextBox TB_SHOW;
    }
}
