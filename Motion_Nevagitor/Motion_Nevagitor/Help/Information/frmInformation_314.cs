/*
 * Shows the card (hardware) version and firmware version of each selected card in a small window.
 * On load it queries every selected card through the PCI_M314 wrapper and stores the results in
 * the shared Global arrays, indexed by card number. It then adds one tab per card and fills the
 * two text boxes for the first card. Switching tabs only reads those cached arrays by tab
 * position, so the tab order must match the order of Global.giSelectCardArrary.
 */
using System;
using System.Windows.Forms;

namespace Motion_Nevagitor.Help.Information
{
    public partial class frmInformation_314 : Form
    {
        
        ushort[] giBaseAddress = new ushort[16];
        ushort[] giIrq = new ushort[16];

        public frmInformation_314()
        {
            InitializeComponent();

        }

        private void frmInformation_314_Load(object sender, EventArgs e)
        {
            // Each card's versions are fetched once here; later tab switches read only the cached
            // values.
            for(int ii=0; ii < Global.giNumberOfCard;ii++)
            {
                PCI_M314.CPCI_M314.CS_m314_get_cardVer(Global.giSelectCardArrary[ii], ref Global.m314_giCardVer[Global.giSelectCardArrary[ii]]);
                PCI_M314.CPCI_M314.CS_m314_get_firmwarever(Global.giSelectCardArrary[ii], ref Global.m314_giFirmwareVer[Global.giSelectCardArrary[ii]]);
            }
            
            for (int jj = 0; jj < Global.giNumberOfCard; jj++)
            {
                tabControl_Card.TabPages.Add("card" + Global.giSelectCardArrary[jj].ToString());
            }

            // Matches the tab that is selected by default (SelectedIndex 0).
            TB_cardver.Text = M314_Cardver_U16_return_S(Global.m314_giCardVer[Global.giSelectCardArrary[0]]);
            TB_firmwareVer.Text = Global.m314_giFirmwareVer[Global.giSelectCardArrary[0]].ToString();
        }

 
        private void btn_exit_Click(object sender, EventArgs e)
        {
            this.Close();
        }
       
        /// <summary>
        /// Maps a raw card version code to its label; a code other than the four EnumVersion
        /// revisions returns an empty string, which leaves the text box blank.
        /// </summary>
        private string M314_Cardver_U16_return_S(UInt16 CardVer)
        {
            string result = "";
            switch (System.Convert.ToUInt16(CardVer))
            {
                case (UInt16)EnumVersion.Rev_A:
                    result = "Rev. A";
                    break;
                case (UInt16)EnumVersion.Rev_B:
                    result = "Rev. B";
                    break;
                case (UInt16)EnumVersion.Rev_A1:
                    result = "Rev. A1";
                    break;
                case (UInt16)EnumVersion.Rev_B1:
                    result = "Rev. B1";
                    break;
            }
            return result;
        }

        private void tabControl_Card_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Tab position equals position in Global.giSelectCardArrary because the tabs were
            // added in that order on load; for example, tab 1 shows the card whose number is
            // stored at giSelectCardArrary[1].
            int index = tabControl_Card.SelectedIndex;
            TB_cardver.Text = M314_Cardver_U16_return_S(Global.m314_giCardVer[Global.giSelectCardArrary[index]]);
            TB_firmwareVer.Text =Global.m314_giFirmwareVer[Global. giSelectCardArrary[index]].ToString();

        }

      

    }
}
