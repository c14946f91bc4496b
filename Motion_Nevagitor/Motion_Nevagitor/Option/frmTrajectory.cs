/*
 * Polls the selected motion card on every timer tick and plots the readings on a line chart. For
 * each of axes 0 to 3 it reads an integer command value and a double position value. Two combo
 * boxes choose what drives the chart: with both at index 0, the four command values are plotted
 * against elapsed time as four series; otherwise one series plots a chosen X quantity against a
 * chosen Y quantity. Text boxes set the axis ranges, and changing either selection or pressing
 * Clear empties all series. The card buttons step Global's selected card and restart the
 * elapsed-time counter.
 */
using Microsoft.VisualBasic.PowerPacks;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using ZendaVex;

namespace Motion_Nevagitor.Option
{
    public class frmTrajectory : Form
    {
        private IContainer components;
        private Chart chart_time;
        private Timer timer1;
        private Button SelectCard_btn_inc;
        private Button SelectCard_btn_dec;
        private Label SelectCard_label;
        private LineShape lineShape1;
        private ShapeContainer shapeContainer1;
        private TextBox TB_Axis_X_Max;
        private Label lbl_time;
        private Label label1;
        private TextBox TB_Axis_X_Min;
        private Label label2;
        private Label label3;
        private TextBox TB_Axis_Y_Min;
        private Label label4;
        private TextBox TB_Axis_Y_Max;
        private ComboBox CB_AxisX;
        private Label label5;
        private Label label6;
        private ComboBox CB_AxisY;
        private Button BTN_CLEAR;
        /// <summary>
        /// CB_AxisX index. 0 selects elapsed time, 1 to 4 the command of axes 0 to 3, and 5 to 8
        /// the position of axes 0 to 3, as mapped in timer1_Tick.
        /// </summary>
        private int AxisX_type = 0;
        /// <summary>
        /// CB_AxisY index with the same mapping for 1 to 8. Index 0 has no case in the Y switch and
        /// only means something when paired with AxisX_type 0.
        /// </summary>
        private int AxisY_type = 0;
        private double chart_time_countX = 0.0;
        private double chart_time_countY = 0.0;
        /// <summary>
        /// Previous tick's plotted X and Y, kept so that an XY point is added only when one of them
        /// changes.
        /// </summary>
        private double chart_time_countX_pre;
        private double chart_time_countY_pre;
        /// <summary>
        /// Elapsed-time counter that advances by 0.1 each tick. showform and the Clear button set
        /// it back to 0.
        /// </summary>
        private double timer_db = 0.0;
        private int CmdX_t;
        private int CmdY_t;
        private int CmdZ_t;
        private int CmdU_t;
        private double PosX_t;
        private double PosY_t;
        private double PosZ_t;
        private double PosU_t;

        /// <summary>
        /// Disposes the components container, which owns timer1, only when called with disposing
        /// true.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && this.components != null)
                this.components.Dispose();
            base.Dispose(disposing);
        }

        /// <summary>
        /// Series names Axis0 to Axis3 and area name ChartArea1 must match the string lookups used
        /// in the handlers, or those lookups fail at run time. The timer is enabled here, so ticks
        /// begin once the form's message loop runs. The axis text boxes get their starting text
        /// from resources, and frmTrajectory_Load parses it.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            ChartArea chartArea1 = new ChartArea();
            Legend legend1 = new Legend();
            ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof(frmTrajectory));
            System.Windows.Forms.DataVisualization.Charting.Series series1 = new System.Windows.Forms.DataVisualization.Charting.Series();
            System.Windows.Forms.DataVisualization.Charting.Series series2 = new System.Windows.Forms.DataVisualization.Charting.Series();
            System.Windows.Forms.DataVisualization.Charting.Series series3 = new System.Windows.Forms.DataVisualization.Charting.Series();
            System.Windows.Forms.DataVisualization.Charting.Series series4 = new System.Windows.Forms.DataVisualization.Charting.Series();
            this.chart_time = new Chart();
            this.timer1 = new Timer(this.components);
            this.SelectCard_btn_inc = new Button();
            this.SelectCard_btn_dec = new Button();
            this.SelectCard_label = new Label();
            this.lineShape1 = new LineShape();
            this.shapeContainer1 = new ShapeContainer();
            this.TB_Axis_X_Max = new TextBox();
            this.lbl_time = new Label();
            this.label1 = new Label();
            this.TB_Axis_X_Min = new TextBox();
            this.label2 = new Label();
            this.label3 = new Label();
            this.TB_Axis_Y_Min = new TextBox();
            this.label4 = new Label();
            this.TB_Axis_Y_Max = new TextBox();
            this.CB_AxisX = new ComboBox();
            this.label5 = new Label();
            this.label6 = new Label();
            this.CB_AxisY = new ComboBox();
            this.BTN_CLEAR = new Button();
            this.chart_time.BeginInit();
            this.SuspendLayout();
            chartArea1.Name = "ChartArea1";
            this.chart_time.ChartAreas.Add(chartArea1);
            legend1.Name = "Legend1";
            this.chart_time.Legends.Add(legend1);
            componentResourceManager.ApplyResources((object) this.chart_time, "chart_time");
            this.chart_time.Name = "chart_time";
            series1.ChartArea = "ChartArea1";
            series1.ChartType = SeriesChartType.Line;
            series1.Legend = "Legend1";
            series1.Name = "Axis0";
            series2.ChartArea = "ChartArea1";
            series2.ChartType = SeriesChartType.Line;
            series2.Legend = "Legend1";
            series2.Name = "Axis1";
            series3.ChartArea = "ChartArea1";
            series3.ChartType = SeriesChartType.Line;
            series3.Legend = "Legend1";
            series3.Name = "Axis2";
            series4.ChartArea = "ChartArea1";
            series4.ChartType = SeriesChartType.Line;
            series4.Legend = "Legend1";
            series4.Name = "Axis3";
            this.chart_time.Series.Add(series1);
            this.chart_time.Series.Add(series2);
            this.chart_time.Series.Add(series3);
            this.chart_time.Series.Add(series4);
            this.timer1.Enabled = true;
            this.timer1.Tick += new EventHandler(this.timer1_Tick);
            componentResourceManager.ApplyResources((object) this.SelectCard_btn_inc, "SelectCard_btn_inc");
            this.SelectCard_btn_inc.Name = "SelectCard_btn_inc";
            this.SelectCard_btn_inc.UseVisualStyleBackColor = true;
            this.SelectCard_btn_inc.Click += new EventHandler(this.SelectCard_btn_inc_Click);
            componentResourceManager.ApplyResources((object) this.SelectCard_btn_dec, "SelectCard_btn_dec");
            this.SelectCard_btn_dec.Name = "SelectCard_btn_dec";
            this.SelectCard_btn_dec.UseVisualStyleBackColor = true;
            this.SelectCard_btn_dec.Click += new EventHandler(this.SelectCard_btn_dec_Click);
            this.SelectCard_label.BackColor = Color.LightCyan;
            componentResourceManager.ApplyResources((object) this.SelectCard_label, "SelectCard_label");
            this.SelectCard_label.Name = "SelectCard_label";
            componentResourceManager.ApplyResources((object) this.lineShape1, "lineShape1");
            this.lineShape1.Name = "lineShape1";
            componentResourceManager.ApplyResources((object) this.shapeContainer1, "shapeContainer1");
            this.shapeContainer1.Name = "shapeContainer1";
            this.shapeContainer1.Shapes.AddRange(new Shape[1]
            {
                (Shape) this.lineShape1
            });
            this.shapeContainer1.TabStop = false;
            componentResourceManager.ApplyResources((object) this.TB_Axis_X_Max, "TB_Axis_X_Max");
            this.TB_Axis_X_Max.Name = "TB_Axis_X_Max";
            this.TB_Axis_X_Max.TextChanged += new EventHandler(this.TB_Axis_X_TextChanged);
            componentResourceManager.ApplyResources((object) this.lbl_time, "lbl_time");
            this.lbl_time.Name = "lbl_time";
            componentResourceManager.ApplyResources((object) this.label1, "label1");
            this.label1.Name = "label1";
            this.label1.Click += new EventHandler(this.label1_Click);
            componentResourceManager.ApplyResources((object) this.TB_Axis_X_Min, "TB_Axis_X_Min");
            this.TB_Axis_X_Min.Name = "TB_Axis_X_Min";
            this.TB_Axis_X_Min.TextChanged += new EventHandler(this.TB_Axis_X_TextChanged);
            componentResourceManager.ApplyResources((object) this.label2, "label2");
            this.label2.Name = "label2";
            this.label2.Click += new EventHandler(this.label2_Click);
            componentResourceManager.ApplyResources((object) this.label3, "label3");
            this.label3.Name = "label3";
            componentResourceManager.ApplyResources((object) this.TB_Axis_Y_Min, "TB_Axis_Y_Min");
            this.TB_Axis_Y_Min.Name = "TB_Axis_Y_Min";
            this.TB_Axis_Y_Min.TextChanged += new EventHandler(this.TB_Axis_Y_TextChanged);
            componentResourceManager.ApplyResources((object) this.label4, "label4");
            this.label4.Name = "label4";
            componentResourceManager.ApplyResources((object) this.TB_Axis_Y_Max, "TB_Axis_Y_Max");
            this.TB_Axis_Y_Max.Name = "TB_Axis_Y_Max";
            this.TB_Axis_Y_Max.TextChanged += new EventHandler(this.TB_Axis_Y_TextChanged);
            this.CB_AxisX.FormattingEnabled = true;
            this.CB_AxisX.Items.AddRange(new object[9]
            {
                componentResourceManager.GetString("CB_AxisX.Items"),
                componentResourceManager.GetString("CB_AxisX.Items1"),
                componentResourceManager.GetString("CB_AxisX.Items2"),
                componentResourceManager.GetString("CB_AxisX.Items3"),
                componentResourceManager.GetString("CB_AxisX.Items4"),
                componentResourceManager.GetString("CB_AxisX.Items5"),
                componentResourceManager.GetString("CB_AxisX.Items6"),
                componentResourceManager.GetString("CB_AxisX.Items7"),
                componentResourceManager.GetString("CB_AxisX.Items8")
            });
            componentResourceManager.ApplyResources((object) this.CB_AxisX, "CB_AxisX");
            this.CB_AxisX.Name = "CB_AxisX";
            this.CB_AxisX.SelectedIndexChanged += new EventHandler(this.CB_AxisX_SelectedIndexChanged);
            componentResourceManager.ApplyResources((object) this.label5, "label5");
            this.label5.Name = "label5";
            componentResourceManager.ApplyResources((object) this.label6, "label6");
            this.label6.Name = "label6";
            this.CB_AxisY.FormattingEnabled = true;
            this.CB_AxisY.Items.AddRange(new object[9]
            {
                componentResourceManager.GetString("CB_AxisY.Items"),
                componentResourceManager.GetString("CB_AxisY.Items1"),
                componentResourceManager.GetString("CB_AxisY.Items2"),
                componentResourceManager.GetString("CB_AxisY.Items3"),
                componentResourceManager.GetString("CB_AxisY.Items4"),
                componentResourceManager.GetString("CB_AxisY.Items5"),
                componentResourceManager.GetString("CB_AxisY.Items6"),
                componentResourceManager.GetString("CB_AxisY.Items7"),
                componentResourceManager.GetString("CB_AxisY.Items8")
            });
            componentResourceManager.ApplyResources((object) this.CB_AxisY, "CB_AxisY");
            this.CB_AxisY.Name = "CB_AxisY";
            this.CB_AxisY.SelectedIndexChanged += new EventHandler(this.CB_AxisY_SelectedIndexChanged);
            componentResourceManager.ApplyResources((object) this.BTN_CLEAR, "BTN_CLEAR");
            this.BTN_CLEAR.Name = "BTN_CLEAR";
            this.BTN_CLEAR.UseVisualStyleBackColor = true;
            this.BTN_CLEAR.Click += new EventHandler(this.BTN_CLEAR_Click);
            componentResourceManager.ApplyResources((object) this, "$this");
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add((Control) this.BTN_CLEAR);
            this.Controls.Add((Control) this.label6);
            this.Controls.Add((Control) this.CB_AxisY);
            this.Controls.Add((Control) this.label5);
            this.Controls.Add((Control) this.CB_AxisX);
            this.Controls.Add((Control) this.label3);
            this.Controls.Add((Control) this.TB_Axis_Y_Min);
            this.Controls.Add((Control) this.label4);
            this.Controls.Add((Control) this.TB_Axis_Y_Max);
            this.Controls.Add((Control) this.label2);
            this.Controls.Add((Control) this.TB_Axis_X_Min);
            this.Controls.Add((Control) this.label1);
            this.Controls.Add((Control) this.lbl_time);
            this.Controls.Add((Control) this.TB_Axis_X_Max);
            this.Controls.Add((Control) this.SelectCard_btn_inc);
            this.Controls.Add((Control) this.SelectCard_btn_dec);
            this.Controls.Add((Control) this.SelectCard_label);
            this.Controls.Add((Control) this.chart_time);
            this.Controls.Add((Control) this.shapeContainer1);
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmTrajectory";
            this.Load += new EventHandler(this.frmTrajectory_Load);
            this.chart_time.EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        public frmTrajectory()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Each tick reads all eight values first, then picks the X and Y values for this tick from
        /// the two selections and appends points in the mode those selections define.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            ZendaVex_code.dalreto_get_command(Global.giSelectCard, 0, ref this.CmdX_t);
            ZendaVex_code.dalreto_get_command(Global.giSelectCard, 1, ref this.CmdY_t);
            ZendaVex_code.dalreto_get_command(Global.giSelectCard, 2, ref this.CmdZ_t);
            ZendaVex_code.dalreto_get_command(Global.giSelectCard, 3, ref this.CmdU_t);
            ZendaVex_code.dalreto_get_position(Global.giSelectCard, 0, ref this.PosX_t);
            ZendaVex_code.dalreto_get_position(Global.giSelectCard, 1, ref this.PosY_t);
            ZendaVex_code.dalreto_get_position(Global.giSelectCard, 2, ref this.PosZ_t);
            ZendaVex_code.dalreto_get_position(Global.giSelectCard, 3, ref this.PosU_t);
            switch (this.AxisX_type)
            {
                case 0:
                    this.chart_time_countX = this.timer_db;
                    break;
                case 1:
                    this.chart_time_countX = (double) this.CmdX_t;
                    break;
                case 2:
                    this.chart_time_countX = (double) this.CmdY_t;
                    break;
                case 3:
                    this.chart_time_countX = (double) this.CmdZ_t;
                    break;
                case 4:
                    this.chart_time_countX = (double) this.CmdU_t;
                    break;
                case 5:
                    this.chart_time_countX = this.PosX_t;
                    break;
                case 6:
                    this.chart_time_countX = this.PosY_t;
                    break;
                case 7:
                    this.chart_time_countX = this.PosZ_t;
                    break;
                case 8:
                    this.chart_time_countX = this.PosU_t;
                    break;
            }
            // No case 0 here, so with Y index 0 chart_time_countY keeps whatever it held from the
            // last tick.
            switch (this.AxisY_type)
            {
                case 1:
                    this.chart_time_countY = (double) this.CmdX_t;
                    break;
                case 2:
                    this.chart_time_countY = (double) this.CmdY_t;
                    break;
                case 3:
                    this.chart_time_countY = (double) this.CmdZ_t;
                    break;
                case 4:
                    this.chart_time_countY = (double) this.CmdU_t;
                    break;
                case 5:
                    this.chart_time_countY = this.PosX_t;
                    break;
                case 6:
                    this.chart_time_countY = this.PosY_t;
                    break;
                case 7:
                    this.chart_time_countY = this.PosZ_t;
                    break;
                case 8:
                    this.chart_time_countY = this.PosU_t;
                    break;
            }
            // The title is reset on every tick so that the warning set below goes away as soon as
            // the selection changes.
            this.chart_time.ChartAreas["ChartArea1"].AxisX.Title = "AxisX";
            // Time mode appends four points per tick. For example, at timer_db 1.2 each series
            // gets the point (1.2, that axis's command).
            if (this.AxisX_type == 0 && this.AxisY_type == 0)
            {
                this.chart_time.Series["Axis0"].Points.AddXY(this.timer_db, (double) this.CmdX_t);
                this.chart_time.Series["Axis1"].Points.AddXY(this.timer_db, (double) this.CmdY_t);
                this.chart_time.Series["Axis2"].Points.AddXY(this.timer_db, (double) this.CmdZ_t);
                this.chart_time.Series["Axis3"].Points.AddXY(this.timer_db, (double) this.CmdU_t);
            }
            else if (this.AxisX_type != 0 && this.AxisY_type == 0)
            {
                this.chart_time.Series["Axis0"].Points.AddXY(0.0, 0.0);
                this.chart_time.ChartAreas["ChartArea1"].AxisX.Title = "Warn!!Command ALL-Axis(AxisY) not support this type";
            }
            else
            {
                // Points that repeat the previous tick are skipped. If X stays at position 10.0
                // and Y at 5.0, no new point is added, so a stationary axis does not pile up
                // identical points.
                if (this.chart_time_countX != this.chart_time_countX_pre || this.chart_time_countY != this.chart_time_countY_pre)
                    this.chart_time.Series["Axis0"].Points.AddXY(this.chart_time_countX, this.chart_time_countY);
                this.chart_time_countX_pre = this.chart_time_countX;
                this.chart_time_countY_pre = this.chart_time_countY;
            }
            // Time advances after plotting, so the first time-mode point of a run sits at 0.0.
            this.timer_db += 0.1;
            this.lbl_time.Text = "Time:" + this.timer_db.ToString("#0.0");
        }

        /// <summary>
        /// double.Parse throws if any resource text is not a number. The interval is a tenth of the
        /// X range, so min 0 and max 50 give 5. Setting SelectedIndex raises the combo handlers,
        /// which clear the series.
        /// </summary>
        private void frmTrajectory_Load(object sender, EventArgs e)
        {
            this.chart_time.ChartAreas["ChartArea1"].AxisX.Title = "AxisX";
            this.chart_time.ChartAreas["ChartArea1"].AxisY.Title = "AxisY";
            this.chart_time.ChartAreas["ChartArea1"].AxisX.Interval = (double.Parse(this.TB_Axis_X_Max.Text) - double.Parse(this.TB_Axis_X_Min.Text)) / 10.0;
            this.chart_time.ChartAreas["ChartArea1"].AxisX.Minimum = double.Parse(this.TB_Axis_X_Min.Text);
            this.chart_time.ChartAreas["ChartArea1"].AxisX.Maximum = double.Parse(this.TB_Axis_X_Max.Text);
            this.chart_time.ChartAreas["ChartArea1"].AxisY.Minimum = double.Parse(this.TB_Axis_Y_Min.Text);
            this.chart_time.ChartAreas["ChartArea1"].AxisY.Maximum = double.Parse(this.TB_Axis_Y_Max.Text);
            this.CB_AxisX.SelectedIndex = 0;
            this.CB_AxisY.SelectedIndex = 0;
            this.showform();
        }

        /// <summary>
        /// Called on load and after each card change. It resets only the time counter; existing
        /// points stay until Clear or a selection change.
        /// </summary>
        private void showform()
        {
            this.SelectCard_label.Text = "Card" + (object) Global.giSelectCard;
            this.timer_db = 0.0;
        }

        /// <summary>
        /// Steps the global card selection, then refreshes the card label and restarts time.
        /// </summary>
        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_inc();
            this.showform();
        }

        /// <summary>
        /// Same as the increment button, but steps the selection the other way.
        /// </summary>
        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            this.showform();
        }

        /// <summary>
        /// Shared by both X boxes and fires on every keystroke. Empty or non-numeric text lands in
        /// the catch block, and a max not above min only shows a message. The chart range and
        /// interval change only when max is greater than min.
        /// </summary>
        private void TB_Axis_X_TextChanged(object sender, EventArgs e)
        {
            try
            {
                if (double.Parse(this.TB_Axis_X_Max.Text) > double.Parse(this.TB_Axis_X_Min.Text))
                {
                    this.chart_time.ChartAreas["ChartArea1"].AxisX.Maximum = double.Parse(this.TB_Axis_X_Max.Text);
                    this.chart_time.ChartAreas["ChartArea1"].AxisX.Minimum = double.Parse(this.TB_Axis_X_Min.Text);
                    this.chart_time.ChartAreas["ChartArea1"].AxisX.Interval = (double.Parse(this.TB_Axis_X_Max.Text) - double.Parse(this.TB_Axis_X_Min.Text)) / 10.0;
                }
                else
                    MessageBox.Show("AxisX_Max need bigger then AxisX_Min");
            }
            catch
            {
                MessageBox.Show("Float Number required");
            }
        }

        /// <summary>
        /// Same checks as the X handler, but only the Y minimum and maximum are set, with no
        /// interval.
        /// </summary>
        private void TB_Axis_Y_TextChanged(object sender, EventArgs e)
        {
            try
            {
                if (double.Parse(this.TB_Axis_Y_Max.Text) > double.Parse(this.TB_Axis_Y_Min.Text))
                {
                    this.chart_time.ChartAreas["ChartArea1"].AxisY.Maximum = double.Parse(this.TB_Axis_Y_Max.Text);
                    this.chart_time.ChartAreas["ChartArea1"].AxisY.Minimum = double.Parse(this.TB_Axis_Y_Min.Text);
                }
                else
                    MessageBox.Show("AxisY_Max need bigger then AxisY_Min");
            }
            catch
            {
                MessageBox.Show("Float Number required");
            }
        }

        /// <summary>
        /// Empty click handlers, so clicking either label has no effect.
        /// </summary>
        private void label2_Click(object sender, EventArgs e)
        {
        }

        private void label1_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Clears all four series so that points of a different quantity do not mix with the old
        /// ones. timer_db is not reset here.
        /// </summary>
        private void CB_AxisX_SelectedIndexChanged(object sender, EventArgs e)
        {
            this.AxisX_type = this.CB_AxisX.SelectedIndex;
            this.chart_time.Series["Axis0"].Points.Clear();
            this.chart_time.Series["Axis1"].Points.Clear();
            this.chart_time.Series["Axis2"].Points.Clear();
            this.chart_time.Series["Axis3"].Points.Clear();
        }

        private void CB_AxisY_SelectedIndexChanged(object sender, EventArgs e)
        {
            this.AxisY_type = this.CB_AxisY.SelectedIndex;
            this.chart_time.Series["Axis0"].Points.Clear();
            this.chart_time.Series["Axis1"].Points.Clear();
            this.chart_time.Series["Axis2"].Points.Clear();
            this.chart_time.Series["Axis3"].Points.Clear();
        }

        /// <summary>
        /// Empties every series and restarts time, so a time-mode plot starts again at 0.0.
        /// </summary>
        private void BTN_CLEAR_Click(object sender, EventArgs e)
        {
            this.chart_time.Series["Axis0"].Points.Clear();
            this.chart_time.Series["Axis1"].Points.Clear();
            this.chart_time.Series["Axis2"].Points.Clear();
            this.chart_time.Series["Axis3"].Points.Clear();
            this.timer_db = 0.0;
        }
    }
}
