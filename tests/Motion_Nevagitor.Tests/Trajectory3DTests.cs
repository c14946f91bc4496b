/*
 * Checks that a three-axis linear move on an m114g card makes frm3D_Trajectory collect trajectory
 * points, and that its reset button empties them. The test reads the private points field and
 * btn_reset by reflection.
 */
using System.Collections;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Motion_Nevagitor;
using Motion_Nevagitor.Option;
using Motion_Nevagitor.Properties;
using ZendaVex;
using Xunit;

public class Trajectory3DTests
{
    // A linear move of axes 0-2 adds points to the 3D view, and Reset clears them.
    [Fact]
    public void Move_adds_points_and_reset_clears_them()
    {
        Settings.Default.Card_type = Global.m114g_select;
        Program.Start();
        using (var form = new frm3D_Trajectory())
        {
            form.Show();
            // The list is fetched only once, so the later Empty check sees the reset only if the
            // reset clears this same list object.
            var points = (IList)typeof(frm3D_Trajectory).GetField("points", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
            ushort[] axes = { 0, 1, 2 };
            ZendaVex_code.dalreto_start_tr_line3(Global.giSelectCard, ref axes, 1000, 2000, 500, 0, 5000, 0.1, 0.1);
            // Twelve rounds of a 100 ms sleep followed by DoEvents give the form about 1.2 s of
            // message processing while the move runs.
            for (int i = 0; i < 12; i++)
            {
                Thread.Sleep(100);
                Application.DoEvents();
            }
            Assert.True(points.Count > 1);

            ((Button)typeof(frm3D_Trajectory).GetField("btn_reset", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form)).PerformClick();

            Assert.Empty(points);
        }
    }
}
