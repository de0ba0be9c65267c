// Stand-in for the Compact Framework's Microsoft.WindowsCE.Forms (Message, MessageWindow), with the
// members Miteza calls. There is no native combo box here: the two combo-box messages the program
// sends (CB_GETDROPPEDSTATE, CB_SHOWDROPDOWN) are answered through the Windows Forms ComboBox
// found from the window handle.
using System;
using System.Windows.Forms;

namespace Microsoft.WindowsCE.Forms
{
    public struct Message
    {
        public IntPtr HWnd;
        public int Msg;
        public IntPtr WParam;
        public IntPtr LParam;
        public IntPtr Result;

        public static Message Create(IntPtr hWnd, int msg, IntPtr wparam, IntPtr lparam)
        {
            Message m = new Message();
            m.HWnd = hWnd;
            m.Msg = msg;
            m.WParam = wparam;
            m.LParam = lparam;
            return m;
        }
    }

    public class MessageWindow
    {
        const int CB_SHOWDROPDOWN = 0x014F;
        const int CB_GETDROPPEDSTATE = 0x0157;

        public static void SendMessage(ref Message m)
        {
            ComboBox comboBox = Control.FromHandle(m.HWnd) as ComboBox;
            m.Result = IntPtr.Zero;
            if (comboBox == null)
                return;
            switch (m.Msg)
            {
                case CB_GETDROPPEDSTATE:
                    m.Result = new IntPtr(comboBox.DroppedDown ? 1 : 0);
                    break;
                case CB_SHOWDROPDOWN:
                    comboBox.DroppedDown = m.WParam != IntPtr.Zero;
                    m.Result = new IntPtr(1);
                    break;
            }
        }
    }
}
