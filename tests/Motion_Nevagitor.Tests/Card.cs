using System;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Motion_Nevagitor;
using Motion_Nevagitor.Properties;
using ZendaVex;

// Starts the program with a card type and opens a form in the main window as its menu does.
static class Card
{
    // The card stand-in keeps its axes between tests: card 0 starts at rest at 0, limits off.
    public static T Open<T>(int type) where T : Form, new()
    {
        Settings.Default.Card_type = type;
        Program.Start();
        Global.giSelectAxis = 0;
        for (ushort a = 0; a < 4; a++)
        {
            ZendaVex_code.dalreto_emg_stop(0, a);
            ZendaVex_code.dalreto_disable_soft_limit(0, a);
            ZendaVex_code.dalreto_set_command(0, a, 0);
            ZendaVex_code.dalreto_set_position(0, a, 0);
        }
        var main = new frmMain();
        main.Show();
        var form = new T { MdiParent = main };
        form.Disposed += (s, e) => main.Dispose();
        form.Show();
        return form;
    }

    public static C Get<C>(object form, string name) =>
        (C)form.GetType().GetField(name, BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.Instance).GetValue(form);

    public static void Set(Form form, string box, object text) => Get<Control>(form, box).Text = text.ToString();

    public static void Click(Form form, string button) => Get<Button>(form, button).PerformClick();

    // Runs an action that shows a message box, closes the box as the user does and returns its text
    // (Mono's message box keeps it in msgbox_text).
    public static string Answer(Action action)
    {
        string text = null;
        using (var timer = new System.Windows.Forms.Timer { Interval = 50 })
        {
            timer.Tick += (s, e) =>
            {
                foreach (Form box in Application.OpenForms)
                    if (box.GetType().Name == "MessageBoxForm")
                    {
                        text = (string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box);
                        box.Close();
                        return;
                    }
            };
            timer.Start();
            action();
        }
        return text;
    }

    public static void Pump(int ms)
    {
        for (int t = 0; t < ms; t += 20)
        {
            Thread.Sleep(20);
            Application.DoEvents();
        }
    }

    public static bool Busy(ushort axis)
    {
        ushort done = 0;
        if (Global.hardwaresel == Global.m314_select)
            PCI_M314.CPCI_M314.CS_m314_motion_done(0, axis, ref done);
        else
            done = (ushort)ZendaVex_code.dalreto_motion_done(0, axis);
        return done != 0;
    }

    // Pumps the forms' events until no axis of card 0 moves, for 5 s at most.
    public static void WaitDone()
    {
        for (int t = 0; t < 100; t++)
        {
            Pump(50);
            if (!Busy(0) && !Busy(1) && !Busy(2) && !Busy(3))
                return;
        }
        throw new TimeoutException("axes still moving");
    }

    public static int Command(ushort axis)
    {
        int cmd = 0;
        ZendaVex_code.dalreto_get_command(0, axis, ref cmd);
        return cmd;
    }

    public static double Position(ushort axis)
    {
        double pos = 0;
        ZendaVex_code.dalreto_get_position(0, axis, ref pos);
        return pos;
    }
}
