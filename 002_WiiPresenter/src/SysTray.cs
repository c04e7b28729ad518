/*
 * Windows Forms control that owns the tray icon and its menu. A double-click restores the main
 * window, Zoom opens the zoom window and Exit shuts down the WPF application. The main window
 * wires up Connect and disposes this control.
 */
using System;
using System.Windows.Forms;

namespace WiiPresenter
{
    public partial class SysTray : UserControl
    {
        public SysTray()
        {
            InitializeComponent();
        }

        private void mitmAbout_Click(object sender, EventArgs e)
        {
            MessageBox.Show("Wii Presenter - http://www.presenter.example/WiiKey\r\n(C) 2007 Sample Author and the Sample Team");
        }

        private void mitmExit_Click(object sender, EventArgs e)
        {
            System.Windows.Application.Current.Shutdown();
        }

        private void notifyIcon1_DoubleClick(object sender, EventArgs e)
        {
            // Relies on the main window's constructor having set CurrentWindow.
            MainWindow.CurrentWindow.Restore();
        }

        private void mitmZoom_Click(object sender, EventArgs e)
        {
            ZoomWindow.Start();
        }
    }
}
