/*
 * Builds the main window as an MDI container whose menus come from a table of child forms, each
 * tagged with the card types it serves. BuildMenu keeps only the entries whose mask has the bit
 * for Global.hardwaresel, groups them under top-level menus by name and opens the status display.
 * Picking another card type saves it, closes every child, reruns Program.Start so the cards are
 * opened again under the new type, then rebuilds the menu.
 */
using System;
using System.Windows.Forms;
using Motion_Nevagitor.Properties;

namespace Motion_Nevagitor
{
    /// <summary>
    /// Main window: opens every form as a child window; a form that calls one card type's driver
    /// directly is offered for that card type only.
    /// </summary>
    public class frmMain : Form
    {
        /// <summary>
        /// A mask is tested with 1 &lt;&lt; hardwaresel, so M114G (type 1) is bit 1 = 2, and All =
        /// 2 | 4 | 8 = 14 covers types 1 to 3. A hardwaresel of 0 matches no entry, which leaves
        /// only the File and Card type menus.
        /// </summary>
        const int All = 14, M114G = 2, M114GL = 4, M314 = 8;   // bit n serves Global.hardwaresel n

        /// <summary>
        /// Each entry holds a factory rather than a form, so every menu click creates a new window.
        /// Entries that share a menu name appear under one top-level menu, in table order.
        /// </summary>
        static readonly (string menu, string text, int types, Func<Form> open)[] forms =
        {
            ("Display", "Status display", All, () => new frmMainDisplay()),
            ("Config", "Pulse I/O", All, () => new frmConfig_PulseIO()),
            ("Config", "Interface I/O", All, () => new frmConfig_InterfaceIO()),
            ("Config", "Interrupt", M114G | M114GL, () => new frmConfig_Interrupt()),
            ("Config", "Interrupt", M314, () => new Config.frmConfig_Interrupt_314()),
            ("Motion", "Point to point absolute", All, () => new Motion.frmOperation_PtoP_Absolute()),
            ("Motion", "Point to point relative", All, () => new Motion.frmOperation_PtoP_Relative()),
            ("Motion", "Linear absolute", All, () => new Motion.frmOperation_Multi_Linear_Absolute()),
            ("Motion", "Linear relative", All, () => new Motion.frmOperation_Multi_Linear_Relative()),
            ("Motion", "Helical / arc", All, () => new Motion.frmOperation_Multi_Helical()),
            ("Motion", "Continuous", All, () => new frmOperation_Continuous()),
            ("Option", "Digital I/O", All, () => new Option.frmDio()),
            ("Option", "MPG / jog / step", M114G, () => new Option.frmMof()),
            ("Option", "Software limit", All, () => new Option.frmSoftware_limit()),
            ("Option", "Compare / trigger", M114GL, () => new Option.frm_Compare()),
            ("Option", "Compare / trigger", M314, () => new Option.Compare.frm_Compare_314()),
            ("Option", "Trajectory", All, () => new Option.frmTrajectory()),
            ("Option", "3D trajectory", All, () => new Option.frm3D_Trajectory()),
            ("Option", "Serial number", M114GL, () => new Option.frmSeriesNumber()),
            ("Help", "Card information", M314, () => new Help.Information.frmInformation_314()),
        };

        public frmMain()
        {
            Text = "Motion Navigator";
            // Must be set before Open assigns MdiParent, because a form can only be parented to an
            // MDI container.
            IsMdiContainer = true;
            Size = new System.Drawing.Size(1280, 960);
            MainMenuStrip = new MenuStrip();
            Controls.Add(MainMenuStrip);
            BuildMenu();
        }

        void BuildMenu()
        {
            MainMenuStrip.Items.Clear();
            var file = new ToolStripMenuItem("File");
            file.DropDownItems.Add("Open settings...", null, (s, e) => OpenSettings());
            file.DropDownItems.Add("Save settings...", null, (s, e) => SaveSettings());
            file.DropDownItems.Add("Exit", null, (s, e) => Close());
            var card = new ToolStripMenuItem("Card type");
            string[] types = { "M114G", "M114GL", "M314" };
            for (int i = 0; i < types.Length; i++)
            {
                // Copied on each pass because the lambda would otherwise capture the shared loop
                // variable i, and every item would pass 3 + 1 = 4 once the loop ends.
                int type = i + 1;
                var item = (ToolStripMenuItem)card.DropDownItems.Add(types[i], null, (s, e) => ChangeCardType(type));
                item.Checked = Global.hardwaresel == type;
            }
            MainMenuStrip.Items.AddRange(new ToolStripItem[] { file, card });
            foreach (var f in forms)
            {
                if ((f.types & (1 << Global.hardwaresel)) == 0)
                    continue;
                // Items[f.menu] finds an item by its Name, which is why a new menu gets Name set.
                // Without that, each entry would create its own top-level menu.
                var menu = (ToolStripMenuItem)MainMenuStrip.Items[f.menu] ?? new ToolStripMenuItem(f.menu) { Name = f.menu };
                MainMenuStrip.Items.Add(menu);
                var open = f.open;
                menu.DropDownItems.Add(f.text, null, (s, e) => Open(open()));
            }
            // Runs on every rebuild, so after a card type change the status display opens again
            // for the new type.
            Open(new frmMainDisplay());
        }

        void Open(Form form)
        {
            form.MdiParent = this;
            form.Show();
        }

        void OpenSettings()
        {
            using (var dlg = new OpenFileDialog { Filter = "Settings|*.114Gini;*.114GLini;*.314ini;*.cfg" })
                if (dlg.ShowDialog(this) == DialogResult.OK)
                    Global.load_config(Application.StartupPath, dlg.FileName);
        }

        void SaveSettings()
        {
            using (var dlg = new SaveFileDialog { Filter = "M114G (*.114Gini)|*.114Gini|M114GL (*.114GLini)|*.114GLini|M314 (*.314ini)|*.314ini|Binary (*.cfg)|*.cfg" })
                if (dlg.ShowDialog(this) == DialogResult.OK)
                    Global.save_config(Application.StartupPath, dlg);
        }

        void ChangeCardType(int type)
        {
            // Saved before Program.Start because Start reads the card type back from
            // Settings.Default.
            Settings.Default.Card_type = type;
            // Mono saves a string setting that was never assigned as empty, so the language is
            // assigned too.
            Settings.Default.Language_set = Settings.Default.Language_set;
            Settings.Default.Save();
            // Closed before the cards are opened again, so no window built for the old card type
            // stays open.
            foreach (Form child in MdiChildren)
                child.Close();
            Program.Start();
            BuildMenu();
        }
    }
}
