namespace Motion_Nevagitor.Help.Information
{
    partial class frmInformation_314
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

        #region Windows Form 設計工具產生的程式碼

        /// <summary>
        /// 此為設計工具支援所需的方法 - 請勿使用程式碼編輯器修改
        /// 這個方法的內容。
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmInformation_314));
            this.TB_firmwareVer = new System.Windows.Forms.TextBox();
            this.TB_cardver = new System.Windows.Forms.TextBox();
            this.lbl_A = new System.Windows.Forms.Label();
            this.lbl_B = new System.Windows.Forms.Label();
            this.tabControl_Card = new System.Windows.Forms.TabControl();
            this.btn_exit = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // TB_firmwareVer
            // 
            this.TB_firmwareVer.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_firmwareVer.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.TB_firmwareVer.Location = new System.Drawing.Point(118, 78);
            this.TB_firmwareVer.Name = "TB_firmwareVer";
            this.TB_firmwareVer.Size = new System.Drawing.Size(100, 15);
            this.TB_firmwareVer.TabIndex = 13;
            this.TB_firmwareVer.Tag = "0";
            // 
            // TB_cardver
            // 
            this.TB_cardver.BackColor = System.Drawing.SystemColors.ActiveBorder;
            this.TB_cardver.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.TB_cardver.Location = new System.Drawing.Point(117, 49);
            this.TB_cardver.Name = "TB_cardver";
            this.TB_cardver.Size = new System.Drawing.Size(100, 15);
            this.TB_cardver.TabIndex = 12;
            this.TB_cardver.Tag = "0";
            // 
            // lbl_A
            // 
            this.lbl_A.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.lbl_A.Location = new System.Drawing.Point(45, 50);
            this.lbl_A.Name = "lbl_A";
            this.lbl_A.Size = new System.Drawing.Size(68, 23);
            this.lbl_A.TabIndex = 6;
            this.lbl_A.Text = "CardVer  :";
            // 
            // lbl_B
            // 
            this.lbl_B.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.lbl_B.Location = new System.Drawing.Point(35, 78);
            this.lbl_B.Name = "lbl_B";
            this.lbl_B.Size = new System.Drawing.Size(100, 23);
            this.lbl_B.TabIndex = 9;
            this.lbl_B.Text = "FirmwareVer  :";
            // 
            // tabControl_Card
            // 
            this.tabControl_Card.Location = new System.Drawing.Point(12, 22);
            this.tabControl_Card.Name = "tabControl_Card";
            this.tabControl_Card.SelectedIndex = 0;
            this.tabControl_Card.Size = new System.Drawing.Size(238, 100);
            this.tabControl_Card.TabIndex = 7;
            this.tabControl_Card.SelectedIndexChanged += new System.EventHandler(this.tabControl_Card_SelectedIndexChanged);
            // 
            // btn_exit
            // 
            this.btn_exit.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.btn_exit.Location = new System.Drawing.Point(73, 128);
            this.btn_exit.Name = "btn_exit";
            this.btn_exit.Size = new System.Drawing.Size(75, 23);
            this.btn_exit.TabIndex = 8;
            this.btn_exit.Text = "Exit";
            this.btn_exit.UseVisualStyleBackColor = true;
            this.btn_exit.Click += new System.EventHandler(this.btn_exit_Click);
            // 
            // frmInformation_314
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(263, 158);
            this.Controls.Add(this.TB_firmwareVer);
            this.Controls.Add(this.TB_cardver);
            this.Controls.Add(this.lbl_A);
            this.Controls.Add(this.lbl_B);
            this.Controls.Add(this.tabControl_Card);
            this.Controls.Add(this.btn_exit);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmInformation_314";
            this.Text = "Information";
            this.Load += new System.EventHandler(this.frmInformation_314_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.TextBox TB_firmwareVer;
        private System.Windows.Forms.TextBox TB_cardver;
        private System.Windows.Forms.Label lbl_A;
        private System.Windows.Forms.Label lbl_B;
        private System.Windows.Forms.TabControl tabControl_Card;
        private System.Windows.Forms.Button btn_exit;
    }
}
