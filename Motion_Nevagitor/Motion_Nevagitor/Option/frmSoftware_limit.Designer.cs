namespace Motion_Nevagitor.Option
{
    partial class frmSoftware_limit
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmSoftware_limit));
            this.button_enable = new System.Windows.Forms.Button();
            this.TB_Plimit = new System.Windows.Forms.TextBox();
            this.TB_Nlimit = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.button_disable = new System.Windows.Forms.Button();
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.SelectAxis_btn_inc = new System.Windows.Forms.Button();
            this.SelectAxis_btn_dec = new System.Windows.Forms.Button();
            this.SelectAxis_label = new System.Windows.Forms.Label();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.SuspendLayout();
            // 
            // button_enable
            // 
            resources.ApplyResources(this.button_enable, "button_enable");
            this.button_enable.Name = "button_enable";
            this.button_enable.UseVisualStyleBackColor = true;
            this.button_enable.Click += new System.EventHandler(this.button_enable_Click);
            // 
            // TB_Plimit
            // 
            resources.ApplyResources(this.TB_Plimit, "TB_Plimit");
            this.TB_Plimit.Name = "TB_Plimit";
            this.TB_Plimit.TextChanged += new System.EventHandler(this.TB_Plimit_TextChanged);
            // 
            // TB_Nlimit
            // 
            resources.ApplyResources(this.TB_Nlimit, "TB_Nlimit");
            this.TB_Nlimit.Name = "TB_Nlimit";
            this.TB_Nlimit.TextChanged += new System.EventHandler(this.TB_Nlimit_TextChanged);
            // 
            // label1
            // 
            resources.ApplyResources(this.label1, "label1");
            this.label1.Name = "label1";
            // 
            // label2
            // 
            resources.ApplyResources(this.label2, "label2");
            this.label2.Name = "label2";
            // 
            // button_disable
            // 
            resources.ApplyResources(this.button_disable, "button_disable");
            this.button_disable.Name = "button_disable";
            this.button_disable.UseVisualStyleBackColor = true;
            this.button_disable.Click += new System.EventHandler(this.button_disable_Click);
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
            // frmSoftware_limit
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.SelectAxis_btn_inc);
            this.Controls.Add(this.SelectAxis_btn_dec);
            this.Controls.Add(this.SelectAxis_label);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.button_disable);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.TB_Nlimit);
            this.Controls.Add(this.TB_Plimit);
            this.Controls.Add(this.button_enable);
            this.Controls.Add(this.shapeContainer1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "frmSoftware_limit";
            this.Load += new System.EventHandler(this.frmSoftware_limit_Load);
            this.Activated += new System.EventHandler(this.frmSoftware_limit_Activated);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Button button_enable;
        private System.Windows.Forms.TextBox TB_Plimit;
        private System.Windows.Forms.TextBox TB_Nlimit;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Button button_disable;
        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.Button SelectAxis_btn_inc;
        private System.Windows.Forms.Button SelectAxis_btn_dec;
        private System.Windows.Forms.Label SelectAxis_label;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
    }
}
