/*
 * Shows the selected card's series number and lets the user change its key password and product
 * key once the current key password has been verified. showform reads the series number and key
 * password from the card through CPCI_M114GL_SECURITY, clears every entry box and hides GB_Change
 * again. It runs on load, on every activation, after each card change and after each successful
 * write. The byte-array fields are shared between showform and the click handlers, and every read
 * or write stores the first typed character in the highest array index.
 */
using System;
using System.Windows.Forms;

namespace Motion_Nevagitor
{
    namespace Option
    {
        public partial class frmSeriesNumber : System.Windows.Forms.Form
        {
            /// <summary>
            /// Filled by CS_M114GL_get_card_series_number in showform and shown as hex with byte 7
            /// first.
            /// </summary>
            byte[] SECURITY_giSN_Arrary = new byte[8];
            /// <summary>
            /// Key password read from the card in showform; btn_keypw_Click compares typed
            /// character i with byte 7 - i.
            /// </summary>
            byte[] SECURITY_giKeyPw_Arrary = new byte[8];
            byte[] SECURITY_giProductKey_Arrary = new byte[16];
            /// <summary>
            /// Filled in reverse order from TB_new_keypw before it is written to the card.
            /// </summary>
            byte[] SECURITY_setKeyPw_Arrary = new byte[8];
            /// <summary>
            /// Holds the 16 bytes parsed from the 32 hex digits of the six product key boxes.
            /// </summary>
            byte[] SECURITY_setProductKey_Arrary = new byte[16];
            TextBox[] TB_SN_Arr = new TextBox[3];
            /// <summary>
            /// Index in this array equals each box's Tag, so TB_new_pdkey_TextChanged can look up a
            /// box from its Tag.
            /// </summary>
            TextBox[] TB_new_pdkey_Arr = new TextBox[6];

            public frmSeriesNumber()
            {
                InitializeComponent();
            }

            /// <summary>
            /// The array must be filled before showform runs, because showform clears every element
            /// by index and an unset element is null.
            /// </summary>
            private void frmSeriesNumber_Load(System.Object sender, System.EventArgs e)
            {
                TB_new_pdkey_Arr[0] = TB_new_pdkey_0;
                TB_new_pdkey_Arr[1] = TB_new_pdkey_1;
                TB_new_pdkey_Arr[2] = TB_new_pdkey_2;
                TB_new_pdkey_Arr[3] = TB_new_pdkey_3;
                TB_new_pdkey_Arr[4] = TB_new_pdkey_4;
                TB_new_pdkey_Arr[5] = TB_new_pdkey_5;

                // Only the Y position of LS_new_PK differs between the two values; any other value
                // leaves the line where the resources put it.
                if (Global.rc3264bit == "32")
                {
                    LS_new_PK.X1 = 178;
                    LS_new_PK.X2 = 427;
                    LS_new_PK.Y1 = 56;
                    LS_new_PK.Y2 = 56;
                }
                else if (Global.rc3264bit == "64")
                {
                    LS_new_PK.X1 = 178;
                    LS_new_PK.X2 = 427;
                    LS_new_PK.Y1 = 61;
                    LS_new_PK.Y2 = 61;
                }

                showform();
            }
            /// <summary>
            /// Resets the form to its locked state for the card in Global.giSelectCard and reloads
            /// the card's series number and key password.
            /// </summary>
            void showform()
            {
                SelectCard_label.Text = "Card" + Global.giSelectCard;

                TB_keypw.Visible = true;
                btn_keypw.Visible = true;
                lbl_keypw.Visible = true;
                GB_Change.Visible = false;

                TB_keypw.Text = "";
                TB_new_keypw.Text = "";
                for (int i = 0; i <= 5; i++)
                {
                    TB_new_pdkey_Arr[i].Text = "";
                }
                CPCI_M114GL_SECURITY.CS_M114GL_get_card_series_number(Global.giSelectCard, SECURITY_giSN_Arrary);
                CPCI_M114GL_SECURITY.CS_M114GL_get_key_password(Global.giSelectCard, SECURITY_giKeyPw_Arrary);
                string iValue = "";
                // Each byte becomes two uppercase hex digits, highest index first, giving 16
                // characters; a byte of 10 in index 7 starts the text with "0A".
                for (int i = 7; i >= 0; i--)
                {
                    iValue += SECURITY_giSN_Arrary[i].ToString("X").PadLeft(2, '0');
                }
                MTB_SN.Text = iValue;
            }

            /// <summary>
            /// The card number changes first, so showform reads the security data of the new card.
            /// </summary>
            private void SelectCard_btn_inc_Click(System.Object sender, System.EventArgs e)
            {
                Global.dalreto_select_card_inc();
                showform();
            }

            private void SelectCard_btn_dec_Click(System.Object sender, System.EventArgs e)
            {
                Global.dalreto_select_card_dec();
                showform();
            }

            /// <summary>
            /// GB_Change is shown only when all 8 typed characters match the stored password bytes.
            /// </summary>
            private void btn_keypw_Click(System.Object sender, System.EventArgs e)
            {
                bool correct = true;
                char[] pdchar = new char[8];
                string KeyPw_str = TB_keypw.Text;
                // The length check keeps i within 0 to 7, so pdchar[i] and index 7 - i stay in
                // range.
                if (TB_keypw.TextLength != 8)
                {
                    MessageBox.Show("Key password Length need 8!!");
                    return;
                }
                for (int i = 0; i < KeyPw_str.Length; i++)
                {
                    pdchar[i] = KeyPw_str[i];
                    // Typing "ABCDEFGH" matches only if byte 7 is 65 and byte 0 is 72. The loop
                    // does not stop at a mismatch. Convert.ToByte throws OverflowException for a
                    // character above 255.
                    if (SECURITY_giKeyPw_Arrary[7 - i] != Convert.ToByte(pdchar[i]))
                    {
                        correct = false;
                    }
                }

                if (correct)
                {
                    MessageBox.Show("Key password correct . You can set new Key password and Product Key");
                    TB_keypw.Visible = false;
                    btn_keypw.Visible = false;
                    lbl_keypw.Visible = false;
                    GB_Change.Visible = true;
                }
                else if (!correct)
                {
                    MessageBox.Show("Key password error!!");
                }
            }

            /// <summary>
            /// TB_new_pdkey_0 has no handler attached, and the index check keeps index - 1 at 0 or
            /// above. Filling box 5 moves focus to box 4 and so on down to box 0, which is the
            /// order in which the boxes are concatenated.
            /// </summary>
            private void TB_new_pdkey_TextChanged(object sender, EventArgs e)
            {
                int index = Convert.ToInt16(((TextBox)sender).Tag);
                if (index > 0)  //當index(設定值)大於0（非第1格)
                {
                    if (TB_new_pdkey_Arr[index].TextLength == TB_new_pdkey_Arr[index].MaxLength)
                    {
                        TB_new_pdkey_Arr[index - 1].Focus();  //自動跳格
                    }
                }
            }

            /// <summary>
            /// The bytes are stored in the same reversed layout that btn_keypw_Click checks, so the
            /// new password verifies when the same string is typed. showform then locks the form
            /// again.
            /// </summary>
            private void btn_set_keypw_Click(System.Object sender, System.EventArgs e)
            {
                if (TB_new_keypw.TextLength != 8)
                {
                    MessageBox.Show("ERROR!!New Key password Length need 8!!");
                    return;
                }
                string pdstring = TB_new_keypw.Text;
                for (int i = 0; i < pdstring.Length; i++)
                {
                    char pdchar = pdstring[i];
                    SECURITY_setKeyPw_Arrary[7 - i] = Convert.ToByte(pdchar);
                }
                CPCI_M114GL_SECURITY.CS_M114GL_set_key_password(Global.giSelectCard, SECURITY_setKeyPw_Arrary);
                MessageBox.Show("New Key password Success change!!");
                showform();
            }

            /// <summary>
            /// Every character is checked before the lengths, but the length messages are shown
            /// first. Only when all six lengths pass is a bad character reported.
            /// </summary>
            private void btn_set_product_key_Click(System.Object sender, System.EventArgs e)
            {
                bool valueerror = false;
                string pdkey_str;
                byte pdkey_byte;
                char[] pdkey_char;
                int i;
                Int16 pdkey_int16;
                Int32 j;

                string[] pdstring = new string[6];

                // Box 5 supplies the first characters. With lengths 6+4+6+6+4+6 the joined string
                // has 32 hex digits.
                pdstring[0] = TB_new_pdkey_Arr[5].Text;
                pdstring[1] = TB_new_pdkey_Arr[4].Text;
                pdstring[2] = TB_new_pdkey_Arr[3].Text;
                pdstring[3] = TB_new_pdkey_Arr[2].Text;
                pdstring[4] = TB_new_pdkey_Arr[1].Text;
                pdstring[5] = TB_new_pdkey_Arr[0].Text;
                pdkey_str = pdstring[0] + pdstring[1] + pdstring[2] + pdstring[3] + pdstring[4] + pdstring[5];

                pdkey_char = new char[pdkey_str.Length];
                for (i = 0; (i <= (pdkey_str.Length - 1)); i++)
                {
                    pdkey_char[i] = pdkey_str[i];
                    pdkey_byte = Convert.ToByte(pdkey_char[i]);
                    // These ranges reject everything except 48–57 ('0'–'9'), 65–70 ('A'–'F') and
                    // 97–102 ('a'–'f').
                    if ((pdkey_byte < 48))
                    {

                        valueerror = true;
                    }
                    else if ((pdkey_byte > 57) && (pdkey_byte < 65))
                    {

                        valueerror = true;
                    }
                    else if ((pdkey_byte > 70) && (pdkey_byte < 97))
                    {

                        valueerror = true;
                    }
                    else if (pdkey_byte > 102)
                    {

                        valueerror = true;
                    }
                }

                if (TB_new_pdkey_Arr[5].TextLength != 6)
                {
                    MessageBox.Show("ERROR!Product Key pLength need 32!!");
                    return;
                }
                if (TB_new_pdkey_Arr[4].TextLength != 4)
                {
                    MessageBox.Show("ERROR!Product Key pLength need 32!!");
                    return;
                }
                if (TB_new_pdkey_Arr[3].TextLength != 6)
                {
                    MessageBox.Show("ERROR!Product Key pLength need 32!!");
                    return;
                }
                if (TB_new_pdkey_Arr[2].TextLength != 6)
                {
                    MessageBox.Show("ERROR!Product Key pLength need 32!!");
                    return;
                }
                if (TB_new_pdkey_Arr[1].TextLength != 4)
                {
                    MessageBox.Show("ERROR!Product Key pLength need 32!!");
                    return;
                }
                if (TB_new_pdkey_Arr[0].TextLength != 6)
                {
                    MessageBox.Show("ERROR!Product Key pLength need 32!!");
                    return;
                }
                if (valueerror)
                {
                    MessageBox.Show("ERROR!!Product Key value range is 0 to F!!");
                    return;
                }
                // Each pair of digits becomes one byte, stored from index 15 down. If the string
                // starts with "1A", j = 0 stores 26 in index 15, and the last pair goes to index
                // 0. HexNumber also accepts lowercase digits.
                for (j = 0; (j <= 15); j++)
                {
                    Int16.TryParse(pdkey_str.Substring((2 * j), 2), System.Globalization.NumberStyles.HexNumber, null, out pdkey_int16);
                    SECURITY_setProductKey_Arrary[15 - j] = Convert.ToByte(pdkey_int16);
                }
                CPCI_M114GL_SECURITY.CS_M114GL_set_card_product_key(Global.giSelectCard, SECURITY_setProductKey_Arrary);
                MessageBox.Show("Product Key Success change!!");
                showform();

            }

            /// <summary>
            /// Coming back to the form re-reads the card and hides GB_Change, so the key password
            /// must be entered again.
            /// </summary>
            private void frmSeriesNumber_Activated(object sender, EventArgs e)
            {
                showform();
            }
        }
    }
}
