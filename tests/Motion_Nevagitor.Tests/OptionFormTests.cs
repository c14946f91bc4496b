using System.Windows.Forms;
using Motion_Nevagitor;
using Motion_Nevagitor.Option;
using Xunit;
using ZendaVex;

public class OptionFormTests
{
    // A14: with the software limit enabled a move stops at the limit.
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
}
