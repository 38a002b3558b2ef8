/*
 * Positions and centres windows, checks e-mail text with a regular expression, and supplies a
 * troubleshooting row type and a grid view that owns an image animator. CenterWindow reads both
 * window rectangles through user32 and moves the child itself; the other helpers are independent
 * static calls.
 */
using System;
using System.Runtime.InteropServices;
using CWActivationUI.Helper;
using System.Drawing;
using System.Windows.Forms;

namespace CWActivationUI.Helper
{
    public class Helper
    {
        [DllImport("user32.dll")]
        private static extern bool GetWindowRect(IntPtr hWnd, ref Rectangle lpRect);
        [DllImport("user32.dll")]
        private static extern int MoveWindow(IntPtr hWnd, int X, int Y,
    int nWidth, int nHeight, bool bRepaint);

        public static void SetDialogPosition(int x, int y, ParentForm form)
        {
             form.Location = new System.Drawing.Point(x, y);
        }

        public static void CenterWindow(IntPtr owner, IntPtr hChildWnd)
        {
            Rectangle rChild = new Rectangle(0, 0, 0, 0);
            Rectangle rParent = new Rectangle(0, 0, 0, 0);
            GetWindowRect(hChildWnd, ref rChild);
            // GetWindowRect fills left, top, right and bottom, so Width and Height hold the right
            // and bottom edges; for example, left 100 and right 500 give w 400.
            int w = rChild.Width - rChild.X;
            int h = rChild.Height - rChild.Y;
            GetWindowRect(owner, ref rParent);
            Point ptCenterParent = new Point(0, 0);
            // A parent spanning 0 to 1000 has its centre at 500, so a 400-wide child lands at X
            // 300.
            ptCenterParent.X = rParent.X + (rParent.Width - rParent.X) / 2;
            ptCenterParent.Y = rParent.Y + (rParent.Height - rParent.Y) / 2;
            Point ptNew = new Point(0, 0);
            ptNew.X = ptCenterParent.X - w / 2;
            ptNew.Y = ptCenterParent.Y - h / 2;
            // Clamped so a child larger than its owner never starts above or left of the screen
            // origin.
            ptNew.X = ptNew.X < 0 ? 0 : ptNew.X;
            ptNew.Y = ptNew.Y < 0 ? 0 : ptNew.Y;
            MoveWindow(hChildWnd, ptNew.X, ptNew.Y, w, h, false);
        }
        public static Boolean EmailValidation(string email)
        {
            var regex = new System.Text.RegularExpressions.Regex(
            @"^([a-zA-Z0-9_\-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\." +
            @"[0-9]{1,3}\.)|(([a-zA-Z0-9\-]+\.)+))([a-zA-Z]{2,4}|[0-9]" +
            @"{1,3})(\]?)$", System.Text.RegularExpressions.RegexOptions.Singleline |
                System.Text.RegularExpressions.RegexOptions.CultureInvariant);
            // The domain must end in a 2 to 4 letter suffix or a bracketed numeric form; a null
            // email makes IsMatch throw.
            return regex.IsMatch(email);
        }
    }

    public class Troubleshoot
    {
        public string Checks { get; set; }
        public TROUBLESHOOTSTATES State { get; set; }
    }

    public class AnimatedDataGridView : DataGridView
    {
        private DataGridViewImageAnimator _imageAnimator;

        public AnimatedDataGridView()
        {
            // The grid hands itself to the animator, and the field keeps that animator referenced
            // while the grid exists.
            _imageAnimator = new DataGridViewImageAnimator(this);
        }
    }
}
