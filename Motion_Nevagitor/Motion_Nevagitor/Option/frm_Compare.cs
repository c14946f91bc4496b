/*
 * A settings page that edits compare-trigger settings for the selected card and axis, keeps them
 * in the shared Global slot arrays, and sends them to the PCI_M114GL driver. showform loads the
 * current slot into the controls under the OnShowForm guard. The combo and text handlers then copy
 * user edits back into Global. Both Set buttons read their arguments from Global rather than from
 * the controls, so an edit reaches the card only after a handler has stored it. A timer polls the
 * live compare count, using the hardware version that showform cached, and the card and axis
 * buttons change the Global selection before reloading the page.
 */
namespace Motion_Nevagitor.Option
{
	using System;
	using System.Windows.Forms;
	/// <summary>
	/// Settings page for one card and axis. All values live in the shared Global arrays, with four
	/// slots per card, so the slot is card * 4 + axis. For example, card 1, axis 2 uses slot 6.
	/// </summary>
	public class frm_Compare : System.Windows.Forms.Form
	{
		/// <summary>
		/// Owns timer1, so disposing this container in Dispose also disposes the timer.
		/// </summary>
		private System.ComponentModel.IContainer components;
		private System.Windows.Forms.GroupBox groupBox3;
		private System.Windows.Forms.GroupBox groupBoxAutoCMP;
		private System.Windows.Forms.ComboBox CMB_CntDir;
		private System.Windows.Forms.ComboBox CMB_CntMode;
		private System.Windows.Forms.TextBox TB_Interval;
		private System.Windows.Forms.TextBox TB_PuleWidth;
		private System.Windows.Forms.TextBox TB_StartPos;
		private System.Windows.Forms.ComboBox CMB_DIR;
		private System.Windows.Forms.TextBox TB_TriggerNumber;
		private System.Windows.Forms.Button buttonSetAutoCMP;
		private System.Windows.Forms.ComboBox CMB_ComparatorNo;
		private System.Windows.Forms.ComboBox CMB_AxisCounterNo;
		private System.Windows.Forms.PictureBox pictureBox1;
		private System.Windows.Forms.Label labelInterval;
		private System.Windows.Forms.Label labelPulseWidth;
		private System.Windows.Forms.Label labelStartPos;
		private System.Windows.Forms.Label labelDIR;
		private System.Windows.Forms.Label labelTriggerNumber;
		private System.Windows.Forms.Label STACntDir;
		private System.Windows.Forms.Label labelComparatorNo;
		private System.Windows.Forms.Label STACntMode;
		private System.Windows.Forms.Label labelAxisCounterNo;
		private System.Windows.Forms.GroupBox groupBoxTriggerCMP;
		private System.Windows.Forms.TextBox TB_Data;
		private System.Windows.Forms.Label labelData;
		private System.Windows.Forms.Button BTN_SetTriggerCMP;
		private System.Windows.Forms.ComboBox CMB_CmpMethod;
		private System.Windows.Forms.ComboBox CMB_CmpSrc;
		private System.Windows.Forms.Label labelCmpMethod;
		private System.Windows.Forms.Label labelCmpSrc;
		private System.Windows.Forms.RadioButton RB_AutoCMP;
		private System.Windows.Forms.RadioButton RB_TriggerCMP;
		private System.Windows.Forms.Button SelectAxis_btn_inc;
		private System.Windows.Forms.Button SelectAxis_btn_dec;
		private System.Windows.Forms.Label SelectAxis_label;
		private System.Windows.Forms.Button SelectCard_btn_inc;
		private System.Windows.Forms.Button SelectCard_btn_dec;
		private System.Windows.Forms.Label SelectCard_label;
		private Microsoft.VisualBasic.PowerPacks.LineShape lineShape1;
		private Microsoft.VisualBasic.PowerPacks.ShapeContainer shapeContainer1;
		/// <summary>
		/// Read-only box that only timer1_Tick writes to, with either the live count or the version
		/// notice.
		/// </summary>
		private System.Windows.Forms.TextBox TB_CMP_STS;
		private System.Windows.Forms.Label lblCmpSts;
		/// <summary>
		/// Enabled as soon as it is created. It has no interval set, so it ticks at the Timer
		/// default of 100 ms.
		/// </summary>
		private System.Windows.Forms.Timer timer1;
		/// <summary>
		/// Filled by showform and read by timer1_Tick. It is 0 until showform first runs, so an
		/// earlier tick shows the version notice.
		/// </summary>
		private byte gbHardVer;
		/// <summary>
		/// Receives, by ref, the count from the last timer poll before it is shown in TB_CMP_STS.
		/// </summary>
		private ushort cmp_count;
		/// <summary>
		/// Checked by CMB_SelectedIndexChanged and TB_TextChanged. At 0, user edits are written to
		/// Global.
		/// </summary>
		private int OnShowForm;
		/// <summary>
		/// Disposing components here stops and releases timer1 along with the container.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if(disposing && components!=null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
		/// <summary>
		/// The combo item lists, texts and layout all come from the form resources.
		/// RB_TriggerCMP.Checked is set before its CheckedChanged handler is attached, so that
		/// default writes nothing to Global.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frm_Compare));
			this.groupBox3 = new System.Windows.Forms.GroupBox();
			this.groupBoxAutoCMP = new System.Windows.Forms.GroupBox();
			this.TB_CMP_STS = new System.Windows.Forms.TextBox();
			this.lblCmpSts = new System.Windows.Forms.Label();
			this.CMB_CntDir = new System.Windows.Forms.ComboBox();
			this.CMB_CntMode = new System.Windows.Forms.ComboBox();
			this.TB_Interval = new System.Windows.Forms.TextBox();
			this.TB_PuleWidth = new System.Windows.Forms.TextBox();
			this.TB_StartPos = new System.Windows.Forms.TextBox();
			this.CMB_DIR = new System.Windows.Forms.ComboBox();
			this.TB_TriggerNumber = new System.Windows.Forms.TextBox();
			this.buttonSetAutoCMP = new System.Windows.Forms.Button();
			this.CMB_ComparatorNo = new System.Windows.Forms.ComboBox();
			this.CMB_AxisCounterNo = new System.Windows.Forms.ComboBox();
			this.pictureBox1 = new System.Windows.Forms.PictureBox();
			this.labelInterval = new System.Windows.Forms.Label();
			this.labelPulseWidth = new System.Windows.Forms.Label();
			this.labelStartPos = new System.Windows.Forms.Label();
			this.labelDIR = new System.Windows.Forms.Label();
			this.labelTriggerNumber = new System.Windows.Forms.Label();
			this.STACntDir = new System.Windows.Forms.Label();
			this.labelComparatorNo = new System.Windows.Forms.Label();
			this.STACntMode = new System.Windows.Forms.Label();
			this.labelAxisCounterNo = new System.Windows.Forms.Label();
			this.groupBoxTriggerCMP = new System.Windows.Forms.GroupBox();
			this.TB_Data = new System.Windows.Forms.TextBox();
			this.labelData = new System.Windows.Forms.Label();
			this.BTN_SetTriggerCMP = new System.Windows.Forms.Button();
			this.CMB_CmpMethod = new System.Windows.Forms.ComboBox();
			this.CMB_CmpSrc = new System.Windows.Forms.ComboBox();
			this.labelCmpMethod = new System.Windows.Forms.Label();
			this.labelCmpSrc = new System.Windows.Forms.Label();
			this.RB_AutoCMP = new System.Windows.Forms.RadioButton();
			this.RB_TriggerCMP = new System.Windows.Forms.RadioButton();
			this.SelectAxis_btn_inc = new System.Windows.Forms.Button();
			this.SelectAxis_btn_dec = new System.Windows.Forms.Button();
			this.SelectAxis_label = new System.Windows.Forms.Label();
			this.SelectCard_btn_inc = new System.Windows.Forms.Button();
			this.SelectCard_btn_dec = new System.Windows.Forms.Button();
			this.SelectCard_label = new System.Windows.Forms.Label();
			this.lineShape1 = new Microsoft.VisualBasic.PowerPacks.LineShape();
			this.shapeContainer1 = new Microsoft.VisualBasic.PowerPacks.ShapeContainer();
			this.timer1 = new System.Windows.Forms.Timer(this.components);
			this.groupBox3.SuspendLayout();
			this.groupBoxAutoCMP.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
			this.groupBoxTriggerCMP.SuspendLayout();
			this.SuspendLayout();
			this.groupBox3.Controls.Add(this.groupBoxAutoCMP);
			this.groupBox3.Controls.Add(this.groupBoxTriggerCMP);
			this.groupBox3.Controls.Add(this.RB_AutoCMP);
			this.groupBox3.Controls.Add(this.RB_TriggerCMP);
			resources.ApplyResources(this.groupBox3, "groupBox3");
			this.groupBox3.Name = "groupBox3";
			this.groupBox3.TabStop = false;
			this.groupBoxAutoCMP.Controls.Add(this.TB_CMP_STS);
			this.groupBoxAutoCMP.Controls.Add(this.lblCmpSts);
			this.groupBoxAutoCMP.Controls.Add(this.CMB_CntDir);
			this.groupBoxAutoCMP.Controls.Add(this.CMB_CntMode);
			this.groupBoxAutoCMP.Controls.Add(this.TB_Interval);
			this.groupBoxAutoCMP.Controls.Add(this.TB_PuleWidth);
			this.groupBoxAutoCMP.Controls.Add(this.TB_StartPos);
			this.groupBoxAutoCMP.Controls.Add(this.CMB_DIR);
			this.groupBoxAutoCMP.Controls.Add(this.TB_TriggerNumber);
			this.groupBoxAutoCMP.Controls.Add(this.buttonSetAutoCMP);
			this.groupBoxAutoCMP.Controls.Add(this.CMB_ComparatorNo);
			this.groupBoxAutoCMP.Controls.Add(this.CMB_AxisCounterNo);
			this.groupBoxAutoCMP.Controls.Add(this.pictureBox1);
			this.groupBoxAutoCMP.Controls.Add(this.labelInterval);
			this.groupBoxAutoCMP.Controls.Add(this.labelPulseWidth);
			this.groupBoxAutoCMP.Controls.Add(this.labelStartPos);
			this.groupBoxAutoCMP.Controls.Add(this.labelDIR);
			this.groupBoxAutoCMP.Controls.Add(this.labelTriggerNumber);
			this.groupBoxAutoCMP.Controls.Add(this.STACntDir);
			this.groupBoxAutoCMP.Controls.Add(this.labelComparatorNo);
			this.groupBoxAutoCMP.Controls.Add(this.STACntMode);
			this.groupBoxAutoCMP.Controls.Add(this.labelAxisCounterNo);
			resources.ApplyResources(this.groupBoxAutoCMP, "groupBoxAutoCMP");
			this.groupBoxAutoCMP.Name = "groupBoxAutoCMP";
			this.groupBoxAutoCMP.TabStop = false;
			resources.ApplyResources(this.TB_CMP_STS, "TB_CMP_STS");
			this.TB_CMP_STS.Name = "TB_CMP_STS";
			this.TB_CMP_STS.ReadOnly = true;
			this.TB_CMP_STS.TextChanged += new System.EventHandler(this.TB_CMP_STS_TextChanged);
			resources.ApplyResources(this.lblCmpSts, "lblCmpSts");
			this.lblCmpSts.Name = "lblCmpSts";
			this.CMB_CntDir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.CMB_CntDir.FormattingEnabled = true;
			this.CMB_CntDir.Items.AddRange(new object[] {
            resources.GetString("CMB_CntDir.Items"),
            resources.GetString("CMB_CntDir.Items1")});
			resources.ApplyResources(this.CMB_CntDir, "CMB_CntDir");
			this.CMB_CntDir.Name = "CMB_CntDir";
			this.CMB_CntDir.SelectedIndexChanged += new System.EventHandler(this.CMB_SelectedIndexChanged);
			this.CMB_CntMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.CMB_CntMode.FormattingEnabled = true;
			this.CMB_CntMode.Items.AddRange(new object[] {
            resources.GetString("CMB_CntMode.Items"),
            resources.GetString("CMB_CntMode.Items1")});
			resources.ApplyResources(this.CMB_CntMode, "CMB_CntMode");
			this.CMB_CntMode.Name = "CMB_CntMode";
			this.CMB_CntMode.SelectedIndexChanged += new System.EventHandler(this.CMB_SelectedIndexChanged);
			resources.ApplyResources(this.TB_Interval, "TB_Interval");
			this.TB_Interval.Name = "TB_Interval";
			this.TB_Interval.TextChanged += new System.EventHandler(this.TB_TextChanged);
			resources.ApplyResources(this.TB_PuleWidth, "TB_PuleWidth");
			this.TB_PuleWidth.Name = "TB_PuleWidth";
			this.TB_PuleWidth.TextChanged += new System.EventHandler(this.TB_TextChanged);
			resources.ApplyResources(this.TB_StartPos, "TB_StartPos");
			this.TB_StartPos.Name = "TB_StartPos";
			this.TB_StartPos.TextChanged += new System.EventHandler(this.TB_TextChanged);
			this.CMB_DIR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.CMB_DIR.FormattingEnabled = true;
			this.CMB_DIR.Items.AddRange(new object[] {
            resources.GetString("CMB_DIR.Items"),
            resources.GetString("CMB_DIR.Items1")});
			resources.ApplyResources(this.CMB_DIR, "CMB_DIR");
			this.CMB_DIR.Name = "CMB_DIR";
			this.CMB_DIR.SelectedIndexChanged += new System.EventHandler(this.CMB_SelectedIndexChanged);
			resources.ApplyResources(this.TB_TriggerNumber, "TB_TriggerNumber");
			this.TB_TriggerNumber.Name = "TB_TriggerNumber";
			this.TB_TriggerNumber.TextChanged += new System.EventHandler(this.TB_TextChanged);
			resources.ApplyResources(this.buttonSetAutoCMP, "buttonSetAutoCMP");
			this.buttonSetAutoCMP.Name = "buttonSetAutoCMP";
			this.buttonSetAutoCMP.UseVisualStyleBackColor = true;
			this.buttonSetAutoCMP.Click += new System.EventHandler(this.buttonSetAutoCMP_Click);
			this.CMB_ComparatorNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.CMB_ComparatorNo.FormattingEnabled = true;
			this.CMB_ComparatorNo.Items.AddRange(new object[] {
            resources.GetString("CMB_ComparatorNo.Items"),
            resources.GetString("CMB_ComparatorNo.Items1"),
            resources.GetString("CMB_ComparatorNo.Items2")});
			resources.ApplyResources(this.CMB_ComparatorNo, "CMB_ComparatorNo");
			this.CMB_ComparatorNo.Name = "CMB_ComparatorNo";
			this.CMB_ComparatorNo.SelectedIndexChanged += new System.EventHandler(this.CMB_SelectedIndexChanged);
			this.CMB_AxisCounterNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.CMB_AxisCounterNo.FormattingEnabled = true;
			this.CMB_AxisCounterNo.Items.AddRange(new object[] {
            resources.GetString("CMB_AxisCounterNo.Items"),
            resources.GetString("CMB_AxisCounterNo.Items1"),
            resources.GetString("CMB_AxisCounterNo.Items2")});
			resources.ApplyResources(this.CMB_AxisCounterNo, "CMB_AxisCounterNo");
			this.CMB_AxisCounterNo.Name = "CMB_AxisCounterNo";
			this.CMB_AxisCounterNo.SelectedIndexChanged += new System.EventHandler(this.CMB_SelectedIndexChanged);
			resources.ApplyResources(this.pictureBox1, "pictureBox1");
			this.pictureBox1.Name = "pictureBox1";
			this.pictureBox1.TabStop = false;
			resources.ApplyResources(this.labelInterval, "labelInterval");
			this.labelInterval.Name = "labelInterval";
			resources.ApplyResources(this.labelPulseWidth, "labelPulseWidth");
			this.labelPulseWidth.Name = "labelPulseWidth";
			resources.ApplyResources(this.labelStartPos, "labelStartPos");
			this.labelStartPos.Name = "labelStartPos";
			resources.ApplyResources(this.labelDIR, "labelDIR");
			this.labelDIR.Name = "labelDIR";
			resources.ApplyResources(this.labelTriggerNumber, "labelTriggerNumber");
			this.labelTriggerNumber.Name = "labelTriggerNumber";
			resources.ApplyResources(this.STACntDir, "STACntDir");
			this.STACntDir.Name = "STACntDir";
			resources.ApplyResources(this.labelComparatorNo, "labelComparatorNo");
			this.labelComparatorNo.Name = "labelComparatorNo";
			resources.ApplyResources(this.STACntMode, "STACntMode");
			this.STACntMode.Name = "STACntMode";
			resources.ApplyResources(this.labelAxisCounterNo, "labelAxisCounterNo");
			this.labelAxisCounterNo.Name = "labelAxisCounterNo";
			this.groupBoxTriggerCMP.Controls.Add(this.TB_Data);
			this.groupBoxTriggerCMP.Controls.Add(this.labelData);
			this.groupBoxTriggerCMP.Controls.Add(this.BTN_SetTriggerCMP);
			this.groupBoxTriggerCMP.Controls.Add(this.CMB_CmpMethod);
			this.groupBoxTriggerCMP.Controls.Add(this.CMB_CmpSrc);
			this.groupBoxTriggerCMP.Controls.Add(this.labelCmpMethod);
			this.groupBoxTriggerCMP.Controls.Add(this.labelCmpSrc);
			resources.ApplyResources(this.groupBoxTriggerCMP, "groupBoxTriggerCMP");
			this.groupBoxTriggerCMP.Name = "groupBoxTriggerCMP";
			this.groupBoxTriggerCMP.TabStop = false;
			resources.ApplyResources(this.TB_Data, "TB_Data");
			this.TB_Data.Name = "TB_Data";
			this.TB_Data.TextChanged += new System.EventHandler(this.TB_TextChanged);
			resources.ApplyResources(this.labelData, "labelData");
			this.labelData.Name = "labelData";
			resources.ApplyResources(this.BTN_SetTriggerCMP, "BTN_SetTriggerCMP");
			this.BTN_SetTriggerCMP.Name = "BTN_SetTriggerCMP";
			this.BTN_SetTriggerCMP.UseVisualStyleBackColor = true;
			this.BTN_SetTriggerCMP.Click += new System.EventHandler(this.buttonSetTriggerCMP_Click);
			this.CMB_CmpMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.CMB_CmpMethod.FormattingEnabled = true;
			this.CMB_CmpMethod.Items.AddRange(new object[] {
            resources.GetString("CMB_CmpMethod.Items"),
            resources.GetString("CMB_CmpMethod.Items1"),
            resources.GetString("CMB_CmpMethod.Items2"),
            resources.GetString("CMB_CmpMethod.Items3"),
            resources.GetString("CMB_CmpMethod.Items4"),
            resources.GetString("CMB_CmpMethod.Items5")});
			resources.ApplyResources(this.CMB_CmpMethod, "CMB_CmpMethod");
			this.CMB_CmpMethod.Name = "CMB_CmpMethod";
			this.CMB_CmpMethod.SelectedIndexChanged += new System.EventHandler(this.CMB_SelectedIndexChanged);
			this.CMB_CmpSrc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.CMB_CmpSrc.FormattingEnabled = true;
			this.CMB_CmpSrc.Items.AddRange(new object[] {
            resources.GetString("CMB_CmpSrc.Items"),
            resources.GetString("CMB_CmpSrc.Items1"),
            resources.GetString("CMB_CmpSrc.Items2"),
            resources.GetString("CMB_CmpSrc.Items3")});
			resources.ApplyResources(this.CMB_CmpSrc, "CMB_CmpSrc");
			this.CMB_CmpSrc.Name = "CMB_CmpSrc";
			this.CMB_CmpSrc.SelectedIndexChanged += new System.EventHandler(this.CMB_SelectedIndexChanged);
			resources.ApplyResources(this.labelCmpMethod, "labelCmpMethod");
			this.labelCmpMethod.Name = "labelCmpMethod";
			resources.ApplyResources(this.labelCmpSrc, "labelCmpSrc");
			this.labelCmpSrc.Name = "labelCmpSrc";
			resources.ApplyResources(this.RB_AutoCMP, "RB_AutoCMP");
			this.RB_AutoCMP.Name = "RB_AutoCMP";
			this.RB_AutoCMP.TabStop = true;
			this.RB_AutoCMP.UseVisualStyleBackColor = true;
			this.RB_AutoCMP.CheckedChanged += new System.EventHandler(this.radbutAutoCMP_CheckedChanged);
			resources.ApplyResources(this.RB_TriggerCMP, "RB_TriggerCMP");
			this.RB_TriggerCMP.Checked = true;
			this.RB_TriggerCMP.Name = "RB_TriggerCMP";
			this.RB_TriggerCMP.TabStop = true;
			this.RB_TriggerCMP.UseVisualStyleBackColor = true;
			this.RB_TriggerCMP.CheckedChanged += new System.EventHandler(this.radbutTriggerCMP_CheckedChanged);
			resources.ApplyResources(this.SelectAxis_btn_inc, "SelectAxis_btn_inc");
			this.SelectAxis_btn_inc.Name = "SelectAxis_btn_inc";
			this.SelectAxis_btn_inc.UseVisualStyleBackColor = true;
			this.SelectAxis_btn_inc.Click += new System.EventHandler(this.SelectAxis_btn_inc_Click);
			resources.ApplyResources(this.SelectAxis_btn_dec, "SelectAxis_btn_dec");
			this.SelectAxis_btn_dec.Name = "SelectAxis_btn_dec";
			this.SelectAxis_btn_dec.UseVisualStyleBackColor = true;
			this.SelectAxis_btn_dec.Click += new System.EventHandler(this.SelectAxis_btn_dec_Click);
			this.SelectAxis_label.BackColor = System.Drawing.Color.LightCyan;
			resources.ApplyResources(this.SelectAxis_label, "SelectAxis_label");
			this.SelectAxis_label.Name = "SelectAxis_label";
			resources.ApplyResources(this.SelectCard_btn_inc, "SelectCard_btn_inc");
			this.SelectCard_btn_inc.Name = "SelectCard_btn_inc";
			this.SelectCard_btn_inc.UseVisualStyleBackColor = true;
			this.SelectCard_btn_inc.Click += new System.EventHandler(this.SelectCard_btn_inc_Click);
			resources.ApplyResources(this.SelectCard_btn_dec, "SelectCard_btn_dec");
			this.SelectCard_btn_dec.Name = "SelectCard_btn_dec";
			this.SelectCard_btn_dec.UseVisualStyleBackColor = true;
			this.SelectCard_btn_dec.Click += new System.EventHandler(this.SelectCard_btn_dec_Click);
			this.SelectCard_label.BackColor = System.Drawing.Color.LightCyan;
			resources.ApplyResources(this.SelectCard_label, "SelectCard_label");
			this.SelectCard_label.Name = "SelectCard_label";
			resources.ApplyResources(this.lineShape1, "lineShape1");
			this.lineShape1.Name = "lineShape1";
			resources.ApplyResources(this.shapeContainer1, "shapeContainer1");
			this.shapeContainer1.Name = "shapeContainer1";
			this.shapeContainer1.Shapes.AddRange(new Microsoft.VisualBasic.PowerPacks.Shape[] {
            this.lineShape1});
			this.shapeContainer1.TabStop = false;
			this.timer1.Enabled = true;
			this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
			resources.ApplyResources(this, "$this");
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Controls.Add(this.SelectAxis_btn_inc);
			this.Controls.Add(this.groupBox3);
			this.Controls.Add(this.SelectAxis_btn_dec);
			this.Controls.Add(this.SelectCard_btn_dec);
			this.Controls.Add(this.SelectAxis_label);
			this.Controls.Add(this.SelectCard_label);
			this.Controls.Add(this.SelectCard_btn_inc);
			this.Controls.Add(this.shapeContainer1);
			this.Name = "frm_Compare";
			this.ShowIcon = false;
			this.Activated += new System.EventHandler(this.frm_Compare_Activated);
			this.Load += new System.EventHandler(this.frm_Compare_Load);
			this.groupBox3.ResumeLayout(false);
			this.groupBox3.PerformLayout();
			this.groupBoxAutoCMP.ResumeLayout(false);
			this.groupBoxAutoCMP.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
			this.groupBoxTriggerCMP.ResumeLayout(false);
			this.groupBoxTriggerCMP.PerformLayout();
			this.ResumeLayout(false);
		}
		/// <summary>
		/// Only builds the controls. Data is loaded later, by the Load and Activated handlers,
		/// through showform.
		/// </summary>
		public frm_Compare()
		{
			InitializeComponent();
		}
		private void SelectCard_btn_inc_Click(object sender, EventArgs e)
		{
			// The card selection changes in Global first, so that showform reloads the slot for
			// the new card.
			Global.dalreto_select_card_inc();
			showform();
		}
		private void SelectCard_btn_dec_Click(object sender, EventArgs e)
		{
			Global.dalreto_select_card_dec();
			showform();
		}
		private void frm_Compare_Load(object sender, EventArgs e)
		{
			showform();
		}
		private void showform()
		{
			// Filling the controls below raises SelectedIndexChanged and TextChanged. While this
			// flag is 1, those handlers skip writing the half-loaded control values back into
			// Global.
			OnShowForm = 1;
			// The hardware version is cached here so the timer can tell whether the card can
			// report a live trigger count.
			PCI_M114GL.CPCI_M114GL.CS_M114GL_get_hardware_info(Global.giSelectCard, ref gbHardVer);
			// The labels show the raw indices from Global, for example Card0 and Axis3.
			this.SelectCard_label.Text = "Card" + Global.giSelectCard;
			this.SelectAxis_label.Text = "Axis" + Global.giSelectAxis;
			// Slot value 0 selects the single trigger mode and 1 selects the automatic series.
			// Only the matching group box is left enabled.
			if(Global.Compare_trigger_or_Auto[Global.giSelectAxis + 4*Global.giSelectCard] == 0)
			{
				// Setting Checked raises the radio button's CheckedChanged handler when its state
				// changes. Those handlers do not check OnShowForm. They write the same mode value
				// and set the same group enables as this branch.
				this.RB_TriggerCMP.Checked = true;
				groupBoxTriggerCMP.Enabled = true;
				groupBoxAutoCMP.Enabled = false;
			}
			else
			{
				this.RB_AutoCMP.Checked = true;
				groupBoxTriggerCMP.Enabled = false;
				groupBoxAutoCMP.Enabled = true;
			}
			try
			{
				// Setting SelectedIndex throws if a stored value lies outside a combo's item
				// range. In that case every value for this slot is reset to defaults and the load
				// is retried.
				setSel();
			}
			catch
			{
				// The catch has no filter, so any exception from setSel, not only a range error,
				// resets the whole slot. A failure in the second setSel call below is not caught
				// here.
				Global.Compare_tigger_Src[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
				Global.Compare_tigger_Method[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
				Global.Compare_tigger_Data[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
				Global.Compare_auto_CntMode[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
				Global.Compare_auto_CntDir[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
				Global.Compare_auto_CountNo[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
				Global.Compare_auto_ComparatorNo[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
				// The defaults are direction index 1, pulse width 1 and interval 10, with all
				// other fields at 0.
				Global.Compare_auto_Dir[Global.giSelectCard * 4 + Global.giSelectAxis] = 1;
				Global.Compare_auto_TriggerNumber[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
				Global.Compare_auto_StrPos[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;
				Global.Compare_auto_PuleWidth[Global.giSelectCard * 4 + Global.giSelectAxis] = 1;
				Global.Compare_auto_Interval[Global.giSelectCard * 4 + Global.giSelectAxis] = 10;
				setSel();
			}
			OnShowForm = 0;
		}
		/// <summary>
		/// Combos are filled before text boxes. Each combo takes the stored value directly as its
		/// index, so the valid ranges are 0 to 3 for the source, 0 to 5 for the method, 0 to 1 for
		/// count mode, count direction and direction, and 0 to 2 for the counter and comparator.
		/// For example, a stored method of 6 makes SelectedIndex throw ArgumentOutOfRangeException,
		/// and showform resets the slot.
		/// </summary>
		private void setSel()
		{
			this.CMB_CmpSrc.SelectedIndex = Global.Compare_tigger_Src[Global.giSelectCard * 4 + Global.giSelectAxis];
			this.CMB_CmpMethod.SelectedIndex = Global.Compare_tigger_Method[Global.giSelectCard * 4 + Global.giSelectAxis];
			TB_Data.Text = Convert.ToString(Global.Compare_tigger_Data[Global.giSelectCard * 4 + Global.giSelectAxis]);

			CMB_CntMode.SelectedIndex = Global.Compare_auto_CntMode[Global.giSelectCard * 4 + Global.giSelectAxis];
			CMB_CntDir.SelectedIndex = Global.Compare_auto_CntDir[Global.giSelectCard * 4 + Global.giSelectAxis];
			CMB_AxisCounterNo.SelectedIndex = Global.Compare_auto_CountNo[Global.giSelectCard * 4 + Global.giSelectAxis];
			CMB_ComparatorNo.SelectedIndex = Global.Compare_auto_ComparatorNo[Global.giSelectCard * 4 + Global.giSelectAxis];
			CMB_DIR.SelectedIndex = Global.Compare_auto_Dir[Global.giSelectCard * 4 + Global.giSelectAxis];
			TB_TriggerNumber.Text = Convert.ToString(Global.Compare_auto_TriggerNumber[Global.giSelectCard * 4 + Global.giSelectAxis]);
			TB_StartPos.Text = Convert.ToString(Global.Compare_auto_StrPos[Global.giSelectCard * 4 + Global.giSelectAxis]);
			TB_PuleWidth.Text = Convert.ToString(Global.Compare_auto_PuleWidth[Global.giSelectCard * 4 + Global.giSelectAxis]);
			TB_Interval.Text = Convert.ToString(Global.Compare_auto_Interval[Global.giSelectCard * 4 + Global.giSelectAxis]);
		}
		private void SelectAxis_btn_inc_Click(object sender, EventArgs e)
		{
			// The new slot is giSelectCard * 4 + giSelectAxis. For example, card 0 moving from
			// axis 2 to axis 3 reads slot 3.
			Global.giSelectAxis++;
			showform();
		}
		private void SelectAxis_btn_dec_Click(object sender, EventArgs e)
		{
			Global.giSelectAxis--;
			showform();
		}
		private void radbutTriggerCMP_CheckedChanged(object sender, EventArgs e)
		{
			// Only showform reads this mode flag back. Neither Set button checks it, so the button
			// in the disabled group box is the only thing that blocks the other mode.
			Global.Compare_trigger_or_Auto[Global.giSelectAxis + 4 * Global.giSelectCard] = 0;
			groupBoxTriggerCMP.Enabled = true;
			groupBoxAutoCMP.Enabled = false;
		}
		private void radbutAutoCMP_CheckedChanged(object sender, EventArgs e)
		{
			Global.Compare_trigger_or_Auto[Global.giSelectAxis + 4 * Global.giSelectCard] = 1;
			groupBoxTriggerCMP.Enabled = false;
			groupBoxAutoCMP.Enabled = true;
		}
		private void buttonSetTriggerCMP_Click(object sender, EventArgs e)
		{
			// The automatic trigger is switched off with 0 before the single compare trigger is
			// configured. The pulse width and trigger type are fixed here and are not taken from
			// the page.
			PCI_M114GL.CPCI_M114GL.CS_M114GL_start_auto_trigger(Global.giSelectCard,Global.giSelectAxis, 0);
			PCI_M114GL.CPCI_M114GL.CS_M114GL_set_trigger_pulsewidth(Global.giSelectCard,Global.giSelectAxis,2047);
			PCI_M114GL.CPCI_M114GL.CS_M114GL_set_trigger_type(Global.giSelectCard,Global.giSelectAxis,0);
			// Source, method and data come from Global. A TB_Data edit therefore reaches the card
			// only after TB_TextChanged has parsed it.
			PCI_M114GL.CPCI_M114GL.CS_M114GL_set_trigger_comparator(Global.giSelectCard, Global.giSelectAxis, 
					Global.Compare_tigger_Src[Global.giSelectCard * 4 + Global.giSelectAxis],
					Global.Compare_tigger_Method[Global.giSelectCard * 4 + Global.giSelectAxis],
					Global.Compare_tigger_Data[Global.giSelectCard*4 + Global.giSelectAxis]);
		}
		/// <summary>
		/// Every combo on the page is copied back to its slot, whichever one changed. That keeps
		/// both modes' settings in step with what is shown.
		/// </summary>
		private void CMB_SelectedIndexChanged(object sender, EventArgs e)
		{
			if(OnShowForm == 0)
			{
				// SelectedIndex is -1 when nothing is selected, and the ushort cast turns that
				// into 65535.
				Global.Compare_tigger_Src[Global.giSelectCard * 4 + Global.giSelectAxis] = (ushort)this.CMB_CmpSrc.SelectedIndex;
				Global.Compare_tigger_Method[Global.giSelectCard * 4 + Global.giSelectAxis] = (ushort)this.CMB_CmpMethod.SelectedIndex;

				Global.Compare_auto_CntMode[Global.giSelectCard * 4 + Global.giSelectAxis] = (ushort)this.CMB_CntMode.SelectedIndex;
				Global.Compare_auto_CntDir[Global.giSelectCard * 4 + Global.giSelectAxis] = (ushort)this.CMB_CntDir.SelectedIndex;
				Global.Compare_auto_CountNo[Global.giSelectCard * 4 + Global.giSelectAxis] = (ushort)this.CMB_AxisCounterNo.SelectedIndex;
				Global.Compare_auto_ComparatorNo[Global.giSelectCard * 4 + Global.giSelectAxis] = (ushort)this.CMB_ComparatorNo.SelectedIndex;
				Global.Compare_auto_Dir[Global.giSelectCard * 4 + Global.giSelectAxis] = (ushort)this.CMB_DIR.SelectedIndex;
			}
		}
		/// <summary>
		/// Every text box is re-parsed on any keystroke. Empty or partial text throws, so clearing
		/// a box shows the message.
		/// </summary>
		private void TB_TextChanged(object sender, EventArgs e)
		{
			if(OnShowForm == 0)
			{
				// Every box is parsed on each change, so while one box holds bad text the message
				// reappears on every edit to any box.
				try
				{
					// If one parse fails, the assignments after it in this block are skipped, so
					// only the fields before the bad box are stored.
					Global.Compare_tigger_Data[Global.giSelectCard*4 + Global.giSelectAxis] = UInt16.Parse(TB_Data.Text);

					// The trigger count accepts up to 4294967295, while data, pulse width and
					// interval stop at 65535. For example, an interval of 70000 raises
					// OverflowException: the message shows, and data, trigger count and pulse
					// width are still stored before it.
					Global.Compare_auto_TriggerNumber[Global.giSelectCard * 4 + Global.giSelectAxis] = UInt32.Parse(TB_TriggerNumber.Text);
					Global.Compare_auto_PuleWidth[Global.giSelectCard * 4 + Global.giSelectAxis] = UInt16.Parse(TB_PuleWidth.Text);
					Global.Compare_auto_Interval[Global.giSelectCard * 4 + Global.giSelectAxis] = UInt16.Parse(TB_Interval.Text);
				}
				catch
				{
					MessageBox.Show("unsigned integer Number required");
				}

				// The start position is parsed separately because it is signed. A bad unsigned
				// field does not stop it from being stored.
				try
				{
					// Negative text such as -500 is accepted here, because this field is signed.
					Global.Compare_auto_StrPos[Global.giSelectCard*4 + Global.giSelectAxis] = Int32.Parse(TB_StartPos.Text);
				}
				catch
				{
					MessageBox.Show("integer Number required");
				}
			}
		}
		private void buttonSetAutoCMP_Click(object sender, EventArgs e)
		{				
			// The counter is set up first. Then the automatic trigger is stopped, configured and
			// re-armed only as the last step.
			PCI_M114GL.CPCI_M114GL.CS_M114GL_set_axis_counter_param(Global.giSelectCard, Global.giSelectAxis, 
				Global.Compare_auto_CntMode[Global.giSelectCard * 4 + Global.giSelectAxis], 
				Global.Compare_auto_CntDir[Global.giSelectCard * 4 + Global.giSelectAxis]);

			// Stopping, pulse width and restart all address the comparator chosen on the page. The
			// counter parameters above address the axis.
			PCI_M114GL.CPCI_M114GL.CS_M114GL_start_auto_trigger(Global.giSelectCard, Global.Compare_auto_ComparatorNo[Global.giSelectCard * 4 + Global.giSelectAxis], 0);
			// The comparator number chosen in CMB_ComparatorNo is passed in the second argument,
			// where the single trigger path passes the axis.
			PCI_M114GL.CPCI_M114GL.CS_M114GL_set_trigger_pulsewidth(
				Global.giSelectCard, Global.Compare_auto_ComparatorNo[Global.giSelectCard * 4 + Global.giSelectAxis ], 
				Global.Compare_auto_PuleWidth[Global.giSelectCard * 4 + Global.giSelectAxis]);
			// The arguments are the stored comparator, counter, direction index, start position,
			// interval and trigger count, in that order. Because they come from Global, a box
			// whose text failed to parse still sends its last stored value.
			PCI_M114GL.CPCI_M114GL.CS_M114GL_set_auto_trigger_comparator(
				Global.giSelectCard,
				Global.Compare_auto_ComparatorNo[Global.giSelectCard * 4 + Global.giSelectAxis], 
				Global.Compare_auto_CountNo[Global.giSelectCard * 4 + Global.giSelectAxis],
				Global.Compare_auto_Dir[Global.giSelectCard*4 + Global.giSelectAxis], 
				Global.Compare_auto_StrPos[Global.giSelectCard * 4 + Global.giSelectAxis], 
				Global.Compare_auto_Interval[Global.giSelectCard * 4 + Global.giSelectAxis], 
				Global.Compare_auto_TriggerNumber[Global.giSelectCard * 4 + Global.giSelectAxis]);
			// A value of 1 starts the series on the chosen comparator once all its parameters are
			// written.
			PCI_M114GL.CPCI_M114GL.CS_M114GL_start_auto_trigger(Global.giSelectCard, Global.Compare_auto_ComparatorNo[Global.giSelectCard * 4 + Global.giSelectAxis], 1);
		}
		/// <summary>
		/// Reloads the page from Global each time the form is activated.
		/// </summary>
		private void frm_Compare_Activated(object sender, EventArgs e)
		{
			// Because the page reloads here, any text that failed to parse is replaced by the
			// stored value whenever the form is activated again.
			showform();
		}

		private void timer1_Tick(object sender, EventArgs e)
		{
			// Only cards reporting hardware version 2 or higher are polled for the compare count.
			// Lower versions show a notice instead.
			if (gbHardVer >= 2)
			{
				// The poll uses the comparator index stored for the current slot, not the axis.
				// For example, a slot with comparator index 2 reads comparator 2's count.
				PCI_M114GL.CPCI_M114GL.CS_M114GL_get_auto_compare_status(Global.giSelectCard, Global.Compare_auto_ComparatorNo[Global.giSelectCard * 4 + Global.giSelectAxis], ref cmp_count);
				TB_CMP_STS.Text = Convert.ToString(cmp_count);
            }
			else
			{ 
				TB_CMP_STS.Text = "hard ver not support";
            }
				
		}

		/// <summary>
		/// Attached to the status box's TextChanged but empty, so each timer update has no side
		/// effect.
		/// </summary>
		private void TB_CMP_STS_TextChanged(object sender, EventArgs e)
		{

		}
	}
}
