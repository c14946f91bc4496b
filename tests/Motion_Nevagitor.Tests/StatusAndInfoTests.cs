using System.Windows.Forms;
using Motion_Nevagitor;
using Xunit;
using ZendaVex;

public class StatusAndInfoTests
{
    // A2: the status display shows command and position after a move; Reset zeroes them.
    [Fact]
    public void Status_display_shows_a_move_and_reset_zeroes_it()
    {
        using (var form = Card.Open<frmMainDisplay>(Global.m114gl_select))
        {
            ZendaVex_code.dalreto_start_tr_move(0, 1, 1000, 0, 100000, 0, 0);
            Card.WaitDone();
            Card.Pump(300);
            Assert.Equal("1000", Card.Get<TextBox>(form, "TB_cmd_pos1").Text);
            Assert.Equal("1000", Card.Get<TextBox>(form, "TB_FB_pos1").Text);

            Card.Click(form, "btn_Reset1");
            Card.Pump(300);

            Assert.Equal("0", Card.Get<TextBox>(form, "TB_cmd_pos1").Text);
            Assert.Equal("0", Card.Get<TextBox>(form, "TB_FB_pos1").Text);
            Assert.Equal("0", Card.Get<TextBox>(form, "TB_tar_pos1").Text);
        }
    }
}
