using System.Collections;
using System.Drawing;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using Motion_Nevagitor;
using Motion_Nevagitor.Option;
using Motion_Nevagitor.Option.Compare;
using Xunit;
using ZendaVex;

public class OptionFormTests
{
    // A TTL output switched on reads back on the TTL input lamp.
    [Fact]
    public void Ttl_output_reads_back_as_input()
    {
        using (var form = Card.Open<frmDio>(Global.m114g_select))
        {
            Card.Get<CheckBox>(form, "CB_TTL_DO_2").Checked = true;
            Card.Pump(300);
            Assert.Equal(Color.LightGreen, Card.Get<Microsoft.VisualBasic.PowerPacks.OvalShape>(form, "OS_TTL_DI2").FillColor);

            Card.Get<CheckBox>(form, "CB_TTL_DO_2").Checked = false;
            Card.Pump(300);
            Assert.Equal(Color.DarkGreen, Card.Get<Microsoft.VisualBasic.PowerPacks.OvalShape>(form, "OS_TTL_DI2").FillColor);
        }
    }

    // With no hand panel switch set, JOG keeps the axis picked on the form while the
    // form's timer reads the panel.
    [Fact]
    public void Jog_keeps_the_axis_picked_on_the_form()
    {
        using (var form = Card.Open<frmMof>(Global.m114g_select))
        {
            Card.Get<RadioButton>(form, "RB_Axis_0").Checked = true;
            Card.Get<RadioButton>(form, "RB_JOG").Checked = true;
            Card.Pump(1000);
            Assert.True(Card.Get<RadioButton>(form, "RB_Axis_0").Checked);
            Assert.Equal(0, Global.giSelectAxis);
        }
    }

    // With the software limit enabled a move stops at the limit.
    [Fact]
    public void Move_stops_at_enabled_software_limit()
    {
        using (var form = Card.Open<frmSoftware_limit>(Global.m314_select))
        {
            Card.Set(form, "TB_Plimit", 500);
            Card.Set(form, "TB_Nlimit", -500);
            Card.Click(form, "button_enable");
            ZendaVex_code.dalreto_start_tr_move(0, 0, 1000, 0, 100000, 0, 0);
            Card.WaitDone();
            Card.Click(form, "button_disable");

            Assert.Equal(500, Card.Command(0));
        }
    }

    // An automatic trigger every 100 from 100, five times, counts five passes of a move
    // of 1000.
    [Fact]
    public void Auto_trigger_counts_passes()
    {
        using (var form = Card.Open<frm_Compare>(Global.m114gl_select))
        {
            Card.Get<RadioButton>(form, "RB_AutoCMP").Checked = true;
            Card.Get<ComboBox>(form, "CMB_DIR").SelectedIndex = 0;
            Card.Set(form, "TB_TriggerNumber", 5);
            Card.Set(form, "TB_StartPos", 100);
            Card.Set(form, "TB_Interval", 100);
            Card.Click(form, "buttonSetAutoCMP");
            ZendaVex_code.dalreto_start_tr_move(0, 0, 1000, 0, 100000, 0, 0);
            Card.WaitDone();
            Card.Pump(200);

            Assert.Equal("5", Card.Get<TextBox>(form, "TB_CMP_STS").Text);
        }
    }

    // Position compare from 100 to 500 every 100 counts five passes.
    [Fact]
    public void Position_compare_counts_passes()
    {
        using (var form = Card.Open<frm_Compare_314>(Global.m314_select))
        {
            Card.Set(form, "TB_StartPos", 100);
            Card.Set(form, "TB_End_pos", 500);
            Card.Set(form, "TB_Interval", 100);
            Card.Click(form, "BTN_set");
            ZendaVex_code.dalreto_start_tr_move(0, 0, 1000, 0, 100000, 0, 0);
            Card.WaitDone();
            Card.Pump(200);

            Assert.Equal("5", Card.Get<TextBox>(form, "TB_cmp_count").Text);
        }
    }

    // Table mode with the end less than one interval after the start is set without a table.
    [Fact]
    public void Compare_table_shorter_than_one_interval_is_set()
    {
        using (var form = Card.Open<frm_Compare_314>(Global.m314_select))
        {
            var mode = Card.Get<ComboBox>(form, "CB_sel_count");
            mode.SelectedIndex = 1;
            Card.Set(form, "TB_StartPos", 0);
            Card.Set(form, "TB_End_pos", 50);
            Card.Set(form, "TB_Interval", 100);
            Card.Click(form, "BTN_set");
            mode.SelectedIndex = 0;
        }
    }

    // With position X against position Y chosen, a line move adds points up to its end.
    [Fact]
    public void Trajectory_adds_points_while_axes_move()
    {
        using (var form = Card.Open<frmTrajectory>(Global.m114gl_select))
        {
            Card.Get<ComboBox>(form, "CB_AxisX").SelectedIndex = 5;
            Card.Get<ComboBox>(form, "CB_AxisY").SelectedIndex = 6;
            ushort[] axes = { 0, 1 };
            ZendaVex_code.dalreto_start_tr_line2(0, ref axes, 1000, 500, 0, 3000, 0, 0);
            Card.WaitDone();
            Card.Pump(200);

            var points = (IList)Card.Get<object>(Card.Get<Chart>(form, "chart_time").Series["Axis0"].Points, "List");
            Assert.True(points.Count > 2);
            Assert.Equal((1000.0, 500.0), ((double, double))points[points.Count - 1]);
        }
    }
}
