/*
 * Copies the whole virtual desktop, across every monitor, into a new Bitmap that the caller owns
 * and must dispose. It also exposes the GDI DeleteObject call for freeing GDI object handles.
 */
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace WiiPresenter
{
    public static class Win32
    {
        /// <summary>
        /// The whole desktop, all screens, as a bitmap.
        /// </summary>
        public static Bitmap GetDesktopWindowCaptureAsBitmap()
        {
            Rectangle bounds = SystemInformation.VirtualScreen;
            Bitmap bitmap = new Bitmap(bounds.Width, bounds.Height);
            using (Graphics graphics = Graphics.FromImage(bitmap))
            {
                // The virtual screen's origin is negative when a monitor sits left of or above the
                // primary one, so the copy starts at bounds.Location to cover the whole desktop.
                graphics.CopyFromScreen(bounds.Location, Point.Empty, bounds.Size);
            }
            return bitmap;
        }

        [DllImport("gdi32.dll")]
        public static extern bool DeleteObject(IntPtr hObject);
    }
}
