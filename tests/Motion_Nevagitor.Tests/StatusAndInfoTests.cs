using System.Windows.Forms;
using Motion_Nevagitor;
using Motion_Nevagitor.Help.Information;
using Motion_Nevagitor.Option;
using Xunit;
using ZendaVex;

public class StatusAndInfoTests
{
    // The status display shows command and position after a move; Reset zeroes them.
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

    // Card information shows the version of the card of the chosen tab.
    [Fact]
    public void Card_information_shows_each_cards_version()
    {
        using (var form = Card.Open<frmInformation_314>(Global.m314_select))
        {
            Assert.Equal("Rev. A", Card.Get<TextBox>(form, "TB_cardver").Text);
            Assert.Equal("256", Card.Get<TextBox>(form, "TB_firmwareVer").Text);

            Card.Get<TabControl>(form, "tabControl_Card").SelectedIndex = 1;

            Assert.Equal("Rev. B", Card.Get<TextBox>(form, "TB_cardver").Text);
            Assert.Equal("257", Card.Get<TextBox>(form, "TB_firmwareVer").Text);
        }
    }

    // The serial number is shown from the card; a wrong key password is refused and the
    // key settings stay hidden.
    [Fact]
    public void Serial_is_shown_and_a_wrong_key_password_is_refused()
    {
        using (var form = Card.Open<frmSeriesNumber>(Global.m114gl_select))
        {
            Card.Pump(100);
            Assert.Equal("1716151413121110", Card.Get<Control>(form, "MTB_SN").Text);

            Card.Set(form, "TB_keypw", "12345678");

            Assert.Equal("Key password error!!", Card.Answer(() => Card.Click(form, "btn_keypw")));
            Assert.False(Card.Get<GroupBox>(form, "GB_Change").Visible);
        }
    }
}
