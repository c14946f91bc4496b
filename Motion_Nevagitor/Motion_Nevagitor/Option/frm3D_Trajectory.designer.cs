using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using System.Drawing.Imaging;

namespace Motion_Nevagitor.Option
{
    public partial class frm3D_Trajectory
    {
        private System.ComponentModel.IContainer components;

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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frm3D_Trajectory));
            this.RefreshTimer = new System.Windows.Forms.Timer(this.components);
            this.btn_reset = new System.Windows.Forms.Button();
            this.btn_view_Z_inc = new System.Windows.Forms.Button();
            this.btn_view_Z_dec = new System.Windows.Forms.Button();
            this.btn_view_Y_dec = new System.Windows.Forms.Button();
            this.btn_view_Y_inc = new System.Windows.Forms.Button();
            this.CB_cmdcolor = new System.Windows.Forms.ComboBox();
            this.label1 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.panel_setting = new System.Windows.Forms.Panel();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.label6 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.TB_axis_X_max = new System.Windows.Forms.TextBox();
            this.TB_axis_X_min = new System.Windows.Forms.TextBox();
            this.label10 = new System.Windows.Forms.Label();
            this.TB_axis_Z_max = new System.Windows.Forms.TextBox();
            this.btn_set_range = new System.Windows.Forms.Button();
            this.TB_axis_Y_min = new System.Windows.Forms.TextBox();
            this.label11 = new System.Windows.Forms.Label();
            this.TB_axis_Y_max = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.TB_axis_Z_min = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.CB_cmd_point_size = new System.Windows.Forms.ComboBox();
            this.label12 = new System.Windows.Forms.Label();
            this.btn_view_X_inc = new System.Windows.Forms.Button();
            this.btn_view_X_dec = new System.Windows.Forms.Button();
            this.CB_view = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.BTN_SHOW = new System.Windows.Forms.Button();
            this.panel_setting.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.SuspendLayout();
            // 
            // RefreshTimer
            // 
            this.RefreshTimer.Enabled = true;
            this.RefreshTimer.Tick += new System.EventHandler(this.RefreshTimer_Tick);
            // 
            // btn_reset
            // 
            resources.ApplyResources(this.btn_reset, "btn_reset");
            this.btn_reset.Name = "btn_reset";
            this.btn_reset.UseVisualStyleBackColor = true;
            this.btn_reset.Click += new System.EventHandler(this.btn_reset_Click);
            // 
            // btn_view_Z_inc
            // 
            resources.ApplyResources(this.btn_view_Z_inc, "btn_view_Z_inc");
            this.btn_view_Z_inc.Name = "btn_view_Z_inc";
            this.btn_view_Z_inc.TabStop = false;
            this.btn_view_Z_inc.Tag = "5";
            this.btn_view_Z_inc.UseVisualStyleBackColor = true;
            this.btn_view_Z_inc.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseDown);
            this.btn_view_Z_inc.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseUp);
            // 
            // btn_view_Z_dec
            // 
            resources.ApplyResources(this.btn_view_Z_dec, "btn_view_Z_dec");
            this.btn_view_Z_dec.Name = "btn_view_Z_dec";
            this.btn_view_Z_dec.TabStop = false;
            this.btn_view_Z_dec.Tag = "4";
            this.btn_view_Z_dec.UseVisualStyleBackColor = true;
            this.btn_view_Z_dec.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseDown);
            this.btn_view_Z_dec.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseUp);
            // 
            // btn_view_Y_dec
            // 
            resources.ApplyResources(this.btn_view_Y_dec, "btn_view_Y_dec");
            this.btn_view_Y_dec.Name = "btn_view_Y_dec";
            this.btn_view_Y_dec.TabStop = false;
            this.btn_view_Y_dec.Tag = "2";
            this.btn_view_Y_dec.UseVisualStyleBackColor = true;
            this.btn_view_Y_dec.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseDown);
            this.btn_view_Y_dec.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseUp);
            // 
            // btn_view_Y_inc
            // 
            resources.ApplyResources(this.btn_view_Y_inc, "btn_view_Y_inc");
            this.btn_view_Y_inc.Name = "btn_view_Y_inc";
            this.btn_view_Y_inc.TabStop = false;
            this.btn_view_Y_inc.Tag = "3";
            this.btn_view_Y_inc.UseVisualStyleBackColor = true;
            this.btn_view_Y_inc.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseDown);
            this.btn_view_Y_inc.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseUp);
            // 
            // CB_cmdcolor
            // 
            this.CB_cmdcolor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable;
            this.CB_cmdcolor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_cmdcolor.FormattingEnabled = true;
            this.CB_cmdcolor.Items.AddRange(new object[] {
            resources.GetString("CB_cmdcolor.Items"),
            resources.GetString("CB_cmdcolor.Items1"),
            resources.GetString("CB_cmdcolor.Items2"),
            resources.GetString("CB_cmdcolor.Items3")});
            resources.ApplyResources(this.CB_cmdcolor, "CB_cmdcolor");
            this.CB_cmdcolor.Name = "CB_cmdcolor";
            this.CB_cmdcolor.TabStop = false;
            this.CB_cmdcolor.DrawItem += new System.Windows.Forms.DrawItemEventHandler(this.CB_cmdcolor_DrawItem);
            this.CB_cmdcolor.SelectedIndexChanged += new System.EventHandler(this.CB_cmdcolor_SelectedIndexChanged);
            // 
            // label1
            // 
            resources.ApplyResources(this.label1, "label1");
            this.label1.BackColor = System.Drawing.SystemColors.Menu;
            this.label1.Name = "label1";
            // 
            // label3
            // 
            resources.ApplyResources(this.label3, "label3");
            this.label3.BackColor = System.Drawing.SystemColors.Menu;
            this.label3.Name = "label3";
            // 
            // label5
            // 
            resources.ApplyResources(this.label5, "label5");
            this.label5.BackColor = System.Drawing.SystemColors.Menu;
            this.label5.Name = "label5";
            // 
            // label7
            // 
            resources.ApplyResources(this.label7, "label7");
            this.label7.BackColor = System.Drawing.SystemColors.Menu;
            this.label7.Name = "label7";
            // 
            // panel_setting
            // 
            this.panel_setting.Controls.Add(this.groupBox1);
            this.panel_setting.Controls.Add(this.CB_cmd_point_size);
            this.panel_setting.Controls.Add(this.label12);
            this.panel_setting.Controls.Add(this.btn_view_X_inc);
            this.panel_setting.Controls.Add(this.btn_view_X_dec);
            this.panel_setting.Controls.Add(this.btn_view_Y_inc);
            this.panel_setting.Controls.Add(this.btn_view_Y_dec);
            this.panel_setting.Controls.Add(this.btn_view_Z_inc);
            this.panel_setting.Controls.Add(this.btn_view_Z_dec);
            this.panel_setting.Controls.Add(this.CB_view);
            this.panel_setting.Controls.Add(this.label2);
            this.panel_setting.Controls.Add(this.label1);
            this.panel_setting.Controls.Add(this.CB_cmdcolor);
            resources.ApplyResources(this.panel_setting, "panel_setting");
            this.panel_setting.Name = "panel_setting";
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.label6);
            this.groupBox1.Controls.Add(this.label4);
            this.groupBox1.Controls.Add(this.TB_axis_X_max);
            this.groupBox1.Controls.Add(this.TB_axis_X_min);
            this.groupBox1.Controls.Add(this.label5);
            this.groupBox1.Controls.Add(this.label3);
            this.groupBox1.Controls.Add(this.label10);
            this.groupBox1.Controls.Add(this.TB_axis_Z_max);
            this.groupBox1.Controls.Add(this.btn_set_range);
            this.groupBox1.Controls.Add(this.label7);
            this.groupBox1.Controls.Add(this.TB_axis_Y_min);
            this.groupBox1.Controls.Add(this.label11);
            this.groupBox1.Controls.Add(this.TB_axis_Y_max);
            this.groupBox1.Controls.Add(this.label9);
            this.groupBox1.Controls.Add(this.TB_axis_Z_min);
            this.groupBox1.Controls.Add(this.label8);
            resources.ApplyResources(this.groupBox1, "groupBox1");
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.TabStop = false;
            // 
            // label6
            // 
            resources.ApplyResources(this.label6, "label6");
            this.label6.BackColor = System.Drawing.SystemColors.Menu;
            this.label6.Name = "label6";
            // 
            // label4
            // 
            resources.ApplyResources(this.label4, "label4");
            this.label4.BackColor = System.Drawing.SystemColors.Menu;
            this.label4.Name = "label4";
            // 
            // TB_axis_X_max
            // 
            resources.ApplyResources(this.TB_axis_X_max, "TB_axis_X_max");
            this.TB_axis_X_max.Name = "TB_axis_X_max";
            // 
            // TB_axis_X_min
            // 
            resources.ApplyResources(this.TB_axis_X_min, "TB_axis_X_min");
            this.TB_axis_X_min.Name = "TB_axis_X_min";
            // 
            // label10
            // 
            resources.ApplyResources(this.label10, "label10");
            this.label10.BackColor = System.Drawing.SystemColors.Menu;
            this.label10.Name = "label10";
            // 
            // TB_axis_Z_max
            // 
            resources.ApplyResources(this.TB_axis_Z_max, "TB_axis_Z_max");
            this.TB_axis_Z_max.Name = "TB_axis_Z_max";
            // 
            // btn_set_range
            // 
            resources.ApplyResources(this.btn_set_range, "btn_set_range");
            this.btn_set_range.Name = "btn_set_range";
            this.btn_set_range.UseVisualStyleBackColor = true;
            this.btn_set_range.Click += new System.EventHandler(this.btn_set_range_Click);
            // 
            // TB_axis_Y_min
            // 
            resources.ApplyResources(this.TB_axis_Y_min, "TB_axis_Y_min");
            this.TB_axis_Y_min.Name = "TB_axis_Y_min";
            // 
            // label11
            // 
            resources.ApplyResources(this.label11, "label11");
            this.label11.BackColor = System.Drawing.SystemColors.Menu;
            this.label11.Name = "label11";
            // 
            // TB_axis_Y_max
            // 
            resources.ApplyResources(this.TB_axis_Y_max, "TB_axis_Y_max");
            this.TB_axis_Y_max.Name = "TB_axis_Y_max";
            // 
            // label9
            // 
            resources.ApplyResources(this.label9, "label9");
            this.label9.BackColor = System.Drawing.SystemColors.Menu;
            this.label9.Name = "label9";
            // 
            // TB_axis_Z_min
            // 
            resources.ApplyResources(this.TB_axis_Z_min, "TB_axis_Z_min");
            this.TB_axis_Z_min.Name = "TB_axis_Z_min";
            // 
            // label8
            // 
            resources.ApplyResources(this.label8, "label8");
            this.label8.BackColor = System.Drawing.SystemColors.Menu;
            this.label8.Name = "label8";
            // 
            // CB_cmd_point_size
            // 
            this.CB_cmd_point_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_cmd_point_size.FormattingEnabled = true;
            resources.ApplyResources(this.CB_cmd_point_size, "CB_cmd_point_size");
            this.CB_cmd_point_size.Items.AddRange(new object[] {
            resources.GetString("CB_cmd_point_size.Items"),
            resources.GetString("CB_cmd_point_size.Items1"),
            resources.GetString("CB_cmd_point_size.Items2"),
            resources.GetString("CB_cmd_point_size.Items3"),
            resources.GetString("CB_cmd_point_size.Items4")});
            this.CB_cmd_point_size.Name = "CB_cmd_point_size";
            this.CB_cmd_point_size.SelectedIndexChanged += new System.EventHandler(this.CB_cmd_point_size_SelectedIndexChanged);
            // 
            // label12
            // 
            resources.ApplyResources(this.label12, "label12");
            this.label12.BackColor = System.Drawing.SystemColors.Menu;
            this.label12.Name = "label12";
            // 
            // btn_view_X_inc
            // 
            resources.ApplyResources(this.btn_view_X_inc, "btn_view_X_inc");
            this.btn_view_X_inc.Name = "btn_view_X_inc";
            this.btn_view_X_inc.TabStop = false;
            this.btn_view_X_inc.Tag = "1";
            this.btn_view_X_inc.UseVisualStyleBackColor = true;
            this.btn_view_X_inc.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseDown);
            this.btn_view_X_inc.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseUp);
            // 
            // btn_view_X_dec
            // 
            resources.ApplyResources(this.btn_view_X_dec, "btn_view_X_dec");
            this.btn_view_X_dec.Name = "btn_view_X_dec";
            this.btn_view_X_dec.TabStop = false;
            this.btn_view_X_dec.Tag = "0";
            this.btn_view_X_dec.UseVisualStyleBackColor = true;
            this.btn_view_X_dec.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseDown);
            this.btn_view_X_dec.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_view_MouseUp);
            // 
            // CB_view
            // 
            this.CB_view.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_view.FormattingEnabled = true;
            resources.ApplyResources(this.CB_view, "CB_view");
            this.CB_view.Items.AddRange(new object[] {
            resources.GetString("CB_view.Items"),
            resources.GetString("CB_view.Items1"),
            resources.GetString("CB_view.Items2"),
            resources.GetString("CB_view.Items3")});
            this.CB_view.Name = "CB_view";
            this.CB_view.TabStop = false;
            this.CB_view.SelectedIndexChanged += new System.EventHandler(this.CB_view_SelectedIndexChanged);
            // 
            // label2
            // 
            resources.ApplyResources(this.label2, "label2");
            this.label2.BackColor = System.Drawing.SystemColors.Menu;
            this.label2.Name = "label2";
            // 
            // BTN_SHOW
            // 
            resources.ApplyResources(this.BTN_SHOW, "BTN_SHOW");
            this.BTN_SHOW.Name = "BTN_SHOW";
            this.BTN_SHOW.TabStop = false;
            this.BTN_SHOW.UseVisualStyleBackColor = true;
            this.BTN_SHOW.Click += new System.EventHandler(this.BTN_SHOW_Click);
            // 
            // frm3D_Trajectory
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange;
            this.BackColor = System.Drawing.SystemColors.Control;
            this.Controls.Add(this.BTN_SHOW);
            this.Controls.Add(this.panel_setting);
            this.Controls.Add(this.btn_reset);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.HelpButton = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frm3D_Trajectory";
            this.Load += new System.EventHandler(this.frm3D_Trajectory_Load);
            this.HelpButtonClicked += new System.ComponentModel.CancelEventHandler(this.frm3D_HelpButtonClicked);
            this.panel_setting.ResumeLayout(false);
            this.panel_setting.PerformLayout();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.ResumeLayout(false);

        }
        private System.Windows.Forms.Timer RefreshTimer;
        private System.Windows.Forms.Button btn_reset;
        private System.Windows.Forms.Button btn_view_Z_inc;
        private System.Windows.Forms.Button btn_view_Z_dec;
        private System.Windows.Forms.Button btn_view_Y_dec;
        private System.Windows.Forms.Button btn_view_Y_inc;
        private System.Windows.Forms.ComboBox CB_cmdcolor;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Panel panel_setting;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox CB_view;
        private System.Windows.Forms.Button BTN_SHOW;
        private System.Windows.Forms.TextBox TB_axis_X_min;
        private System.Windows.Forms.Button btn_set_range;
        private System.Windows.Forms.TextBox TB_axis_Z_max;
        private System.Windows.Forms.TextBox TB_axis_Z_min;
        private System.Windows.Forms.TextBox TB_axis_Y_max;
        private System.Windows.Forms.TextBox TB_axis_Y_min;
        private System.Windows.Forms.TextBox TB_axis_X_max;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Button btn_view_X_inc;
        private System.Windows.Forms.Button btn_view_X_dec;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.ComboBox CB_cmd_point_size;
        private System.Windows.Forms.GroupBox groupBox1;
    }
}
