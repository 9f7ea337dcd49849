using System;
using NotifyIcon;

// A program's tray icon through the COM component: tooltip, balloon, a menu item, and a double
// click on the icon that ends the message loop.
class Program
{
    [STAThread]
    static void Main()
    {
        NotifyIconObjectClass icon;
        try
        {
            icon = new NotifyIconObjectClass();
        }
        catch (Exception e)
        {
            Console.WriteLine("The NotifyIcon COM component is not registered here: " + e.GetType().Name);
            return;
        }
        icon.Create();
        NotifyIconCtrl control = icon.get_Control();
        string tip = "Example";
        control.set_ToolTip(ref tip);
        int timeout = 5000;
        control.ShowBalloon(ref timeout);
        stdole.StdPicture picture = null;
        control.get_PopupMenu().Add("Exit", ref picture, "exit");
        control.DblClick += (ref short button) => System.Windows.Forms.Application.Exit();
        System.Windows.Forms.Application.Run();
        icon.Destroy();
    }
}
