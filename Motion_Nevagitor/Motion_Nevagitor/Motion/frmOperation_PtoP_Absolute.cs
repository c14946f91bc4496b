/*
 * Operator form that edits absolute point-to-point settings for the four axes of one selected
 * motion card, then starts, repeats and stops those moves. Every text box and check box change is
 * written into the shared Global tables, and showform copies the selected card's slots back into
 * the controls whenever the card changes or the form is activated. A Go button either calls
 * Move_list once or, when the axis has its repeat flag, sets RepGo so that timer1_Tick shuttles
 * the axis between positions A and B. Move_list picks the PCI_M114GL sync call or the ZendaVex
 * call, and the S-curve or trapezoidal profile, then echoes the matching code text in TB_SHOW.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.PowerPacks;

namespace Motion_Nevagitor.Motion
{
    /// <summary>
    /// Operator screen for absolute point-to-point moves on four axes of the selected card. Edits
    /// go straight into the Global tables, and timer1 runs the repeat (shuttle) state machine for
    /// every card, not just the one on screen.
    /// </summary>
    public class frmOperation_PtoP_Absolute : System.Windows.Forms.Form
    {
        #region "Windows Form 設計工具產生的程式碼 "

        //準備好的 Repeat Stop 指令代碼
        private const int Rep_EMG_STOP = 8;

        /// <summary>
        /// Builds the controls only. The per-axis control arrays are filled later in Load, so any
        /// handler that indexes them depends on Load having run.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public frmOperation_PtoP_Absolute() : base()
        {
            InitializeComponent();
        }

        //Form 覆寫 Dispose 以清除元件清單。
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // disposing is true when called through Dispose(). components owns timer1, so
            // disposing it also stops the repeat ticks.
            if (disposing)
            {
                if ((components != null))
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        //為 Windows Form 設計工具的必要項
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Created inside components and enabled by the designer, so it ticks from construction
        /// rather than from Load. Its handler touches only controls made in InitializeComponent and
        /// the Global tables.
        /// </summary>
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.TextBox TB_dec_time3;
        private System.Windows.Forms.TextBox TB_dec_time2;
        private System.Windows.Forms.TextBox TB_dec_time1;
        private System.Windows.Forms.TextBox TB_dec_time0;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TextBox TB_distA_3;
        private System.Windows.Forms.TextBox TB_distA_2;
        private System.Windows.Forms.TextBox TB_distA_1;
        private System.Windows.Forms.TextBox TB_distA_0;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Button btn_goA_all;
        private System.Windows.Forms.CheckBox chk_rpt3;
        private System.Windows.Forms.CheckBox chk_svacc3;
        private System.Windows.Forms.CheckBox chk_rpt2;
        private System.Windows.Forms.CheckBox chk_svacc2;
        private System.Windows.Forms.CheckBox chk_rpt1;
        private System.Windows.Forms.CheckBox chk_svacc1;
        private System.Windows.Forms.CheckBox chk_rpt0;
        private System.Windows.Forms.CheckBox chk_svacc0;
        private System.Windows.Forms.Button btn_goA_2;
        private System.Windows.Forms.Button btn_goA_3;
        private System.Windows.Forms.Button btn_goA_1;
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
        private System.Windows.Forms.Button btn_stop_all;
        private System.Windows.Forms.Button btn_goB_all;
        private System.Windows.Forms.Button btn_stop2;
        private System.Windows.Forms.Button btn_goB_2;
        private System.Windows.Forms.Button btn_stop3;
        private System.Windows.Forms.Button btn_goB_3;
        private System.Windows.Forms.Button btn_stop1;
        private System.Windows.Forms.Button btn_goB_1;
        private System.Windows.Forms.Button btn_stop0;
        private System.Windows.Forms.Button btn_goB_0;
        private System.Windows.Forms.TextBox TB_distB_3;
        private System.Windows.Forms.TextBox TB_distB_2;
        private System.Windows.Forms.TextBox TB_distB_1;
        private System.Windows.Forms.TextBox TB_distB_0;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.TextBox TB_rpt_delay;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private System.Windows.Forms.Button btn_rep_stop_all;
        private System.Windows.Forms.Button btn_rep_stop_3;
        private System.Windows.Forms.Button btn_rep_stop_2;
        private System.Windows.Forms.Button btn_rep_stop_1;
        private System.Windows.Forms.Button btn_rep_stop_0;
        private System.Windows.Forms.GroupBox GB_show_code;
        /// <summary>
        /// Read-only echo of the code text for the last move or stop issued from this form. That
        /// includes legs started by timer1 for a card that is not on screen.
        /// </summary>
        private System.Windows.Forms.TextBox TB_SHOW;
        private System.Windows.Forms.Label label4;
        /// <summary>
        /// No handler is attached. Move_list reads Checked at every call, including timer-driven
        /// legs, so toggling it changes the next leg of a running repeat.
        /// </summary>
        private System.Windows.Forms.CheckBox chk_sync_m114gl;

        //注意:  以下為 Windows Form 設計工具所需的程序
        //您可以使用 Windows Form 設計工具進行修改。
        //請勿使用程式碼編輯器進行修改。
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Motion_Nevagitor.Motion.frmOperation_PtoP_Absolute));
            this.timer1 = new System.Windows.Forms.Timer(components);
            this.TB_dec_time3 = new System.Windows.Forms.TextBox();
            this.TB_dec_time2 = new System.Windows.Forms.TextBox();
            this.TB_dec_time1 = new System.Windows.Forms.TextBox();
            this.TB_dec_time0 = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.TB_distA_3 = new System.Windows.Forms.TextBox();
            this.TB_distA_2 = new System.Windows.Forms.TextBox();
            this.TB_distA_1 = new System.Windows.Forms.TextBox();
            this.TB_distA_0 = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.btn_goA_all = new System.Windows.Forms.Button();
            this.chk_rpt3 = new System.Windows.Forms.CheckBox();
            this.chk_svacc3 = new System.Windows.Forms.CheckBox();
            this.chk_rpt2 = new System.Windows.Forms.CheckBox();
            this.chk_svacc2 = new System.Windows.Forms.CheckBox();
            this.chk_rpt1 = new System.Windows.Forms.CheckBox();
            this.chk_svacc1 = new System.Windows.Forms.CheckBox();
            this.chk_rpt0 = new System.Windows.Forms.CheckBox();
            this.chk_svacc0 = new System.Windows.Forms.CheckBox();
            this.btn_goA_2 = new System.Windows.Forms.Button();
            this.btn_goA_3 = new System.Windows.Forms.Button();
            this.btn_goA_1 = new System.Windows.Forms.Button();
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
            this.btn_stop_all = new System.Windows.Forms.Button();
            this.btn_goB_all = new System.Windows.Forms.Button();
            this.btn_stop2 = new System.Windows.Forms.Button();
            this.btn_goB_2 = new System.Windows.Forms.Button();
            this.btn_stop3 = new System.Windows.Forms.Button();
            this.btn_goB_3 = new System.Windows.Forms.Button();
            this.btn_stop1 = new System.Windows.Forms.Button();
            this.btn_goB_1 = new System.Windows.Forms.Button();
            this.btn_stop0 = new System.Windows.Forms.Button();
            this.btn_goB_0 = new System.Windows.Forms.Button();
            this.TB_distB_3 = new System.Windows.Forms.TextBox();
            this.TB_distB_2 = new System.Windows.Forms.TextBox();
            this.TB_distB_1 = new System.Windows.Forms.TextBox();
            this.TB_distB_0 = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.TB_rpt_delay = new System.Windows.Forms.TextBox();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.btn_rep_stop_all = new System.Windows.Forms.Button();
            this.btn_rep_stop_3 = new System.Windows.Forms.Button();
            this.btn_rep_stop_2 = new System.Windows.Forms.Button();
            this.btn_rep_stop_1 = new System.Windows.Forms.Button();
            this.btn_rep_stop_0 = new System.Windows.Forms.Button();
            this.GB_show_code = new System.Windows.Forms.GroupBox();
            this.TB_SHOW = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.chk_sync_m114gl = new System.Windows.Forms.CheckBox();
            this.GB_show_code.SuspendLayout();
            this.SuspendLayout();
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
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
            // TB_distA_3
            // 
            resources.ApplyResources(this.TB_distA_3, "TB_distA_3");
            this.TB_distA_3.Name = "TB_distA_3";
            this.TB_distA_3.Tag = "3";
            this.TB_distA_3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_distA_2
            // 
            resources.ApplyResources(this.TB_distA_2, "TB_distA_2");
            this.TB_distA_2.Name = "TB_distA_2";
            this.TB_distA_2.Tag = "2";
            this.TB_distA_2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_distA_1
            // 
            resources.ApplyResources(this.TB_distA_1, "TB_distA_1");
            this.TB_distA_1.Name = "TB_distA_1";
            this.TB_distA_1.Tag = "1";
            this.TB_distA_1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_distA_0
            // 
            resources.ApplyResources(this.TB_distA_0, "TB_distA_0");
            this.TB_distA_0.Name = "TB_distA_0";
            this.TB_distA_0.Tag = "0";
            this.TB_distA_0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label6
            // 
            resources.ApplyResources(this.label6, "label6");
            this.label6.Name = "label6";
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
            // btn_goA_2
            // 
            resources.ApplyResources(this.btn_goA_2, "btn_goA_2");
            this.btn_goA_2.Name = "btn_goA_2";
            this.btn_goA_2.Tag = "2";
            this.btn_goA_2.UseVisualStyleBackColor = true;
            this.btn_goA_2.Click += new System.EventHandler(this.btn_goA_Click);
            // 
            // btn_goA_3
            // 
            resources.ApplyResources(this.btn_goA_3, "btn_goA_3");
            this.btn_goA_3.Name = "btn_goA_3";
            this.btn_goA_3.Tag = "3";
            this.btn_goA_3.UseVisualStyleBackColor = true;
            this.btn_goA_3.Click += new System.EventHandler(this.btn_goA_Click);
            // 
            // btn_goA_1
            // 
            resources.ApplyResources(this.btn_goA_1, "btn_goA_1");
            this.btn_goA_1.Name = "btn_goA_1";
            this.btn_goA_1.Tag = "1";
            this.btn_goA_1.UseVisualStyleBackColor = true;
            this.btn_goA_1.Click += new System.EventHandler(this.btn_goA_Click);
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
            // btn_stop2
            // 
            resources.ApplyResources(this.btn_stop2, "btn_stop2");
            this.btn_stop2.Name = "btn_stop2";
            this.btn_stop2.Tag = "2";
            this.btn_stop2.UseVisualStyleBackColor = true;
            this.btn_stop2.Click += new System.EventHandler(this.btn_stop_Click);
            // 
            // btn_goB_2
            // 
            resources.ApplyResources(this.btn_goB_2, "btn_goB_2");
            this.btn_goB_2.Name = "btn_goB_2";
            this.btn_goB_2.Tag = "2";
            this.btn_goB_2.UseVisualStyleBackColor = true;
            this.btn_goB_2.Click += new System.EventHandler(this.btn_goB_Click);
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
            // TB_distB_3
            // 
            resources.ApplyResources(this.TB_distB_3, "TB_distB_3");
            this.TB_distB_3.Name = "TB_distB_3";
            this.TB_distB_3.Tag = "3";
            this.TB_distB_3.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_distB_2
            // 
            resources.ApplyResources(this.TB_distB_2, "TB_distB_2");
            this.TB_distB_2.Name = "TB_distB_2";
            this.TB_distB_2.Tag = "2";
            this.TB_distB_2.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_distB_1
            // 
            resources.ApplyResources(this.TB_distB_1, "TB_distB_1");
            this.TB_distB_1.Name = "TB_distB_1";
            this.TB_distB_1.Tag = "1";
            this.TB_distB_1.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // TB_distB_0
            // 
            resources.ApplyResources(this.TB_distB_0, "TB_distB_0");
            this.TB_distB_0.Name = "TB_distB_0";
            this.TB_distB_0.Tag = "0";
            this.TB_distB_0.TextChanged += new System.EventHandler(this.TB_TextChanged);
            // 
            // label8
            // 
            resources.ApplyResources(this.label8, "label8");
            this.label8.Name = "label8";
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
            // btn_rep_stop_all
            // 
            resources.ApplyResources(this.btn_rep_stop_all, "btn_rep_stop_all");
            this.btn_rep_stop_all.Name = "btn_rep_stop_all";
            this.btn_rep_stop_all.UseVisualStyleBackColor = true;
            this.btn_rep_stop_all.Click += new System.EventHandler(this.btn_rep_stop_all_Click);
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
            // btn_rep_stop_1
            // 
            resources.ApplyResources(this.btn_rep_stop_1, "btn_rep_stop_1");
            this.btn_rep_stop_1.Name = "btn_rep_stop_1";
            this.btn_rep_stop_1.Tag = "1";
            this.btn_rep_stop_1.UseVisualStyleBackColor = true;
            this.btn_rep_stop_1.Click += new System.EventHandler(this.btn_rep_stop_Click);
            // 
            // btn_rep_stop_0
            // 
            resources.ApplyResources(this.btn_rep_stop_0, "btn_rep_stop_0");
            this.btn_rep_stop_0.Name = "btn_rep_stop_0";
            this.btn_rep_stop_0.Tag = "0";
            this.btn_rep_stop_0.UseVisualStyleBackColor = true;
            this.btn_rep_stop_0.Click += new System.EventHandler(this.btn_rep_stop_Click);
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
            // frmOperation_PtoP_Absolute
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
            this.Controls.Add(this.TB_distB_3);
            this.Controls.Add(this.TB_distB_2);
            this.Controls.Add(this.TB_distB_1);
            this.Controls.Add(this.TB_distB_0);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.btn_stop_all);
            this.Controls.Add(this.btn_goB_all);
            this.Controls.Add(this.btn_stop2);
            this.Controls.Add(this.btn_goB_2);
            this.Controls.Add(this.btn_stop3);
            this.Controls.Add(this.btn_goB_3);
            this.Controls.Add(this.btn_stop1);
            this.Controls.Add(this.btn_goB_1);
            this.Controls.Add(this.btn_stop0);
            this.Controls.Add(this.btn_goB_0);
            this.Controls.Add(this.TB_dec_time3);
            this.Controls.Add(this.TB_dec_time2);
            this.Controls.Add(this.TB_dec_time1);
            this.Controls.Add(this.TB_dec_time0);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.TB_distA_3);
            this.Controls.Add(this.TB_distA_2);
            this.Controls.Add(this.TB_distA_1);
            this.Controls.Add(this.TB_distA_0);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.btn_goA_all);
            this.Controls.Add(this.chk_rpt3);
            this.Controls.Add(this.chk_svacc3);
            this.Controls.Add(this.chk_rpt2);
            this.Controls.Add(this.chk_svacc2);
            this.Controls.Add(this.chk_rpt1);
            this.Controls.Add(this.chk_svacc1);
            this.Controls.Add(this.chk_rpt0);
            this.Controls.Add(this.chk_svacc0);
            this.Controls.Add(this.btn_goA_2);
            this.Controls.Add(this.btn_goA_3);
            this.Controls.Add(this.btn_goA_1);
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
            this.Name = "frmOperation_PtoP_Absolute";
            this.ShowIcon = false;
            this.Activated += new System.EventHandler(this.frmOperation_PtoP_Absolute_Activated);
            this.Load += new System.EventHandler(this.frmOperation_PtoP_Absolute_Load);
            this.GB_show_code.ResumeLayout(false);
            this.GB_show_code.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        #region "攣饀節..."
        /// <summary>
        /// Set to 1 while showform fills the boxes. Each box write raises TextChanged, and
        /// TB_TextChanged parses all 32 boxes at once. Without this guard it would store
        /// half-loaded values from the previous card into the new card's slots.
        /// </summary>
        private int OnShowForm = 0;
        /// <summary>
        /// Per-row control arrays indexed by axis number. They stay null until Load builds them, so
        /// showform and the handlers must not run before Load.
        /// </summary>
        private System.Windows.Forms.TextBox[] TB_distA_arr;
        private System.Windows.Forms.TextBox[] TB_distB_arr;
        private System.Windows.Forms.TextBox[] TB_str_vel_arr;
        private System.Windows.Forms.TextBox[] TB_max_vel_arr;
        private System.Windows.Forms.TextBox[] TB_acc_time_arr;
        private System.Windows.Forms.TextBox[] TB_dec_time_arr;
        private System.Windows.Forms.TextBox[] TB_svacc_arr;
        private System.Windows.Forms.TextBox[] TB_svdec_arr;
        private System.Windows.Forms.CheckBox[] chk_svacc_arr;
        private System.Windows.Forms.CheckBox[] chk_rpt_arr;
        private System.Windows.Forms.Button[] btn_goA_arr;
        private System.Windows.Forms.Button[] btn_goB_arr;
        private System.Windows.Forms.Button[] btn_rep_stop_arr;
        /// <summary>
        /// Indexed card * 4 + axis, so 64 slots cover the 16 cards that timer1 walks. RepStatus
        /// holds the repeat state (0 to 7, or Rep_EMG_STOP), RepGo means repeat is running, and
        /// RepStop asks it to end after the current round trip.
        /// </summary>
        private ushort[] RepStatus = new ushort[64];
        /// <summary>
        /// RepGo is set by the Go buttons. It is cleared by state 7, by Rep_EMG_STOP and by
        /// unchecking repeat.
        /// </summary>
        private ushort[] RepGo = new ushort[64];
        /// <summary>
        /// Set by btn_rep_stop_Click. It is read in state 5 of timer1_Tick and cleared in state 7.
        /// </summary>
        private ushort[] RepStop = new ushort[64];

        /// <summary>
        /// Pause countdown in timer ticks. Move_list reloads it before every move. timer1's
        /// Interval is not set here, so each tick is the Windows Forms default of 100 ms.
        /// </summary>
        private int[] RptDelay_time = new int[64];

        /// <summary>
        /// After the card-select call, showform reloads every box from the slots of whatever
        /// Global.giSelectCard now holds. Repeat cycles on the previously shown card keep running
        /// in timer1.
        /// </summary>
        private void SelectCard_btn_inc_Click(object sender, System.EventArgs e)
        {
            Global.dalreto_select_card_inc();
            showform();

        }

        /// <summary>
        /// Runs when the form is first shown. It builds the control arrays, adapts the S-curve row
        /// for hardware type 3, then fills the controls.
        /// </summary>
        private void frmOperation_PtoP_Absolute_Load(object sender, System.EventArgs e)
        {
            // Position in each array is the axis number. The button and checkbox handlers index
            // these arrays with their Tag, so those Tags must stay 0 to 3 in the same order. Text
            // box Tags are never read.
            TB_distA_arr = new System.Windows.Forms.TextBox[]
            {TB_distA_0,TB_distA_1,TB_distA_2,TB_distA_3};
            TB_distB_arr = new System.Windows.Forms.TextBox[]
            {TB_distB_0,TB_distB_1,TB_distB_2,TB_distB_3};
            TB_str_vel_arr = new System.Windows.Forms.TextBox[]
            {TB_str_vel0,TB_str_vel1,TB_str_vel2,TB_str_vel3};
            TB_max_vel_arr = new System.Windows.Forms.TextBox[]
            {TB_max_vel0,TB_max_vel1,TB_max_vel2,TB_max_vel3};
            TB_acc_time_arr = new System.Windows.Forms.TextBox[]
            {TB_acc_time0,TB_acc_time1,TB_acc_time2,TB_acc_time3};
            TB_dec_time_arr = new System.Windows.Forms.TextBox[]
            {TB_dec_time0,TB_dec_time1,TB_dec_time2,TB_dec_time3};
            TB_svacc_arr = new System.Windows.Forms.TextBox[]
            {TB_svacc0,TB_svacc1,TB_svacc2,TB_svacc3};
            TB_svdec_arr = new System.Windows.Forms.TextBox[]
            {TB_svdec0,TB_svdec1,TB_svdec2,TB_svdec3};
            chk_svacc_arr = new System.Windows.Forms.CheckBox[]
            {chk_svacc0,chk_svacc1,chk_svacc2,chk_svacc3};
            chk_rpt_arr = new System.Windows.Forms.CheckBox[]
            {chk_rpt0,chk_rpt1,chk_rpt2,chk_rpt3};
            btn_goA_arr = new System.Windows.Forms.Button[]
            {btn_goA_0,btn_goA_1,btn_goA_2,btn_goA_3};
            btn_goB_arr = new System.Windows.Forms.Button[]
            {btn_goB_0,btn_goB_1,btn_goB_2,btn_goB_3};
            btn_rep_stop_arr = new System.Windows.Forms.Button[]
            {btn_rep_stop_0,btn_rep_stop_1,btn_rep_stop_2,btn_rep_stop_3};
            int i;
            // Hardware types 1 and 2 keep the full layout. Type 3 hides the S-curve ramp boxes,
            // but Move_list still passes fields 6 and 7 to the drivers.
            if (Global.hardwaresel == 1 || Global.hardwaresel == 2)
            { }
            else if (Global.hardwaresel == 3)
            {
                // The label is renamed in code, replacing its resource text. With the ramp boxes
                // hidden, each S-curve checkbox is shifted 20 pixels right.
                LBL_SV.Text = "SCurve Move";
                for (i = 0; i < 4; i++)
                {
                    TB_svacc_arr[i].Visible = false;
                    TB_svdec_arr[i].Visible = false;
                    chk_svacc_arr[i].Left += 20;
                }
                lbl_Svdec.Visible = false;
                
            }
            // Must come after the arrays above are built, because showform indexes them.
            showform();
        }

        /// <summary>
        /// Loads the selected card's stored values into the controls. Setting Checked raises
        /// CheckedChanged only when the state actually changes, so the Enabled state of the S-curve
        /// boxes follows the handler only in that case.
        /// </summary>
        private void showform()
        {
            // Only TB_TextChanged checks this flag. The checkbox and delay handlers still fire
            // while the boxes are filled, but they only write back the states just loaded for the
            // same card.
            OnShowForm = 1;
            SelectCard_label.Text = "Card" + Global.giSelectCard; ;
            for (int i = 0; i <= 3; i++)
            {
                // PtoP_A_Para holds 8 doubles per axis and 32 per card: 0 = position A, 1 =
                // position B, 2 = start speed, 3 = max speed, 4 = accel time, 5 = decel time, 6
                // and 7 = the svacc and svdec fields. For example, card 1, axis 2, max speed is at
                // 1*32 + 2*8 + 3 = 51.
                TB_distA_arr[i].Text = System.Convert.ToString(Global.PtoP_A_Para[i * 8 + Global.giSelectCard * 32]);
                TB_distB_arr[i].Text = System.Convert.ToString(Global.PtoP_A_Para[i * 8 + Global.giSelectCard * 32 + 1]);
                TB_str_vel_arr[i].Text = System.Convert.ToString(Global.PtoP_A_Para[i * 8 + Global.giSelectCard * 32 + 2]);
                TB_max_vel_arr[i].Text = System.Convert.ToString(Global.PtoP_A_Para[i * 8 + Global.giSelectCard * 32 + 3]);
                TB_acc_time_arr[i].Text = System.Convert.ToString(Global.PtoP_A_Para[i * 8 + Global.giSelectCard * 32 + 4]);
                TB_dec_time_arr[i].Text = System.Convert.ToString(Global.PtoP_A_Para[i * 8 + Global.giSelectCard * 32 + 5]);
                TB_svacc_arr[i].Text = System.Convert.ToString(Global.PtoP_A_Para[i * 8 + Global.giSelectCard * 32 + 6]);
                TB_svdec_arr[i].Text = System.Convert.ToString(Global.PtoP_A_Para[i * 8 + Global.giSelectCard * 32 + 7]);
                // Only an exact 1 counts as enabled; any other stored value shows unchecked.
                if (Global.PtoP_A_ChkSCurve[Global.giSelectCard * 4 + i] == 1)
                {
                    chk_svacc_arr[i].Checked = true;
                }
                else
                {
                    chk_svacc_arr[i].Checked = false;
                }
                // Enabled is set here as well as in chk_rpt_CheckedChanged. Setting Checked to the
                // state it already has raises no event, so the handler alone would leave the
                // button stale when the card changes.
                if (Global.PtoP_A_Repeat[Global.giSelectCard * 4 + i] == 1)
                {
                    btn_rep_stop_arr[i].Enabled = true;
                    chk_rpt_arr[i].Checked = true;
                }
                else
                {
                    btn_rep_stop_arr[i].Enabled = false;
                    chk_rpt_arr[i].Checked = false;
                }

            }
            // One delay per card, kept in the axis-0 slot (card * 4) and shared by all four axes.
            TB_rpt_delay.Text = System.Convert.ToString(Global.PtoP_A_Repeat_time[Global.giSelectCard * 4]);
            // Cleared last, so later user edits are stored again.
            OnShowForm = 0;

        }
        /// <summary>
        /// Mirror of the increment button: showform reloads the boxes for the newly selected card.
        /// </summary>
        private void SelectCard_btn_dec_Click(object sender, System.EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform();

        }

        /// <summary>
        /// Any box edit re-parses every field of all four axes. An empty or non-numeric box throws
        /// and shows the message. Axes already parsed before the failure keep their new values, and
        /// later ones keep the old ones.
        /// </summary>
        private void TB_TextChanged(object sender, System.EventArgs e)
        {
            int i;

            if (OnShowForm == 0)
            {
                try
                {

                    // Double.Parse uses the current culture, so the decimal separator follows the
                    // system settings. A box cleared in order to retype a value raises the message
                    // on that keystroke.
                    for (i = 0; i <= 3; i++)
                    {
                        // For card 2, axis 3 the eight writes go to slots 88 to 95, since 2*32 +
                        // 8*3 = 88.
                        Global.PtoP_A_Para[Global.giSelectCard * 32 + 8 * i] = Double.Parse(TB_distA_arr[i].Text);
                        Global.PtoP_A_Para[Global.giSelectCard * 32 + 8 * i + 1] = Double.Parse(TB_distB_arr[i].Text);
                        Global.PtoP_A_Para[Global.giSelectCard * 32 + 8 * i + 2] = Double.Parse(TB_str_vel_arr[i].Text);
                        Global.PtoP_A_Para[Global.giSelectCard * 32 + 8 * i + 3] = Double.Parse(TB_max_vel_arr[i].Text);
                        Global.PtoP_A_Para[Global.giSelectCard * 32 + 8 * i + 4] = Double.Parse(TB_acc_time_arr[i].Text);
                        Global.PtoP_A_Para[Global.giSelectCard * 32 + 8 * i + 5] = Double.Parse(TB_dec_time_arr[i].Text);
                        // The S-curve boxes are parsed even when disabled or hidden for hardware
                        // type 3, so they must still hold numbers for the other fields to be
                        // saved.
                        Global.PtoP_A_Para[Global.giSelectCard * 32 + 8 * i + 6] = Double.Parse(TB_svacc_arr[i].Text);
                        Global.PtoP_A_Para[Global.giSelectCard * 32 + 8 * i + 7] = Double.Parse(TB_svdec_arr[i].Text);
                    }
                }
                catch
                {
                    // The box keeps the text as typed. The failing field's Global slot keeps its
                    // last good value until a later edit parses.
                    System.Windows.Forms.MessageBox.Show("Float Number required");
                }
            }
        }

        private void btn_stop_Click(object sender, System.EventArgs e)
        {
            System.Windows.Forms.Button b = sender as System.Windows.Forms.Button;
            // Tag is the string "0" to "3"; Convert parses it to the axis number.
            int i = System.Convert.ToUInt16(b.Tag);
            TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_emg_stop_txt(Global.giSelectCard, System.Convert.ToUInt16(i));
            // In repeat mode the stop goes through timer1 (state Rep_EMG_STOP), which issues the
            // stop and also clears RepGo. Stopping the card directly would let the state machine
            // start the next leg. The code text is shown straight away either way.
            if (Global.PtoP_A_Repeat[Global.giSelectCard * 4 + i] == 1)
            {
                // If the axis is idle in repeat mode, the stop still runs on the next tick,
                // because the Rep_EMG_STOP case is reached from whatever state came before. The
                // delay is at most one tick.
                RepStatus[Global.giSelectCard * 4 + i] = Rep_EMG_STOP;
            }
            else
            {
                ZendaVex.ZendaVex_code.dalreto_emg_stop(Global.giSelectCard, System.Convert.ToUInt16(i));
            }
        }

        /// <summary>
        /// Each axis's own handler chooses between the direct stop and the repeat abort, so the
        /// four axes may be in different modes.
        /// </summary>
        private void btn_stop_all_Click(object sender, System.EventArgs e)
        {
            // PerformClick raises Click only when the button is enabled and visible.
            btn_stop0.PerformClick();
            btn_stop1.PerformClick();
            btn_stop2.PerformClick();
            btn_stop3.PerformClick();
        }

        /// <summary>
        /// Each Go handler decides per axis between a single move and arming repeat.
        /// </summary>
        private void btn_goB_all_Click(object sender, System.EventArgs e)
        {
            btn_goB_0.PerformClick();
            btn_goB_1.PerformClick();
            btn_goB_2.PerformClick();
            btn_goB_3.PerformClick();
        }

        /// <summary>
        /// Same per-axis choice as Go B all, with position A as the target or first leg.
        /// </summary>
        private void btn_goA_all_Click(object sender, System.EventArgs e)
        {
            btn_goA_0.PerformClick();
            btn_goA_1.PerformClick();
            btn_goA_2.PerformClick();
            btn_goA_3.PerformClick();
        }

        /// <summary>
        /// showform also raises this when a loaded state differs, which keeps the svacc and svdec
        /// boxes' Enabled state in step with the card.
        /// </summary>
        private void chk_svacc_CheckedChanged(object sender, System.EventArgs e)
        {
            CheckBox b = sender as CheckBox;
            int i = System.Convert.ToInt16(b.Tag);
            // The S-curve flag is stored per card and axis. Move_list reads this flag when it
            // picks the profile.
            if (chk_svacc_arr[i].Checked)
            {
                Global.PtoP_A_ChkSCurve[i + Global.giSelectCard * 4] = 1;
                TB_svacc_arr[i].Enabled = true;
                TB_svdec_arr[i].Enabled = true;
            }
            else
            {
                Global.PtoP_A_ChkSCurve[i + Global.giSelectCard * 4] = 0;
                TB_svacc_arr[i].Enabled = false;
                TB_svdec_arr[i].Enabled = false;
            }
        }

        private void btn_goA_Click(object sender, System.EventArgs e)
        {
            System.Windows.Forms.Button b = sender as System.Windows.Forms.Button;
            int i = Convert.ToInt16(b.Tag);
            // In repeat mode this only arms the state machine. RepeatDir = 0 makes its first leg
            // go to position A, because state 1 moves to A when RepeatDir is not 1.
            if (Global.PtoP_A_Repeat[Global.giSelectCard * 4 + i] == 1)
            {//repeat need to check
                // State 0 picks this up on the next tick. If the state machine is already past
                // state 0, the flag changes nothing else.
                RepGo[Global.giSelectCard * 4 + i] = 1;
                // Pressing Go again while a cycle runs overwrites RepeatDir, and the next state 1
                // or 4 reads it to pick its target.
                Global.RepeatDir[Global.giSelectCard * 4 + i] = 0;
            }
            else
            {//single
                // pos 1 selects position A.
                Move_list((ushort)Global.giSelectCard, (ushort)i, 1);
            }
        }

        private void btn_goB_Click(object sender, System.EventArgs e)
        {
            System.Windows.Forms.Button b = sender as System.Windows.Forms.Button;
            int i = Convert.ToInt16(b.Tag);
            if (Global.PtoP_A_Repeat[Global.giSelectCard * 4 + i] == 1)
            {//repeat need to check
                RepGo[Global.giSelectCard * 4 + i] = 1;
                // RepeatDir = 1 makes the first repeat leg go to position B.
                Global.RepeatDir[Global.giSelectCard * 4 + i] = 1;
            }
            else
            {//single
                // pos 0 selects position B.
                Move_list((ushort)Global.giSelectCard, (ushort)i, 0);
            }
        }

        /// <summary>
        /// Starts one move of the axis. pos 1 means position A (field 0) and anything else means
        /// position B (field 1). It also records the target in RepeatDir (1 after A, 0 after B), so
        /// the next repeat leg goes the other way.
        /// </summary>
        void Move_list(ushort CardNo, ushort AxisNo, double pos)
        {
            // Reads CardNo's stored PtoP_A_Repeat_time, not the delay box text. The +1
            // makes the countdown last the entered number of ticks even when the entry is 0. For
            // example, 5 gives 6, which reaches 0 after six ticks in state 3 or 6.
            RptDelay_time[CardNo * 4 + AxisNo] = Global.PtoP_A_Repeat_time[CardNo * 4] + 1;
            double pos2 = 0;
            // Exact comparison: only the literal 1 from the callers selects position A.
            if (pos == 1)
            {
                pos2 = Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo];//position
                Global.RepeatDir[CardNo * 4 + AxisNo] = 1;
            }
            else
            {
                pos2 = Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 1];//position
                Global.RepeatDir[CardNo * 4 + AxisNo] = 0;
            }
            // The sync option is read from the control on screen, so it describes the displayed
            // card. The S-curve flag and the numbers come from CardNo's slots.
            if(chk_sync_m114gl.Checked){
                // S-curve moves pass all 8 fields, and trapezoidal moves pass fields 0 to 5 only.
                // TB_SHOW gets the text of the same call that was just made.
                if (Global.PtoP_A_ChkSCurve[CardNo * 4 + AxisNo] == 1)
                {
                    
                    // The sync variants are used whenever the box is ticked, whatever
                    // Global.hardwaresel holds.
                    PCI_M114GL.CPCI_M114GL.CS_M114GL_sync_start_sa_move(CardNo, AxisNo,
                        pos2,
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 2],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 3],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 4],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 5],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 6],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 7]);

                    TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.CS_M114GL_sync_start_sa_move_txt(CardNo, AxisNo,
                        pos2,
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 2],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 3],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 4],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 5],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 6],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 7]);
                }
                else
                {
                    // Trapezoidal profile: fields 6 and 7 stay stored but are not sent.
                    PCI_M114GL.CPCI_M114GL.CS_M114GL_sync_start_ta_move(CardNo, AxisNo,
                        pos2,
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 2],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 3],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 4],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 5]);
                    TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.CS_M114GL_sync_start_ta_move_txt(CardNo, AxisNo,
                        pos2,
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 2],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 3],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 4],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 5]);
                }
            }
            else
            {
                // Without sync, the ZendaVex calls serve every hardware type, and only the S-curve
                // flag chooses between sa and ta.
                if (Global.PtoP_A_ChkSCurve[CardNo * 4 + AxisNo] == 1)
                {
                    ZendaVex.ZendaVex_code.dalreto_start_sa_move(CardNo, AxisNo,
                        pos2,
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 2],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 3],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 4],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 5],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 6],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 7]);

                    // The text is built from the same arguments after the move call has been made,
                    // so the echo always matches what was sent.
                    TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_sa_move_txt(CardNo, AxisNo,
                        pos2,
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 2],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 3],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 4],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 5],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 6],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 7]);

                }
                else
                {
                    // For card 2, axis 3 the profile comes from slots 90 to 93: start speed, max
                    // speed, accel time and decel time.
                    ZendaVex.ZendaVex_code.dalreto_start_ta_move(CardNo, AxisNo,
                        pos2,
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 2],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 3],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 4],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 5]);
                    TB_SHOW.Text = ZendaVex.ZendaVex_code_txt.dalreto_start_ta_move_txt(CardNo, AxisNo,
                        pos2,
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 2],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 3],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 4],
                        Global.PtoP_A_Para[CardNo * 32 + 8 * AxisNo + 5]);
                }
            }
        }

        /// <summary>
        /// Repeat state machine, stepped once per tick for each card and axis with the repeat flag
        /// set: 0 idle, 1 first leg, 2 wait, 3 pause, 4 return leg, 5 wait, 6 pause, 7 finish,
        /// Rep_EMG_STOP abort.
        /// </summary>
        private void timer1_Tick(object sender, System.EventArgs e)
        {
            // done receives the motion-done result in states 2 and 5. mtd is the value returned
            // through ref by the PCI_M314 query.
            int done = 0;
            ushort mtd = 0;
            //see the repeat flag
            for (int i = 0; i < 16; i++) //CardNo
            {
                for (int j = 0; j < 4; j++)  //AxisNo
                {
                    // Axes whose repeat flag is 0 are skipped entirely, so their RepStatus stays
                    // where it was.
                    if (Global.PtoP_A_Repeat[j + 4 * i] == 1)
                    {//repeat mode flag
                        // Each axis advances at most one state per tick. Example with delay 0 and
                        // Go B pressed: tick 1 goes from 0 to 1. Tick 2 moves to B and enters 2.
                        // State 2 polls until done. State 3 counts RptDelay_time from 1 to 0 in
                        // one tick. State 4 then moves to A.
                        switch (RepStatus[i * 4 + j])
                        {
                            // Stays idle until a Go A or Go B button sets RepGo.
                            case 0:
                                if (RepGo[i * 4 + j] == 1)
                                {
                                    RepStatus[i * 4 + j] = 1;
                                }
                                break;
                            // The leg goes opposite to the last recorded target, and Move_list
                            // flips RepeatDir for the next leg.
                            case 1:
                                if (Global.RepeatDir[j + 4 * i] == 1)
                                {
                                    Move_list((ushort)i, (ushort)j, 0);//backword
                                }
                                else
                                {
                                    Move_list((ushort)i, (ushort)j, 1);//forward
                                }
                                // Polling starts on the next tick, so no motion-done check runs in
                                // the same tick as the move command.
                                RepStatus[i * 4 + j] = 2;
                                break;
                            // RepGo is 0 only when it has been cleared outside the states. That is
                            // handled as an abort, not as a normal finish.
                            case 2:
                                if (RepGo[i * 4 + j] == 0)
                                {//save the stop flag
                                    RepStatus[i * 4 + j] = Rep_EMG_STOP;
                                }
                                else
                                {
                                    // Hardware types 1 and 2 use the ZendaVex query. Type 3 uses
                                    // PCI_M314, which returns its result through mtd.
                                    if(Global.hardwaresel == 1 || Global.hardwaresel == 2){                                    
                                        done = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, (ushort)j);
                                    }else if (Global.hardwaresel == 3)
                                    {
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, (ushort)j, ref mtd); 
                                        done = mtd;
                                    }
                                    // A motion-done result of 0 is taken as the leg having
                                    // finished.
                                    if (done == 0)
                                    {
                                        RepStatus[i * 4 + j] = 3;
                                    }
                                }
                                break;
                            // Counts down the delay loaded by the Move_list call that started the
                            // leg.
                            case 3:
                                RptDelay_time[i * 4 + j] = RptDelay_time[i * 4 + j] - 1;
                                if (RptDelay_time[i * 4 + j] <= 0)
                                {
                                    RepStatus[i * 4 + j] = 4;
                                }
                                break;
                            // Return leg. After it, the axis is back where the cycle began.
                            case 4:
                                if (Global.RepeatDir[j + 4 * i] == 1)
                                {
                                    Move_list((ushort)i, (ushort)j, 0);//backword
                                }
                                else
                                {
                                    Move_list((ushort)i, (ushort)j, 1);//forward
                                }
                                // As after the first leg, waiting begins on the next tick.
                                RepStatus[i * 4 + j] = 5;
                                break;
                            // Waits for the return leg the way state 2 does, then chooses between
                            // another cycle and a normal finish.
                            case 5:
                                if (RepGo[i * 4 + j] == 0)
                                {
                                    RepStatus[i * 4 + j] = Rep_EMG_STOP;
                                }
                                else
                                {
                                    // Unlike state 2, the ZendaVex query runs here for every
                                    // hardware type, and type 3 then replaces its result with the
                                    // PCI_M314 one.
                                    done = ZendaVex.ZendaVex_code.dalreto_motion_done((ushort)i, (ushort)j);
                                    if (Global.hardwaresel == 3)
                                    {
                                        PCI_M314.CPCI_M314.CS_m314_motion_done((ushort)i, (ushort)j, ref mtd);
                                        done = mtd;
                                    }
                                    if (done == 0)
                                    {
                                        // A repeat-stop request is checked only here, after the
                                        // return leg. The axis therefore finishes a full round
                                        // trip and stops without an emergency stop.
                                        if (RepStop[i * 4 + j] == 1)
                                        {
                                            RepStatus[i * 4 + j] = 7;
                                        }
                                        else
                                        {
                                            RepStatus[i * 4 + j] = 6;
                                        }
                                    }
                                }
                                break;
                            // After the pause, the cycle restarts at state 1 with the next
                            // outbound leg.
                            case 6:
                                // This countdown uses the value loaded by the state-4 Move_list,
                                // so a delay edited during a cycle applies from the next leg that
                                // starts.
                                RptDelay_time[i * 4 + j] = RptDelay_time[i * 4 + j] - 1;
                                if (RptDelay_time[i * 4 + j] <= 0)
                                {
                                    RepStatus[i * 4 + j] = 1;
                                }
                                break;
                            // RepStop is cleared only here, so a request made outside a running
                            // cycle stays pending until the next cycle reaches this point.
                            case 7:
                                RepStop[i * 4 + j] = 0;
                                RepGo[i * 4 + j] = 0;
                                // Back to idle. The next Go press starts at state 1 with the
                                // RepeatDir that press sets.
                                RepStatus[i * 4 + j] = 0;
                                break;
                            // Rep_EMG_STOP (8) lies outside 0 to 7 so that it can share RepStatus
                            // with the normal states. It stops the axis and returns to idle;
                            // RepStop is left as it was.
                            case Rep_EMG_STOP:
                                // The emergency stop goes through ZendaVex for every hardware
                                // type. With RepStatus back at 0, the next Go press starts a fresh
                                // cycle.
                                ZendaVex.ZendaVex_code.dalreto_emg_stop((ushort)i, (ushort)j);
                                RepGo[i * 4 + j] = 0;
                                RepStatus[i * 4 + j] = 0;
                                break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Not guarded by OnShowForm. When showform fills the box, this parses the number just
        /// formatted and stores it back unchanged.
        /// </summary>
        private void TB_rpt_delay_TextChanged(object sender, System.EventArgs e)
        {
            try
            {
                // Accepts 0 to 65535. An empty, negative or too-large entry shows the message and
                // keeps the previous value.
                Global.PtoP_A_Repeat_time[Global.giSelectCard * 4] = UInt16.Parse(TB_rpt_delay.Text);
            }
            catch
            {
                System.Windows.Forms.MessageBox.Show("Int Number required");
            }
        }

        private void frmOperation_PtoP_Absolute_Activated(object sender, System.EventArgs e)
        {
            // Reloads on every activation, so values changed for the selected card while another
            // window had focus appear here.
            showform();
        }

        /// <summary>
        /// Writes the repeat flag for this axis of the selected card. showform also raises it
        /// whenever a loaded state differs.
        /// </summary>
        private void chk_rpt_CheckedChanged(object sender, System.EventArgs e)
        {
            CheckBox b = sender as CheckBox;
            int i = System.Convert.ToUInt16(b.Tag);
            // Turning repeat off disables the repeat-stop button and returns the repeat state to
            // idle. timer1 then skips this axis.
            if (chk_rpt_arr[i].Checked)
            {
                Global.PtoP_A_Repeat[Global.giSelectCard * 4 + i] = 1;
                btn_rep_stop_arr[i].Enabled = true;
            }
            else
            {
                // No stop command is sent here, so a leg already started is left to the card, and
                // a pending RepStop stays set.
                btn_rep_stop_arr[i].Enabled = false;
                Global.PtoP_A_Repeat[Global.giSelectCard * 4 + i] = 0;
                RepGo[Global.giSelectCard * 4 + i] = 0;
                // Resetting RepStatus also discards a Rep_EMG_STOP queued by btn_stop_Click that
                // timer1 has not yet handled, and timer1 skips this axis from now on.
                RepStatus[Global.giSelectCard * 4 + i] = 0;
            }
        }

        private void btn_rep_stop_Click(object sender, System.EventArgs e)
        {
            Button b = sender as Button;
            int i = System.Convert.ToUInt16(b.Tag);
            // Only a request. timer1 acts on it in state 5.
            RepStop[Global.giSelectCard * 4 + i] = 1;
        }

        private void btn_rep_stop_all_Click(object sender, System.EventArgs e)
        {
            // Disabled repeat-stop buttons ignore PerformClick, so only axes in repeat mode get
            // the request.
            btn_rep_stop_0.PerformClick();
            btn_rep_stop_1.PerformClick();
            btn_rep_stop_2.PerformClick();
            btn_rep_stop_3.PerformClick();
        }



        #endregion
    }
}
