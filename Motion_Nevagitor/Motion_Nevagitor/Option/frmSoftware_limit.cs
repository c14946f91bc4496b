/*
 * Shows and changes software position limits for one axis on one card, chosen through the card and
 * axis selection held in Global. Every handler indexes the shared Global arrays with card*4+axis,
 * giving four slots per card; for example, card 1, axis 2 is slot 6. showform reloads the labels,
 * button states and limit text from those arrays, and runs on Load, on Activated and after each
 * selection change. Enabling sends the limits to the controller and locks the text boxes, and
 * disabling unlocks them.
 */
using System;
using System.Windows.Forms;

namespace Motion_Nevagitor.Option
{
    public partial class frmSoftware_limit : Form
    {
        public frmSoftware_limit()
        {
            InitializeComponent();
        }

        private void frmSoftware_limit_Load(object sender, EventArgs e)
        {
            showform();
        }

        private void showform()
        {
            SelectCard_label.Text = "Card" + Global.giSelectCard;
            SelectAxis_label.Text = "Axis" + Global.giSelectAxis;

            // A flag of 1 marks the limits as active, so the text boxes are locked and only the
            // disable button can be used.
            if (Global.enable_soft_limit[Global.giSelectCard*4+Global.giSelectAxis] == 1)
            {
                button_enable.Enabled = false;
                button_disable.Enabled = true;
                TB_Plimit.Enabled = false;
                TB_Nlimit.Enabled = false;
            }
            else
            {
                button_enable.Enabled = true;
                button_disable.Enabled = false;
                TB_Plimit.Enabled = true;
                TB_Nlimit.Enabled = true;
            }

            // Setting Text to a new value raises TextChanged, which writes the same value back
            // into the array slot.
            TB_Plimit.Text = Global.soft_Plimit[Global.giSelectCard * 4 + Global.giSelectAxis];
            TB_Nlimit.Text = Global.soft_Nlimit[Global.giSelectCard * 4 + Global.giSelectAxis];

        }
        private void button_enable_Click(object sender, EventArgs e)
        {
            int plimit, nlimit;
            try
            {
                // Text that is not an integer, such as 12.5, makes int.Parse throw before any
                // controller call, and the empty catch then leaves the flag and buttons unchanged.
                plimit = int.Parse(TB_Plimit.Text);
                nlimit = int.Parse(TB_Nlimit.Text);

                // The Global flag is set only after both controller calls return, so a throw from
                // either call leaves it at its old value.
                ZendaVex.ZendaVex_code.dalreto_set_soft_limit(Global.giSelectCard, Global.giSelectAxis, plimit, nlimit);
                ZendaVex.ZendaVex_code.dalreto_enable_soft_limit(Global.giSelectCard, Global.giSelectAxis, 1);
                Global.enable_soft_limit[Global.giSelectCard * 4 + Global.giSelectAxis] = 1;

                button_enable.Enabled = false;
                button_disable.Enabled = true;
                TB_Plimit.Enabled = false;
                TB_Nlimit.Enabled = false;
            }
            catch
            {
            }
        }

        private void button_disable_Click(object sender, EventArgs e)
        {
            ZendaVex.ZendaVex_code.dalreto_disable_soft_limit(Global.giSelectCard, Global.giSelectAxis);
            Global.enable_soft_limit[Global.giSelectCard * 4 + Global.giSelectAxis] = 0;

            button_enable.Enabled = true;
            button_disable.Enabled = false;
            TB_Plimit.Enabled = true;
            TB_Nlimit.Enabled = true;
        }

        private void SelectCard_btn_inc_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_inc();
            showform();
        }

        private void SelectCard_btn_dec_Click(object sender, EventArgs e)
        {
            Global.dalreto_select_card_dec();
            showform();

        }

        private void SelectAxis_btn_inc_Click(object sender, EventArgs e)
        {
            // The axis stays between 0 and 3, which keeps the index inside its card's four slots.
            if (Global.giSelectAxis < 3)
                Global.giSelectAxis++;
            showform();

        }

        private void SelectAxis_btn_dec_Click(object sender, EventArgs e)
        {
            if (Global.giSelectAxis > 0)
                Global.giSelectAxis--;
            showform();

        }

        private void TB_Plimit_TextChanged(object sender, EventArgs e)
        {
            // Edits are stored as text in the selected slot, so values typed but not yet enabled
            // survive a change of selection.
            Global.soft_Plimit[Global.giSelectCard * 4 + Global.giSelectAxis] = TB_Plimit.Text;
        }

        private void TB_Nlimit_TextChanged(object sender, EventArgs e)
        {
            Global.soft_Nlimit[Global.giSelectCard * 4 + Global.giSelectAxis] = TB_Nlimit.Text;
        }

        /// <summary>
        /// Reloading on activation shows any changes made to Global while the form was inactive.
        /// </summary>
        private void frmSoftware_limit_Activated(object sender, EventArgs e)
        {
            showform();
        }
    }
}
