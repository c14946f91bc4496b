using Xunit;
using ZendaVex;

namespace Motion_Nevagitor.Tests
{
    public class ZendaVexTxtTests
    {
        // A relative S-curve move of 1000 on card 1 axis 1, passed as frmOperation_PtoP_Relative
        // passes it (Dir 1 gives +1 * distance); M114g gets the flat axis 1 + 4 * 1.
        [Theory]
        [InlineData(1, "CM114g.CS_m114g_start_sr_move(5, 1000, 100, 5000, 0.1, 0.1, 0, 0);")]
        [InlineData(2, "CPCI_M114GL.CS_M114GL_start_sr_move(1, 1, 1000, 100, 5000, 0.1, 0.1, 0, 0);")]
        [InlineData(3, "CPCI_M314.CS_m314_start_sr_move(1, 1, 1000, 100, 5000, 0.1, 0.1);")]
        public void RelativeMoveText(int hardwaresel, string expected)
        {
            int saved = Global.hardwaresel;
            Global.hardwaresel = hardwaresel;
            try
            {
                Assert.Equal(expected, ZendaVex_code_txt.dalreto_start_sr_move_txt(1, 1, 1 * 1000.0, 100, 5000, 0.1, 0.1, 0, 0));
            }
            finally
            {
                Global.hardwaresel = saved;
            }
        }
    }
}
