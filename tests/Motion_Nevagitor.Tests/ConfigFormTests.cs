using System.Windows.Forms;
using Motion_Nevagitor;
using Xunit;
using ZendaVex;

public class ConfigFormTests
{
    // The pulse output mode chosen is kept for the axis and sent to the card (the driver
    // has no call that reads it back, so the call shown is checked).
    [Fact]
    public void Pulse_output_mode_chosen_is_sent()
    {
        using (var form = Card.Open<frmConfig_PulseIO>(Global.m114gl_select))
        {
            Card.Get<RadioButton>(form, "RB_Optmode3").Checked = true;

            Assert.Equal(3, Global.Pulse_output_mode[0]);
            Assert.Equal("CPCI_M114GL.CS_M114GL_set_pls_outmode(0, 0, 3);", Card.Get<TextBox>(form, "TB_SHOW").Text);
        }
    }

    // Servo on reaches the card, whose I/O status then shows it.
    [Fact]
    public void Servo_on_reaches_the_card()
    {
        using (var form = Card.Open<frmConfig_InterfaceIO>(Global.m114g_select))
        {
            ushort io = 0;
            Card.Get<CheckBox>(form, "SVON").Checked = true;
            ZendaVex_code.dalreto_get_io_status(0, 0, ref io);
            Assert.NotEqual(0, io & 0x4000);

            Card.Get<CheckBox>(form, "SVON").Checked = false;
            ZendaVex_code.dalreto_get_io_status(0, 0, ref io);
            Assert.Equal(0, io & 0x4000);
        }
    }

    // With interrupts enabled and the end-of-motion factor of axis 3 ticked, a move end is
    // counted; cancelling disables them and clears the counts.
    [Theory]
    [InlineData(Global.m114g_select)]
    [InlineData(Global.m314_select)]
    public void Move_end_raises_an_interrupt(int type)
    {
        using (Form form = type == Global.m314_select ? Card.Open<Motion_Nevagitor.Config.frmConfig_Interrupt_314>(type) : (Form)Card.Open<frmConfig_Interrupt>(type))
        {
            Card.Click(form, "Enable_Int");
            Card.Get<CheckBox>(form, "CB_INT30").Checked = true;
            ZendaVex_code.dalreto_start_tr_move(0, 3, 1000, 0, 100000, 0, 0);
            Card.WaitDone();
            Card.Pump(100);
            Assert.True(Global.giInt_count[3] > 0);

            Card.Click(form, "Cancel_Int");

            Assert.Equal(0u, Global.giInt_count[3]);
        }
    }
}
