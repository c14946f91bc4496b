/*
 * Checks that Program.Start takes the card type from Settings.Default.Card_type and fills the
 * Global card list, and that values written by save_config come back through load_config. Both
 * tests change shared static state in Settings and Global, and each sets the card type and calls
 * Program.Start before it touches Global.
 */
using System.IO;
using System.Windows.Forms;
using Motion_Nevagitor;
using Motion_Nevagitor.Properties;
using Xunit;

public class StartAndSettingsTests
{
    // The card type comes from the settings and the installed cards are listed.
    [Theory]
    [InlineData(Global.m114g_select)]
    [InlineData(Global.m114gl_select)]
    [InlineData(Global.m314_select)]
    public void Start_opens_the_cards_of_the_type_in_the_settings(int type)
    {
        Settings.Default.Card_type = type;
        Program.Start();
        Assert.Equal(type, Global.hardwaresel);
        Assert.Equal(2, Global.giNumberOfCard);
        Assert.Equal(new ushort[] { 0, 1 }, new[] { Global.giSelectCardArrary[0], Global.giSelectCardArrary[1] });
        Assert.Equal(0, Global.giSelectCard);
    }

    // What save_config writes, load_config reads back.
    [Theory]
    [InlineData(Global.m114gl_select, ".114GLini")]
    [InlineData(Global.m114gl_select, ".cfg")]
    [InlineData(Global.m314_select, ".314ini")]
    public void Saved_settings_load_back(int type, string extension)
    {
        Settings.Default.Card_type = type;
        Program.Start();
        string file = Path.Combine(Path.GetTempPath(), "settings" + extension);
        // Removing any file left by an earlier run means the load can only pass if save_config has
        // just written the file.
        File.Delete(file);
        Global.alm_logic[5] = 1;
        Global.Pulse_output_mode[2] = 3;
        Global.move_ratio[1] = 0.5;
        using (var dialog = new SaveFileDialog { FileName = file })
            Global.save_config(Application.StartupPath, dialog);
        // Load_Default resets the globals, and the NotEqual check confirms it really changed
        // alm_logic[5], so the later asserts pass only if load_config restores all three values.
        Global.Load_Default();
        Assert.NotEqual(1, Global.alm_logic[5]);

        Global.load_config(Application.StartupPath, file);

        Assert.Equal(1, Global.alm_logic[5]);
        Assert.Equal(3, Global.Pulse_output_mode[2]);
        Assert.Equal(0.5, Global.move_ratio[1]);
    }
}
