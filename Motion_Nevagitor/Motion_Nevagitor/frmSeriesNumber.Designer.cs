using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace Motion_Nevagitor
{
    namespace Option
    {
        public partial class frmSeriesNumber
        {
            /// <summary>
            /// 設計工具所需之變數。
            ///</summary>
            private System.ComponentModel.IContainer components = null;

            /// <summary>
            /// 清除任何使用中的資源。
            ///</summary>
            /// <param name="disposing">受控資源應該予以處置則為 true，否則為 false。</param>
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
            ///</summary>
            private void InitializeComponent()
            {
                System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmSeriesNumber));
                this.SelectCard_btn_inc = new System.Windows.Forms.Button();
                this.SelectCard_btn_dec = new System.Windows.Forms.Button();
                this.SelectCard_label = new System.Windows.Forms.Label();
                this.label6 = new System.Windows.Forms.Label();
                this.lbl_keypw = new System.Windows.Forms.Label();
                this.TB_keypw = new System.Windows.Forms.TextBox();
                this.GB_Change = new System.Windows.Forms.GroupBox();
                this.TB_new_pdkey_1 = new System.Windows.Forms.TextBox();
                this.TB_new_pdkey_0 = new System.Windows.Forms.TextBox();
                this.TB_new_pdkey_2 = new System.Windows.Forms.TextBox();
                this.TB_new_pdkey_4 = new System.Windows.Forms.TextBox();
                this.TB_new_pdkey_3 = new System.Windows.Forms.TextBox();
                this.btn_set_product_key = new System.Windows.Forms.Button();
                this.label3 = new System.Windows.Forms.Label();
                this.TB_new_pdkey_5 = new System.Windows.Forms.TextBox();
                this.btn_set_keypw = new System.Windows.Forms.Button();
                this.label2 = new System.Windows.Forms.Label();
                this.TB_new_keypw = new System.Windows.Forms.TextBox();
                this.shapeContainer2 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
                this.LS_new_PK = new Microsoft.VisualBasic.PowerPacks.LineShape();
                this.btn_keypw = new System.Windows.Forms.Button();
                this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
                this.lineShape3 = new Microsoft.VisualBasic.PowerPacks.LineShape();
                this.MTB_SN = new System.Windows.Forms.MaskedTextBox();
                this.GB_Change.SuspendLayout();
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
                // label6
                // 
                resources.ApplyResources(this.label6, "label6");
                this.label6.Name = "label6";
                // 
                // lbl_keypw
                // 
                resources.ApplyResources(this.lbl_keypw, "lbl_keypw");
                this.lbl_keypw.Name = "lbl_keypw";
                // 
                // TB_keypw
                // 
                resources.ApplyResources(this.TB_keypw, "TB_keypw");
                this.TB_keypw.Name = "TB_keypw";
                this.TB_keypw.Tag = "8";
                // 
                // GB_Change
                // 
                this.GB_Change.Controls.Add(this.TB_new_pdkey_1);
                this.GB_Change.Controls.Add(this.TB_new_pdkey_0);
                this.GB_Change.Controls.Add(this.TB_new_pdkey_2);
                this.GB_Change.Controls.Add(this.TB_new_pdkey_4);
                this.GB_Change.Controls.Add(this.TB_new_pdkey_3);
                this.GB_Change.Controls.Add(this.btn_set_product_key);
                this.GB_Change.Controls.Add(this.label3);
                this.GB_Change.Controls.Add(this.TB_new_pdkey_5);
                this.GB_Change.Controls.Add(this.btn_set_keypw);
                this.GB_Change.Controls.Add(this.label2);
                this.GB_Change.Controls.Add(this.TB_new_keypw);
                this.GB_Change.Controls.Add(this.shapeContainer2);
                resources.ApplyResources(this.GB_Change, "GB_Change");
                this.GB_Change.Name = "GB_Change";
                this.GB_Change.TabStop = false;
                // 
                // TB_new_pdkey_1
                // 
                resources.ApplyResources(this.TB_new_pdkey_1, "TB_new_pdkey_1");
                this.TB_new_pdkey_1.Name = "TB_new_pdkey_1";
                this.TB_new_pdkey_1.Tag = "1";
                this.TB_new_pdkey_1.TextChanged += new System.EventHandler(this.TB_new_pdkey_TextChanged);
                // 
                // TB_new_pdkey_0
                // 
                resources.ApplyResources(this.TB_new_pdkey_0, "TB_new_pdkey_0");
                this.TB_new_pdkey_0.Name = "TB_new_pdkey_0";
                this.TB_new_pdkey_0.Tag = "0";
                // 
                // TB_new_pdkey_2
                // 
                resources.ApplyResources(this.TB_new_pdkey_2, "TB_new_pdkey_2");
                this.TB_new_pdkey_2.Name = "TB_new_pdkey_2";
                this.TB_new_pdkey_2.Tag = "2";
                this.TB_new_pdkey_2.TextChanged += new System.EventHandler(this.TB_new_pdkey_TextChanged);
                // 
                // TB_new_pdkey_4
                // 
                resources.ApplyResources(this.TB_new_pdkey_4, "TB_new_pdkey_4");
                this.TB_new_pdkey_4.Name = "TB_new_pdkey_4";
                this.TB_new_pdkey_4.Tag = "4";
                this.TB_new_pdkey_4.TextChanged += new System.EventHandler(this.TB_new_pdkey_TextChanged);
                // 
                // TB_new_pdkey_3
                // 
                resources.ApplyResources(this.TB_new_pdkey_3, "TB_new_pdkey_3");
                this.TB_new_pdkey_3.Name = "TB_new_pdkey_3";
                this.TB_new_pdkey_3.Tag = "3";
                this.TB_new_pdkey_3.TextChanged += new System.EventHandler(this.TB_new_pdkey_TextChanged);
                // 
                // btn_set_product_key
                // 
                resources.ApplyResources(this.btn_set_product_key, "btn_set_product_key");
                this.btn_set_product_key.Name = "btn_set_product_key";
                this.btn_set_product_key.UseVisualStyleBackColor = true;
                this.btn_set_product_key.Click += new System.EventHandler(this.btn_set_product_key_Click);
                // 
                // label3
                // 
                resources.ApplyResources(this.label3, "label3");
                this.label3.Name = "label3";
                // 
                // TB_new_pdkey_5
                // 
                resources.ApplyResources(this.TB_new_pdkey_5, "TB_new_pdkey_5");
                this.TB_new_pdkey_5.Name = "TB_new_pdkey_5";
                this.TB_new_pdkey_5.Tag = "5";
                this.TB_new_pdkey_5.TextChanged += new System.EventHandler(this.TB_new_pdkey_TextChanged);
                // 
                // btn_set_keypw
                // 
                resources.ApplyResources(this.btn_set_keypw, "btn_set_keypw");
                this.btn_set_keypw.Name = "btn_set_keypw";
                this.btn_set_keypw.UseVisualStyleBackColor = true;
                this.btn_set_keypw.Click += new System.EventHandler(this.btn_set_keypw_Click);
                // 
                // label2
                // 
                resources.ApplyResources(this.label2, "label2");
                this.label2.Name = "label2";
                // 
                // TB_new_keypw
                // 
                resources.ApplyResources(this.TB_new_keypw, "TB_new_keypw");
                this.TB_new_keypw.Name = "TB_new_keypw";
                this.TB_new_keypw.Tag = "8";
                // 
                // shapeContainer2
                // 
                resources.ApplyResources(this.shapeContainer2, "shapeContainer2");
                this.shapeContainer2.Name = "shapeContainer2";
                this.shapeContainer2.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.LS_new_PK});
                this.shapeContainer2.TabStop = false;
                // 
                // LS_new_PK
                // 
                this.LS_new_PK.Name = "LS_new_PK";
                resources.ApplyResources(this.LS_new_PK, "LS_new_PK");
                // 
                // btn_keypw
                // 
                resources.ApplyResources(this.btn_keypw, "btn_keypw");
                this.btn_keypw.Name = "btn_keypw";
                this.btn_keypw.UseVisualStyleBackColor = true;
                this.btn_keypw.Click += new System.EventHandler(this.btn_keypw_Click);
                // 
                // shapeContainer1
                // 
                resources.ApplyResources(this.shapeContainer1, "shapeContainer1");
                this.shapeContainer1.Name = "shapeContainer1";
                this.shapeContainer1.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.lineShape3});
                this.shapeContainer1.TabStop = false;
                // 
                // lineShape3
                // 
                resources.ApplyResources(this.lineShape3, "lineShape3");
                this.lineShape3.Name = "lineShape3";
                // 
                // MTB_SN
                // 
                resources.ApplyResources(this.MTB_SN, "MTB_SN");
                this.MTB_SN.Name = "MTB_SN";
                this.MTB_SN.ReadOnly = true;
                // 
                // frmSeriesNumber
                // 
                resources.ApplyResources(this, "$this");
                this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
                this.Controls.Add(this.MTB_SN);
                this.Controls.Add(this.btn_keypw);
                this.Controls.Add(this.GB_Change);
                this.Controls.Add(this.lbl_keypw);
                this.Controls.Add(this.TB_keypw);
                this.Controls.Add(this.label6);
                this.Controls.Add(this.SelectCard_btn_inc);
                this.Controls.Add(this.SelectCard_btn_dec);
                this.Controls.Add(this.SelectCard_label);
                this.Controls.Add(this.shapeContainer1);
                this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
                this.MaximizeBox = false;
                this.MinimizeBox = false;
                this.Name = "frmSeriesNumber";
                this.Activated += new System.EventHandler(this.frmSeriesNumber_Activated);
                this.Load += new System.EventHandler(this.frmSeriesNumber_Load);
                this.GB_Change.ResumeLayout(false);
                this.GB_Change.PerformLayout();
                this.ResumeLayout(false);
                this.PerformLayout();

            }

            #endregion
            private Button SelectCard_btn_inc;
            private Button SelectCard_btn_dec;
            private Label SelectCard_label;
            private Label label6;
            private MaskedTextBox MTB_SN;
            private Label lbl_keypw;
            private TextBox TB_keypw;
            private GroupBox GB_Change;
            private TextBox TB_new_pdkey_1;
            private TextBox TB_new_pdkey_0;
            private TextBox TB_new_pdkey_2;
            private TextBox TB_new_pdkey_4;
            private TextBox TB_new_pdkey_3;
            private Button btn_set_product_key;
            private Label label3;
            private TextBox TB_new_pdkey_5;
            private Button btn_set_keypw;
            private Label label2;
            private TextBox TB_new_keypw;
            private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer2;
            private Microsoft.VisualBasic.PowerPacks.LineShape LS_new_PK;
            private Button btn_keypw;
            private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
            private Microsoft.VisualBasic.PowerPacks.LineShape lineShape3;
        }
    }
}
