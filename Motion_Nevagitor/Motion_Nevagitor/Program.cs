using System;
using System.Globalization;
using System.Threading;
using System.Windows.Forms;
using Motion_Nevagitor.Properties;

namespace Motion_Nevagitor
{
    public static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Start();
            Application.Run(new frmMain());
        }

        /// <summary>
        /// Takes the language and card type from the settings, opens the installed cards and sends
        /// the default settings to them.
        /// </summary>
        public static void Start()
        {
            Thread.CurrentThread.CurrentUICulture = new CultureInfo(Settings.Default.Language_set);
            Global.hardwaresel = Settings.Default.Card_type;
            short cards = 0;
            ZendaVex.ZendaVex_code.dalreto_initial(ref cards);
            Global.giNumberOfCard = cards;
            for (ushort i = 0; i < cards; i++)
            {
                Global.giSelectCardArrary[i] = i;
                // M114GL cards are addressed by their switch card number, each set up on its own.
                if (Global.hardwaresel == Global.m114gl_select)
                {
                    CPCI_M114GL_ENG.CS_M114GL_get_Switch_CardNo(i, ref Global.giSelectCardArrary[i]);
                    PCI_M114GL.CPCI_M114GL.CS_M114GL_initial(Global.giSelectCardArrary[i]);
                }
            }
            Global.giSelectCard = Global.giSelectCardArrary[0];
            Global.Load_Default();
        }
    }
}
