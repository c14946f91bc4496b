/*
 * Drives the motion forms as a user would and checks what reaches the card. Each test opens a form
 * for one card type through Card.Open. It then fills text boxes and ticks check boxes by their
 * field names, and clicks a go or stop button. Finally it waits for card 0's axes to stop, or
 * pumps events for a fixed time, and reads command and feedback positions back from the driver.
 * Card.Open first zeroes all four axes of card 0, so every expected value is an end point counted
 * from 0. Disposing a form also disposes the main window opened with it.
 */
using System.Linq;
using System.Windows.Forms;
using Motion_Nevagitor;
using Motion_Nevagitor.Motion;
using Xunit;
using ZendaVex;

public class MotionFormTests
{
    // An absolute move of axis 2 ends at the position typed for it.
    [Fact]
    public void Absolute_move_ends_at_its_position()
    {
        using (var form = Card.Open<frmOperation_PtoP_Absolute>(Global.m314_select))
        {
            Card.Set(form, "TB_distA_2", -700);
            Card.Set(form, "TB_max_vel2", 100000);
            Card.Click(form, "btn_goA_2");
            Card.WaitDone();

            // Command is the target the card was given and Position its feedback; checking both
            // shows the move was sent with the sign typed and also completed.
            Assert.Equal(-700, Card.Command(2));
            Assert.Equal(-700, Card.Position(2));
        }
    }

    // A relative move of 1000 on axis 0 ends at 1000, with each card type's driver.
    [Theory]
    [InlineData(Global.m114g_select)]
    [InlineData(Global.m114gl_select)]
    [InlineData(Global.m314_select)]
    public void Relative_move_of_1000_ends_at_1000(int type)
    {
        using (var form = Card.Open<frmOperation_PtoP_Relative>(type))
        {
            Card.Set(form, "TB_dist0", 1000);
            Card.Set(form, "TB_max_vel0", 100000);
            // The relative form's go button for axis 0 keeps the name btn_goA_0, the same as on
            // the absolute form.
            Card.Click(form, "btn_goA_0");
            Card.WaitDone();

            Assert.Equal(1000, Card.Command(0));
            Assert.Equal(1000, Card.Position(0));
        }
    }

    // A line of the four axes to absolute points ends with every axis at its point.
    [Fact]
    public void Absolute_line_ends_at_its_points()
    {
        using (var form = Card.Open<frmOperation_Multi_Linear_Absolute>(Global.m114gl_select))
        {
            int[] end = { 100, 200, -300, 400 };
            for (int i = 0; i < 4; i++)
            {
                Card.Get<CheckBox>(form, "chk_run" + i).Checked = true;
                Card.Set(form, "TB_distA_" + i, end[i]);
            }
            Card.Set(form, "TB_max_vel", 100000);
            Card.Click(form, "btn_goA");
            Card.WaitDone();

            // Assert.Equal compares the int array with the sequence element by element; because
            // Open zeroed every command, each absolute end point is also the command read back.
            Assert.Equal(end, Enumerable.Range(0, 4).Select(i => Card.Command((ushort)i)));
        }
    }

    // Repeats of cards 0 and 1, started together, each run and stop with their own axes,
    // targets and delay, whichever card is shown, even with an empty delay box.
    [Fact]
    public void Repeat_keeps_to_its_card_while_another_is_shown()
    {
        using (var form = Card.Open<frmOperation_Multi_Linear_Absolute>(Global.m114gl_select))
        {
            // Card 0's line runs at 1000 toward 100000, which takes far longer than this test, so
            // axis 0 of card 0 is still moving when card 1 is checked.
            Card.Get<CheckBox>(form, "chk_run0").Checked = true;
            Card.Set(form, "TB_distA_0", 100000);
            Card.Set(form, "TB_distB_0", 100000);
            Card.Set(form, "TB_max_vel", 1000);
            Card.Get<CheckBox>(form, "chk_rpt").Checked = true;
            Card.Click(form, "btn_goA");
            // The form now shows card 1, so the boxes set below belong to card 1 while card 0's
            // repeat goes on.
            Card.Click(form, "SelectCard_btn_inc");
            Card.Get<CheckBox>(form, "chk_run0").Checked = false;
            Card.Get<CheckBox>(form, "chk_run1").Checked = true;
            Card.Set(form, "TB_distA_1", 500);
            Card.Set(form, "TB_distB_1", 0);
            Card.Set(form, "TB_max_vel", 100000);
            Card.Set(form, "TB_rpt_delay", 100);
            // Clearing the delay box pops a message box, which Answer closes as the user would;
            // its text is not checked.
            Card.Answer(() => Card.Set(form, "TB_rpt_delay", ""));
            Card.Get<CheckBox>(form, "chk_rpt").Checked = true;
            Card.Click(form, "btn_goA");
            Card.Pump(500);

            int card1 = 0;
            // Card.Command reads card 0 only, so card 1's axis 1 is read through the driver with
            // card number 1; 500 is its A target.
            ZendaVex_code.dalreto_get_command(1, 1, ref card1);
            Assert.Equal(500, card1);
            Assert.True(Card.Busy(0));
            // Busy reads card 0: its axis 0 still runs its own line, and its axis 1 was not moved
            // by card 1's line.
            Assert.False(Card.Busy(1));

            // Stop is pressed while card 0 is shown, then card 1 is shown again; after 300 ms card
            // 0's axis 0 must still be at rest, so its repeat did not restart.
            Card.Click(form, "SelectCard_btn_dec");
            Card.Click(form, "btn_stop");
            Card.Click(form, "SelectCard_btn_inc");
            Card.Pump(300);

            Assert.False(Card.Busy(0));
        }
        using (var form = Card.Open<frmOperation_Multi_Linear_Relative>(Global.m114g_select))
        {
            Card.Get<CheckBox>(form, "chk_run0").Checked = true;
            Card.Set(form, "TB_dist_0", 100000);
            Card.Set(form, "TB_max_vel", 1000);
            Card.Get<CheckBox>(form, "chk_rpt").Checked = true;
            Card.Click(form, "btn_goA");
            Card.Pump(300);
            // Stopped while card 0 is shown, then card 1 is shown and its run box unticked; card
            // 0's repeat must not start again after the switch.
            Card.Click(form, "btn_stop");
            Card.Click(form, "SelectCard_btn_inc");
            Card.Get<CheckBox>(form, "chk_run0").Checked = false;
            Card.Pump(300);

            Assert.False(Card.Busy(0));
        }
    }

    // A relative line of axes 0, 1 and 3 moves those axes by their distances only.
    [Fact]
    public void Relative_line_moves_the_chosen_axes()
    {
        using (var form = Card.Open<frmOperation_Multi_Linear_Relative>(Global.m314_select))
        {
            int[] dist = { 300, -200, 0, 500 };
            foreach (int i in new[] { 0, 1, 3 })
            {
                Card.Get<CheckBox>(form, "chk_run" + i).Checked = true;
                Card.Set(form, "TB_dist_" + i, dist[i]);
            }
            Card.Set(form, "TB_max_vel", 100000);
            Card.Click(form, "btn_goA");
            Card.WaitDone();

            // Axis 2 is left unticked and its expected distance is 0, so it keeps the 0 that Open
            // gave it while the three chosen axes move.
            Assert.Equal(dist, Enumerable.Range(0, 4).Select(i => Card.Command((ushort)i)));
        }
    }

    // A half circle of axes 0 and 1 around (500, 0) to (1000, 0), axis 2 rising 300, ends
    // at its end point.
    [Theory]
    [InlineData(Global.m114g_select)]
    [InlineData(Global.m114gl_select)]
    public void Helical_move_ends_at_its_end_point(int type)
    {
        using (var form = Card.Open<frmOperation_Multi_Helical>(type))
        {
            Card.Set(form, "TB_distA_center", 500);
            Card.Set(form, "TB_distA_end", 1000);
            Card.Set(form, "TB_distC", 300);
            Card.Set(form, "TB_maxvel", 100000);
            Card.Click(form, "btn_go");
            Card.WaitDone();

            // Starting from (0, 0), the arc around (500, 0) ends at (1000, 0), so axis 1 ends back
            // at 0 while axis 2 ends at the 300 typed.
            Assert.Equal(new[] { 1000, 0, 300 }, new[] { Card.Command(0), Card.Command(1), Card.Command(2) });
        }
    }

    // A continuous move shows a speed and a rising position on the status display until
    // Stop.
    [Fact]
    public void Continuous_move_runs_until_stop()
    {
        using (var form = Card.Open<frmOperation_Continuous>(Global.m114gl_select))
        {
            // Single throws unless the main window holds exactly one status display, so the
            // display read here is the one frmMain opened.
            var display = form.MdiParent.MdiChildren.OfType<frmMainDisplay>().Single();
            Card.Set(form, "TB_max_vel0", 5000);
            Card.Click(form, "btn_goA_0");
            Card.Pump(300);
            // The second reading, 300 ms later, must be larger than this first one, which shows
            // the position keeps rising during the continuous move.
            double first = double.Parse(Card.Get<TextBox>(display, "TB_FB_pos0").Text);
            Card.Pump(300);

            Assert.Equal("5000", Card.Get<TextBox>(display, "TB_Vel0").Text);
            Assert.True(double.Parse(Card.Get<TextBox>(display, "TB_FB_pos0").Text) > first);
            Assert.True(first > 0);

            Card.Click(form, "btn_stop0");
            Card.Pump(300);

            Assert.False(Card.Busy(0));
            // After Stop the display's velocity falls back to "0", having shown the 5000 typed
            // while the axis ran.
            Assert.Equal("0", Card.Get<TextBox>(display, "TB_Vel0").Text);
        }
    }
    // With the repeat delay box cleared, a go still moves on each form that repeats.
    [Fact]
    public void Go_moves_with_the_delay_box_cleared()
    {
        using (var form = Card.Open<frmOperation_PtoP_Relative>(Global.m114g_select))
        {
            // Each form gets its delay box cleared first, with the pop-up closed by Answer, before
            // go is pressed with repeat left off.
            Card.Answer(() => Card.Set(form, "TB_rpt_delay", ""));
            Card.Set(form, "TB_dist0", 1000);
            Card.Set(form, "TB_max_vel0", 100000);
            Card.Click(form, "btn_goA_0");
            Card.WaitDone();
            Assert.Equal(1000, Card.Command(0));
        }
        using (var form = Card.Open<frmOperation_PtoP_Absolute>(Global.m114g_select))
        {
            Card.Answer(() => Card.Set(form, "TB_rpt_delay", ""));
            Card.Set(form, "TB_distA_0", 500);
            Card.Set(form, "TB_max_vel0", 100000);
            Card.Click(form, "btn_goA_0");
            Card.WaitDone();
            Assert.Equal(500, Card.Command(0));
        }
        using (var form = Card.Open<frmOperation_Multi_Linear_Relative>(Global.m114g_select))
        {
            Card.Answer(() => Card.Set(form, "TB_rpt_delay", ""));
            Card.Get<CheckBox>(form, "chk_run0").Checked = true;
            Card.Set(form, "TB_dist_0", 300);
            Card.Set(form, "TB_max_vel", 100000);
            Card.Click(form, "btn_goA");
            Card.WaitDone();
            Assert.Equal(300, Card.Command(0));
        }
    }

    // A repeat go cancelled by unticking repeat does not start when repeat is ticked again.
    [Fact]
    public void Repeat_ticked_again_waits_for_go()
    {
        using (var form = Card.Open<frmOperation_PtoP_Absolute>(Global.m114g_select))
        {
            Card.Set(form, "TB_distA_0", 500);
            Card.Set(form, "TB_max_vel0", 100000);
            var repeat = Card.Get<CheckBox>(form, "chk_rpt0");
            repeat.Checked = true;
            Card.Click(form, "btn_goA_0");
            // Unticking cancels the pending repeat, and ticking again must not start it; a command
            // still at the 0 Open set shows that the axis never moved.
            repeat.Checked = false;
            repeat.Checked = true;
            Card.Pump(300);
            // Repeat is unticked before the form is disposed, so nothing is left armed for the
            // next test.
            repeat.Checked = false;

            Assert.Equal(0, Card.Command(0));
        }
        using (var form = Card.Open<frmOperation_Multi_Linear_Absolute>(Global.m114g_select))
        {
            Card.Get<CheckBox>(form, "chk_run0").Checked = true;
            Card.Set(form, "TB_distA_0", 500);
            Card.Set(form, "TB_max_vel", 100000);
            var repeat = Card.Get<CheckBox>(form, "chk_rpt");
            repeat.Checked = true;
            Card.Click(form, "btn_goA");
            repeat.Checked = false;
            repeat.Checked = true;
            Card.Pump(500);
            repeat.Checked = false;

            Assert.Equal(0, Card.Command(0));
        }
    }
}
