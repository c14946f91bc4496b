using Microsoft.VisualBasic.PowerPacks;

namespace Motion_Nevagitor
{
    partial class frmConfig_PulseIO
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmConfig_PulseIO));
            this.SelectAxis_btn_inc = new System.Windows.Forms.Button();
            this.SelectAxis_btn_dec = new System.Windows.Forms.Button();
            this.SelectAxis_label = new System.Windows.Forms.Label();
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.GB_Pulse_Output = new System.Windows.Forms.GroupBox();
            this.GB_Pulse_Output_Gear = new System.Windows.Forms.GroupBox();
            this.TB_Gear_denominator = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.TB_Gear_numerator = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.GB_Pulse_Output_PW = new System.Windows.Forms.GroupBox();
            this.label_Pulse_Width = new System.Windows.Forms.Label();
            this.trackBar_Pulse_Width = new System.Windows.Forms.TrackBar();
            this.CB_Pulse_Width_fastmode = new System.Windows.Forms.CheckBox();
            this.RB_Optmode7 = new System.Windows.Forms.RadioButton();
            this.RB_Optmode5 = new System.Windows.Forms.RadioButton();
            this.RB_Optmode6 = new System.Windows.Forms.RadioButton();
            this.RB_Optmode4 = new System.Windows.Forms.RadioButton();
            this.RB_Optmode3 = new System.Windows.Forms.RadioButton();
            this.RB_Optmode1 = new System.Windows.Forms.RadioButton();
            this.RB_Optmode2 = new System.Windows.Forms.RadioButton();
            this.RB_Optmode0 = new System.Windows.Forms.RadioButton();
            this.GB_Pulse_Output_PM = new System.Windows.Forms.GroupBox();
            this.GB_Pulse_Input = new System.Windows.Forms.GroupBox();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.RB_FB_Inverse0 = new System.Windows.Forms.RadioButton();
            this.RB_FB_Inverse1 = new System.Windows.Forms.RadioButton();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.RB_iptmode3 = new System.Windows.Forms.RadioButton();
            this.RB_iptmode2 = new System.Windows.Forms.RadioButton();
            this.RB_iptmode1 = new System.Windows.Forms.RadioButton();
            this.RB_iptmode0 = new System.Windows.Forms.RadioButton();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.TB_cmd_pos0 = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.RB_FB_Pulse = new System.Windows.Forms.RadioButton();
            this.RB_FB_source = new System.Windows.Forms.RadioButton();
            this.app_all_btn = new System.Windows.Forms.Button();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.app_thiscard_btn = new System.Windows.Forms.Button();
            this.GB_SHOW = new System.Windows.Forms.GroupBox();
            this.TB_SHOW = new System.Windows.Forms.TextBox();
            this.RB_FB_src_3 = new System.Windows.Forms.RadioButton();
            this.GB_Pulse_Output.SuspendLayout();
            this.GB_Pulse_Output_Gear.SuspendLayout();
            this.GB_Pulse_Output_PW.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.trackBar_Pulse_Width)).BeginInit();
            this.GB_Pulse_Input.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.GB_SHOW.SuspendLayout();
            this.SuspendLayout();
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
            // GB_Pulse_Output
            // 
            this.GB_Pulse_Output.Controls.Add(this.GB_Pulse_Output_Gear);
            this.GB_Pulse_Output.Controls.Add(this.GB_Pulse_Output_PW);
            this.GB_Pulse_Output.Controls.Add(this.RB_Optmode7);
            this.GB_Pulse_Output.Controls.Add(this.RB_Optmode5);
            this.GB_Pulse_Output.Controls.Add(this.RB_Optmode6);
            this.GB_Pulse_Output.Controls.Add(this.RB_Optmode4);
            this.GB_Pulse_Output.Controls.Add(this.RB_Optmode3);
            this.GB_Pulse_Output.Controls.Add(this.RB_Optmode1);
            this.GB_Pulse_Output.Controls.Add(this.RB_Optmode2);
            this.GB_Pulse_Output.Controls.Add(this.RB_Optmode0);
            this.GB_Pulse_Output.Controls.Add(this.GB_Pulse_Output_PM);
            resources.ApplyResources(this.GB_Pulse_Output, "GB_Pulse_Output");
            this.GB_Pulse_Output.Name = "GB_Pulse_Output";
            this.GB_Pulse_Output.TabStop = false;
            // 
            // GB_Pulse_Output_Gear
            // 
            this.GB_Pulse_Output_Gear.Controls.Add(this.TB_Gear_denominator);
            this.GB_Pulse_Output_Gear.Controls.Add(this.label3);
            this.GB_Pulse_Output_Gear.Controls.Add(this.TB_Gear_numerator);
            this.GB_Pulse_Output_Gear.Controls.Add(this.label2);
            resources.ApplyResources(this.GB_Pulse_Output_Gear, "GB_Pulse_Output_Gear");
            this.GB_Pulse_Output_Gear.Name = "GB_Pulse_Output_Gear";
            this.GB_Pulse_Output_Gear.TabStop = false;
            // 
            // TB_Gear_denominator
            // 
            resources.ApplyResources(this.TB_Gear_denominator, "TB_Gear_denominator");
            this.TB_Gear_denominator.Name = "TB_Gear_denominator";
            this.TB_Gear_denominator.TextChanged += new System.EventHandler(this.TB_Gear_TextChange);
            // 
            // label3
            // 
            resources.ApplyResources(this.label3, "label3");
            this.label3.Name = "label3";
            // 
            // TB_Gear_numerator
            // 
            resources.ApplyResources(this.TB_Gear_numerator, "TB_Gear_numerator");
            this.TB_Gear_numerator.Name = "TB_Gear_numerator";
            this.TB_Gear_numerator.TextChanged += new System.EventHandler(this.TB_Gear_TextChange);
            // 
            // label2
            // 
            resources.ApplyResources(this.label2, "label2");
            this.label2.Name = "label2";
            // 
            // GB_Pulse_Output_PW
            // 
            this.GB_Pulse_Output_PW.Controls.Add(this.label_Pulse_Width);
            this.GB_Pulse_Output_PW.Controls.Add(this.trackBar_Pulse_Width);
            this.GB_Pulse_Output_PW.Controls.Add(this.CB_Pulse_Width_fastmode);
            resources.ApplyResources(this.GB_Pulse_Output_PW, "GB_Pulse_Output_PW");
            this.GB_Pulse_Output_PW.Name = "GB_Pulse_Output_PW";
            this.GB_Pulse_Output_PW.TabStop = false;
            // 
            // label_Pulse_Width
            // 
            resources.ApplyResources(this.label_Pulse_Width, "label_Pulse_Width");
            this.label_Pulse_Width.Name = "label_Pulse_Width";
            // 
            // trackBar_Pulse_Width
            // 
            resources.ApplyResources(this.trackBar_Pulse_Width, "trackBar_Pulse_Width");
            this.trackBar_Pulse_Width.Maximum = 31;
            this.trackBar_Pulse_Width.Name = "trackBar_Pulse_Width";
            this.trackBar_Pulse_Width.Scroll += new System.EventHandler(this.trackBar_Pulse_Width_Scroll);
            // 
            // CB_Pulse_Width_fastmode
            // 
            resources.ApplyResources(this.CB_Pulse_Width_fastmode, "CB_Pulse_Width_fastmode");
            this.CB_Pulse_Width_fastmode.Name = "CB_Pulse_Width_fastmode";
            this.CB_Pulse_Width_fastmode.UseVisualStyleBackColor = true;
            this.CB_Pulse_Width_fastmode.CheckedChanged += new System.EventHandler(this.CB_Pulse_Width_fastmode_CheckedChanged);
            // 
            // RB_Optmode7
            // 
            resources.ApplyResources(this.RB_Optmode7, "RB_Optmode7");
            this.RB_Optmode7.Name = "RB_Optmode7";
            this.RB_Optmode7.TabStop = true;
            this.RB_Optmode7.Tag = "7";
            this.RB_Optmode7.UseVisualStyleBackColor = true;
            this.RB_Optmode7.CheckedChanged += new System.EventHandler(this.RB_Optmode_CheckedChanged);
            // 
            // RB_Optmode5
            // 
            resources.ApplyResources(this.RB_Optmode5, "RB_Optmode5");
            this.RB_Optmode5.Name = "RB_Optmode5";
            this.RB_Optmode5.TabStop = true;
            this.RB_Optmode5.Tag = "5";
            this.RB_Optmode5.UseVisualStyleBackColor = true;
            this.RB_Optmode5.CheckedChanged += new System.EventHandler(this.RB_Optmode_CheckedChanged);
            // 
            // RB_Optmode6
            // 
            resources.ApplyResources(this.RB_Optmode6, "RB_Optmode6");
            this.RB_Optmode6.Name = "RB_Optmode6";
            this.RB_Optmode6.TabStop = true;
            this.RB_Optmode6.Tag = "6";
            this.RB_Optmode6.UseVisualStyleBackColor = true;
            this.RB_Optmode6.CheckedChanged += new System.EventHandler(this.RB_Optmode_CheckedChanged);
            // 
            // RB_Optmode4
            // 
            resources.ApplyResources(this.RB_Optmode4, "RB_Optmode4");
            this.RB_Optmode4.Name = "RB_Optmode4";
            this.RB_Optmode4.TabStop = true;
            this.RB_Optmode4.Tag = "4";
            this.RB_Optmode4.UseVisualStyleBackColor = true;
            this.RB_Optmode4.CheckedChanged += new System.EventHandler(this.RB_Optmode_CheckedChanged);
            // 
            // RB_Optmode3
            // 
            resources.ApplyResources(this.RB_Optmode3, "RB_Optmode3");
            this.RB_Optmode3.Name = "RB_Optmode3";
            this.RB_Optmode3.TabStop = true;
            this.RB_Optmode3.Tag = "3";
            this.RB_Optmode3.UseVisualStyleBackColor = true;
            this.RB_Optmode3.CheckedChanged += new System.EventHandler(this.RB_Optmode_CheckedChanged);
            // 
            // RB_Optmode1
            // 
            resources.ApplyResources(this.RB_Optmode1, "RB_Optmode1");
            this.RB_Optmode1.Name = "RB_Optmode1";
            this.RB_Optmode1.TabStop = true;
            this.RB_Optmode1.Tag = "1";
            this.RB_Optmode1.UseVisualStyleBackColor = true;
            this.RB_Optmode1.CheckedChanged += new System.EventHandler(this.RB_Optmode_CheckedChanged);
            // 
            // RB_Optmode2
            // 
            resources.ApplyResources(this.RB_Optmode2, "RB_Optmode2");
            this.RB_Optmode2.Name = "RB_Optmode2";
            this.RB_Optmode2.TabStop = true;
            this.RB_Optmode2.Tag = "2";
            this.RB_Optmode2.UseVisualStyleBackColor = true;
            this.RB_Optmode2.CheckedChanged += new System.EventHandler(this.RB_Optmode_CheckedChanged);
            // 
            // RB_Optmode0
            // 
            resources.ApplyResources(this.RB_Optmode0, "RB_Optmode0");
            this.RB_Optmode0.Name = "RB_Optmode0";
            this.RB_Optmode0.TabStop = true;
            this.RB_Optmode0.Tag = "0";
            this.RB_Optmode0.UseVisualStyleBackColor = true;
            this.RB_Optmode0.CheckedChanged += new System.EventHandler(this.RB_Optmode_CheckedChanged);
            // 
            // GB_Pulse_Output_PM
            // 
            resources.ApplyResources(this.GB_Pulse_Output_PM, "GB_Pulse_Output_PM");
            this.GB_Pulse_Output_PM.Name = "GB_Pulse_Output_PM";
            this.GB_Pulse_Output_PM.TabStop = false;
            // 
            // GB_Pulse_Input
            // 
            this.GB_Pulse_Input.Controls.Add(this.groupBox4);
            this.GB_Pulse_Input.Controls.Add(this.groupBox2);
            this.GB_Pulse_Input.Controls.Add(this.groupBox3);
            resources.ApplyResources(this.GB_Pulse_Input, "GB_Pulse_Input");
            this.GB_Pulse_Input.Name = "GB_Pulse_Input";
            this.GB_Pulse_Input.TabStop = false;
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.RB_FB_Inverse0);
            this.groupBox4.Controls.Add(this.RB_FB_Inverse1);
            resources.ApplyResources(this.groupBox4, "groupBox4");
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.TabStop = false;
            // 
            // RB_FB_Inverse0
            // 
            resources.ApplyResources(this.RB_FB_Inverse0, "RB_FB_Inverse0");
            this.RB_FB_Inverse0.Name = "RB_FB_Inverse0";
            this.RB_FB_Inverse0.TabStop = true;
            this.RB_FB_Inverse0.Tag = "0";
            this.RB_FB_Inverse0.UseVisualStyleBackColor = true;
            this.RB_FB_Inverse0.CheckedChanged += new System.EventHandler(this.RB_FB_Inverse_CheckedChanged);
            // 
            // RB_FB_Inverse1
            // 
            resources.ApplyResources(this.RB_FB_Inverse1, "RB_FB_Inverse1");
            this.RB_FB_Inverse1.Name = "RB_FB_Inverse1";
            this.RB_FB_Inverse1.TabStop = true;
            this.RB_FB_Inverse1.Tag = "1";
            this.RB_FB_Inverse1.UseVisualStyleBackColor = true;
            this.RB_FB_Inverse1.CheckedChanged += new System.EventHandler(this.RB_FB_Inverse_CheckedChanged);
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.RB_iptmode3);
            this.groupBox2.Controls.Add(this.RB_iptmode2);
            this.groupBox2.Controls.Add(this.RB_iptmode1);
            this.groupBox2.Controls.Add(this.RB_iptmode0);
            resources.ApplyResources(this.groupBox2, "groupBox2");
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.TabStop = false;
            // 
            // RB_iptmode3
            // 
            resources.ApplyResources(this.RB_iptmode3, "RB_iptmode3");
            this.RB_iptmode3.Name = "RB_iptmode3";
            this.RB_iptmode3.TabStop = true;
            this.RB_iptmode3.Tag = "3";
            this.RB_iptmode3.UseVisualStyleBackColor = true;
            this.RB_iptmode3.CheckedChanged += new System.EventHandler(this.RB_iptmode_CheckedChanged);
            // 
            // RB_iptmode2
            // 
            resources.ApplyResources(this.RB_iptmode2, "RB_iptmode2");
            this.RB_iptmode2.Name = "RB_iptmode2";
            this.RB_iptmode2.TabStop = true;
            this.RB_iptmode2.Tag = "2";
            this.RB_iptmode2.UseVisualStyleBackColor = true;
            this.RB_iptmode2.CheckedChanged += new System.EventHandler(this.RB_iptmode_CheckedChanged);
            // 
            // RB_iptmode1
            // 
            resources.ApplyResources(this.RB_iptmode1, "RB_iptmode1");
            this.RB_iptmode1.Name = "RB_iptmode1";
            this.RB_iptmode1.TabStop = true;
            this.RB_iptmode1.Tag = "1";
            this.RB_iptmode1.UseVisualStyleBackColor = true;
            this.RB_iptmode1.CheckedChanged += new System.EventHandler(this.RB_iptmode_CheckedChanged);
            // 
            // RB_iptmode0
            // 
            resources.ApplyResources(this.RB_iptmode0, "RB_iptmode0");
            this.RB_iptmode0.Name = "RB_iptmode0";
            this.RB_iptmode0.TabStop = true;
            this.RB_iptmode0.Tag = "0";
            this.RB_iptmode0.UseVisualStyleBackColor = true;
            this.RB_iptmode0.CheckedChanged += new System.EventHandler(this.RB_iptmode_CheckedChanged);
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.RB_FB_src_3);
            this.groupBox3.Controls.Add(this.TB_cmd_pos0);
            this.groupBox3.Controls.Add(this.label1);
            this.groupBox3.Controls.Add(this.RB_FB_Pulse);
            this.groupBox3.Controls.Add(this.RB_FB_source);
            resources.ApplyResources(this.groupBox3, "groupBox3");
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.TabStop = false;
            // 
            // TB_cmd_pos0
            // 
            resources.ApplyResources(this.TB_cmd_pos0, "TB_cmd_pos0");
            this.TB_cmd_pos0.Name = "TB_cmd_pos0";
            this.TB_cmd_pos0.TextChanged += new System.EventHandler(this.TB_cmd_pos0_TextChanged);
            // 
            // label1
            // 
            resources.ApplyResources(this.label1, "label1");
            this.label1.Name = "label1";
            // 
            // RB_FB_Pulse
            // 
            resources.ApplyResources(this.RB_FB_Pulse, "RB_FB_Pulse");
            this.RB_FB_Pulse.Name = "RB_FB_Pulse";
            this.RB_FB_Pulse.TabStop = true;
            this.RB_FB_Pulse.Tag = "1";
            this.RB_FB_Pulse.UseVisualStyleBackColor = true;
            this.RB_FB_Pulse.CheckedChanged += new System.EventHandler(this.RB_set_FB_src_CheckedChanged);
            // 
            // RB_FB_source
            // 
            resources.ApplyResources(this.RB_FB_source, "RB_FB_source");
            this.RB_FB_source.Name = "RB_FB_source";
            this.RB_FB_source.TabStop = true;
            this.RB_FB_source.Tag = "0";
            this.RB_FB_source.UseVisualStyleBackColor = true;
            this.RB_FB_source.CheckedChanged += new System.EventHandler(this.RB_set_FB_src_CheckedChanged);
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
            // GB_SHOW
            // 
            this.GB_SHOW.Controls.Add(this.TB_SHOW);
            resources.ApplyResources(this.GB_SHOW, "GB_SHOW");
            this.GB_SHOW.Name = "GB_SHOW";
            this.GB_SHOW.TabStop = false;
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
            // RB_FB_src_3
            // 
            resources.ApplyResources(this.RB_FB_src_3, "RB_FB_src_3");
            this.RB_FB_src_3.Name = "RB_FB_src_3";
            this.RB_FB_src_3.TabStop = true;
            this.RB_FB_src_3.Tag = "3";
            this.RB_FB_src_3.UseVisualStyleBackColor = true;
            this.RB_FB_src_3.CheckedChanged += new System.EventHandler(this.RB_FB_src_3_CheckedChanged);
            // 
            // frmConfig_PulseIO
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.GB_SHOW);
            this.Controls.Add(this.app_thiscard_btn);
            this.Controls.Add(this.app_all_btn);
            this.Controls.Add(this.GB_Pulse_Input);
            this.Controls.Add(this.GB_Pulse_Output);
            this.Controls.Add(this.SelectAxis_btn_inc);
            this.Controls.Add(this.SelectAxis_btn_dec);
            this.Controls.Add(this.SelectAxis_label);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.shapeContainer1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmConfig_PulseIO";
            this.Activated += new System.EventHandler(this.frmConfig_PulseIO_Activated);
            this.Load += new System.EventHandler(this.frmConfig_PulseIO_Load);
            this.GB_Pulse_Output.ResumeLayout(false);
            this.GB_Pulse_Output.PerformLayout();
            this.GB_Pulse_Output_Gear.ResumeLayout(false);
            this.GB_Pulse_Output_Gear.PerformLayout();
            this.GB_Pulse_Output_PW.ResumeLayout(false);
            this.GB_Pulse_Output_PW.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.trackBar_Pulse_Width)).EndInit();
            this.GB_Pulse_Input.ResumeLayout(false);
            this.groupBox4.ResumeLayout(false);
            this.groupBox4.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            this.GB_SHOW.ResumeLayout(false);
            this.GB_SHOW.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Button SelectAxis_btn_inc;
        private System.Windows.Forms.Button SelectAxis_btn_dec;
        private System.Windows.Forms.Label SelectAxis_label;
        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.GroupBox GB_Pulse_Output;
        private System.Windows.Forms.RadioButton RB_Optmode7;
        private System.Windows.Forms.RadioButton RB_Optmode5;
        private System.Windows.Forms.RadioButton RB_Optmode6;
        private System.Windows.Forms.RadioButton RB_Optmode4;
        private System.Windows.Forms.RadioButton RB_Optmode3;
        private System.Windows.Forms.RadioButton RB_Optmode1;
        private System.Windows.Forms.RadioButton RB_Optmode2;
        private System.Windows.Forms.RadioButton RB_Optmode0;
        private System.Windows.Forms.GroupBox GB_Pulse_Input;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.RadioButton RB_iptmode3;
        private System.Windows.Forms.RadioButton RB_iptmode2;
        private System.Windows.Forms.RadioButton RB_iptmode1;
        private System.Windows.Forms.RadioButton RB_iptmode0;
        private System.Windows.Forms.RadioButton RB_FB_Inverse1;
        private System.Windows.Forms.RadioButton RB_FB_Inverse0;
        private System.Windows.Forms.RadioButton RB_FB_Pulse;
        private System.Windows.Forms.RadioButton RB_FB_source;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox TB_cmd_pos0;
        private System.Windows.Forms.Button app_all_btn;
        private LineShape lineShape1;
        private ShapeContainer shapeContainer1;
        private System.Windows.Forms.Button app_thiscard_btn;
        private System.Windows.Forms.GroupBox GB_Pulse_Output_PM;
        private System.Windows.Forms.GroupBox GB_Pulse_Output_Gear;
        private System.Windows.Forms.TextBox TB_Gear_denominator;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox TB_Gear_numerator;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.GroupBox GB_Pulse_Output_PW;
        private System.Windows.Forms.CheckBox CB_Pulse_Width_fastmode;
        private System.Windows.Forms.TrackBar trackBar_Pulse_Width;
        private System.Windows.Forms.Label label_Pulse_Width;
        private System.Windows.Forms.GroupBox GB_SHOW;
        private System.Windows.Forms.TextBox TB_SHOW;
        private System.Windows.Forms.RadioButton RB_FB_src_3;
    }
}
