namespace Motion_Nevagitor.Option
{
    partial class frmDio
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

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmDio));
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.GB_TTL_DI = new System.Windows.Forms.GroupBox();
            this.shapeContainer2 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.OS_TTL_DI3 = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.OS_TTL_DI2 = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.OS_TTL_DI1 = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.OS_TTL_DI0 = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.GB_TTL_DO = new System.Windows.Forms.GroupBox();
            this.CB_TTL_DO_3 = new System.Windows.Forms.CheckBox();
            this.CB_TTL_DO_0 = new System.Windows.Forms.CheckBox();
            this.CB_TTL_DO_2 = new System.Windows.Forms.CheckBox();
            this.CB_TTL_DO_1 = new System.Windows.Forms.CheckBox();
            this.GB_Axis_DI = new System.Windows.Forms.GroupBox();
            this.shapeContainer3 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.OS_Axis_DI3 = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.OS_Axis_DI2 = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.OS_Axis_DI1 = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.OS_Axis_DI0 = new Microsoft.VisualBasic.PowerPacks.OvalShape();
            this.GB_Axis_DO = new System.Windows.Forms.GroupBox();
            this.CB_Axis_DO_3 = new System.Windows.Forms.CheckBox();
            this.CB_Axis_DO_2 = new System.Windows.Forms.CheckBox();
            this.CB_Axis_DO_1 = new System.Windows.Forms.CheckBox();
            this.CB_Axis_DO_0 = new System.Windows.Forms.CheckBox();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer5 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.GB_TTL_DI.SuspendLayout();
            this.GB_TTL_DO.SuspendLayout();
            this.GB_Axis_DI.SuspendLayout();
            this.GB_Axis_DO.SuspendLayout();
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
            resources.ApplyResources(this.SelectCard_label, "SelectCard_label");
            this.SelectCard_label.BackColor = System.Drawing.Color.LightCyan;
            this.SelectCard_label.Name = "SelectCard_label";
            // 
            // GB_TTL_DI
            // 
            resources.ApplyResources(this.GB_TTL_DI, "GB_TTL_DI");
            this.GB_TTL_DI.Controls.Add(this.shapeContainer2);
            this.GB_TTL_DI.Name = "GB_TTL_DI";
            this.GB_TTL_DI.TabStop = false;
            // 
            // shapeContainer2
            // 
            resources.ApplyResources(this.shapeContainer2, "shapeContainer2");
            this.shapeContainer2.Name = "shapeContainer2";
            this.shapeContainer2.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.OS_TTL_DI3,
            this.OS_TTL_DI2,
            this.OS_TTL_DI1,
            this.OS_TTL_DI0});
            this.shapeContainer2.TabStop = false;
            // 
            // OS_TTL_DI3
            // 
            resources.ApplyResources(this.OS_TTL_DI3, "OS_TTL_DI3");
            this.OS_TTL_DI3.BackColor = System.Drawing.SystemColors.Control;
            this.OS_TTL_DI3.Name = "OS_TTL_DI3";
            // 
            // OS_TTL_DI2
            // 
            resources.ApplyResources(this.OS_TTL_DI2, "OS_TTL_DI2");
            this.OS_TTL_DI2.BackColor = System.Drawing.SystemColors.Control;
            this.OS_TTL_DI2.Name = "OS_TTL_DI2";
            // 
            // OS_TTL_DI1
            // 
            resources.ApplyResources(this.OS_TTL_DI1, "OS_TTL_DI1");
            this.OS_TTL_DI1.BackColor = System.Drawing.SystemColors.Control;
            this.OS_TTL_DI1.Name = "OS_TTL_DI1";
            // 
            // OS_TTL_DI0
            // 
            resources.ApplyResources(this.OS_TTL_DI0, "OS_TTL_DI0");
            this.OS_TTL_DI0.BackColor = System.Drawing.SystemColors.Control;
            this.OS_TTL_DI0.Name = "OS_TTL_DI0";
            // 
            // GB_TTL_DO
            // 
            resources.ApplyResources(this.GB_TTL_DO, "GB_TTL_DO");
            this.GB_TTL_DO.Controls.Add(this.CB_TTL_DO_3);
            this.GB_TTL_DO.Controls.Add(this.CB_TTL_DO_0);
            this.GB_TTL_DO.Controls.Add(this.CB_TTL_DO_2);
            this.GB_TTL_DO.Controls.Add(this.CB_TTL_DO_1);
            this.GB_TTL_DO.Name = "GB_TTL_DO";
            this.GB_TTL_DO.TabStop = false;
            // 
            // CB_TTL_DO_3
            // 
            resources.ApplyResources(this.CB_TTL_DO_3, "CB_TTL_DO_3");
            this.CB_TTL_DO_3.Name = "CB_TTL_DO_3";
            this.CB_TTL_DO_3.Tag = "3";
            this.CB_TTL_DO_3.UseVisualStyleBackColor = true;
            this.CB_TTL_DO_3.CheckedChanged += new System.EventHandler(this.CB_TTL_DO_Click);
            // 
            // CB_TTL_DO_0
            // 
            resources.ApplyResources(this.CB_TTL_DO_0, "CB_TTL_DO_0");
            this.CB_TTL_DO_0.Name = "CB_TTL_DO_0";
            this.CB_TTL_DO_0.Tag = "0";
            this.CB_TTL_DO_0.UseVisualStyleBackColor = true;
            this.CB_TTL_DO_0.CheckedChanged += new System.EventHandler(this.CB_TTL_DO_Click);
            // 
            // CB_TTL_DO_2
            // 
            resources.ApplyResources(this.CB_TTL_DO_2, "CB_TTL_DO_2");
            this.CB_TTL_DO_2.Name = "CB_TTL_DO_2";
            this.CB_TTL_DO_2.Tag = "2";
            this.CB_TTL_DO_2.UseVisualStyleBackColor = true;
            this.CB_TTL_DO_2.CheckedChanged += new System.EventHandler(this.CB_TTL_DO_Click);
            // 
            // CB_TTL_DO_1
            // 
            resources.ApplyResources(this.CB_TTL_DO_1, "CB_TTL_DO_1");
            this.CB_TTL_DO_1.Name = "CB_TTL_DO_1";
            this.CB_TTL_DO_1.Tag = "1";
            this.CB_TTL_DO_1.UseVisualStyleBackColor = true;
            this.CB_TTL_DO_1.CheckedChanged += new System.EventHandler(this.CB_TTL_DO_Click);
            // 
            // GB_Axis_DI
            // 
            resources.ApplyResources(this.GB_Axis_DI, "GB_Axis_DI");
            this.GB_Axis_DI.Controls.Add(this.shapeContainer3);
            this.GB_Axis_DI.Name = "GB_Axis_DI";
            this.GB_Axis_DI.TabStop = false;
            // 
            // shapeContainer3
            // 
            resources.ApplyResources(this.shapeContainer3, "shapeContainer3");
            this.shapeContainer3.Name = "shapeContainer3";
            this.shapeContainer3.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.OS_Axis_DI3,
            this.OS_Axis_DI2,
            this.OS_Axis_DI1,
            this.OS_Axis_DI0});
            this.shapeContainer3.TabStop = false;
            // 
            // OS_Axis_DI3
            // 
            resources.ApplyResources(this.OS_Axis_DI3, "OS_Axis_DI3");
            this.OS_Axis_DI3.BackColor = System.Drawing.SystemColors.Control;
            this.OS_Axis_DI3.Name = "OS_Axis_DI3";
            // 
            // OS_Axis_DI2
            // 
            resources.ApplyResources(this.OS_Axis_DI2, "OS_Axis_DI2");
            this.OS_Axis_DI2.BackColor = System.Drawing.SystemColors.Control;
            this.OS_Axis_DI2.Name = "OS_Axis_DI2";
            // 
            // OS_Axis_DI1
            // 
            resources.ApplyResources(this.OS_Axis_DI1, "OS_Axis_DI1");
            this.OS_Axis_DI1.BackColor = System.Drawing.SystemColors.Control;
            this.OS_Axis_DI1.Name = "OS_Axis_DI1";
            // 
            // OS_Axis_DI0
            // 
            resources.ApplyResources(this.OS_Axis_DI0, "OS_Axis_DI0");
            this.OS_Axis_DI0.BackColor = System.Drawing.SystemColors.Control;
            this.OS_Axis_DI0.Name = "OS_Axis_DI0";
            // 
            // GB_Axis_DO
            // 
            resources.ApplyResources(this.GB_Axis_DO, "GB_Axis_DO");
            this.GB_Axis_DO.Controls.Add(this.CB_Axis_DO_3);
            this.GB_Axis_DO.Controls.Add(this.CB_Axis_DO_2);
            this.GB_Axis_DO.Controls.Add(this.CB_Axis_DO_1);
            this.GB_Axis_DO.Controls.Add(this.CB_Axis_DO_0);
            this.GB_Axis_DO.Name = "GB_Axis_DO";
            this.GB_Axis_DO.TabStop = false;
            // 
            // CB_Axis_DO_3
            // 
            resources.ApplyResources(this.CB_Axis_DO_3, "CB_Axis_DO_3");
            this.CB_Axis_DO_3.Name = "CB_Axis_DO_3";
            this.CB_Axis_DO_3.Tag = "3";
            this.CB_Axis_DO_3.UseVisualStyleBackColor = true;
            this.CB_Axis_DO_3.CheckedChanged += new System.EventHandler(this.CB_Axis_DO_Click);
            // 
            // CB_Axis_DO_2
            // 
            resources.ApplyResources(this.CB_Axis_DO_2, "CB_Axis_DO_2");
            this.CB_Axis_DO_2.Name = "CB_Axis_DO_2";
            this.CB_Axis_DO_2.Tag = "2";
            this.CB_Axis_DO_2.UseVisualStyleBackColor = true;
            this.CB_Axis_DO_2.CheckedChanged += new System.EventHandler(this.CB_Axis_DO_Click);
            // 
            // CB_Axis_DO_1
            // 
            resources.ApplyResources(this.CB_Axis_DO_1, "CB_Axis_DO_1");
            this.CB_Axis_DO_1.Name = "CB_Axis_DO_1";
            this.CB_Axis_DO_1.Tag = "1";
            this.CB_Axis_DO_1.UseVisualStyleBackColor = true;
            this.CB_Axis_DO_1.CheckedChanged += new System.EventHandler(this.CB_Axis_DO_Click);
            // 
            // CB_Axis_DO_0
            // 
            resources.ApplyResources(this.CB_Axis_DO_0, "CB_Axis_DO_0");
            this.CB_Axis_DO_0.Name = "CB_Axis_DO_0";
            this.CB_Axis_DO_0.Tag = "0";
            this.CB_Axis_DO_0.UseVisualStyleBackColor = true;
            this.CB_Axis_DO_0.CheckedChanged += new System.EventHandler(this.CB_Axis_DO_Click);
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // lineShape1
            // 
            resources.ApplyResources(this.lineShape1, "lineShape1");
            this.lineShape1.Name = "lineShape1";
            // 
            // shapeContainer5
            // 
            resources.ApplyResources(this.shapeContainer5, "shapeContainer5");
            this.shapeContainer5.Name = "shapeContainer5";
            this.shapeContainer5.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.lineShape1});
            this.shapeContainer5.TabStop = false;
            // 
            // frmDio
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.GB_Axis_DO);
            this.Controls.Add(this.GB_Axis_DI);
            this.Controls.Add(this.GB_TTL_DO);
            this.Controls.Add(this.GB_TTL_DI);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.shapeContainer5);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmDio";
            this.ShowIcon = false;
            this.Activated += new System.EventHandler(this.frmDio_Activated);
            this.Load += new System.EventHandler(this.frmDio_Load);
            this.GB_TTL_DI.ResumeLayout(false);
            this.GB_TTL_DO.ResumeLayout(false);
            this.GB_TTL_DO.PerformLayout();
            this.GB_Axis_DI.ResumeLayout(false);
            this.GB_Axis_DO.ResumeLayout(false);
            this.GB_Axis_DO.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.GroupBox GB_TTL_DI;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer2;
        private Microsoft.VisualBasic.PowerPacks.OvalShape OS_TTL_DI3;
        private Microsoft.VisualBasic.PowerPacks.OvalShape OS_TTL_DI2;
        private Microsoft.VisualBasic.PowerPacks.OvalShape OS_TTL_DI1;
        private Microsoft.VisualBasic.PowerPacks.OvalShape OS_TTL_DI0;
        private System.Windows.Forms.GroupBox GB_TTL_DO;
        private System.Windows.Forms.GroupBox GB_Axis_DI;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer3;
        private Microsoft.VisualBasic.PowerPacks.OvalShape OS_Axis_DI2;
        private Microsoft.VisualBasic.PowerPacks.OvalShape OS_Axis_DI1;
        private Microsoft.VisualBasic.PowerPacks.OvalShape OS_Axis_DI0;
        private System.Windows.Forms.GroupBox GB_Axis_DO;
        private System.Windows.Forms.Timer timer1;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer5;
        private System.Windows.Forms.CheckBox CB_Axis_DO_3;
        private System.Windows.Forms.CheckBox CB_Axis_DO_2;
        private System.Windows.Forms.CheckBox CB_Axis_DO_1;
        private System.Windows.Forms.CheckBox CB_Axis_DO_0;
        private System.Windows.Forms.CheckBox CB_TTL_DO_3;
        private System.Windows.Forms.CheckBox CB_TTL_DO_0;
        private System.Windows.Forms.CheckBox CB_TTL_DO_2;
        private System.Windows.Forms.CheckBox CB_TTL_DO_1;
        private Microsoft.VisualBasic.PowerPacks.OvalShape OS_Axis_DI3;
    }
}
