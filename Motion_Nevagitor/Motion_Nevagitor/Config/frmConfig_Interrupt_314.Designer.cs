namespace Motion_Nevagitor.Config
{
    partial class frmConfig_Interrupt_314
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

        #region Windows 窗體設計工具產生的程式碼

        /// <summary>
        /// Designer 支援所需的方法 - 請勿使用程式碼編輯器修改
        /// 這個方法的內容。
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmConfig_Interrupt_314));
            this.BTN_SLT_Axis_3 = new System.Windows.Forms.Button();
            this.BTN_CLR_Axis_3 = new System.Windows.Forms.Button();
            this.BTN_SLT_Axis_2 = new System.Windows.Forms.Button();
            this.BTN_CLR_Axis_2 = new System.Windows.Forms.Button();
            this.BTN_SLT_Axis_1 = new System.Windows.Forms.Button();
            this.BTN_CLR_Axis_1 = new System.Windows.Forms.Button();
            this.BTN_SLT_Axis_0 = new System.Windows.Forms.Button();
            this.BTN_CLR_Axis_0 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_4 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_4 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_3 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_3 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_2 = new System.Windows.Forms.Button();
            this.buttonBTN_CLR_factor_2 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_1 = new System.Windows.Forms.Button();
            this.SelectCard_btn_inc = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_1 = new System.Windows.Forms.Button();
            this.BTN_SLT_factor_0 = new System.Windows.Forms.Button();
            this.BTN_CLR_factor_0 = new System.Windows.Forms.Button();
            this.TB_AXIS3 = new System.Windows.Forms.TextBox();
            this.TB_AXIS2 = new System.Windows.Forms.TextBox();
            this.TB_AXIS1 = new System.Windows.Forms.TextBox();
            this.TB_AXIS0 = new System.Windows.Forms.TextBox();
            this.lbl_int_4 = new System.Windows.Forms.Label();
            this.lbl_int_3 = new System.Windows.Forms.Label();
            this.lbl_int_2 = new System.Windows.Forms.Label();
            this.lbl_int_1 = new System.Windows.Forms.Label();
            this.lbl_int_0 = new System.Windows.Forms.Label();
            this.CB_INT34 = new System.Windows.Forms.CheckBox();
            this.CB_INT33 = new System.Windows.Forms.CheckBox();
            this.CB_INT32 = new System.Windows.Forms.CheckBox();
            this.SelectCard_btn_dec = new System.Windows.Forms.Button();
            this.CB_INT31 = new System.Windows.Forms.CheckBox();
            this.SelectCard_label = new System.Windows.Forms.Label();
            this.CB_INT30 = new System.Windows.Forms.CheckBox();
            this.panel_INT = new System.Windows.Forms.Panel();
            this.groupBox8 = new System.Windows.Forms.GroupBox();
            this.TB_SHOW = new System.Windows.Forms.TextBox();
            this.CB_INT24 = new System.Windows.Forms.CheckBox();
            this.CB_INT23 = new System.Windows.Forms.CheckBox();
            this.CB_INT22 = new System.Windows.Forms.CheckBox();
            this.CB_INT21 = new System.Windows.Forms.CheckBox();
            this.CB_INT20 = new System.Windows.Forms.CheckBox();
            this.CB_INT14 = new System.Windows.Forms.CheckBox();
            this.CB_INT13 = new System.Windows.Forms.CheckBox();
            this.CB_INT12 = new System.Windows.Forms.CheckBox();
            this.CB_INT11 = new System.Windows.Forms.CheckBox();
            this.CB_INT10 = new System.Windows.Forms.CheckBox();
            this.CB_INT04 = new System.Windows.Forms.CheckBox();
            this.CB_INT03 = new System.Windows.Forms.CheckBox();
            this.CB_INT02 = new System.Windows.Forms.CheckBox();
            this.CB_INT01 = new System.Windows.Forms.CheckBox();
            this.CB_INT00 = new System.Windows.Forms.CheckBox();
            this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
            this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
            this.Cancel_Int = new System.Windows.Forms.Button();
            this.Enable_Int = new System.Windows.Forms.Button();
            this.panel_INT.SuspendLayout();
            this.groupBox8.SuspendLayout();
            this.SuspendLayout();
            // 
            // BTN_SLT_Axis_3
            // 
            this.BTN_SLT_Axis_3.AccessibleDescription = null;
            this.BTN_SLT_Axis_3.AccessibleName = null;
            resources.ApplyResources(this.BTN_SLT_Axis_3, "BTN_SLT_Axis_3");
            this.BTN_SLT_Axis_3.BackgroundImage = null;
            this.BTN_SLT_Axis_3.Font = null;
            this.BTN_SLT_Axis_3.Name = "BTN_SLT_Axis_3";
            this.BTN_SLT_Axis_3.Tag = "3";
            this.BTN_SLT_Axis_3.UseVisualStyleBackColor = true;
            this.BTN_SLT_Axis_3.Click += new System.EventHandler(this.BTN_SLT_Axis_Click);
            // 
            // BTN_CLR_Axis_3
            // 
            this.BTN_CLR_Axis_3.AccessibleDescription = null;
            this.BTN_CLR_Axis_3.AccessibleName = null;
            resources.ApplyResources(this.BTN_CLR_Axis_3, "BTN_CLR_Axis_3");
            this.BTN_CLR_Axis_3.BackgroundImage = null;
            this.BTN_CLR_Axis_3.Font = null;
            this.BTN_CLR_Axis_3.Name = "BTN_CLR_Axis_3";
            this.BTN_CLR_Axis_3.Tag = "3";
            this.BTN_CLR_Axis_3.UseVisualStyleBackColor = true;
            this.BTN_CLR_Axis_3.Click += new System.EventHandler(this.BTN_CLR_Axis_Click);
            // 
            // BTN_SLT_Axis_2
            // 
            this.BTN_SLT_Axis_2.AccessibleDescription = null;
            this.BTN_SLT_Axis_2.AccessibleName = null;
            resources.ApplyResources(this.BTN_SLT_Axis_2, "BTN_SLT_Axis_2");
            this.BTN_SLT_Axis_2.BackgroundImage = null;
            this.BTN_SLT_Axis_2.Font = null;
            this.BTN_SLT_Axis_2.Name = "BTN_SLT_Axis_2";
            this.BTN_SLT_Axis_2.Tag = "2";
            this.BTN_SLT_Axis_2.UseVisualStyleBackColor = true;
            this.BTN_SLT_Axis_2.Click += new System.EventHandler(this.BTN_SLT_Axis_Click);
            // 
            // BTN_CLR_Axis_2
            // 
            this.BTN_CLR_Axis_2.AccessibleDescription = null;
            this.BTN_CLR_Axis_2.AccessibleName = null;
            resources.ApplyResources(this.BTN_CLR_Axis_2, "BTN_CLR_Axis_2");
            this.BTN_CLR_Axis_2.BackgroundImage = null;
            this.BTN_CLR_Axis_2.Font = null;
            this.BTN_CLR_Axis_2.Name = "BTN_CLR_Axis_2";
            this.BTN_CLR_Axis_2.Tag = "2";
            this.BTN_CLR_Axis_2.UseVisualStyleBackColor = true;
            this.BTN_CLR_Axis_2.Click += new System.EventHandler(this.BTN_CLR_Axis_Click);
            // 
            // BTN_SLT_Axis_1
            // 
            this.BTN_SLT_Axis_1.AccessibleDescription = null;
            this.BTN_SLT_Axis_1.AccessibleName = null;
            resources.ApplyResources(this.BTN_SLT_Axis_1, "BTN_SLT_Axis_1");
            this.BTN_SLT_Axis_1.BackgroundImage = null;
            this.BTN_SLT_Axis_1.Font = null;
            this.BTN_SLT_Axis_1.Name = "BTN_SLT_Axis_1";
            this.BTN_SLT_Axis_1.Tag = "1";
            this.BTN_SLT_Axis_1.UseVisualStyleBackColor = true;
            this.BTN_SLT_Axis_1.Click += new System.EventHandler(this.BTN_SLT_Axis_Click);
            // 
            // BTN_CLR_Axis_1
            // 
            this.BTN_CLR_Axis_1.AccessibleDescription = null;
            this.BTN_CLR_Axis_1.AccessibleName = null;
            resources.ApplyResources(this.BTN_CLR_Axis_1, "BTN_CLR_Axis_1");
            this.BTN_CLR_Axis_1.BackgroundImage = null;
            this.BTN_CLR_Axis_1.Font = null;
            this.BTN_CLR_Axis_1.Name = "BTN_CLR_Axis_1";
            this.BTN_CLR_Axis_1.Tag = "1";
            this.BTN_CLR_Axis_1.UseVisualStyleBackColor = true;
            this.BTN_CLR_Axis_1.Click += new System.EventHandler(this.BTN_CLR_Axis_Click);
            // 
            // BTN_SLT_Axis_0
            // 
            this.BTN_SLT_Axis_0.AccessibleDescription = null;
            this.BTN_SLT_Axis_0.AccessibleName = null;
            resources.ApplyResources(this.BTN_SLT_Axis_0, "BTN_SLT_Axis_0");
            this.BTN_SLT_Axis_0.BackgroundImage = null;
            this.BTN_SLT_Axis_0.Font = null;
            this.BTN_SLT_Axis_0.Name = "BTN_SLT_Axis_0";
            this.BTN_SLT_Axis_0.Tag = "0";
            this.BTN_SLT_Axis_0.UseVisualStyleBackColor = true;
            this.BTN_SLT_Axis_0.Click += new System.EventHandler(this.BTN_SLT_Axis_Click);
            // 
            // BTN_CLR_Axis_0
            // 
            this.BTN_CLR_Axis_0.AccessibleDescription = null;
            this.BTN_CLR_Axis_0.AccessibleName = null;
            resources.ApplyResources(this.BTN_CLR_Axis_0, "BTN_CLR_Axis_0");
            this.BTN_CLR_Axis_0.BackgroundImage = null;
            this.BTN_CLR_Axis_0.Font = null;
            this.BTN_CLR_Axis_0.Name = "BTN_CLR_Axis_0";
            this.BTN_CLR_Axis_0.Tag = "0";
            this.BTN_CLR_Axis_0.UseVisualStyleBackColor = true;
            this.BTN_CLR_Axis_0.Click += new System.EventHandler(this.BTN_CLR_Axis_Click);
            // 
            // BTN_SLT_factor_4
            // 
            this.BTN_SLT_factor_4.AccessibleDescription = null;
            this.BTN_SLT_factor_4.AccessibleName = null;
            resources.ApplyResources(this.BTN_SLT_factor_4, "BTN_SLT_factor_4");
            this.BTN_SLT_factor_4.BackgroundImage = null;
            this.BTN_SLT_factor_4.Font = null;
            this.BTN_SLT_factor_4.Name = "BTN_SLT_factor_4";
            this.BTN_SLT_factor_4.Tag = "4";
            this.BTN_SLT_factor_4.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_4.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_4
            // 
            this.BTN_CLR_factor_4.AccessibleDescription = null;
            this.BTN_CLR_factor_4.AccessibleName = null;
            resources.ApplyResources(this.BTN_CLR_factor_4, "BTN_CLR_factor_4");
            this.BTN_CLR_factor_4.BackgroundImage = null;
            this.BTN_CLR_factor_4.Font = null;
            this.BTN_CLR_factor_4.Name = "BTN_CLR_factor_4";
            this.BTN_CLR_factor_4.Tag = "4";
            this.BTN_CLR_factor_4.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_4.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_3
            // 
            this.BTN_SLT_factor_3.AccessibleDescription = null;
            this.BTN_SLT_factor_3.AccessibleName = null;
            resources.ApplyResources(this.BTN_SLT_factor_3, "BTN_SLT_factor_3");
            this.BTN_SLT_factor_3.BackgroundImage = null;
            this.BTN_SLT_factor_3.Font = null;
            this.BTN_SLT_factor_3.Name = "BTN_SLT_factor_3";
            this.BTN_SLT_factor_3.Tag = "3";
            this.BTN_SLT_factor_3.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_3.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_3
            // 
            this.BTN_CLR_factor_3.AccessibleDescription = null;
            this.BTN_CLR_factor_3.AccessibleName = null;
            resources.ApplyResources(this.BTN_CLR_factor_3, "BTN_CLR_factor_3");
            this.BTN_CLR_factor_3.BackgroundImage = null;
            this.BTN_CLR_factor_3.Font = null;
            this.BTN_CLR_factor_3.Name = "BTN_CLR_factor_3";
            this.BTN_CLR_factor_3.Tag = "3";
            this.BTN_CLR_factor_3.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_3.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_2
            // 
            this.BTN_SLT_factor_2.AccessibleDescription = null;
            this.BTN_SLT_factor_2.AccessibleName = null;
            resources.ApplyResources(this.BTN_SLT_factor_2, "BTN_SLT_factor_2");
            this.BTN_SLT_factor_2.BackgroundImage = null;
            this.BTN_SLT_factor_2.Font = null;
            this.BTN_SLT_factor_2.Name = "BTN_SLT_factor_2";
            this.BTN_SLT_factor_2.Tag = "2";
            this.BTN_SLT_factor_2.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_2.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // buttonBTN_CLR_factor_2
            // 
            this.buttonBTN_CLR_factor_2.AccessibleDescription = null;
            this.buttonBTN_CLR_factor_2.AccessibleName = null;
            resources.ApplyResources(this.buttonBTN_CLR_factor_2, "buttonBTN_CLR_factor_2");
            this.buttonBTN_CLR_factor_2.BackgroundImage = null;
            this.buttonBTN_CLR_factor_2.Font = null;
            this.buttonBTN_CLR_factor_2.Name = "buttonBTN_CLR_factor_2";
            this.buttonBTN_CLR_factor_2.Tag = "2";
            this.buttonBTN_CLR_factor_2.UseVisualStyleBackColor = true;
            this.buttonBTN_CLR_factor_2.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_1
            // 
            this.BTN_SLT_factor_1.AccessibleDescription = null;
            this.BTN_SLT_factor_1.AccessibleName = null;
            resources.ApplyResources(this.BTN_SLT_factor_1, "BTN_SLT_factor_1");
            this.BTN_SLT_factor_1.BackgroundImage = null;
            this.BTN_SLT_factor_1.Font = null;
            this.BTN_SLT_factor_1.Name = "BTN_SLT_factor_1";
            this.BTN_SLT_factor_1.Tag = "1";
            this.BTN_SLT_factor_1.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_1.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // SelectCard_btn_inc
            // 
            this.SelectCard_btn_inc.AccessibleDescription = null;
            this.SelectCard_btn_inc.AccessibleName = null;
            resources.ApplyResources(this.SelectCard_btn_inc, "SelectCard_btn_inc");
            this.SelectCard_btn_inc.BackgroundImage = null;
            this.SelectCard_btn_inc.Font = null;
            this.SelectCard_btn_inc.Name = "SelectCard_btn_inc";
            this.SelectCard_btn_inc.UseVisualStyleBackColor = true;
            this.SelectCard_btn_inc.Click += new System.EventHandler(this.SelectCard_btn_inc_Click);
            // 
            // BTN_CLR_factor_1
            // 
            this.BTN_CLR_factor_1.AccessibleDescription = null;
            this.BTN_CLR_factor_1.AccessibleName = null;
            resources.ApplyResources(this.BTN_CLR_factor_1, "BTN_CLR_factor_1");
            this.BTN_CLR_factor_1.BackgroundImage = null;
            this.BTN_CLR_factor_1.Font = null;
            this.BTN_CLR_factor_1.Name = "BTN_CLR_factor_1";
            this.BTN_CLR_factor_1.Tag = "1";
            this.BTN_CLR_factor_1.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_1.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // BTN_SLT_factor_0
            // 
            this.BTN_SLT_factor_0.AccessibleDescription = null;
            this.BTN_SLT_factor_0.AccessibleName = null;
            resources.ApplyResources(this.BTN_SLT_factor_0, "BTN_SLT_factor_0");
            this.BTN_SLT_factor_0.BackgroundImage = null;
            this.BTN_SLT_factor_0.Font = null;
            this.BTN_SLT_factor_0.Name = "BTN_SLT_factor_0";
            this.BTN_SLT_factor_0.Tag = "0";
            this.BTN_SLT_factor_0.UseVisualStyleBackColor = true;
            this.BTN_SLT_factor_0.Click += new System.EventHandler(this.BTN_SLT_factor_Click);
            // 
            // BTN_CLR_factor_0
            // 
            this.BTN_CLR_factor_0.AccessibleDescription = null;
            this.BTN_CLR_factor_0.AccessibleName = null;
            resources.ApplyResources(this.BTN_CLR_factor_0, "BTN_CLR_factor_0");
            this.BTN_CLR_factor_0.BackgroundImage = null;
            this.BTN_CLR_factor_0.Font = null;
            this.BTN_CLR_factor_0.Name = "BTN_CLR_factor_0";
            this.BTN_CLR_factor_0.Tag = "0";
            this.BTN_CLR_factor_0.UseVisualStyleBackColor = true;
            this.BTN_CLR_factor_0.Click += new System.EventHandler(this.BTN_CLR_factor_Click);
            // 
            // TB_AXIS3
            // 
            this.TB_AXIS3.AccessibleDescription = null;
            this.TB_AXIS3.AccessibleName = null;
            resources.ApplyResources(this.TB_AXIS3, "TB_AXIS3");
            this.TB_AXIS3.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_AXIS3.BackgroundImage = null;
            this.TB_AXIS3.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.TB_AXIS3.Font = null;
            this.TB_AXIS3.Name = "TB_AXIS3";
            this.TB_AXIS3.ReadOnly = true;
            // 
            // TB_AXIS2
            // 
            this.TB_AXIS2.AccessibleDescription = null;
            this.TB_AXIS2.AccessibleName = null;
            resources.ApplyResources(this.TB_AXIS2, "TB_AXIS2");
            this.TB_AXIS2.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_AXIS2.BackgroundImage = null;
            this.TB_AXIS2.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.TB_AXIS2.Font = null;
            this.TB_AXIS2.Name = "TB_AXIS2";
            this.TB_AXIS2.ReadOnly = true;
            // 
            // TB_AXIS1
            // 
            this.TB_AXIS1.AccessibleDescription = null;
            this.TB_AXIS1.AccessibleName = null;
            resources.ApplyResources(this.TB_AXIS1, "TB_AXIS1");
            this.TB_AXIS1.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_AXIS1.BackgroundImage = null;
            this.TB_AXIS1.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.TB_AXIS1.Font = null;
            this.TB_AXIS1.Name = "TB_AXIS1";
            this.TB_AXIS1.ReadOnly = true;
            // 
            // TB_AXIS0
            // 
            this.TB_AXIS0.AccessibleDescription = null;
            this.TB_AXIS0.AccessibleName = null;
            resources.ApplyResources(this.TB_AXIS0, "TB_AXIS0");
            this.TB_AXIS0.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_AXIS0.BackgroundImage = null;
            this.TB_AXIS0.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.TB_AXIS0.Font = null;
            this.TB_AXIS0.Name = "TB_AXIS0";
            this.TB_AXIS0.ReadOnly = true;
            // 
            // lbl_int_4
            // 
            this.lbl_int_4.AccessibleDescription = null;
            this.lbl_int_4.AccessibleName = null;
            resources.ApplyResources(this.lbl_int_4, "lbl_int_4");
            this.lbl_int_4.Font = null;
            this.lbl_int_4.Name = "lbl_int_4";
            // 
            // lbl_int_3
            // 
            this.lbl_int_3.AccessibleDescription = null;
            this.lbl_int_3.AccessibleName = null;
            resources.ApplyResources(this.lbl_int_3, "lbl_int_3");
            this.lbl_int_3.Font = null;
            this.lbl_int_3.Name = "lbl_int_3";
            // 
            // lbl_int_2
            // 
            this.lbl_int_2.AccessibleDescription = null;
            this.lbl_int_2.AccessibleName = null;
            resources.ApplyResources(this.lbl_int_2, "lbl_int_2");
            this.lbl_int_2.Font = null;
            this.lbl_int_2.Name = "lbl_int_2";
            // 
            // lbl_int_1
            // 
            this.lbl_int_1.AccessibleDescription = null;
            this.lbl_int_1.AccessibleName = null;
            resources.ApplyResources(this.lbl_int_1, "lbl_int_1");
            this.lbl_int_1.Font = null;
            this.lbl_int_1.Name = "lbl_int_1";
            // 
            // lbl_int_0
            // 
            this.lbl_int_0.AccessibleDescription = null;
            this.lbl_int_0.AccessibleName = null;
            resources.ApplyResources(this.lbl_int_0, "lbl_int_0");
            this.lbl_int_0.Font = null;
            this.lbl_int_0.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lbl_int_0.Name = "lbl_int_0";
            // 
            // CB_INT34
            // 
            this.CB_INT34.AccessibleDescription = null;
            this.CB_INT34.AccessibleName = null;
            resources.ApplyResources(this.CB_INT34, "CB_INT34");
            this.CB_INT34.BackgroundImage = null;
            this.CB_INT34.Font = null;
            this.CB_INT34.Name = "CB_INT34";
            this.CB_INT34.Tag = "19";
            this.CB_INT34.UseVisualStyleBackColor = true;
            this.CB_INT34.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT34.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT34.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT33
            // 
            this.CB_INT33.AccessibleDescription = null;
            this.CB_INT33.AccessibleName = null;
            resources.ApplyResources(this.CB_INT33, "CB_INT33");
            this.CB_INT33.BackgroundImage = null;
            this.CB_INT33.Font = null;
            this.CB_INT33.Name = "CB_INT33";
            this.CB_INT33.Tag = "15";
            this.CB_INT33.UseVisualStyleBackColor = true;
            this.CB_INT33.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT33.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT33.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT32
            // 
            this.CB_INT32.AccessibleDescription = null;
            this.CB_INT32.AccessibleName = null;
            resources.ApplyResources(this.CB_INT32, "CB_INT32");
            this.CB_INT32.BackgroundImage = null;
            this.CB_INT32.Font = null;
            this.CB_INT32.Name = "CB_INT32";
            this.CB_INT32.Tag = "11";
            this.CB_INT32.UseVisualStyleBackColor = true;
            this.CB_INT32.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT32.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT32.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // SelectCard_btn_dec
            // 
            this.SelectCard_btn_dec.AccessibleDescription = null;
            this.SelectCard_btn_dec.AccessibleName = null;
            resources.ApplyResources(this.SelectCard_btn_dec, "SelectCard_btn_dec");
            this.SelectCard_btn_dec.BackgroundImage = null;
            this.SelectCard_btn_dec.Font = null;
            this.SelectCard_btn_dec.Name = "SelectCard_btn_dec";
            this.SelectCard_btn_dec.UseVisualStyleBackColor = true;
            this.SelectCard_btn_dec.Click += new System.EventHandler(this.SelectCard_btn_dec_Click);
            // 
            // CB_INT31
            // 
            this.CB_INT31.AccessibleDescription = null;
            this.CB_INT31.AccessibleName = null;
            resources.ApplyResources(this.CB_INT31, "CB_INT31");
            this.CB_INT31.BackgroundImage = null;
            this.CB_INT31.Font = null;
            this.CB_INT31.Name = "CB_INT31";
            this.CB_INT31.Tag = "7";
            this.CB_INT31.UseVisualStyleBackColor = true;
            this.CB_INT31.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT31.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT31.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // SelectCard_label
            // 
            this.SelectCard_label.AccessibleDescription = null;
            this.SelectCard_label.AccessibleName = null;
            resources.ApplyResources(this.SelectCard_label, "SelectCard_label");
            this.SelectCard_label.BackColor = System.Drawing.Color.LightCyan;
            this.SelectCard_label.Font = null;
            this.SelectCard_label.Name = "SelectCard_label";
            // 
            // CB_INT30
            // 
            this.CB_INT30.AccessibleDescription = null;
            this.CB_INT30.AccessibleName = null;
            resources.ApplyResources(this.CB_INT30, "CB_INT30");
            this.CB_INT30.BackgroundImage = null;
            this.CB_INT30.Font = null;
            this.CB_INT30.Name = "CB_INT30";
            this.CB_INT30.Tag = "3";
            this.CB_INT30.UseVisualStyleBackColor = true;
            this.CB_INT30.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT30.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT30.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // panel_INT
            // 
            this.panel_INT.AccessibleDescription = null;
            this.panel_INT.AccessibleName = null;
            resources.ApplyResources(this.panel_INT, "panel_INT");
            this.panel_INT.BackgroundImage = null;
            this.panel_INT.Controls.Add(this.groupBox8);
            this.panel_INT.Controls.Add(this.BTN_SLT_Axis_3);
            this.panel_INT.Controls.Add(this.BTN_CLR_Axis_3);
            this.panel_INT.Controls.Add(this.BTN_SLT_Axis_2);
            this.panel_INT.Controls.Add(this.BTN_CLR_Axis_2);
            this.panel_INT.Controls.Add(this.BTN_SLT_Axis_1);
            this.panel_INT.Controls.Add(this.BTN_CLR_Axis_1);
            this.panel_INT.Controls.Add(this.BTN_SLT_Axis_0);
            this.panel_INT.Controls.Add(this.BTN_CLR_Axis_0);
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
            this.panel_INT.Controls.Add(this.lbl_int_4);
            this.panel_INT.Controls.Add(this.lbl_int_3);
            this.panel_INT.Controls.Add(this.lbl_int_2);
            this.panel_INT.Controls.Add(this.lbl_int_1);
            this.panel_INT.Controls.Add(this.lbl_int_0);
            this.panel_INT.Controls.Add(this.CB_INT34);
            this.panel_INT.Controls.Add(this.CB_INT33);
            this.panel_INT.Controls.Add(this.CB_INT32);
            this.panel_INT.Controls.Add(this.CB_INT31);
            this.panel_INT.Controls.Add(this.CB_INT30);
            this.panel_INT.Controls.Add(this.CB_INT24);
            this.panel_INT.Controls.Add(this.CB_INT23);
            this.panel_INT.Controls.Add(this.CB_INT22);
            this.panel_INT.Controls.Add(this.CB_INT21);
            this.panel_INT.Controls.Add(this.CB_INT20);
            this.panel_INT.Controls.Add(this.CB_INT14);
            this.panel_INT.Controls.Add(this.CB_INT13);
            this.panel_INT.Controls.Add(this.CB_INT12);
            this.panel_INT.Controls.Add(this.CB_INT11);
            this.panel_INT.Controls.Add(this.CB_INT10);
            this.panel_INT.Controls.Add(this.CB_INT04);
            this.panel_INT.Controls.Add(this.CB_INT03);
            this.panel_INT.Controls.Add(this.CB_INT02);
            this.panel_INT.Controls.Add(this.CB_INT01);
            this.panel_INT.Controls.Add(this.CB_INT00);
            this.panel_INT.Font = null;
            this.panel_INT.Name = "panel_INT";
            // 
            // groupBox8
            // 
            this.groupBox8.AccessibleDescription = null;
            this.groupBox8.AccessibleName = null;
            resources.ApplyResources(this.groupBox8, "groupBox8");
            this.groupBox8.BackgroundImage = null;
            this.groupBox8.Controls.Add(this.TB_SHOW);
            this.groupBox8.Font = null;
            this.groupBox8.Name = "groupBox8";
            this.groupBox8.TabStop = false;
            // 
            // TB_SHOW
            // 
            this.TB_SHOW.AccessibleDescription = null;
            this.TB_SHOW.AccessibleName = null;
            resources.ApplyResources(this.TB_SHOW, "TB_SHOW");
            this.TB_SHOW.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_SHOW.BackgroundImage = null;
            this.TB_SHOW.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.TB_SHOW.ForeColor = System.Drawing.SystemColors.WindowText;
            this.TB_SHOW.Name = "TB_SHOW";
            this.TB_SHOW.ReadOnly = true;
            this.TB_SHOW.TabStop = false;
            // 
            // CB_INT24
            // 
            this.CB_INT24.AccessibleDescription = null;
            this.CB_INT24.AccessibleName = null;
            resources.ApplyResources(this.CB_INT24, "CB_INT24");
            this.CB_INT24.BackgroundImage = null;
            this.CB_INT24.Font = null;
            this.CB_INT24.Name = "CB_INT24";
            this.CB_INT24.Tag = "18";
            this.CB_INT24.UseVisualStyleBackColor = true;
            this.CB_INT24.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT24.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT24.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT23
            // 
            this.CB_INT23.AccessibleDescription = null;
            this.CB_INT23.AccessibleName = null;
            resources.ApplyResources(this.CB_INT23, "CB_INT23");
            this.CB_INT23.BackgroundImage = null;
            this.CB_INT23.Font = null;
            this.CB_INT23.Name = "CB_INT23";
            this.CB_INT23.Tag = "14";
            this.CB_INT23.UseVisualStyleBackColor = true;
            this.CB_INT23.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT23.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT23.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT22
            // 
            this.CB_INT22.AccessibleDescription = null;
            this.CB_INT22.AccessibleName = null;
            resources.ApplyResources(this.CB_INT22, "CB_INT22");
            this.CB_INT22.BackgroundImage = null;
            this.CB_INT22.Font = null;
            this.CB_INT22.Name = "CB_INT22";
            this.CB_INT22.Tag = "10";
            this.CB_INT22.UseVisualStyleBackColor = true;
            this.CB_INT22.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT22.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT22.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT21
            // 
            this.CB_INT21.AccessibleDescription = null;
            this.CB_INT21.AccessibleName = null;
            resources.ApplyResources(this.CB_INT21, "CB_INT21");
            this.CB_INT21.BackgroundImage = null;
            this.CB_INT21.Font = null;
            this.CB_INT21.Name = "CB_INT21";
            this.CB_INT21.Tag = "6";
            this.CB_INT21.UseVisualStyleBackColor = true;
            this.CB_INT21.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT21.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT21.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT20
            // 
            this.CB_INT20.AccessibleDescription = null;
            this.CB_INT20.AccessibleName = null;
            resources.ApplyResources(this.CB_INT20, "CB_INT20");
            this.CB_INT20.BackgroundImage = null;
            this.CB_INT20.Font = null;
            this.CB_INT20.Name = "CB_INT20";
            this.CB_INT20.Tag = "2";
            this.CB_INT20.UseVisualStyleBackColor = true;
            this.CB_INT20.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT20.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT20.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT14
            // 
            this.CB_INT14.AccessibleDescription = null;
            this.CB_INT14.AccessibleName = null;
            resources.ApplyResources(this.CB_INT14, "CB_INT14");
            this.CB_INT14.BackgroundImage = null;
            this.CB_INT14.Font = null;
            this.CB_INT14.Name = "CB_INT14";
            this.CB_INT14.Tag = "17";
            this.CB_INT14.UseVisualStyleBackColor = true;
            this.CB_INT14.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT14.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT14.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT13
            // 
            this.CB_INT13.AccessibleDescription = null;
            this.CB_INT13.AccessibleName = null;
            resources.ApplyResources(this.CB_INT13, "CB_INT13");
            this.CB_INT13.BackgroundImage = null;
            this.CB_INT13.Font = null;
            this.CB_INT13.Name = "CB_INT13";
            this.CB_INT13.Tag = "13";
            this.CB_INT13.UseVisualStyleBackColor = true;
            this.CB_INT13.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT13.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT13.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT12
            // 
            this.CB_INT12.AccessibleDescription = null;
            this.CB_INT12.AccessibleName = null;
            resources.ApplyResources(this.CB_INT12, "CB_INT12");
            this.CB_INT12.BackgroundImage = null;
            this.CB_INT12.Font = null;
            this.CB_INT12.Name = "CB_INT12";
            this.CB_INT12.Tag = "9";
            this.CB_INT12.UseVisualStyleBackColor = true;
            this.CB_INT12.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT12.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT12.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT11
            // 
            this.CB_INT11.AccessibleDescription = null;
            this.CB_INT11.AccessibleName = null;
            resources.ApplyResources(this.CB_INT11, "CB_INT11");
            this.CB_INT11.BackgroundImage = null;
            this.CB_INT11.Font = null;
            this.CB_INT11.Name = "CB_INT11";
            this.CB_INT11.Tag = "5";
            this.CB_INT11.UseVisualStyleBackColor = true;
            this.CB_INT11.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT11.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT11.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT10
            // 
            this.CB_INT10.AccessibleDescription = null;
            this.CB_INT10.AccessibleName = null;
            resources.ApplyResources(this.CB_INT10, "CB_INT10");
            this.CB_INT10.BackgroundImage = null;
            this.CB_INT10.Font = null;
            this.CB_INT10.Name = "CB_INT10";
            this.CB_INT10.Tag = "1";
            this.CB_INT10.UseVisualStyleBackColor = true;
            this.CB_INT10.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT10.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT10.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT04
            // 
            this.CB_INT04.AccessibleDescription = null;
            this.CB_INT04.AccessibleName = null;
            resources.ApplyResources(this.CB_INT04, "CB_INT04");
            this.CB_INT04.BackgroundImage = null;
            this.CB_INT04.Font = null;
            this.CB_INT04.Name = "CB_INT04";
            this.CB_INT04.Tag = "16";
            this.CB_INT04.UseVisualStyleBackColor = true;
            this.CB_INT04.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT04.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT04.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT03
            // 
            this.CB_INT03.AccessibleDescription = null;
            this.CB_INT03.AccessibleName = null;
            resources.ApplyResources(this.CB_INT03, "CB_INT03");
            this.CB_INT03.BackgroundImage = null;
            this.CB_INT03.Font = null;
            this.CB_INT03.Name = "CB_INT03";
            this.CB_INT03.Tag = "12";
            this.CB_INT03.UseVisualStyleBackColor = true;
            this.CB_INT03.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT03.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT03.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT02
            // 
            this.CB_INT02.AccessibleDescription = null;
            this.CB_INT02.AccessibleName = null;
            resources.ApplyResources(this.CB_INT02, "CB_INT02");
            this.CB_INT02.BackgroundImage = null;
            this.CB_INT02.Font = null;
            this.CB_INT02.Name = "CB_INT02";
            this.CB_INT02.Tag = "8";
            this.CB_INT02.UseVisualStyleBackColor = true;
            this.CB_INT02.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT02.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT02.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT01
            // 
            this.CB_INT01.AccessibleDescription = null;
            this.CB_INT01.AccessibleName = null;
            resources.ApplyResources(this.CB_INT01, "CB_INT01");
            this.CB_INT01.BackgroundImage = null;
            this.CB_INT01.Font = null;
            this.CB_INT01.Name = "CB_INT01";
            this.CB_INT01.Tag = "4";
            this.CB_INT01.UseVisualStyleBackColor = true;
            this.CB_INT01.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT01.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT01.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // CB_INT00
            // 
            this.CB_INT00.AccessibleDescription = null;
            this.CB_INT00.AccessibleName = null;
            resources.ApplyResources(this.CB_INT00, "CB_INT00");
            this.CB_INT00.BackgroundImage = null;
            this.CB_INT00.Font = null;
            this.CB_INT00.Name = "CB_INT00";
            this.CB_INT00.Tag = "0";
            this.CB_INT00.UseVisualStyleBackColor = true;
            this.CB_INT00.MouseLeave += new System.EventHandler(this.CB_INT_MouseLeave);
            this.CB_INT00.CheckedChanged += new System.EventHandler(this.CB_INT_CheckedChanged);
            this.CB_INT00.MouseMove += new System.Windows.Forms.MouseEventHandler(this.CB_INT_MouseMove);
            // 
            // lineShape1
            // 
            resources.ApplyResources(this.lineShape1, "lineShape1");
            this.lineShape1.Name = "lineShape1";
            // 
            // shapeContainer1
            // 
            this.shapeContainer1.AccessibleDescription = null;
            this.shapeContainer1.AccessibleName = null;
            resources.ApplyResources(this.shapeContainer1, "shapeContainer1");
            this.shapeContainer1.BackgroundImage = null;
            this.shapeContainer1.Font = null;
            this.shapeContainer1.Name = "shapeContainer1";
            this.shapeContainer1.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.lineShape1});
            this.shapeContainer1.TabStop = false;
            // 
            // Cancel_Int
            // 
            this.Cancel_Int.AccessibleDescription = null;
            this.Cancel_Int.AccessibleName = null;
            resources.ApplyResources(this.Cancel_Int, "Cancel_Int");
            this.Cancel_Int.BackColor = System.Drawing.Color.LightGreen;
            this.Cancel_Int.BackgroundImage = null;
            this.Cancel_Int.Font = null;
            this.Cancel_Int.Name = "Cancel_Int";
            this.Cancel_Int.UseVisualStyleBackColor = false;
            this.Cancel_Int.Click += new System.EventHandler(this.Cancel_Int_Click);
            // 
            // Enable_Int
            // 
            this.Enable_Int.AccessibleDescription = null;
            this.Enable_Int.AccessibleName = null;
            resources.ApplyResources(this.Enable_Int, "Enable_Int");
            this.Enable_Int.BackgroundImage = null;
            this.Enable_Int.Font = null;
            this.Enable_Int.Name = "Enable_Int";
            this.Enable_Int.UseVisualStyleBackColor = true;
            this.Enable_Int.Click += new System.EventHandler(this.Enable_Int_Click);
            // 
            // frmConfig_Interrupt_314
            // 
            this.AccessibleDescription = null;
            this.AccessibleName = null;
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackgroundImage = null;
            this.Controls.Add(this.Enable_Int);
            this.Controls.Add(this.Cancel_Int);
            this.Controls.Add(this.SelectCard_btn_inc);
            this.Controls.Add(this.SelectCard_btn_dec);
            this.Controls.Add(this.SelectCard_label);
            this.Controls.Add(this.panel_INT);
            this.Controls.Add(this.shapeContainer1);
            this.Font = null;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = null;
            this.Name = "frmConfig_Interrupt_314";
            this.ShowIcon = false;
            this.Load += new System.EventHandler(this.frmConfig_Interrupt_314_Load);
            this.panel_INT.ResumeLayout(false);
            this.panel_INT.PerformLayout();
            this.groupBox8.ResumeLayout(false);
            this.groupBox8.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Button BTN_SLT_Axis_3;
        private System.Windows.Forms.Button BTN_CLR_Axis_3;
        private System.Windows.Forms.Button BTN_SLT_Axis_2;
        private System.Windows.Forms.Button BTN_CLR_Axis_2;
        private System.Windows.Forms.Button BTN_SLT_Axis_1;
        private System.Windows.Forms.Button BTN_CLR_Axis_1;
        private System.Windows.Forms.Button BTN_SLT_Axis_0;
        private System.Windows.Forms.Button BTN_CLR_Axis_0;
        private System.Windows.Forms.Button BTN_SLT_factor_4;
        private System.Windows.Forms.Button BTN_CLR_factor_4;
        private System.Windows.Forms.Button BTN_SLT_factor_3;
        private System.Windows.Forms.Button BTN_CLR_factor_3;
        private System.Windows.Forms.Button BTN_SLT_factor_2;
        private System.Windows.Forms.Button buttonBTN_CLR_factor_2;
        private System.Windows.Forms.Button BTN_SLT_factor_1;
        private System.Windows.Forms.Button SelectCard_btn_inc;
        private System.Windows.Forms.Button BTN_CLR_factor_1;
        private System.Windows.Forms.Button BTN_SLT_factor_0;
        private System.Windows.Forms.Button BTN_CLR_factor_0;
        private System.Windows.Forms.TextBox TB_AXIS3;
        private System.Windows.Forms.TextBox TB_AXIS2;
        private System.Windows.Forms.TextBox TB_AXIS1;
        private System.Windows.Forms.TextBox TB_AXIS0;
        private System.Windows.Forms.Label lbl_int_4;
        private System.Windows.Forms.Label lbl_int_3;
        private System.Windows.Forms.Label lbl_int_2;
        private System.Windows.Forms.Label lbl_int_1;
        private System.Windows.Forms.Label lbl_int_0;
        private System.Windows.Forms.CheckBox CB_INT34;
        private System.Windows.Forms.CheckBox CB_INT33;
        private System.Windows.Forms.CheckBox CB_INT32;
        private System.Windows.Forms.Button SelectCard_btn_dec;
        private System.Windows.Forms.CheckBox CB_INT31;
        private System.Windows.Forms.Label SelectCard_label;
        private System.Windows.Forms.CheckBox CB_INT30;
        private System.Windows.Forms.Panel panel_INT;
        private System.Windows.Forms.CheckBox CB_INT24;
        private System.Windows.Forms.CheckBox CB_INT23;
        private System.Windows.Forms.CheckBox CB_INT22;
        private System.Windows.Forms.CheckBox CB_INT21;
        private System.Windows.Forms.CheckBox CB_INT20;
        private System.Windows.Forms.CheckBox CB_INT14;
        private System.Windows.Forms.CheckBox CB_INT13;
        private System.Windows.Forms.CheckBox CB_INT12;
        private System.Windows.Forms.CheckBox CB_INT11;
        private System.Windows.Forms.CheckBox CB_INT10;
        private System.Windows.Forms.CheckBox CB_INT04;
        private System.Windows.Forms.CheckBox CB_INT03;
        private System.Windows.Forms.CheckBox CB_INT02;
        private System.Windows.Forms.CheckBox CB_INT01;
        private System.Windows.Forms.CheckBox CB_INT00;
        private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
        private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
        private System.Windows.Forms.GroupBox groupBox8;
        private System.Windows.Forms.TextBox TB_SHOW;
        private System.Windows.Forms.Button Cancel_Int;
        private System.Windows.Forms.Button Enable_Int;
    }
}
