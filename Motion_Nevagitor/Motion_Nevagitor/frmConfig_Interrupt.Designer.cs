using System;

namespace Motion_Nevagitor
{
    partial class frmConfig_Interrupt
    {
        /// <summary>
        /// 設計工具所需的變數。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// 清除任何使用中的資源。
        /// </summary>
        /// <param name="disposing">如果應該處置 Managed 資源則為 true，否則為 false。</param>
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
        /// 此為設計工具支援所需的方法 - 請勿使用程式碼編輯器
        /// 修改此方法的內容。
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmConfig_Interrupt));
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.CB_INT00 = new System.Windows.Forms.CheckBox();
            this.CB_INT01 = new System.Windows.Forms.CheckBox();
            this.CB_INT02 = new System.Windows.Forms.CheckBox();
            this.CB_INT03 = new System.Windows.Forms.CheckBox();
            this.CB_INT04 = new System.Windows.Forms.CheckBox();
            this.CB_INT09 = new System.Windows.Forms.CheckBox();
            this.CB_INT08 = new System.Windows.Forms.CheckBox();
            this.CB_INT07 = new System.Windows.Forms.CheckBox();
            this.CB_INT06 = new System.Windows.Forms.CheckBox();
            this.CB_INT05 = new System.Windows.Forms.CheckBox();
            this.CB_INT0b = new System.Windows.Forms.CheckBox();
            this.CB_INT0a = new System.Windows.Forms.CheckBox();
            this.CB_INT0c = new System.Windows.Forms.CheckBox();
            this.CB_INT1c = new System.Windows.Forms.CheckBox();
            this.CB_INT1b = new System.Windows.Forms.CheckBox();
            this.CB_INT1a = new System.Windows.Forms.CheckBox();
            this.CB_INT19 = new System.Windows.Forms.CheckBox();
            this.CB_INT18 = new System.Windows.Forms.CheckBox();
            this.CB_INT17 = new System.Windows.Forms.CheckBox();
            this.CB_INT16 = new System.Windows.Forms.CheckBox();
            this.CB_INT15 = new System.Windows.Forms.CheckBox();
            this.CB_INT14 = new System.Windows.Forms.CheckBox();
            this.CB_INT13 = new System.Windows.Forms.CheckBox();
            this.CB_INT12 = new System.Windows.Forms.CheckBox();
            this.CB_INT11 = new System.Windows.Forms.CheckBox();
            this.CB_INT10 = new System.Windows.Forms.CheckBox();
            this.CB_INT2c = new System.Windows.Forms.CheckBox();
            this.CB_INT2b = new System.Windows.Forms.CheckBox();
            this.CB_INT2a = new System.Windows.Forms.CheckBox();
            this.CB_INT29 = new System.Windows.Forms.CheckBox();
            this.CB_INT28 = new System.Windows.Forms.CheckBox();
            this.CB_INT27 = new System.Windows.Forms.CheckBox();
            this.CB_INT26 = new System.Windows.Forms.CheckBox();
            this.CB_INT25 = new System.Windows.Forms.CheckBox();
            this.CB_INT24 = new System.Windows.Forms.CheckBox();
            this.CB_INT23 = new System.Windows.Forms.CheckBox();
            this.CB_INT22 = new System.Windows.Forms.CheckBox();
            this.CB_INT21 = new System.Windows.Forms.CheckBox();
            this.CB_INT20 = new System.Windows.Forms.CheckBox();
            this.CB_INT3c = new System.Windows.Forms.CheckBox();
            this.CB_INT3b = new System.Windows.Forms.CheckBox();
            this.CB_INT3a = new System.Windows.Forms.CheckBox();
            this.CB_INT39 = new System.Windows.Forms.CheckBox();
            this.CB_INT38 = new System.Windows.Forms.CheckBox();
            this.CB_INT37 = new System.Windows.Forms.CheckBox();
            this.CB_INT36 = new System.Windows.Forms.CheckBox();
            this.CB_INT35 = new System.Windows.Forms.CheckBox();
            this.CB_INT34 = new System.Windows.Forms.CheckBox();
            this.CB_INT33 = new System.Windows.Forms.CheckBox();
            this.CB_INT32 = new System.Windows.Forms.CheckBox();
            this.CB_INT31 = new System.Windows.Forms.CheckBox();
            this.CB_INT30 = new System.Windows.Forms.CheckBox();
            this.lbl_int_0 = new System.Windows.Forms.Label();
            this.lbl_int_1 = new System.Windows.Forms.Label();
            this.lbl_int_2 = new System.Windows.Forms.Label();
            this.lbl_int_3 = new System.Windows.Forms.Label();
            this.lbl_int_4 = new System.Windows.Forms.Label();
            this.lbl_int_9 = new System.Windows.Forms.Label();
            this.lbl_int_8 = new System.Windows.Forms.Label();
            this.lbl_int_7 = new System.Windows.Forms.Label();
            this.lbl_int_6 = new System.Windows.Forms.Label();
            this.lbl_int_5 = new System.Windows.Forms.Label();
            this.lbl_int_12 = new System.Windows.Forms.Label();
            this.lbl_int_11 = new System.Windows.Forms.Label();
            this.lbl_int_10 = new System.Windows.Forms.Label();
            this.TB_AXIS0 = new System.Windows.Forms.TextBox();
            this.TB_AXIS1 = new System.Windows.Forms.TextBox();
            this.TB_AXIS2 = new System.Windows.Forms.TextBox();
            this.TB_AXIS3 = new System.Windows.Forms.TextBox();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.BTN_CLR_factor_0 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_0 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_1 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_1 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_2 = new System.Windows.Forms.Button();
            this.buttonBTN_CLR_factor_2 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_3 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_3 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_4 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_4 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_5 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_5 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_6 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_6 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_7 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_7 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_8 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_8 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_9 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_9 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_10 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_10 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_11 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_11 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_12 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_12 = new System.Windows.Forms.Button();
            this.BTN_SLT_Axis_0 = new System.Windows.Forms.Button();
            this.BTN_CLR_Axis_0 = new System.Windows.Forms.Button();
            this.BTN_SLT_Axis_1 = new System.Windows.Forms.Button();
            this.BTN_CLR_Axis_1 = new System.Windows.Forms.Button();
            this.BTN_SLT_Axis_2 = new System.Windows.Forms.Button();
            this.BTN_CLR_Axis_2 = new System.Windows.Forms.Button();
            this.BTN_SLT_Axis_3 = new System.Windows.Forms.Button();
            this.BTN_CLR_Axis_3 = new System.Windows.Forms.Button();
            this.panel_INT = new System.Windows.Forms.Panel();
            this.groupBox8 = new System.Windows.Forms.GroupBox();
            this.TB_SHOW = new System.Windows.Forms.TextBox();
            this.Enable_Int = new System.Windows.Forms.Button();
            this.Cancel_Int = new System.Windows.Forms.Button();
            this.panel_INT.SuspendLayout();
            this.groupBox8.SuspendLayout();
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
            // CB_INT00
            // 
            resources.ApplyResources(this.CB_INT00, "CB_INT00");
            this.CB_INT00.Name = "CB_INT00";
            this.CB_INT00.Tag = "0";
            this.CB_INT00.UseVisualStyleBackColor = true;
            this.CB_INT00.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT00.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT00.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT01
            // 
            resources.ApplyResources(this.CB_INT01, "CB_INT01");
            this.CB_INT01.Name = "CB_INT01";
            this.CB_INT01.Tag = "4";
            this.CB_INT01.UseVisualStyleBackColor = true;
            this.CB_INT01.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT01.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT01.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT02
            // 
            resources.ApplyResources(this.CB_INT02, "CB_INT02");
            this.CB_INT02.Name = "CB_INT02";
            this.CB_INT02.Tag = "8";
            this.CB_INT02.UseVisualStyleBackColor = true;
            this.CB_INT02.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT02.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT02.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT03
            // 
            resources.ApplyResources(this.CB_INT03, "CB_INT03");
            this.CB_INT03.Name = "CB_INT03";
            this.CB_INT03.Tag = "12";
            this.CB_INT03.UseVisualStyleBackColor = true;
            this.CB_INT03.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT03.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT03.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT04
            // 
            resources.ApplyResources(this.CB_INT04, "CB_INT04");
            this.CB_INT04.Name = "CB_INT04";
            this.CB_INT04.Tag = "16";
            this.CB_INT04.UseVisualStyleBackColor = true;
            this.CB_INT04.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT04.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT04.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT09
            // 
            resources.ApplyResources(this.CB_INT09, "CB_INT09");
            this.CB_INT09.Name = "CB_INT09";
            this.CB_INT09.Tag = "36";
            this.CB_INT09.UseVisualStyleBackColor = true;
            this.CB_INT09.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT09.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT09.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT08
            // 
            resources.ApplyResources(this.CB_INT08, "CB_INT08");
            this.CB_INT08.Name = "CB_INT08";
            this.CB_INT08.Tag = "32";
            this.CB_INT08.UseVisualStyleBackColor = true;
            this.CB_INT08.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT08.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT08.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT07
            // 
            resources.ApplyResources(this.CB_INT07, "CB_INT07");
            this.CB_INT07.Name = "CB_INT07";
            this.CB_INT07.Tag = "28";
            this.CB_INT07.UseVisualStyleBackColor = true;
            this.CB_INT07.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT07.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT07.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT06
            // 
            resources.ApplyResources(this.CB_INT06, "CB_INT06");
            this.CB_INT06.Name = "CB_INT06";
            this.CB_INT06.Tag = "24";
            this.CB_INT06.UseVisualStyleBackColor = true;
            this.CB_INT06.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT06.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT06.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT05
            // 
            resources.ApplyResources(this.CB_INT05, "CB_INT05");
            this.CB_INT05.Name = "CB_INT05";
            this.CB_INT05.Tag = "20";
            this.CB_INT05.UseVisualStyleBackColor = true;
            this.CB_INT05.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT05.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT05.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT0b
            // 
            resources.ApplyResources(this.CB_INT0b, "CB_INT0b");
            this.CB_INT0b.Name = "CB_INT0b";
            this.CB_INT0b.Tag = "44";
            this.CB_INT0b.UseVisualStyleBackColor = true;
            this.CB_INT0b.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT0b.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT0b.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT0a
            // 
            resources.ApplyResources(this.CB_INT0a, "CB_INT0a");
            this.CB_INT0a.Name = "CB_INT0a";
            this.CB_INT0a.Tag = "40";
            this.CB_INT0a.UseVisualStyleBackColor = true;
            this.CB_INT0a.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT0a.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT0a.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT0c
            // 
            resources.ApplyResources(this.CB_INT0c, "CB_INT0c");
            this.CB_INT0c.Name = "CB_INT0c";
            this.CB_INT0c.Tag = "48";
            this.CB_INT0c.UseVisualStyleBackColor = true;
            this.CB_INT0c.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT0c.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT0c.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT1c
            // 
            resources.ApplyResources(this.CB_INT1c, "CB_INT1c");
            this.CB_INT1c.Name = "CB_INT1c";
            this.CB_INT1c.Tag = "49";
            this.CB_INT1c.UseVisualStyleBackColor = true;
            this.CB_INT1c.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT1c.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT1c.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT1b
            // 
            resources.ApplyResources(this.CB_INT1b, "CB_INT1b");
            this.CB_INT1b.Name = "CB_INT1b";
            this.CB_INT1b.Tag = "45";
            this.CB_INT1b.UseVisualStyleBackColor = true;
            this.CB_INT1b.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT1b.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT1b.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT1a
            // 
            resources.ApplyResources(this.CB_INT1a, "CB_INT1a");
            this.CB_INT1a.Name = "CB_INT1a";
            this.CB_INT1a.Tag = "41";
            this.CB_INT1a.UseVisualStyleBackColor = true;
            this.CB_INT1a.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT1a.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT1a.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT19
            // 
            resources.ApplyResources(this.CB_INT19, "CB_INT19");
            this.CB_INT19.Name = "CB_INT19";
            this.CB_INT19.Tag = "37";
            this.CB_INT19.UseVisualStyleBackColor = true;
            this.CB_INT19.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT19.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT19.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT18
            // 
            resources.ApplyResources(this.CB_INT18, "CB_INT18");
            this.CB_INT18.Name = "CB_INT18";
            this.CB_INT18.Tag = "33";
            this.CB_INT18.UseVisualStyleBackColor = true;
            this.CB_INT18.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT18.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT18.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT17
            // 
            resources.ApplyResources(this.CB_INT17, "CB_INT17");
            this.CB_INT17.Name = "CB_INT17";
            this.CB_INT17.Tag = "29";
            this.CB_INT17.UseVisualStyleBackColor = true;
            this.CB_INT17.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT17.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT17.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT16
            // 
            resources.ApplyResources(this.CB_INT16, "CB_INT16");
            this.CB_INT16.Name = "CB_INT16";
            this.CB_INT16.Tag = "25";
            this.CB_INT16.UseVisualStyleBackColor = true;
            this.CB_INT16.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT16.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT16.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT15
            // 
            resources.ApplyResources(this.CB_INT15, "CB_INT15");
            this.CB_INT15.Name = "CB_INT15";
            this.CB_INT15.Tag = "21";
            this.CB_INT15.UseVisualStyleBackColor = true;
            this.CB_INT15.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT15.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT15.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT14
            // 
            resources.ApplyResources(this.CB_INT14, "CB_INT14");
            this.CB_INT14.Name = "CB_INT14";
            this.CB_INT14.Tag = "17";
            this.CB_INT14.UseVisualStyleBackColor = true;
            this.CB_INT14.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT14.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT14.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT13
            // 
            resources.ApplyResources(this.CB_INT13, "CB_INT13");
            this.CB_INT13.Name = "CB_INT13";
            this.CB_INT13.Tag = "13";
            this.CB_INT13.UseVisualStyleBackColor = true;
            this.CB_INT13.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT13.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT13.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT12
            // 
            resources.ApplyResources(this.CB_INT12, "CB_INT12");
            this.CB_INT12.Name = "CB_INT12";
            this.CB_INT12.Tag = "9";
            this.CB_INT12.UseVisualStyleBackColor = true;
            this.CB_INT12.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT12.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT12.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT11
            // 
            resources.ApplyResources(this.CB_INT11, "CB_INT11");
            this.CB_INT11.Name = "CB_INT11";
            this.CB_INT11.Tag = "5";
            this.CB_INT11.UseVisualStyleBackColor = true;
            this.CB_INT11.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT11.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT11.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT10
            // 
            resources.ApplyResources(this.CB_INT10, "CB_INT10");
            this.CB_INT10.Name = "CB_INT10";
            this.CB_INT10.Tag = "1";
            this.CB_INT10.UseVisualStyleBackColor = true;
            this.CB_INT10.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT10.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT10.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT2c
            // 
            resources.ApplyResources(this.CB_INT2c, "CB_INT2c");
            this.CB_INT2c.Name = "CB_INT2c";
            this.CB_INT2c.Tag = "50";
            this.CB_INT2c.UseVisualStyleBackColor = true;
            this.CB_INT2c.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT2c.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT2c.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT2b
            // 
            resources.ApplyResources(this.CB_INT2b, "CB_INT2b");
            this.CB_INT2b.Name = "CB_INT2b";
            this.CB_INT2b.Tag = "46";
            this.CB_INT2b.UseVisualStyleBackColor = true;
            this.CB_INT2b.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT2b.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT2b.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT2a
            // 
            resources.ApplyResources(this.CB_INT2a, "CB_INT2a");
            this.CB_INT2a.Name = "CB_INT2a";
            this.CB_INT2a.Tag = "42";
            this.CB_INT2a.UseVisualStyleBackColor = true;
            this.CB_INT2a.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT2a.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT2a.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT29
            // 
            resources.ApplyResources(this.CB_INT29, "CB_INT29");
            this.CB_INT29.Name = "CB_INT29";
            this.CB_INT29.Tag = "38";
            this.CB_INT29.UseVisualStyleBackColor = true;
            this.CB_INT29.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT29.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT29.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT28
            // 
            resources.ApplyResources(this.CB_INT28, "CB_INT28");
            this.CB_INT28.Name = "CB_INT28";
            this.CB_INT28.Tag = "34";
            this.CB_INT28.UseVisualStyleBackColor = true;
            this.CB_INT28.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT28.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT28.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT27
            // 
            resources.ApplyResources(this.CB_INT27, "CB_INT27");
            this.CB_INT27.Name = "CB_INT27";
            this.CB_INT27.Tag = "30";
            this.CB_INT27.UseVisualStyleBackColor = true;
            this.CB_INT27.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT27.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT27.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT26
            // 
            resources.ApplyResources(this.CB_INT26, "CB_INT26");
            this.CB_INT26.Name = "CB_INT26";
            this.CB_INT26.Tag = "26";
            this.CB_INT26.UseVisualStyleBackColor = true;
            this.CB_INT26.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT26.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT26.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT25
            // 
            resources.ApplyResources(this.CB_INT25, "CB_INT25");
            this.CB_INT25.Name = "CB_INT25";
            this.CB_INT25.Tag = "22";
            this.CB_INT25.UseVisualStyleBackColor = true;
            this.CB_INT25.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT25.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT25.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT24
            // 
            resources.ApplyResources(this.CB_INT24, "CB_INT24");
            this.CB_INT24.Name = "CB_INT24";
            this.CB_INT24.Tag = "18";
            this.CB_INT24.UseVisualStyleBackColor = true;
            this.CB_INT24.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT24.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT24.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT23
            // 
            resources.ApplyResources(this.CB_INT23, "CB_INT23");
            this.CB_INT23.Name = "CB_INT23";
            this.CB_INT23.Tag = "14";
            this.CB_INT23.UseVisualStyleBackColor = true;
            this.CB_INT23.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT23.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT23.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT22
            // 
            resources.ApplyResources(this.CB_INT22, "CB_INT22");
            this.CB_INT22.Name = "CB_INT22";
            this.CB_INT22.Tag = "10";
            this.CB_INT22.UseVisualStyleBackColor = true;
            this.CB_INT22.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT22.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT22.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT21
            // 
            resources.ApplyResources(this.CB_INT21, "CB_INT21");
            this.CB_INT21.Name = "CB_INT21";
            this.CB_INT21.Tag = "6";
            this.CB_INT21.UseVisualStyleBackColor = true;
            this.CB_INT21.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT21.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT21.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT20
            // 
            resources.ApplyResources(this.CB_INT20, "CB_INT20");
            this.CB_INT20.Name = "CB_INT20";
            this.CB_INT20.Tag = "2";
            this.CB_INT20.UseVisualStyleBackColor = true;
            this.CB_INT20.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT20.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT20.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT3c
            // 
            resources.ApplyResources(this.CB_INT3c, "CB_INT3c");
            this.CB_INT3c.Name = "CB_INT3c";
            this.CB_INT3c.Tag = "51";
            this.CB_INT3c.UseVisualStyleBackColor = true;
            this.CB_INT3c.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT3c.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT3c.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT3b
            // 
            resources.ApplyResources(this.CB_INT3b, "CB_INT3b");
            this.CB_INT3b.Name = "CB_INT3b";
            this.CB_INT3b.Tag = "47";
            this.CB_INT3b.UseVisualStyleBackColor = true;
            this.CB_INT3b.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT3b.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT3b.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT3a
            // 
            resources.ApplyResources(this.CB_INT3a, "CB_INT3a");
            this.CB_INT3a.Name = "CB_INT3a";
            this.CB_INT3a.Tag = "43";
            this.CB_INT3a.UseVisualStyleBackColor = true;
            this.CB_INT3a.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT3a.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT3a.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT39
            // 
            resources.ApplyResources(this.CB_INT39, "CB_INT39");
            this.CB_INT39.Name = "CB_INT39";
            this.CB_INT39.Tag = "39";
            this.CB_INT39.UseVisualStyleBackColor = true;
            this.CB_INT39.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT39.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT39.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT38
            // 
            resources.ApplyResources(this.CB_INT38, "CB_INT38");
            this.CB_INT38.Name = "CB_INT38";
            this.CB_INT38.Tag = "35";
            this.CB_INT38.UseVisualStyleBackColor = true;
            this.CB_INT38.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT38.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT38.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT37
            // 
            resources.ApplyResources(this.CB_INT37, "CB_INT37");
            this.CB_INT37.Name = "CB_INT37";
            this.CB_INT37.Tag = "31";
            this.CB_INT37.UseVisualStyleBackColor = true;
            this.CB_INT37.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT37.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT37.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT36
            // 
            resources.ApplyResources(this.CB_INT36, "CB_INT36");
            this.CB_INT36.Name = "CB_INT36";
            this.CB_INT36.Tag = "27";
            this.CB_INT36.UseVisualStyleBackColor = true;
            this.CB_INT36.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT36.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT36.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT35
            // 
            resources.ApplyResources(this.CB_INT35, "CB_INT35");
            this.CB_INT35.Name = "CB_INT35";
            this.CB_INT35.Tag = "23";
            this.CB_INT35.UseVisualStyleBackColor = true;
            this.CB_INT35.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT35.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT35.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT34
            // 
            resources.ApplyResources(this.CB_INT34, "CB_INT34");
            this.CB_INT34.Name = "CB_INT34";
            this.CB_INT34.Tag = "19";
            this.CB_INT34.UseVisualStyleBackColor = true;
            this.CB_INT34.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT34.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT34.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT33
            // 
            resources.ApplyResources(this.CB_INT33, "CB_INT33");
            this.CB_INT33.Name = "CB_INT33";
            this.CB_INT33.Tag = "15";
            this.CB_INT33.UseVisualStyleBackColor = true;
            this.CB_INT33.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT33.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT33.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT32
            // 
            resources.ApplyResources(this.CB_INT32, "CB_INT32");
            this.CB_INT32.Name = "CB_INT32";
            this.CB_INT32.Tag = "11";
            this.CB_INT32.UseVisualStyleBackColor = true;
            this.CB_INT32.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT32.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT32.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT31
            // 
            resources.ApplyResources(this.CB_INT31, "CB_INT31");
            this.CB_INT31.Name = "CB_INT31";
            this.CB_INT31.Tag = "7";
            this.CB_INT31.UseVisualStyleBackColor = true;
            this.CB_INT31.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT31.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT31.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT30
            // 
            resources.ApplyResources(this.CB_INT30, "CB_INT30");
            this.CB_INT30.Name = "CB_INT30";
            this.CB_INT30.Tag = "3";
            this.CB_INT30.UseVisualStyleBackColor = true;
            this.CB_INT30.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT30.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT30.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // lbl_int_0
            // 
            resources.ApplyResources(this.lbl_int_0, "lbl_int_0");
            this.lbl_int_0.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lbl_int_0.Name = "lbl_int_0";
            // 
            // lbl_int_1
            // 
            resources.ApplyResources(this.lbl_int_1, "lbl_int_1");
            this.lbl_int_1.Name = "lbl_int_1";
            // 
            // lbl_int_2
            // 
            resources.ApplyResources(this.lbl_int_2, "lbl_int_2");
            this.lbl_int_2.Name = "lbl_int_2";
            // 
            // lbl_int_3
            // 
            resources.ApplyResources(this.lbl_int_3, "lbl_int_3");
            this.lbl_int_3.Name = "lbl_int_3";
            // 
            // lbl_int_4
            // 
            resources.ApplyResources(this.lbl_int_4, "lbl_int_4");
            this.lbl_int_4.Name = "lbl_int_4";
            // 
            // lbl_int_9
            // 
            resources.ApplyResources(this.lbl_int_9, "lbl_int_9");
            this.lbl_int_9.Name = "lbl_int_9";
            // 
            // lbl_int_8
            // 
            resources.ApplyResources(this.lbl_int_8, "lbl_int_8");
            this.lbl_int_8.Name = "lbl_int_8";
            // 
            // lbl_int_7
            // 
            resources.ApplyResources(this.lbl_int_7, "lbl_int_7");
            this.lbl_int_7.Name = "lbl_int_7";
            // 
            // lbl_int_6
            // 
            resources.ApplyResources(this.lbl_int_6, "lbl_int_6");
            this.lbl_int_6.Name = "lbl_int_6";
            // 
            // lbl_int_5
            // 
            resources.ApplyResources(this.lbl_int_5, "lbl_int_5");
            this.lbl_int_5.Name = "lbl_int_5";
            // 
            // lbl_int_12
            // 
            resources.ApplyResources(this.lbl_int_12, "lbl_int_12");
            this.lbl_int_12.Name = "lbl_int_12";
            // 
            // lbl_int_11
            // 
            resources.ApplyResources(this.lbl_int_11, "lbl_int_11");
            this.lbl_int_11.Name = "lbl_int_11";
            // 
            // lbl_int_10
            // 
            resources.ApplyResources(this.lbl_int_10, "lbl_int_10");
            this.lbl_int_10.Name = "lbl_int_10";
            // 
            // TB_AXIS0
            // 
            this.TB_AXIS0.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_AXIS0.BorderStyle = System.Windows.Forms.BorderStyle.None;
            resources.ApplyResources(this.TB_AXIS0, "TB_AXIS0");
            this.TB_AXIS0.Name = "TB_AXIS0";
            this.TB_AXIS0.ReadOnly = true;
            // 
            // TB_AXIS1
            // 
            this.TB_AXIS1.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_AXIS1.BorderStyle = System.Windows.Forms.BorderStyle.None;
            resources.ApplyResources(this.TB_AXIS1, "TB_AXIS1");
            this.TB_AXIS1.Name = "TB_AXIS1";
            this.TB_AXIS1.ReadOnly = true;
            // 
            // TB_AXIS2
            // 
            this.TB_AXIS2.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_AXIS2.BorderStyle = System.Windows.Forms.BorderStyle.None;
            resources.ApplyResources(this.TB_AXIS2, "TB_AXIS2");
            this.TB_AXIS2.Name = "TB_AXIS2";
            this.TB_AXIS2.ReadOnly = true;
            // 
            // TB_AXIS3
            // 
            this.TB_AXIS3.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_AXIS3.BorderStyle = System.Windows.Forms.BorderStyle.None;
            resources.ApplyResources(this.TB_AXIS3, "TB_AXIS3");
            this.TB_AXIS3.Name = "TB_AXIS3";
            this.TB_AXIS3.ReadOnly = true;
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
            // BTN_CLR_factor_0
            // 
            resources.ApplyResources(this.BTN_CLR_factor_0, "BTN_CLR_factor_0");
            this.BTN_CLR_factor_0.Name = "BTN_CLR_factor_0";
            this.BTN_CLR_factor_0.Tag = "0";
            this.BTN_CLR_factor_0.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_0.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_0
            // 
            resources.ApplyResources(this.BTN_SLT_factor_0, "BTN_SLT_factor_0");
            this.BTN_SLT_factor_0.Name = "BTN_SLT_factor_0";
            this.BTN_SLT_factor_0.Tag = "0";
            this.BTN_SLT_factor_0.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_0.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_SLT_factor_1
            // 
            resources.ApplyResources(this.BTN_SLT_factor_1, "BTN_SLT_factor_1");
            this.BTN_SLT_factor_1.Name = "BTN_SLT_factor_1";
            this.BTN_SLT_factor_1.Tag = "1";
            this.BTN_SLT_factor_1.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_1.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_1
            // 
            resources.ApplyResources(this.BTN_CLR_factor_1, "BTN_CLR_factor_1");
            this.BTN_CLR_factor_1.Name = "BTN_CLR_factor_1";
            this.BTN_CLR_factor_1.Tag = "1";
            this.BTN_CLR_factor_1.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_1.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_2
            // 
            resources.ApplyResources(this.BTN_SLT_factor_2, "BTN_SLT_factor_2");
            this.BTN_SLT_factor_2.Name = "BTN_SLT_factor_2";
            this.BTN_SLT_factor_2.Tag = "2";
            this.BTN_SLT_factor_2.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_2.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // buttonBTN_CLR_factor_2
            // 
            resources.ApplyResources(this.buttonBTN_CLR_factor_2, "buttonBTN_CLR_factor_2");
            this.buttonBTN_CLR_factor_2.Name = "buttonBTN_CLR_factor_2";
            this.buttonBTN_CLR_factor_2.Tag = "2";
            this.buttonBTN_CLR_factor_2.UseVisualStyleBackColor = true;
            this.buttonBTN_CLR_factor_2.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_3
            // 
            resources.ApplyResources(this.BTN_SLT_factor_3, "BTN_SLT_factor_3");
            this.BTN_SLT_factor_3.Name = "BTN_SLT_factor_3";
            this.BTN_SLT_factor_3.Tag = "3";
            this.BTN_SLT_factor_3.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_3.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_3
            // 
            resources.ApplyResources(this.BTN_CLR_factor_3, "BTN_CLR_factor_3");
            this.BTN_CLR_factor_3.Name = "BTN_CLR_factor_3";
            this.BTN_CLR_factor_3.Tag = "3";
            this.BTN_CLR_factor_3.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_3.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_4
            // 
            resources.ApplyResources(this.BTN_SLT_factor_4, "BTN_SLT_factor_4");
            this.BTN_SLT_factor_4.Name = "BTN_SLT_factor_4";
            this.BTN_SLT_factor_4.Tag = "4";
            this.BTN_SLT_factor_4.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_4.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_4
            // 
            resources.ApplyResources(this.BTN_CLR_factor_4, "BTN_CLR_factor_4");
            this.BTN_CLR_factor_4.Name = "BTN_CLR_factor_4";
            this.BTN_CLR_factor_4.Tag = "4";
            this.BTN_CLR_factor_4.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_4.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_5
            // 
            resources.ApplyResources(this.BTN_SLT_factor_5, "BTN_SLT_factor_5");
            this.BTN_SLT_factor_5.Name = "BTN_SLT_factor_5";
            this.BTN_SLT_factor_5.Tag = "5";
            this.BTN_SLT_factor_5.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_5.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_5
            // 
            resources.ApplyResources(this.BTN_CLR_factor_5, "BTN_CLR_factor_5");
            this.BTN_CLR_factor_5.Name = "BTN_CLR_factor_5";
            this.BTN_CLR_factor_5.Tag = "5";
            this.BTN_CLR_factor_5.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_5.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_6
            // 
            resources.ApplyResources(this.BTN_SLT_factor_6, "BTN_SLT_factor_6");
            this.BTN_SLT_factor_6.Name = "BTN_SLT_factor_6";
            this.BTN_SLT_factor_6.Tag = "6";
            this.BTN_SLT_factor_6.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_6.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_6
            // 
            resources.ApplyResources(this.BTN_CLR_factor_6, "BTN_CLR_factor_6");
            this.BTN_CLR_factor_6.Name = "BTN_CLR_factor_6";
            this.BTN_CLR_factor_6.Tag = "6";
            this.BTN_CLR_factor_6.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_6.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_7
            // 
            resources.ApplyResources(this.BTN_SLT_factor_7, "BTN_SLT_factor_7");
            this.BTN_SLT_factor_7.Name = "BTN_SLT_factor_7";
            this.BTN_SLT_factor_7.Tag = "7";
            this.BTN_SLT_factor_7.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_7.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_7
            // 
            resources.ApplyResources(this.BTN_CLR_factor_7, "BTN_CLR_factor_7");
            this.BTN_CLR_factor_7.Name = "BTN_CLR_factor_7";
            this.BTN_CLR_factor_7.Tag = "7";
            this.BTN_CLR_factor_7.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_7.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_8
            // 
            resources.ApplyResources(this.BTN_SLT_factor_8, "BTN_SLT_factor_8");
            this.BTN_SLT_factor_8.Name = "BTN_SLT_factor_8";
            this.BTN_SLT_factor_8.Tag = "8";
            this.BTN_SLT_factor_8.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_8.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_8
            // 
            resources.ApplyResources(this.BTN_CLR_factor_8, "BTN_CLR_factor_8");
            this.BTN_CLR_factor_8.Name = "BTN_CLR_factor_8";
            this.BTN_CLR_factor_8.Tag = "8";
            this.BTN_CLR_factor_8.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_8.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_9
            // 
            resources.ApplyResources(this.BTN_SLT_factor_9, "BTN_SLT_factor_9");
            this.BTN_SLT_factor_9.Name = "BTN_SLT_factor_9";
            this.BTN_SLT_factor_9.Tag = "9";
            this.BTN_SLT_factor_9.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_9.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_9
            // 
            resources.ApplyResources(this.BTN_CLR_factor_9, "BTN_CLR_factor_9");
            this.BTN_CLR_factor_9.Name = "BTN_CLR_factor_9";
            this.BTN_CLR_factor_9.Tag = "9";
            this.BTN_CLR_factor_9.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_9.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_10
            // 
            resources.ApplyResources(this.BTN_SLT_factor_10, "BTN_SLT_factor_10");
            this.BTN_SLT_factor_10.Name = "BTN_SLT_factor_10";
            this.BTN_SLT_factor_10.Tag = "10";
            this.BTN_SLT_factor_10.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_10.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_10
            // 
            resources.ApplyResources(this.BTN_CLR_factor_10, "BTN_CLR_factor_10");
            this.BTN_CLR_factor_10.Name = "BTN_CLR_factor_10";
            this.BTN_CLR_factor_10.Tag = "10";
            this.BTN_CLR_factor_10.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_10.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_11
            // 
            resources.ApplyResources(this.BTN_SLT_factor_11, "BTN_SLT_factor_11");
            this.BTN_SLT_factor_11.Name = "BTN_SLT_factor_11";
            this.BTN_SLT_factor_11.Tag = "11";
            this.BTN_SLT_factor_11.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_11.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_11
            // 
            resources.ApplyResources(this.BTN_CLR_factor_11, "BTN_CLR_factor_11");
            this.BTN_CLR_factor_11.Name = "BTN_CLR_factor_11";
            this.BTN_CLR_factor_11.Tag = "11";
            this.BTN_CLR_factor_11.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_11.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_12
            // 
            resources.ApplyResources(this.BTN_SLT_factor_12, "BTN_SLT_factor_12");
            this.BTN_SLT_factor_12.Name = "BTN_SLT_factor_12";
            this.BTN_SLT_factor_12.Tag = "12";
            this.BTN_SLT_factor_12.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_12.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_12
            // 
            resources.ApplyResources(this.BTN_CLR_factor_12, "BTN_CLR_factor_12");
            this.BTN_CLR_factor_12.Name = "BTN_CLR_factor_12";
            this.BTN_CLR_factor_12.Tag = "12";
            this.BTN_CLR_factor_12.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_12.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_Axis_0
            // 
            resources.ApplyResources(this.BTN_SLT_Axis_0, "BTN_SLT_Axis_0");
            this.BTN_SLT_Axis_0.Name = "BTN_SLT_Axis_0";
            this.BTN_SLT_Axis_0.Tag = "0";
            this.BTN_SLT_Axis_0.UseVisualStyleBackColor = true;
            this.BTN_SLT_Axis_0.Click += new System.EventHandler(this.BTN_SLT_Axis_Click);
            // 
            // BTN_CLR_Axis_0
            // 
            resources.ApplyResources(this.BTN_CLR_Axis_0, "BTN_CLR_Axis_0");
            this.BTN_CLR_Axis_0.Name = "BTN_CLR_Axis_0";
            this.BTN_CLR_Axis_0.Tag = "0";
            this.BTN_CLR_Axis_0.UseVisualStyleBackColor = true;
            this.BTN_CLR_Axis_0.Click += new System.EventHandler(this.BTN_CLR_Axis_Click);
            // 
            // BTN_SLT_Axis_1
            // 
            resources.ApplyResources(this.BTN_SLT_Axis_1, "BTN_SLT_Axis_1");
            this.BTN_SLT_Axis_1.Name = "BTN_SLT_Axis_1";
            this.BTN_SLT_Axis_1.Tag = "1";
            this.BTN_SLT_Axis_1.UseVisualStyleBackColor = true;
            this.BTN_SLT_Axis_1.Click += new System.EventHandler(this.BTN_SLT_Axis_Click);
            // 
            // BTN_CLR_Axis_1
            // 
            resources.ApplyResources(this.BTN_CLR_Axis_1, "BTN_CLR_Axis_1");
            this.BTN_CLR_Axis_1.Name = "BTN_CLR_Axis_1";
            this.BTN_CLR_Axis_1.Tag = "1";
            this.BTN_CLR_Axis_1.UseVisualStyleBackColor = true;
            this.BTN_CLR_Axis_1.Click += new System.EventHandler(this.BTN_CLR_Axis_Click);
            // 
            // BTN_SLT_Axis_2
            // 
            resources.ApplyResources(this.BTN_SLT_Axis_2, "BTN_SLT_Axis_2");
            this.BTN_SLT_Axis_2.Name = "BTN_SLT_Axis_2";
            this.BTN_SLT_Axis_2.Tag = "2";
            this.BTN_SLT_Axis_2.UseVisualStyleBackColor = true;
            this.BTN_SLT_Axis_2.Click += new System.EventHandler(this.BTN_SLT_Axis_Click);
            // 
            // BTN_CLR_Axis_2
            // 
            resources.ApplyResources(this.BTN_CLR_Axis_2, "BTN_CLR_Axis_2");
            this.BTN_CLR_Axis_2.Name = "BTN_CLR_Axis_2";
            this.BTN_CLR_Axis_2.Tag = "2";
            this.BTN_CLR_Axis_2.UseVisualStyleBackColor = true;
            this.BTN_CLR_Axis_2.Click += new System.EventHandler(this.BTN_CLR_Axis_Click);
            // 
            // BTN_SLT_Axis_3
            // 
            resources.ApplyResources(this.BTN_SLT_Axis_3, "BTN_SLT_Axis_3");
            this.BTN_SLT_Axis_3.Name = "BTN_SLT_Axis_3";
            this.BTN_SLT_Axis_3.Tag = "3";
            this.BTN_SLT_Axis_3.UseVisualStyleBackColor = true;
            this.BTN_SLT_Axis_3.Click += new System.EventHandler(this.BTN_SLT_Axis_Click);
            // 
            // BTN_CLR_Axis_3
            // 
            resources.ApplyResources(this.BTN_CLR_Axis_3, "BTN_CLR_Axis_3");
            this.BTN_CLR_Axis_3.Name = "BTN_CLR_Axis_3";
            this.BTN_CLR_Axis_3.Tag = "3";
            this.BTN_CLR_Axis_3.UseVisualStyleBackColor = true;
            this.BTN_CLR_Axis_3.Click += new System.EventHandler(this.BTN_CLR_Axis_Click);
            // 
            // panel_INT
            // 
            this.panel_INT.Controls.Add(this.groupBox8);
            this.panel_INT.Controls.Add(this.BTN_SLT_Axis_3);
            this.panel_INT.Controls.Add(this.BTN_CLR_Axis_3);
            this.panel_INT.Controls.Add(this.BTN_SLT_Axis_2);
            this.panel_INT.Controls.Add(this.BTN_CLR_Axis_2);
            this.panel_INT.Controls.Add(this.BTN_SLT_Axis_1);
            this.panel_INT.Controls.Add(this.BTN_CLR_Axis_1);
            this.panel_INT.Controls.Add(this.BTN_SLT_Axis_0);
            this.panel_INT.Controls.Add(this.BTN_CLR_Axis_0);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_12);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_12);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_11);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_11);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_10);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_10);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_9);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_9);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_8);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_8);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_7);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_7);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_6);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_6);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_5);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_5);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_4);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_4);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_3);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_3);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_2);
            this.panel_INT.Controls.Add(this.buttonBTN_CLR_factor_2);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_1);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_1);
            this.panel_INT.Controls.Add(this.BTN_SLT_factor_0);
            this.panel_INT.Controls.Add(this.BTN_CLR_factor_0);
            this.panel_INT.Controls.Add(this.TB_AXIS3);
            this.panel_INT.Controls.Add(this.TB_AXIS2);
            this.panel_INT.Controls.Add(this.TB_AXIS1);
            this.panel_INT.Controls.Add(this.TB_AXIS0);
            this.panel_INT.Controls.Add(this.lbl_int_12);
            this.panel_INT.Controls.Add(this.lbl_int_11);
            this.panel_INT.Controls.Add(this.lbl_int_10);
            this.panel_INT.Controls.Add(this.lbl_int_9);
            this.panel_INT.Controls.Add(this.lbl_int_8);
            this.panel_INT.Controls.Add(this.lbl_int_7);
            this.panel_INT.Controls.Add(this.lbl_int_6);
            this.panel_INT.Controls.Add(this.lbl_int_5);
            this.panel_INT.Controls.Add(this.lbl_int_4);
            this.panel_INT.Controls.Add(this.lbl_int_3);
            this.panel_INT.Controls.Add(this.lbl_int_2);
            this.panel_INT.Controls.Add(this.lbl_int_1);
            this.panel_INT.Controls.Add(this.lbl_int_0);
            this.panel_INT.Controls.Add(this.CB_INT3c);
            this.panel_INT.Controls.Add(this.CB_INT3b);
            this.panel_INT.Controls.Add(this.CB_INT3a);
            this.panel_INT.Controls.Add(this.CB_INT39);
            this.panel_INT.Controls.Add(this.CB_INT38);
            this.panel_INT.Controls.Add(this.CB_INT37);
            this.panel_INT.Controls.Add(this.CB_INT36);
            this.panel_INT.Controls.Add(this.CB_INT35);
            this.panel_INT.Controls.Add(this.CB_INT34);
            this.panel_INT.Controls.Add(this.CB_INT33);
            this.panel_INT.Controls.Add(this.CB_INT32);
            this.panel_INT.Controls.Add(this.CB_INT31);
            this.panel_INT.Controls.Add(this.CB_INT30);
            this.panel_INT.Controls.Add(this.CB_INT2c);
            this.panel_INT.Controls.Add(this.CB_INT2b);
            this.panel_INT.Controls.Add(this.CB_INT2a);
            this.panel_INT.Controls.Add(this.CB_INT29);
            this.panel_INT.Controls.Add(this.CB_INT28);
            this.panel_INT.Controls.Add(this.CB_INT27);
            this.panel_INT.Controls.Add(this.CB_INT26);
            this.panel_INT.Controls.Add(this.CB_INT25);
            this.panel_INT.Controls.Add(this.CB_INT24);
            this.panel_INT.Controls.Add(this.CB_INT23);
            this.panel_INT.Controls.Add(this.CB_INT22);
            this.panel_INT.Controls.Add(this.CB_INT21);
            this.panel_INT.Controls.Add(this.CB_INT20);
            this.panel_INT.Controls.Add(this.CB_INT1c);
            this.panel_INT.Controls.Add(this.CB_INT1b);
            this.panel_INT.Controls.Add(this.CB_INT1a);
            this.panel_INT.Controls.Add(this.CB_INT19);
            this.panel_INT.Controls.Add(this.CB_INT18);
            this.panel_INT.Controls.Add(this.CB_INT17);
            this.panel_INT.Controls.Add(this.CB_INT16);
            this.panel_INT.Controls.Add(this.CB_INT15);
            this.panel_INT.Controls.Add(this.CB_INT14);
            this.panel_INT.Controls.Add(this.CB_INT13);
            this.panel_INT.Controls.Add(this.CB_INT12);
            this.panel_INT.Controls.Add(this.CB_INT11);
            this.panel_INT.Controls.Add(this.CB_INT10);
            this.panel_INT.Controls.Add(this.CB_INT0c);
            this.panel_INT.Controls.Add(this.CB_INT0b);
            this.panel_INT.Controls.Add(this.CB_INT0a);
            this.panel_INT.Controls.Add(this.CB_INT09);
            this.panel_INT.Controls.Add(this.CB_INT08);
            this.panel_INT.Controls.Add(this.CB_INT07);
            this.panel_INT.Controls.Add(this.CB_INT06);
            this.panel_INT.Controls.Add(this.CB_INT05);
            this.panel_INT.Controls.Add(this.CB_INT04);
            this.panel_INT.Controls.Add(this.CB_INT03);
            this.panel_INT.Controls.Add(this.CB_INT02);
            this.panel_INT.Controls.Add(this.CB_INT01);
            this.panel_INT.Controls.Add(this.CB_INT00);
            resources.ApplyResources(this.panel_INT, "panel_INT");
            this.panel_INT.Name = "panel_INT";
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
            // Enable_Int
            // 
            resources.ApplyResources(this.Enable_Int, "Enable_Int");
            this.Enable_Int.Name = "Enable_Int";
            this.Enable_Int.UseVisualStyleBackColor = true;
            this.Enable_Int.Click += new System.EventHandler(this.Enable_Int_Click);
            // 
            // Cancel_Int
            // 
            this.Cancel_Int.BackColor = System.Drawing.Color.LightGreen;
            resources.ApplyResources(this.Cancel_Int, "Cancel_Int");
            this.Cancel_Int.Name = "Cancel_Int";
            this.Cancel_Int.UseVisualStyleBackColor = false;
            this.Cancel_Int.Click += new System.EventHandler(this.Cancel_Int_Click);
            // 
            // frmConfig_Interrupt
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.Cancel_Int);
            this.Controls.Add(this.Enable_Int);
            this.Controls.Add(this.panel_INT);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.shapeContainer1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmConfig_Interrupt";
            this.ShowIcon = false;
            this.Load += new System.EventHandler(this.frmConfig_Interrupt_Load);
            this.Activated += new System.EventHandler(this.frmConfig_Interrupt_Activated);
            this.panel_INT.ResumeLayout(false);
            this.panel_INT.PerformLayout();
            this.groupBox8.ResumeLayout(false);
            this.groupBox8.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.CheckBox CB_INT00;
        private System.Windows.Forms.CheckBox CB_INT01;
        private System.Windows.Forms.CheckBox CB_INT02;
        private System.Windows.Forms.CheckBox CB_INT03;
        private System.Windows.Forms.CheckBox CB_INT04;
        private System.Windows.Forms.CheckBox CB_INT09;
        private System.Windows.Forms.CheckBox CB_INT08;
        private System.Windows.Forms.CheckBox CB_INT07;
        private System.Windows.Forms.CheckBox CB_INT06;
        private System.Windows.Forms.CheckBox CB_INT05;
        private System.Windows.Forms.CheckBox CB_INT0b;
        private System.Windows.Forms.CheckBox CB_INT0a;
        private System.Windows.Forms.CheckBox CB_INT0c;
        private System.Windows.Forms.CheckBox CB_INT1c;
        private System.Windows.Forms.CheckBox CB_INT1b;
        private System.Windows.Forms.CheckBox CB_INT1a;
        private System.Windows.Forms.CheckBox CB_INT19;
        private System.Windows.Forms.CheckBox CB_INT18;
        private System.Windows.Forms.CheckBox CB_INT17;
        private System.Windows.Forms.CheckBox CB_INT16;
        private System.Windows.Forms.CheckBox CB_INT15;
        private System.Windows.Forms.CheckBox CB_INT14;
        private System.Windows.Forms.CheckBox CB_INT13;
        private System.Windows.Forms.CheckBox CB_INT12;
        private System.Windows.Forms.CheckBox CB_INT11;
        private System.Windows.Forms.CheckBox CB_INT10;
        private System.Windows.Forms.CheckBox CB_INT2c;
        private System.Windows.Forms.CheckBox CB_INT2b;
        private System.Windows.Forms.CheckBox CB_INT2a;
        private System.Windows.Forms.CheckBox CB_INT29;
        private System.Windows.Forms.CheckBox CB_INT28;
        private System.Windows.Forms.CheckBox CB_INT27;
        private System.Windows.Forms.CheckBox CB_INT26;
        private System.Windows.Forms.CheckBox CB_INT25;
        private System.Windows.Forms.CheckBox CB_INT24;
        private System.Windows.Forms.CheckBox CB_INT23;
        private System.Windows.Forms.CheckBox CB_INT22;
        private System.Windows.Forms.CheckBox CB_INT21;
        private System.Windows.Forms.CheckBox CB_INT20;
        private System.Windows.Forms.CheckBox CB_INT3c;
        private System.Windows.Forms.CheckBox CB_INT3b;
        private System.Windows.Forms.CheckBox CB_INT3a;
        private System.Windows.Forms.CheckBox CB_INT39;
        private System.Windows.Forms.CheckBox CB_INT38;
        private System.Windows.Forms.CheckBox CB_INT37;
        private System.Windows.Forms.CheckBox CB_INT36;
        private System.Windows.Forms.CheckBox CB_INT35;
        private System.Windows.Forms.CheckBox CB_INT34;
        private System.Windows.Forms.CheckBox CB_INT33;
        private System.Windows.Forms.CheckBox CB_INT32;
        private System.Windows.Forms.CheckBox CB_INT31;
        private System.Windows.Forms.CheckBox CB_INT30;
        
        private System.Windows.Forms.Label lbl_int_0;
        private System.Windows.Forms.Label lbl_int_1;
        private System.Windows.Forms.Label lbl_int_2;
        private System.Windows.Forms.Label lbl_int_3;
        private System.Windows.Forms.Label lbl_int_4;
        private System.Windows.Forms.Label lbl_int_9;
        private System.Windows.Forms.Label lbl_int_8;
        private System.Windows.Forms.Label lbl_int_7;
        private System.Windows.Forms.Label lbl_int_6;
        private System.Windows.Forms.Label lbl_int_5;
        private System.Windows.Forms.Label lbl_int_12;
        private System.Windows.Forms.Label lbl_int_11;
        private System.Windows.Forms.Label lbl_int_10;
        private System.Windows.Forms.TextBox TB_AXIS0;
        private System.Windows.Forms.TextBox TB_AXIS1;
        private System.Windows.Forms.TextBox TB_AXIS2;
        private System.Windows.Forms.TextBox TB_AXIS3;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private System.Windows.Forms.Button BTN_CLR_factor_0;
        private System.Windows.Forms.Button BTN_SLT_factor_0;
        private System.Windows.Forms.Button BTN_SLT_factor_1;
        private System.Windows.Forms.Button BTN_CLR_factor_1;
        private System.Windows.Forms.Button BTN_SLT_factor_2;
        private System.Windows.Forms.Button buttonBTN_CLR_factor_2;
        private System.Windows.Forms.Button BTN_SLT_factor_3;
        private System.Windows.Forms.Button BTN_CLR_factor_3;
        private System.Windows.Forms.Button BTN_SLT_factor_4;
        private System.Windows.Forms.Button BTN_CLR_factor_4;
        private System.Windows.Forms.Button BTN_SLT_factor_5;
        private System.Windows.Forms.Button BTN_CLR_factor_5;
        private System.Windows.Forms.Button BTN_SLT_factor_6;
        private System.Windows.Forms.Button BTN_CLR_factor_6;
        private System.Windows.Forms.Button BTN_SLT_factor_7;
        private System.Windows.Forms.Button BTN_CLR_factor_7;
        private System.Windows.Forms.Button BTN_SLT_factor_8;
        private System.Windows.Forms.Button BTN_CLR_factor_8;
        private System.Windows.Forms.Button BTN_SLT_factor_9;
        private System.Windows.Forms.Button BTN_CLR_factor_9;
        private System.Windows.Forms.Button BTN_SLT_factor_10;
        private System.Windows.Forms.Button BTN_CLR_factor_10;
        private System.Windows.Forms.Button BTN_SLT_factor_11;
        private System.Windows.Forms.Button BTN_CLR_factor_11;
        private System.Windows.Forms.Button BTN_SLT_factor_12;
        private System.Windows.Forms.Button BTN_CLR_factor_12;
        private System.Windows.Forms.Button BTN_SLT_Axis_0;
        private System.Windows.Forms.Button BTN_CLR_Axis_0;
        private System.Windows.Forms.Button BTN_SLT_Axis_1;
        private System.Windows.Forms.Button BTN_CLR_Axis_1;
        private System.Windows.Forms.Button BTN_SLT_Axis_2;
        private System.Windows.Forms.Button BTN_CLR_Axis_2;
        private System.Windows.Forms.Button BTN_SLT_Axis_3;
        private System.Windows.Forms.Button BTN_CLR_Axis_3;
        private System.Windows.Forms.CheckBox[,] CB_INT_arr = new System.Windows.Forms.CheckBox[4,13];
        private System.Windows.Forms.Panel panel_INT;
        private System.Windows.Forms.GroupBox groupBox8;
        private System.Windows.Forms.TextBox TB_SHOW;
        private System.Windows.Forms.Button Enable_Int;
        private System.Windows.Forms.Button Cancel_Int;
    }
}
